' Picks, for each process-vent coil, a column in the shared CFRegisterBaseProcessVent tables and
' reads the coefficients for supply-air temperature, condensate and water pressure drop from that
' column. CFRegisterPVC extends the cooling base and CFRegisterPVH the heating base; both find
' their column by scanning a static entry table matched on heating flag, device type, size and
' coil type. CFRegisterPV picks its column from size alone. The constructors set the key fields
' and GetIndex only reads them, so every lookup on one instance resolves to the same column.
Option Strict On
Option Explicit On
Option Infer Off

''' <summary>
''' Cooling coil whose column also depends on the heating flag: with heating True its entries give
''' columns 6 to 9, and with False they give 10 to 13.
''' </summary>
Public Class CFRegisterPVC
  Inherits CFRegisterCooling

#Region " Properties "

  ''' <summary>
  ''' Matched against IndexEntry.bHeizen. In this class it is the only key that separates columns
  ''' 6–9 from 10–13, because those two groups repeat the same size and coil-type pairs.
  ''' </summary>
  Protected m_bHeizen As Boolean
  Protected m_eGeraeteTyp As CCommon.EProcessVentDeviceTypes
  Protected m_eGeraeteGroesse As CFDataProcessVent.EGeraeteGroessen
  Protected m_eRegisterTyp As CFDataProcessVent.ERegisterTyp

  ''' <summary>
  ''' Shared by all instances. Each entry ties one column to a key combination, and every entry is
  ''' PVC, so a coil built with another device type finds no column.
  ''' </summary>
  Private Shared oIndexEntries As CFRegisterBaseProcessVent.IndexEntry() = {
    New CFRegisterBaseProcessVent.IndexEntry(6, True, CCommon.EProcessVentDeviceTypes.PVC, CFDataProcessVent.EGeraeteGroessen.GROESSE_SV, CFDataProcessVent.ERegisterTyp.TYP_C),
    New CFRegisterBaseProcessVent.IndexEntry(7, True, CCommon.EProcessVentDeviceTypes.PVC, CFDataProcessVent.EGeraeteGroessen.GROESSE_SV, CFDataProcessVent.ERegisterTyp.TYP_D),
    New CFRegisterBaseProcessVent.IndexEntry(8, True, CCommon.EProcessVentDeviceTypes.PVC, CFDataProcessVent.EGeraeteGroessen.GROESSE_HV, CFDataProcessVent.ERegisterTyp.TYP_C),
    New CFRegisterBaseProcessVent.IndexEntry(9, True, CCommon.EProcessVentDeviceTypes.PVC, CFDataProcessVent.EGeraeteGroessen.GROESSE_HV, CFDataProcessVent.ERegisterTyp.TYP_D),
    New CFRegisterBaseProcessVent.IndexEntry(10, False, CCommon.EProcessVentDeviceTypes.PVC, CFDataProcessVent.EGeraeteGroessen.GROESSE_SV, CFDataProcessVent.ERegisterTyp.TYP_C),
    New CFRegisterBaseProcessVent.IndexEntry(11, False, CCommon.EProcessVentDeviceTypes.PVC, CFDataProcessVent.EGeraeteGroessen.GROESSE_SV, CFDataProcessVent.ERegisterTyp.TYP_D),
    New CFRegisterBaseProcessVent.IndexEntry(12, False, CCommon.EProcessVentDeviceTypes.PVC, CFDataProcessVent.EGeraeteGroessen.GROESSE_HV, CFDataProcessVent.ERegisterTyp.TYP_C),
    New CFRegisterBaseProcessVent.IndexEntry(13, False, CCommon.EProcessVentDeviceTypes.PVC, CFDataProcessVent.EGeraeteGroessen.GROESSE_HV, CFDataProcessVent.ERegisterTyp.TYP_D)
  }

  #End Region

#Region " Constructors "

  ''' <summary>
  ''' Stores the four lookup keys without checking them, so an unsupported combination only shows up
  ''' later as -1 from GetIndex.
  ''' </summary>
  Public Sub New(ByVal i_dicResults As CDictObject, ByVal i_oData As IData, _
                 ByVal i_bHeizen As Boolean, ByVal i_eGeraeteTyp As CCommon.EProcessVentDeviceTypes, _
                 ByVal i_eGeraeteGroesse As CFDataProcessVent.EGeraeteGroessen, ByVal i_eRegisterTyp As CFDataProcessVent.ERegisterTyp)
    MyBase.New(i_dicResults, i_oData)
    Me.m_bHeizen = i_bHeizen
    Me.m_eGeraeteTyp = i_eGeraeteTyp
    Me.m_eGeraeteGroesse = i_eGeraeteGroesse
    Me.m_eRegisterTyp = i_eRegisterTyp
  End Sub

#End Region

#Region " Private Methods "

  ''' <summary>
  ''' Reads the requested key at this coil's column. GetIndex is rerun on every call instead of
  ''' being cached, and it always gives the same answer because it only reads fields set in the
  ''' constructor.
  ''' </summary>
  Protected Overrides Function GetValueZuluftTemperatur(ByVal i_strKey As String) As Double
    Return CFRegisterBaseProcessVent.dicZuluftTemperatur.Value(i_strKey, GetIndex)
  End Function

  Protected Overrides Function GetValueKondensatMenge(ByVal i_strKey As String) As Double
    Return CFRegisterBaseProcessVent.dicKondensatMenge.Value(i_strKey, GetIndex)
  End Function

  Protected Overrides Function GetValueDruckverlustWasser(ByVal i_strKey As String) As Double
    Return CFRegisterBaseProcessVent.dicDruckverlustWasser.Value(i_strKey, GetIndex)
  End Function

  ''' <summary>
  ''' Linear scan in which all four comparisons must hold and the first matching entry wins.
  ''' Example: heating False, PVC, GROESSE_HV, TYP_C returns 12, and the same keys with heating True
  ''' return 8.
  ''' </summary>
  Private Function GetIndex() As Integer
    For Each etry As CFRegisterBaseProcessVent.IndexEntry In oIndexEntries
      If etry.bHeizen = Me.m_bHeizen And _
          etry.eGeraeteTyp = Me.m_eGeraeteTyp And _
          etry.eGeraeteGroesse = Me.m_eGeraeteGroesse And _
          etry.eRegisterTyp = Me.m_eRegisterTyp Then
        Return etry.nIndex
      End If
    Next
    ' Nothing matched, for example for TYP_A or a PVH device type. The -1 is passed on as the
    ' column to the table lookup.
    Return -1
  End Function

#End Region

End Class

Public Class CFRegisterPVH
  Inherits CFRegisterHeating

#Region " Properties "

  Protected m_bHeizen As Boolean
  Protected m_eGeraeteTyp As CCommon.EProcessVentDeviceTypes
  Protected m_eGeraeteGroesse As CFDataProcessVent.EGeraeteGroessen
  Protected m_eRegisterTyp As CFDataProcessVent.ERegisterTyp

  ''' <summary>
  ''' Columns 0 to 5 are PVH coils with types A to C for each size. Columns 6 to 9 repeat the
  ''' heating entries of CFRegisterPVC, so a coil built here with device type PVC reads the same
  ''' column as a PVC cooling coil with heating True.
  ''' </summary>
  Private Shared oIndexEntries As CFRegisterBaseProcessVent.IndexEntry() = {
    New CFRegisterBaseProcessVent.IndexEntry(0, True, CCommon.EProcessVentDeviceTypes.PVH, CFDataProcessVent.EGeraeteGroessen.GROESSE_SV, CFDataProcessVent.ERegisterTyp.TYP_A),
    New CFRegisterBaseProcessVent.IndexEntry(1, True, CCommon.EProcessVentDeviceTypes.PVH, CFDataProcessVent.EGeraeteGroessen.GROESSE_SV, CFDataProcessVent.ERegisterTyp.TYP_B),
    New CFRegisterBaseProcessVent.IndexEntry(2, True, CCommon.EProcessVentDeviceTypes.PVH, CFDataProcessVent.EGeraeteGroessen.GROESSE_SV, CFDataProcessVent.ERegisterTyp.TYP_C),
    New CFRegisterBaseProcessVent.IndexEntry(3, True, CCommon.EProcessVentDeviceTypes.PVH, CFDataProcessVent.EGeraeteGroessen.GROESSE_HV, CFDataProcessVent.ERegisterTyp.TYP_A),
    New CFRegisterBaseProcessVent.IndexEntry(4, True, CCommon.EProcessVentDeviceTypes.PVH, CFDataProcessVent.EGeraeteGroessen.GROESSE_HV, CFDataProcessVent.ERegisterTyp.TYP_B),
    New CFRegisterBaseProcessVent.IndexEntry(5, True, CCommon.EProcessVentDeviceTypes.PVH, CFDataProcessVent.EGeraeteGroessen.GROESSE_HV, CFDataProcessVent.ERegisterTyp.TYP_C),
    New CFRegisterBaseProcessVent.IndexEntry(6, True, CCommon.EProcessVentDeviceTypes.PVC, CFDataProcessVent.EGeraeteGroessen.GROESSE_SV, CFDataProcessVent.ERegisterTyp.TYP_C),
    New CFRegisterBaseProcessVent.IndexEntry(7, True, CCommon.EProcessVentDeviceTypes.PVC, CFDataProcessVent.EGeraeteGroessen.GROESSE_SV, CFDataProcessVent.ERegisterTyp.TYP_D),
    New CFRegisterBaseProcessVent.IndexEntry(8, True, CCommon.EProcessVentDeviceTypes.PVC, CFDataProcessVent.EGeraeteGroessen.GROESSE_HV, CFDataProcessVent.ERegisterTyp.TYP_C),
    New CFRegisterBaseProcessVent.IndexEntry(9, True, CCommon.EProcessVentDeviceTypes.PVC, CFDataProcessVent.EGeraeteGroessen.GROESSE_HV, CFDataProcessVent.ERegisterTyp.TYP_D)
  }

  #End Region

#Region " Constructors "

  ''' <summary>
  ''' There is no heating parameter. m_bHeizen is fixed to True, so GetIndex can use the same
  ''' four-field match and only entries with bHeizen True can ever match.
  ''' </summary>
  Public Sub New(ByVal i_dicResults As CDictObject, ByVal i_oData As IData, _
                 ByVal i_eGeraeteTyp As CCommon.EProcessVentDeviceTypes, _
                 ByVal i_eGeraeteGroesse As CFDataProcessVent.EGeraeteGroessen, ByVal i_eRegisterTyp As CFDataProcessVent.ERegisterTyp)
    MyBase.New(i_dicResults, i_oData)
    Me.m_bHeizen = True
    Me.m_eGeraeteTyp = i_eGeraeteTyp
    Me.m_eGeraeteGroesse = i_eGeraeteGroesse
    Me.m_eRegisterTyp = i_eRegisterTyp
  End Sub

  #End Region

#Region " Private Methods "

  Protected Overrides Function GetValueZuluftTemperatur(ByVal i_strKey As String) As Double
    Return CFRegisterBaseProcessVent.dicZuluftTemperatur.Value(i_strKey, GetIndex)
  End Function

  Protected Overrides Function GetValueKondensatMenge(ByVal i_strKey As String) As Double
    Return CFRegisterBaseProcessVent.dicKondensatMenge.Value(i_strKey, GetIndex)
  End Function

  Protected Overrides Function GetValueDruckverlustWasser(ByVal i_strKey As String) As Double
    Return CFRegisterBaseProcessVent.dicDruckverlustWasser.Value(i_strKey, GetIndex)
  End Function

  ''' <summary>
  ''' Example: PVH, GROESSE_HV, TYP_B returns 4, while PVH with TYP_D matches no entry and returns
  ''' -1.
  ''' </summary>
  Private Function GetIndex() As Integer
    For Each etry As CFRegisterBaseProcessVent.IndexEntry In oIndexEntries
      If etry.bHeizen = Me.m_bHeizen And _
          etry.eGeraeteTyp = Me.m_eGeraeteTyp And _
          etry.eGeraeteGroesse = Me.m_eGeraeteGroesse And _
          etry.eRegisterTyp = Me.m_eRegisterTyp Then
        Return etry.nIndex
      End If
    Next
    Return -1
  End Function

#End Region

End Class

''' <summary>
''' Heating coil of the PV units, which come in one coil per size; it reads columns 14 and 15 of
''' the CFRegisterBaseProcessVent tables.
''' </summary>
Public Class CFRegisterPV
  Inherits CFRegisterHeating

  Protected m_eGeraeteGroesse As CFDataProcessVent.EGeraeteGroessen

  Public Sub New(ByVal i_dicResults As CDictObject, ByVal i_oData As IData, ByVal i_eGeraeteGroesse As CFDataProcessVent.EGeraeteGroessen)
    MyBase.New(i_dicResults, i_oData)
    Me.m_eGeraeteGroesse = i_eGeraeteGroesse
  End Sub

  Protected Overrides Function GetValueZuluftTemperatur(ByVal i_strKey As String) As Double
    Return CFRegisterBaseProcessVent.dicZuluftTemperatur.Value(i_strKey, GetIndex)
  End Function

  Protected Overrides Function GetValueKondensatMenge(ByVal i_strKey As String) As Double
    Return CFRegisterBaseProcessVent.dicKondensatMenge.Value(i_strKey, GetIndex)
  End Function

  Protected Overrides Function GetValueDruckverlustWasser(ByVal i_strKey As String) As Double
    Return CFRegisterBaseProcessVent.dicDruckverlustWasser.Value(i_strKey, GetIndex)
  End Function

  ''' <summary>
  ''' GROESSE_SV gives 14, and any other size gives 15. Unlike the other two classes, this one never
  ''' returns -1.
  ''' </summary>
  Private Function GetIndex() As Integer
    If Me.m_eGeraeteGroesse = CFDataProcessVent.EGeraeteGroessen.GROESSE_SV Then Return 14
    Return 15
  End Function

End Class
