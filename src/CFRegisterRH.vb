''' <summary>
''' Heating coil of the RX roof units (RH, RHC, RC, and RP, whose heat pump replaces the water
''' data). It reads the heating columns of the CFRegisterBaseRoofVent tables; the cooling columns
''' are CFRegisterRC's.
''' </summary>
Public Class CFRegisterRH
    Inherits CFRegisterHeating

    ''' <summary>
    ''' The entries carry no device type, so RH, RHC, RC and RP coils with the same size, class and
    ''' coil type read the same column. Size 9 RX covers A to D (0-3), size 9 R2 B to D (7-9), size
    ''' 6 RX A to C (13-15), size 6 R2 B and C (18, 19), and columns 4-6, 10-12, 16 and 17 are never
    ''' returned here. Example: size 6, R2, TYP_C gives 19, while R2 with TYP_A or size 6 with TYP_D
    ''' gives -1. CFRegisterBaseProcessVent copies columns 0-3, 5 and 6 of these same tables.
    ''' </summary>
    Private Shared oIndexEntries As CFRegisterBaseRoofVent.IndexEntry() = _
    {
        New CFRegisterBaseRoofVent.IndexEntry(0, CFDataRoofVent.EGeraeteGroessen.GROESSE_9, CFDataRoofVent.ERueckwaermzahl.GROESSE_RX, CFDataRoofVent.ERegisterTyp.TYP_A),
        New CFRegisterBaseRoofVent.IndexEntry(1, CFDataRoofVent.EGeraeteGroessen.GROESSE_9, CFDataRoofVent.ERueckwaermzahl.GROESSE_RX, CFDataRoofVent.ERegisterTyp.TYP_B),
        New CFRegisterBaseRoofVent.IndexEntry(2, CFDataRoofVent.EGeraeteGroessen.GROESSE_9, CFDataRoofVent.ERueckwaermzahl.GROESSE_RX, CFDataRoofVent.ERegisterTyp.TYP_C),
        New CFRegisterBaseRoofVent.IndexEntry(3, CFDataRoofVent.EGeraeteGroessen.GROESSE_9, CFDataRoofVent.ERueckwaermzahl.GROESSE_RX, CFDataRoofVent.ERegisterTyp.TYP_D),
        New CFRegisterBaseRoofVent.IndexEntry(7, CFDataRoofVent.EGeraeteGroessen.GROESSE_9, CFDataRoofVent.ERueckwaermzahl.GROESSE_R2, CFDataRoofVent.ERegisterTyp.TYP_B),
        New CFRegisterBaseRoofVent.IndexEntry(8, CFDataRoofVent.EGeraeteGroessen.GROESSE_9, CFDataRoofVent.ERueckwaermzahl.GROESSE_R2, CFDataRoofVent.ERegisterTyp.TYP_C),
        New CFRegisterBaseRoofVent.IndexEntry(9, CFDataRoofVent.EGeraeteGroessen.GROESSE_9, CFDataRoofVent.ERueckwaermzahl.GROESSE_R2, CFDataRoofVent.ERegisterTyp.TYP_D),
        New CFRegisterBaseRoofVent.IndexEntry(13, CFDataRoofVent.EGeraeteGroessen.GROESSE_6, CFDataRoofVent.ERueckwaermzahl.GROESSE_RX, CFDataRoofVent.ERegisterTyp.TYP_A),
        New CFRegisterBaseRoofVent.IndexEntry(14, CFDataRoofVent.EGeraeteGroessen.GROESSE_6, CFDataRoofVent.ERueckwaermzahl.GROESSE_RX, CFDataRoofVent.ERegisterTyp.TYP_B),
        New CFRegisterBaseRoofVent.IndexEntry(15, CFDataRoofVent.EGeraeteGroessen.GROESSE_6, CFDataRoofVent.ERueckwaermzahl.GROESSE_RX, CFDataRoofVent.ERegisterTyp.TYP_C),
        New CFRegisterBaseRoofVent.IndexEntry(18, CFDataRoofVent.EGeraeteGroessen.GROESSE_6, CFDataRoofVent.ERueckwaermzahl.GROESSE_R2, CFDataRoofVent.ERegisterTyp.TYP_B),
        New CFRegisterBaseRoofVent.IndexEntry(19, CFDataRoofVent.EGeraeteGroessen.GROESSE_6, CFDataRoofVent.ERueckwaermzahl.GROESSE_R2, CFDataRoofVent.ERegisterTyp.TYP_C)
    }

    Protected m_eGeraeteGroesse As CFDataRoofVent.EGeraeteGroessen
    Protected m_eRWZahl As CFDataRoofVent.ERueckwaermzahl
    Protected m_eRegisterTyp As CFDataRoofVent.ERegisterTyp

    Sub New(ByVal i_dicResults As CDictObject, ByVal i_oData As IData, ByVal i_eGeraeteGroesse As CFDataRoofVent.EGeraeteGroessen, ByVal i_eRWZahl As CFDataRoofVent.ERueckwaermzahl, ByVal i_eRegisterTyp As CFDataRoofVent.ERegisterTyp)
        ' The key fields are set after the base constructor, and unlike the K and LW coils there
        ' is no device-type field.
        MyBase.New(i_dicResults, i_oData)

        m_eGeraeteGroesse = i_eGeraeteGroesse
        m_eRWZahl = i_eRWZahl
        m_eRegisterTyp = i_eRegisterTyp
    End Sub

    Protected Overrides Function GetValueZuluftTemperatur(ByVal i_strKey As String) As Double
        ' Each getter calls GetIndex anew, so the search runs once for each value read.
        Return CFRegisterBaseRoofVent.dicR_ZuluftTemperatur.Value(i_strKey, GetIndex())
    End Function

    Protected Overrides Function GetValueKondensatMenge(i_strKey As String) As Double
        Return CFRegisterBaseRoofVent.dicR_KondensatMenge.Value(i_strKey, GetIndex())
    End Function

    Protected Overrides Function GetValueDruckverlustWasser(i_strKey As String) As Double
        ' Water-side pressure drop, taken from the same column as the temperature and condensate
        ' values.
        Return CFRegisterBaseRoofVent.dicR_DruckverlustWasser.Value(i_strKey, GetIndex())
    End Function

    ''' <summary>
    ''' The first entry matching size, heat-recovery class and coil type; -1 (every value 0)
    ''' when none does.
    ''' </summary>
    Private Function GetIndex() As Integer
        For Each oIndexEntry In oIndexEntries
            ' All three conditions must hold, and the entries differ in these three values, so the
            ' order of the list does not change the result.
            If oIndexEntry.eGeraeteGroesse = m_eGeraeteGroesse And oIndexEntry.eRWZahl = m_eRWZahl And oIndexEntry.eRegisterTyp = m_eRegisterTyp Then
                Return oIndexEntry.nIndex
            End If
        Next oIndexEntry
        Return -1
    End Function
End Class
