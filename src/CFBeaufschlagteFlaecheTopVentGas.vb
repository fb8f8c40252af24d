''' <summary>
''' Floor area a gas unit covers at its air flow. The data give it as a straight line over the
''' flow: A = k_FL * V + f_FL. For TG size 6, 0.1076 * 7000 - 109 gives the nominal 644 at V_Nenn.
''' </summary>
Public Class CFBeaufschlagteFlaecheTopVentGas
    Inherits CFCalculateResults

    Public Sub New(ByVal i_dicResults As CDictObject, ByVal i_oData As IData)
        MyBase.New(i_dicResults, i_oData)
    End Sub

    Public Overridable Overloads Sub Calculate(ByVal V As Double, ByVal i_strBeaufschlagteFlaeche As String)
        Dim k_FL As Double = DataAsDbl("k_FL")
        Dim f_FL As Double = DataAsDbl("f_FL")
        Dim A As Double = k_FL * V + f_FL

        Add(i_strBeaufschlagteFlaeche, A)
        Add("k_FL", k_FL)
        Add("f_FL", f_FL)
    End Sub

End Class
