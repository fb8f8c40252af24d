' Sets up CFCalculateRHCBase for size GROESSE_6 with GROESSE_RX, using TYP_C for both registers.
' The base gives the third argument to CFRegisterRH and the fourth to CFRegisterRC.
Option Strict On
Option Explicit On
Public Class CFCalculateRHC6CCRX
    Inherits CFCalculateRHCBase

    Private Const GERAETE_GROESSE As CFDataRoofVent.EGeraeteGroessen = CFDataRoofVent.EGeraeteGroessen.GROESSE_6
    Private Const PWT_GROESSE As CFDataRoofVent.ERueckwaermzahl = CFDataRoofVent.ERueckwaermzahl.GROESSE_RX
    Private Const REGISTER_TYP As CFDataRoofVent.ERegisterTyp = CFDataRoofVent.ERegisterTyp.TYP_C
    Private Const REGISTER_TYP2 As CFDataRoofVent.ERegisterTyp = CFDataRoofVent.ERegisterTyp.TYP_C

    Public Sub New()
        MyBase.New(CFDataRoofVent.EGeraeteGroessen.GROESSE_6, CFDataRoofVent.ERueckwaermzahl.GROESSE_RX, CFDataRoofVent.ERegisterTyp.TYP_C, CFDataRoofVent.ERegisterTyp.TYP_C)
    End Sub
End Class
