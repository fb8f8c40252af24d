''' <summary>
''' Binds CFCalculateRBase to device size GROESSE_9 and ERueckwaermzahl value GROESSE_RX through its
''' constructor, adding no other behavior.
''' </summary>
Public Class CFCalculateR9RX

    Inherits CFCalculateRBase

    ' ----------------------
    ' Konstante Deklarationen
    ' ----------------------
    Private Const GERAETE_GROESSE As CFDataRoofVent.EGeraeteGroessen = CFDataRoofVent.EGeraeteGroessen.GROESSE_9
    Private Const PWT_GROESSE As CFDataRoofVent.ERueckwaermzahl = CFDataRoofVent.ERueckwaermzahl.GROESSE_RX

    Public Sub New()

        MyBase.New(GERAETE_GROESSE, PWT_GROESSE)

    End Sub

End Class
