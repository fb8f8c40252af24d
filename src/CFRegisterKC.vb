''' <summary>
''' Cooling coil of the K1 roof units, on the cooling and condensate tables of
''' CFRegisterBaseRoofVentK: the KC coils in columns 6 to 8, the KHC cooling coils in 11, 14 and 15.
''' </summary>
Public Class CFRegisterKC
  Inherits CFRegisterCooling

  ''' <summary>
  ''' Together these four values are the lookup key of GetIndex, and m_eType keeps the KC and KHC
  ''' coils apart where their size, heat-recovery class and coil type are the same.
  ''' </summary>
  Protected m_eType As CCommon.ERoofVentDeviceTypes
  Protected m_eGeraeteGroesse As CFDataRoofVent.EGeraeteGroessen
  Protected m_eRWZahl As CFDataRoofVent.ERueckwaermzahl
  Protected m_eRegisterTyp As CFDataRoofVent.ERegisterTyp

  ''' <summary>
  ''' Only KC and KHC entries, all size 6 or 9 and class K1, so a KH unit, another class, or a KHC
  ''' coil of type A or B finds no entry. Example: KHC, size 9, K1, TYP_D gives column 15, the same
  ''' number CFRegisterKH gives that coil, so both classes read the same column of the shared
  ''' condensate table.
  ''' </summary>
  Private Shared oIndexEntries As CFRegisterBaseRoofVentK.IndexEntry() = {
    New CFRegisterBaseRoofVentK.IndexEntry(6, CCommon.ERoofVentDeviceTypes.KC, CFDataRoofVent.EGeraeteGroessen.GROESSE_6, CFDataRoofVent.ERueckwaermzahl.GROESSE_K1, CFDataRoofVent.ERegisterTyp.TYP_C),
    New CFRegisterBaseRoofVentK.IndexEntry(7, CCommon.ERoofVentDeviceTypes.KC, CFDataRoofVent.EGeraeteGroessen.GROESSE_9, CFDataRoofVent.ERueckwaermzahl.GROESSE_K1, CFDataRoofVent.ERegisterTyp.TYP_C),
    New CFRegisterBaseRoofVentK.IndexEntry(8, CCommon.ERoofVentDeviceTypes.KC, CFDataRoofVent.EGeraeteGroessen.GROESSE_9, CFDataRoofVent.ERueckwaermzahl.GROESSE_K1, CFDataRoofVent.ERegisterTyp.TYP_D),
    New CFRegisterBaseRoofVentK.IndexEntry(11, CCommon.ERoofVentDeviceTypes.KHC, CFDataRoofVent.EGeraeteGroessen.GROESSE_6, CFDataRoofVent.ERueckwaermzahl.GROESSE_K1, CFDataRoofVent.ERegisterTyp.TYP_C),
    New CFRegisterBaseRoofVentK.IndexEntry(14, CCommon.ERoofVentDeviceTypes.KHC, CFDataRoofVent.EGeraeteGroessen.GROESSE_9, CFDataRoofVent.ERueckwaermzahl.GROESSE_K1, CFDataRoofVent.ERegisterTyp.TYP_C),
    New CFRegisterBaseRoofVentK.IndexEntry(15, CCommon.ERoofVentDeviceTypes.KHC, CFDataRoofVent.EGeraeteGroessen.GROESSE_9, CFDataRoofVent.ERueckwaermzahl.GROESSE_K1, CFDataRoofVent.ERegisterTyp.TYP_D)
  }

  Public Sub New(ByVal i_dicResults As CDictObject, ByVal i_oData As IData, _
                 ByVal i_eType As CCommon.ERoofVentDeviceTypes, ByVal i_eGeraeteGroesse As CFDataRoofVent.EGeraeteGroessen, _
                 ByVal i_eRWZahl As CFDataRoofVent.ERueckwaermzahl, ByVal i_eRegisterTyp As CFDataRoofVent.ERegisterTyp)
    ' The fields stay at their enum defaults until MyBase.New returns, so only calls made after
    ' construction see the chosen coil.
    MyBase.New(i_dicResults, i_oData)
    Me.m_eType = i_eType
    Me.m_eGeraeteGroesse = i_eGeraeteGroesse
    Me.m_eRWZahl = i_eRWZahl
    Me.m_eRegisterTyp = i_eRegisterTyp
  End Sub

  Protected Overrides Function GetValueZuluftTemperatur(ByVal i_strKey As String) As Double
    ' GetIndex runs again on every value call, but the key fields are only set in New, so all
    ' calls on one object land in the same column.
    Return CFRegisterBaseRoofVentK.dicK_ZuluftTemperatur_Kuehlen.Value(i_strKey, GetIndex)
  End Function

  Protected Overrides Function GetValueKondensatMenge(ByVal i_strKey As String) As Double
    ' Reads the condensate table that CFRegisterKH reads too, not a table kept only for cooling.
    Return CFRegisterBaseRoofVentK.dicK_KondensatMenge.Value(i_strKey, GetIndex)
  End Function

  Protected Overrides Function GetValueDruckverlustWasser(ByVal i_strKey As String) As Double
    Return CFRegisterBaseRoofVentK.dicK_DruckverlustWasser_Kuehlen.Value(i_strKey, GetIndex)
  End Function

  ''' <summary>
  ''' The column of the first matching entry; -1 (every value 0) when none matches.
  ''' </summary>
  Private Function GetIndex() As Integer
    For Each etry As CFRegisterBaseRoofVentK.IndexEntry In oIndexEntries
      ' All four fields must be equal, and the entries differ pairwise, so at most one can match
      ' and the order of the entries does not change the result.
      If etry.eType = Me.m_eType And _
          etry.eGeraeteGroesse = Me.m_eGeraeteGroesse And _
          etry.eRWZahl = Me.m_eRWZahl And _
          etry.eRegisterTyp = Me.m_eRegisterTyp Then
        Return etry.nIndex
      End If
    Next
    Return -1
  End Function

End Class
