''' <summary>
''' Floor area one unit serves: the nominal area of the data, in proportion to the air flow.
''' </summary>
Public Class CFBeaufschlagteFlaecheBase
    Inherits CFCalculateResults

    Public Sub New(ByVal i_dicResults As CDictObject, ByVal i_oData As IData)
        MyBase.New(i_dicResults, i_oData)
    End Sub

    ''' <summary>
    ''' Example: 500 m² at V_Nenn 6000 m³/h give 400 m² at 4800 m³/h.
    ''' </summary>
    Public Overridable Overloads Sub Calculate(ByVal V As Double, ByVal i_strBeaufschlagteFlaeche As String)
        Dim BeaufschlagteFlaeche_Nom As Double = DataAsDbl("BeaufschlagteFlaeche_Nom")
        Add(i_strBeaufschlagteFlaeche, BeaufschlagteFlaeche_Nom * V / DataAsDbl("V_Nenn"))
        Add("BeaufschlagteFlaeche_Nom", BeaufschlagteFlaeche_Nom)
    End Sub

End Class
