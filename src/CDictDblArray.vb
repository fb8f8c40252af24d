''' <summary>
''' Maps string keys to arrays of doubles. GetKeyValuesAsList renders each entry as a "key: v1;v2;"
''' line, and Value reads one element, returning 0 whenever the lookup throws (missing or null key,
''' index out of range).
''' </summary>
Public Class CDictDblArray : Inherits Dictionary(Of String, Double())
    Public Function GetKeyValuesAsList() As String
        Dim str As String = ""
        For Each strKey As String In Keys
            Dim strValues As String = ""
            For Each dbl As Double In Me(strKey)
                strValues = String.Format("{0}{1};", strValues, dbl)
            Next dbl
            str = String.Format("{0}{1}: {2}{3}", str, strKey, strValues, vbNewLine)
        Next strKey
        Return str
    End Function

    Public Function Value(ByVal i_strKey As String, ByVal i_nIndex As Integer) As Double
        Try
            Return Me(i_strKey)(i_nIndex)
        Catch ex As Exception
            Return 0
        End Try
    End Function
End Class
