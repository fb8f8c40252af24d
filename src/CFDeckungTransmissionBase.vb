''' <summary>
''' Share of the heat output left to cover the transmission losses of the hall once the
''' ventilation heat demand is met.
''' </summary>
Public Class CFDeckungTransmissionBase
    Inherits CFCalculateResults

    Public Sub New(ByVal i_dicResults As CDictObject, ByVal i_oData As IData)
        MyBase.New(i_dicResults, i_oData)
    End Sub

    Public Overridable Overloads Sub Calculate(ByVal Q As Double, ByVal Q_Lueftung As Double, ByVal i_strDeckungTransmission As String)
        Add(i_strDeckungTransmission, Q - Q_Lueftung)
    End Sub

End Class
