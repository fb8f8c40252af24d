''' <summary>
''' Supplies a cooling register's coefficients from the shared RoofVent tables by turning its size,
''' heat recovery figure and register type into a table column. The constructor stores the three
''' configuration values. Each overridden lookup calls GetIndex, which searches a fixed list of ten
''' known configurations for that column. The lookup then reads the requested coefficient at that
''' column. The listed columns are exactly the ones that carry non-zero "kF" and condensate values
''' in the shared tables.
''' </summary>
Public Class CFRegisterRC
    Inherits CFRegisterCooling

    ' Zur Hilfe um den Index zu ermitteln
    Private Shared oIndexEntries As CFRegisterBaseRoofVent.IndexEntry() = _
    {
        New CFRegisterBaseRoofVent.IndexEntry(4, CFDataRoofVent.EGeraeteGroessen.GROESSE_9, CFDataRoofVent.ERueckwaermzahl.GROESSE_RX, CFDataRoofVent.ERegisterTyp.TYP_B),
        New CFRegisterBaseRoofVent.IndexEntry(5, CFDataRoofVent.EGeraeteGroessen.GROESSE_9, CFDataRoofVent.ERueckwaermzahl.GROESSE_RX, CFDataRoofVent.ERegisterTyp.TYP_C),
        New CFRegisterBaseRoofVent.IndexEntry(6, CFDataRoofVent.EGeraeteGroessen.GROESSE_9, CFDataRoofVent.ERueckwaermzahl.GROESSE_RX, CFDataRoofVent.ERegisterTyp.TYP_D),
        New CFRegisterBaseRoofVent.IndexEntry(10, CFDataRoofVent.EGeraeteGroessen.GROESSE_9, CFDataRoofVent.ERueckwaermzahl.GROESSE_R2, CFDataRoofVent.ERegisterTyp.TYP_B),
        New CFRegisterBaseRoofVent.IndexEntry(11, CFDataRoofVent.EGeraeteGroessen.GROESSE_9, CFDataRoofVent.ERueckwaermzahl.GROESSE_R2, CFDataRoofVent.ERegisterTyp.TYP_C),
        New CFRegisterBaseRoofVent.IndexEntry(12, CFDataRoofVent.EGeraeteGroessen.GROESSE_9, CFDataRoofVent.ERueckwaermzahl.GROESSE_R2, CFDataRoofVent.ERegisterTyp.TYP_D),
        New CFRegisterBaseRoofVent.IndexEntry(16, CFDataRoofVent.EGeraeteGroessen.GROESSE_6, CFDataRoofVent.ERueckwaermzahl.GROESSE_RX, CFDataRoofVent.ERegisterTyp.TYP_B),
        New CFRegisterBaseRoofVent.IndexEntry(17, CFDataRoofVent.EGeraeteGroessen.GROESSE_6, CFDataRoofVent.ERueckwaermzahl.GROESSE_RX, CFDataRoofVent.ERegisterTyp.TYP_C),
        New CFRegisterBaseRoofVent.IndexEntry(20, CFDataRoofVent.EGeraeteGroessen.GROESSE_6, CFDataRoofVent.ERueckwaermzahl.GROESSE_R2, CFDataRoofVent.ERegisterTyp.TYP_B),
        New CFRegisterBaseRoofVent.IndexEntry(21, CFDataRoofVent.EGeraeteGroessen.GROESSE_6, CFDataRoofVent.ERueckwaermzahl.GROESSE_R2, CFDataRoofVent.ERegisterTyp.TYP_C)
    }

    ''' <summary>
    ''' These three values are set once by the constructor and form the key that GetIndex matches
    ''' against the entry list.
    ''' </summary>
    Protected m_eGeraeteGroesse As CFDataRoofVent.EGeraeteGroessen
    Protected m_eRWZahl As CFDataRoofVent.ERueckwaermzahl
    Protected m_eRegisterTyp As CFDataRoofVent.ERegisterTyp

    ''' <summary>
    ''' The configuration is stored after the base constructor has run.
    ''' </summary>
    Sub New(ByVal i_dicResults As CDictObject, ByVal i_oData As IData, ByVal i_eGeraeteGroesse As CFDataRoofVent.EGeraeteGroessen, ByVal i_eRWZahl As CFDataRoofVent.ERueckwaermzahl, ByVal i_eRegisterTyp As CFDataRoofVent.ERegisterTyp)
        MyBase.New(i_dicResults, i_oData)

        m_eGeraeteGroesse = i_eGeraeteGroesse
        m_eRWZahl = i_eRWZahl
        m_eRegisterTyp = i_eRegisterTyp
    End Sub

    ''' <summary>
    ''' For example, GROESSE_9 with GROESSE_RX and TYP_C resolves to column 5, so key "kT" returns
    ''' 0.358333333 and key "k" returns -4.6.
    ''' </summary>
    Protected Overrides Function GetValueZuluftTemperatur(ByVal i_strKey As String) As Double
        Return CFRegisterBaseRoofVent.dicR_ZuluftTemperatur.Value(i_strKey, GetIndex())
    End Function

    ''' <summary>
    ''' With the same configuration at column 5, key "kKm" returns -191 and "MaxKondensatMenge"
    ''' returns 150.
    ''' </summary>
    Protected Overrides Function GetValueKondensatMenge(i_strKey As String) As Double
        Return CFRegisterBaseRoofVent.dicR_KondensatMenge.Value(i_strKey, GetIndex())
    End Function

    Protected Overrides Function GetValueDruckverlustWasser(i_strKey As String) As Double
        Return CFRegisterBaseRoofVent.dicR_DruckverlustWasser.Value(i_strKey, GetIndex())
    End Function

    ''' <summary>
    ''' Walks the entries in order and returns the first one whose three fields all equal the stored
    ''' configuration. Each combination appears only once, so the order does not change the result.
    ''' </summary>
    Private Function GetIndex() As Integer
        For Each oIndexEntry In oIndexEntries
            If oIndexEntry.eGeraeteGroesse = m_eGeraeteGroesse And oIndexEntry.eRWZahl = m_eRWZahl And oIndexEntry.eRegisterTyp = m_eRegisterTyp Then
                Return oIndexEntry.nIndex
            End If
        Next oIndexEntry
        ' No entry matched, so -1 is returned and passed unchanged into the table lookup. Sizes
        ' and types outside the ten listed combinations reach this point.
        Return -1
    End Function
End Class
