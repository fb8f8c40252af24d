' Binds CFCalculateRPBase to device size 9 and heat-pump type P_BG9.
Imports Milazo.RenteRa.CFDataRoofVent

'--------------------------------------------------------------------------------------------
' Class CFCalculateRP9P
'--------------------------------------------------------------------------------------------
Public Class CFCalculateRP9P
    Inherits CFCalculateRPBase

    '********************************************************************************************
    '* Private Constants
    '********************************************************************************************
#Region "Private Constants"
    Private Const GERAETE_GROESSE As EGeraeteGroessen = EGeraeteGroessen.GROESSE_9
    Private Const WPTYP As EWPTyp = EWPTyp.TYP_P_BG9
#End Region


    ''' <summary>
    ''' Unlike the L and N variants of size 9, this constructor has no ReDim, so m_arDevicePortFolio
    ''' stays as the base construction leaves it.
    ''' </summary>
    Public Sub New()
        MyBase.New(GERAETE_GROESSE, WPTYP)
    End Sub

End Class
