' Binds CFCalculateRPBase to device size 6 and heat-pump type P_BG6.
Imports Milazo.RenteRa.CFDataRoofVent

'--------------------------------------------------------------------------------------------
' Class CFCalculateRP6P
'--------------------------------------------------------------------------------------------
Public Class CFCalculateRP6P
    Inherits CFCalculateRPBase

    '********************************************************************************************
    '* Private Constants
    '********************************************************************************************
#Region "Private Constants"
    Private Const GERAETE_GROESSE As EGeraeteGroessen = EGeraeteGroessen.GROESSE_6
    Private Const WPTYP As EWPTyp = EWPTyp.TYP_P_BG6
#End Region

    ''' <summary>
    ''' Unlike the J and L variants, this constructor has no ReDim, so m_arDevicePortFolio stays
    ''' exactly as the base construction leaves it.
    ''' </summary>
    Public Sub New()
        MyBase.New(GERAETE_GROESSE, WPTYP)
    End Sub

End Class
