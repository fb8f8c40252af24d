''' <summary>
''' Coefficient tables shared by the process-unit coils (CFRegisterPVH, CFRegisterPVC,
''' CFRegisterPV). Columns: 0-5 PVH heating (SV A, B, C, HV A, B, C), 6-9 PVC heating and 10-13
''' PVC cooling (SV C, D, HV C, D each), 14-15 PV heating (SV, HV).
''' PLACEHOLDERS: the process units' coil coefficients are not in the source. Every column is a
''' copy of the size-9 RX roof-unit coil with the same coil type in CFRegisterBaseRoofVent
''' (heating A-D = its columns 0-3, cooling C and D = its columns 5 and 6; PV, without a coil
''' type, takes A). They are not product data.
''' </summary>
Public Class CFRegisterBaseProcessVent
    Inherits CFRegisterBase

    Public Shared dicZuluftTemperatur As CDictDblArray
    Public Shared dicKondensatMenge As CDictDblArray
    Public Shared dicDruckverlustWasser As CDictDblArray

    ''' <summary>
    ''' Maps heating or cooling, device type, size and coil type to a column of the tables.
    ''' </summary>
    Public Structure IndexEntry
        Public nIndex As Integer
        Public bHeizen As Boolean
        Public eGeraeteTyp As CCommon.EProcessVentDeviceTypes
        Public eGeraeteGroesse As CFDataProcessVent.EGeraeteGroessen
        Public eRegisterTyp As CFDataProcessVent.ERegisterTyp

        Public Sub New(ByVal i_nIndex As Integer, ByVal i_bHeizen As Boolean, ByVal i_eGeraeteTyp As CCommon.EProcessVentDeviceTypes, ByVal i_eGeraeteGroesse As CFDataProcessVent.EGeraeteGroessen, ByVal i_eRegisterTyp As CFDataProcessVent.ERegisterTyp)
            nIndex = i_nIndex
            bHeizen = i_bHeizen
            eGeraeteTyp = i_eGeraeteTyp
            eGeraeteGroesse = i_eGeraeteGroesse
            eRegisterTyp = i_eRegisterTyp
        End Sub
    End Structure

    ''' <summary>
    ''' The roof-unit column each of the 16 columns copies (see the placeholder rule above).
    ''' </summary>
    Private Shared ReadOnly QUELLSPALTEN As Integer() = {0, 1, 2, 0, 1, 2, 2, 3, 2, 3, 5, 6, 5, 6, 0, 0}

    Shared Sub New()
        dicZuluftTemperatur = Kopie(CFRegisterBaseRoofVent.dicR_ZuluftTemperatur)
        dicKondensatMenge = Kopie(CFRegisterBaseRoofVent.dicR_KondensatMenge)
        dicDruckverlustWasser = Kopie(CFRegisterBaseRoofVent.dicR_DruckverlustWasser)
    End Sub

    Private Shared Function Kopie(ByVal i_dicQuelle As CDictDblArray) As CDictDblArray
        Dim dicKopie As New CDictDblArray
        For Each strKey As String In i_dicQuelle.Keys
            dicKopie.Add(strKey, QUELLSPALTEN.Select(Function(n) i_dicQuelle.Value(strKey, n)).ToArray())
        Next
        Return dicKopie
    End Function

    Public Sub New(ByVal i_dicResults As CDictObject, ByVal i_oData As IData)
        MyBase.New(i_dicResults, i_oData)
    End Sub

End Class
