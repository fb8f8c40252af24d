''' <summary>
''' Discharge height of the R units, which have no heating coil: their supply air leaves the
''' heat recovery no warmer than the room in the heating case, which is no fault. The height is
''' then not defined (NaN), without the hint of CFAusblashoeheBase; warmer supply air is
''' calculated as there.
''' </summary>
Public Class CFAusblashoeheR
    Inherits CFAusblashoeheBase

    Public Sub New(ByVal i_dicResults As CDictObject, ByVal i_oData As IData)
        MyBase.New(i_dicResults, i_oData)
    End Sub

    Public Overrides Sub Calculate(ByVal V As Double, ByVal T_Raum_Heizen As Double, ByVal T_Zuluft_Heizen As Double, ByVal i_strAusblashoehe As String)
        If Math.Round(T_Zuluft_Heizen, 1) > Math.Round(T_Raum_Heizen, 1) Then
            MyBase.Calculate(V, T_Raum_Heizen, T_Zuluft_Heizen, i_strAusblashoehe)
        Else
            Add(i_strAusblashoehe, Double.NaN)
            Add("Ausblasdurchmesser", DataAsDbl("Ausblasdurchmesser"))
            Add("HH", Double.NaN)
        End If
    End Sub

End Class
