Option Strict Off
Option Explicit On

Partial Public Class CFDataTWraw

    ''' <summary>
    ''' Keys must not be Nothing; each key maps to one array.
    ''' </summary>
    Private dicValuesRaw As Dictionary(Of String, Object())

End Class
