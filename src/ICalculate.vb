''' <summary>
''' A calculator of one unit variant, as CFCalculate runs it.
''' </summary>
Public Interface ICalculate
    Function ValidatePortfolio() As Boolean
    Sub Calculate(ByVal i_oInput As CFInput)
End Interface
