' Sets up CFCalculateRHCBase for size GROESSE_9 with GROESSE_RX, using TYP_D for heating and TYP_C
' for cooling. The base gives the third argument to CFRegisterRH and the fourth to CFRegisterRC.
Option Strict On
Option Explicit On
Public Class CFCalculateRHC9DCRX
    Inherits CFCalculateRHCBase

    Private Const GERAETE_GROESSE As CFDataRoofVent.EGeraeteGroessen = CFDataRoofVent.EGeraeteGroessen.GROESSE_9
    Private Const PWT_GROESSE As CFDataRoofVent.ERueckwaermzahl = CFDataRoofVent.ERueckwaermzahl.GROESSE_RX
    Private Const REGISTER_TYP As CFDataRoofVent.ERegisterTyp = CFDataRoofVent.ERegisterTyp.TYP_D
    Private Const REGISTER_TYP2 As CFDataRoofVent.ERegisterTyp = CFDataRoofVent.ERegisterTyp.TYP_C

    Public Sub New()
        MyBase.New(CFDataRoofVent.EGeraeteGroessen.GROESSE_9, CFDataRoofVent.ERueckwaermzahl.GROESSE_RX, CFDataRoofVent.ERegisterTyp.TYP_D, CFDataRoofVent.ERegisterTyp.TYP_C)
    End Sub
End Class
