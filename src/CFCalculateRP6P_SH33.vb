' Sets CFCalculateRPBase to size GROESSE_6 with EWPTyp TYP_SH33_BG6, then resets the device
' portfolio array.
Option Strict On
Option Explicit On
Public Class CFCalculateRP6P_SH33
    Inherits CFCalculateRPBase

    Private Const GERAETE_GROESSE As CFDataRoofVent.EGeraeteGroessen = CFDataRoofVent.EGeraeteGroessen.GROESSE_6
    Private Const WPTYP As CFDataRoofVent.EWPTyp = CFDataRoofVent.EWPTyp.TYP_SH33_BG6

    Public Sub New()
        MyBase.New(CFDataRoofVent.EGeraeteGroessen.GROESSE_6, CFDataRoofVent.EWPTyp.TYP_SH33_BG6)
        ' ReDim with upper bound 0 replaces any earlier array with a single empty element.
        ReDim m_arDevicePortFolio(0)
    End Sub

End Class
