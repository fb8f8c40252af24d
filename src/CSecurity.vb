''' <summary>
''' STAND-IN. The cipher and the key of the portfolio keys are not part of the sources, and a
''' portfolio key is a licence check that stays in force. This stand-in refuses: Decrypt yields ""
''' for every text, so every key reads as portfolio Unknown, and Encrypt makes no key ("").
''' </summary>
Public Class CSecurity

    Public Function Encrypt(ByVal i_strPlain As String) As String
        Return ""
    End Function

    Public Function Decrypt(ByVal i_strEncrypted As String) As String
        Return ""
    End Function

End Class
