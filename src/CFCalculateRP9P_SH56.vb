' Sets CFCalculateRPBase to size GROESSE_9 with EWPTyp TYP_SH56_BG9, then resets the device
' portfolio array.
Option Strict On
Option Explicit On
Public Class CFCalculateRP9P_SH56
    Inherits CFCalculateRPBase

    Private Const GERAETE_GROESSE As CFDataRoofVent.EGeraeteGroessen = CFDataRoofVent.EGeraeteGroessen.GROESSE_9
    Private Const WPTYP As CFDataRoofVent.EWPTyp = CFDataRoofVent.EWPTyp.TYP_SH56_BG9

    Public Sub New()
        MyBase.New(CFDataRoofVent.EGeraeteGroessen.GROESSE_9, CFDataRoofVent.EWPTyp.TYP_SH56_BG9)
        ' ReDim with upper bound 0 replaces any earlier array with a single empty element.
        ReDim m_arDevicePortFolio(0)
    End Sub
End Class
