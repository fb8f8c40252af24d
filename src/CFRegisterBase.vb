''' <summary>
''' Base of the heating, cooling and heat-pump coil steps and of their coefficient tables.
''' </summary>
Public Class CFRegisterBase
    Inherits CFCalculateResults

    Public Sub New(ByVal i_dicResults As CDictObject, ByVal i_oData As IData)
        MyBase.New(i_dicResults, i_oData)
    End Sub

End Class
