' Binds CFCalculateRBase to GROESSE_6 and GROESSE_RX through a parameterless constructor; the
' private constants hold the same two values.
Option Explicit On
Option Strict On


Public Class CFCalculateR6RX
    Inherits CFCalculateRBase

    Private Const GERAETE_GROESSE As CFDataRoofVent.EGeraeteGroessen = CFDataRoofVent.EGeraeteGroessen.GROESSE_6
    Private Const PWT_GROESSE As CFDataRoofVent.ERueckwaermzahl = CFDataRoofVent.ERueckwaermzahl.GROESSE_RX

#Region " Constructor "
    Public Sub New()
        MyBase.New(CFDataRoofVent.EGeraeteGroessen.GROESSE_6, CFDataRoofVent.ERueckwaermzahl.GROESSE_RX)
    End Sub
#End Region

End Class
