' Binds CFCalculateRHBase to GROESSE_9, GROESSE_RX and TYP_D through a parameterless constructor
' that passes these enum values to the base; the private constants hold the same three values.
Option Explicit On
Option Strict On


Public Class CFCalculateRH9DRX
    Inherits CFCalculateRHBase

    Private Const GERAETE_GROESSE As CFDataRoofVent.EGeraeteGroessen = CFDataRoofVent.EGeraeteGroessen.GROESSE_9
    Private Const PWT_GROESSE As CFDataRoofVent.ERueckwaermzahl = CFDataRoofVent.ERueckwaermzahl.GROESSE_RX
    Private Const REGISTER_TYP As CFDataRoofVent.ERegisterTyp = CFDataRoofVent.ERegisterTyp.TYP_D

#Region " Constructor "
    Public Sub New()
        MyBase.New(CFDataRoofVent.EGeraeteGroessen.GROESSE_9, CFDataRoofVent.ERueckwaermzahl.GROESSE_RX, CFDataRoofVent.ERegisterTyp.TYP_D)
    End Sub
#End Region

End Class
