''' <summary>
''' Heating coil of the LHW and LKW roof units, on the heating tables of CFRegisterBaseRoofVentLW:
''' columns 0 to 5 are the LHW coils, 6 to 9 the LKW coils (whose cooling CFRegisterLKW calculates).
''' </summary>
Public Class CFRegisterLHW
  Inherits CFRegisterHeating

  ''' <summary>
  ''' Lookup key for GetIndex, where the device type separates LHW from LKW coils that share size,
  ''' class and coil type, such as size 9 TYP_C (LHW column 2, LKW column 6).
  ''' </summary>
  Protected m_eType As CCommon.ERoofVentDeviceTypes
  Protected m_eGeraeteGroesse As CFDataRoofVent.EGeraeteGroessen
  Protected m_eRWZahl As CFDataRoofVent.ERueckwaermzahl
  Protected m_eRegisterTyp As CFDataRoofVent.ERegisterTyp

  ''' <summary>
  ''' Ten entries for columns 0 to 9, all class K1 in sizes 9 and 11. LHW has coil types A to C, LKW
  ''' only C and D. Example: LKW, size 11, K1, TYP_D gives column 9, while an LKW with TYP_A, or any
  ''' size-6 unit, has no entry.
  ''' </summary>
  Private Shared oIndexEntries As CFRegisterBaseRoofVentLW.IndexEntry() = {
    New CFRegisterBaseRoofVentLW.IndexEntry(0, CCommon.ERoofVentDeviceTypes.LHW, CFDataRoofVent.EGeraeteGroessen.GROESSE_9, CFDataRoofVent.ERueckwaermzahl.GROESSE_K1, CFDataRoofVent.ERegisterTyp.TYP_A),
    New CFRegisterBaseRoofVentLW.IndexEntry(1, CCommon.ERoofVentDeviceTypes.LHW, CFDataRoofVent.EGeraeteGroessen.GROESSE_9, CFDataRoofVent.ERueckwaermzahl.GROESSE_K1, CFDataRoofVent.ERegisterTyp.TYP_B),
    New CFRegisterBaseRoofVentLW.IndexEntry(2, CCommon.ERoofVentDeviceTypes.LHW, CFDataRoofVent.EGeraeteGroessen.GROESSE_9, CFDataRoofVent.ERueckwaermzahl.GROESSE_K1, CFDataRoofVent.ERegisterTyp.TYP_C),
    New CFRegisterBaseRoofVentLW.IndexEntry(3, CCommon.ERoofVentDeviceTypes.LHW, CFDataRoofVent.EGeraeteGroessen.GROESSE_11, CFDataRoofVent.ERueckwaermzahl.GROESSE_K1, CFDataRoofVent.ERegisterTyp.TYP_A),
    New CFRegisterBaseRoofVentLW.IndexEntry(4, CCommon.ERoofVentDeviceTypes.LHW, CFDataRoofVent.EGeraeteGroessen.GROESSE_11, CFDataRoofVent.ERueckwaermzahl.GROESSE_K1, CFDataRoofVent.ERegisterTyp.TYP_B),
    New CFRegisterBaseRoofVentLW.IndexEntry(5, CCommon.ERoofVentDeviceTypes.LHW, CFDataRoofVent.EGeraeteGroessen.GROESSE_11, CFDataRoofVent.ERueckwaermzahl.GROESSE_K1, CFDataRoofVent.ERegisterTyp.TYP_C),
    New CFRegisterBaseRoofVentLW.IndexEntry(6, CCommon.ERoofVentDeviceTypes.LKW, CFDataRoofVent.EGeraeteGroessen.GROESSE_9, CFDataRoofVent.ERueckwaermzahl.GROESSE_K1, CFDataRoofVent.ERegisterTyp.TYP_C),
    New CFRegisterBaseRoofVentLW.IndexEntry(7, CCommon.ERoofVentDeviceTypes.LKW, CFDataRoofVent.EGeraeteGroessen.GROESSE_9, CFDataRoofVent.ERueckwaermzahl.GROESSE_K1, CFDataRoofVent.ERegisterTyp.TYP_D),
    New CFRegisterBaseRoofVentLW.IndexEntry(8, CCommon.ERoofVentDeviceTypes.LKW, CFDataRoofVent.EGeraeteGroessen.GROESSE_11, CFDataRoofVent.ERueckwaermzahl.GROESSE_K1, CFDataRoofVent.ERegisterTyp.TYP_C),
    New CFRegisterBaseRoofVentLW.IndexEntry(9, CCommon.ERoofVentDeviceTypes.LKW, CFDataRoofVent.EGeraeteGroessen.GROESSE_11, CFDataRoofVent.ERueckwaermzahl.GROESSE_K1, CFDataRoofVent.ERegisterTyp.TYP_D)
  }

  Public Sub New(ByVal i_dicResults As CDictObject, ByVal i_oData As IData, _
                 ByVal i_eType As CCommon.ERoofVentDeviceTypes, ByVal i_eGeraeteGroesse As CFDataRoofVent.EGeraeteGroessen, _
                 ByVal i_eRWZahl As CFDataRoofVent.ERueckwaermzahl, ByVal i_eRegisterTyp As CFDataRoofVent.ERegisterTyp)
    ' The key fields are assigned after the base constructor, so during MyBase.New they still hold
    ' the enum defaults.
    MyBase.New(i_dicResults, i_oData)
    Me.m_eType = i_eType
    Me.m_eGeraeteGroesse = i_eGeraeteGroesse
    Me.m_eRWZahl = i_eRWZahl
    Me.m_eRegisterTyp = i_eRegisterTyp
  End Sub

  Protected Overrides Function GetValueZuluftTemperatur(ByVal i_strKey As String) As Double
    ' Each of the three getters repeats the GetIndex search, so one object always reads the same
    ' column, the one chosen by the key fields set in New.
    Return CFRegisterBaseRoofVentLW.dicK_ZuluftTemperatur_Heizen.Value(i_strKey, GetIndex)
  End Function

  Protected Overrides Function GetValueKondensatMenge(ByVal i_strKey As String) As Double
    ' Condensate is read from the table without a heating suffix, using the same ten column
    ' numbers as the two heating tables.
    Return CFRegisterBaseRoofVentLW.dicK_KondensatMenge.Value(i_strKey, GetIndex)
  End Function

  Protected Overrides Function GetValueDruckverlustWasser(ByVal i_strKey As String) As Double
    ' Water-side pressure drop from the heating table, at the same column as the supply
    ' temperature and condensate values.
    Return CFRegisterBaseRoofVentLW.dicK_DruckverlustWasser_Heizen.Value(i_strKey, GetIndex)
  End Function

  ''' <summary>
  ''' The column of the first matching entry; -1 (every value 0) when none matches.
  ''' </summary>
  Private Function GetIndex() As Integer
    For Each etry As CFRegisterBaseRoofVentLW.IndexEntry In oIndexEntries
      ' An entry counts only when all four values match, and the entries differ in at least one of
      ' them, so at most one matches.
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
