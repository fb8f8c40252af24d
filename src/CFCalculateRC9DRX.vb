' Passes device size GROESSE_9, ERueckwaermzahl GROESSE_RX and register type TYP_D to
' CFCalculateRCBase, which performs the calculation; the constants hold the same values.
Option Strict On
Option Explicit On
Public Class CFCalculateRC9DRX
    Inherits CFCalculateRCBase

    Private Const GERAETE_GROESSE As CFDataRoofVent.EGeraeteGroessen = CFDataRoofVent.EGeraeteGroessen.GROESSE_9
    Private Const PWT_GROESSE As CFDataRoofVent.ERueckwaermzahl = CFDataRoofVent.ERueckwaermzahl.GROESSE_RX
    Private Const REGISTER_TYP As CFDataRoofVent.ERegisterTyp = CFDataRoofVent.ERegisterTyp.TYP_D

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, CFDataRoofVent.ERueckwaermzahl.GROESSE_RX, CFDataRoofVent.ERegisterTyp.TYP_D)
    End Sub
End Class
