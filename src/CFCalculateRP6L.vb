' Binds CFCalculateRPBase to device size 6 and heat-pump type L.
Imports Milazo.RenteRa.CFDataRoofVent

'--------------------------------------------------------------------------------------------
' Class CFCalculateRP6L
'--------------------------------------------------------------------------------------------
Public Class CFCalculateRP6L
    Inherits CFCalculateRPBase


    '********************************************************************************************
    '* Private Constants
    '********************************************************************************************
#Region "Private Constants"
    Private Const GERAETE_GROESSE As EGeraeteGroessen = EGeraeteGroessen.GROESSE_6
    Private Const WPTYP As EWPTyp = EWPTyp.TYP_L
#End Region


    Public Sub New()
        MyBase.New(GERAETE_GROESSE, WPTYP)

        ' ReDim without Preserve replaces the portfolio array with a new one-element array (upper
        ' bound 0) of default values. Any contents set by the base constructor are discarded, so
        ' this line must follow MyBase.New.
        ReDim m_arDevicePortFolio(0)

    End Sub

End Class
