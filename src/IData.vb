''' <summary>
''' Read access to one unit's technical data. Value and ValueDbl read a key of the unit's table;
''' Index2 is the second selector of the table (the fan speed for TopVent units, -1 where a
''' table has none).
''' </summary>
Public Interface IData
    Property Index2 As Integer
    Function Value(ByVal i_strValue As String) As Object
    Function ValueDbl(ByVal i_strValue As String) As Double
End Interface
