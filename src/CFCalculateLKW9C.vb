' Fixes the LKW calculation to device size GROESSE_9, register type TYP_C and GROESSE_K1;
' CFCalculateLKWBase does all the calculating.
Option Strict On
Option Explicit On
Public Class CFCalculateLKW9C
    Inherits CFCalculateLKWBase

    Private Const GERAETE_GROESSE As CFDataRoofVent.EGeraeteGroessen = CFDataRoofVent.EGeraeteGroessen.GROESSE_9
    Private Const REGISTER_TYP As CFDataRoofVent.ERegisterTyp = CFDataRoofVent.ERegisterTyp.TYP_C

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, CFDataRoofVent.ERueckwaermzahl.GROESSE_K1, REGISTER_TYP)
    End Sub

End Class
