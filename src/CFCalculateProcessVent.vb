''' <summary>
''' Base of the process unit calculators (PV, PVH, PVC).
''' </summary>
Public Class CFCalculateProcessVent
    Inherits CFCalculateResults

    Protected m_eGeraeteGroesse As CFDataProcessVent.EGeraeteGroessen = CFDataProcessVent.EGeraeteGroessen.GROESSE_SV
    Protected m_eRegisterTyp As CFDataProcessVent.ERegisterTyp = CFDataProcessVent.ERegisterTyp.TYP_A

    Public Sub New(ByVal i_dicResults As CDictObject, ByVal i_oData As IData)
        MyBase.New(i_dicResults, i_oData)
    End Sub

End Class
