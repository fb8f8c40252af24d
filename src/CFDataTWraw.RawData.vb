' Unpacks one row of raw table data into a typed RawData value, where the row is looked up by a
' composite text key in dicValuesRaw. The five-parameter GetRawData only formats the key and
' passes it to the key overload. That overload copies the stored object array into a new RawData,
' and a missing key yields a default RawData instead of an error.
Partial Public Class CFDataTWraw


    ' structure with all raw data
    Structure RawData
        Public strType As String
        Public nAirFlow As Int32
        Public nAirTempIn As Int32
        Public dblCapacity As Double
        Public dblAirTempOut As Double
        Public dblFldMassFlow As Double
        Public dblFldPressureDrop As Double
        Public nAntiFreeze As Integer
        Public strCombtemp As String
        Public nTempDrop As Integer

        ''' <summary>
        ''' Reads exactly the first ten array elements, in the fixed order of the fields above. A
        ''' shorter array throws IndexOutOfRangeException, a value that CInt or CDbl cannot convert
        ''' throws InvalidCastException, and any extra elements are ignored.
        ''' </summary>
        Public Sub New(ByVal i_oValues() As Object)
            Dim nIndex As Integer = 0
            strType = CStr(i_oValues(nIndex)) : nIndex = nIndex + 1
            nAirFlow = CInt(i_oValues(nIndex)) : nIndex = nIndex + 1
            nAirTempIn = CInt(i_oValues(nIndex)) : nIndex = nIndex + 1
            dblCapacity = CDbl(i_oValues(nIndex)) : nIndex = nIndex + 1
            dblAirTempOut = CDbl(i_oValues(nIndex)) : nIndex = nIndex + 1
            dblFldMassFlow = CDbl(i_oValues(nIndex)) : nIndex = nIndex + 1
            dblFldPressureDrop = CDbl(i_oValues(nIndex)) : nIndex = nIndex + 1
            nAntiFreeze = CInt(i_oValues(nIndex)) : nIndex = nIndex + 1
            strCombtemp = CStr(i_oValues(nIndex)) : nIndex = nIndex + 1
            nTempDrop = CInt(i_oValues(nIndex)) : nIndex = nIndex + 1
        End Sub

    End Structure

    Public Function GetRawData(ByVal i_strType As String, ByVal i_nTRaum As Integer, ByVal i_nFreeze As Integer, ByVal i_nFlow As Integer, ByVal i_nReturn As Integer) As RawData
        ' The parameters are joined in order, with underscores between the first four and a slash
        ' before the last; for example "A", 20, 0, 3 and 7 give "A_20_0_3/7".
        Dim strKey As String = String.Format("{0}_{1}_{2}_{3}/{4}", i_strType, i_nTRaum, i_nFreeze, i_nFlow, i_nReturn)

        Return GetRawData(strKey)
    End Function

    Public Function GetRawData(ByVal i_strKey As String) As RawData
        If dicValuesRaw.ContainsKey(i_strKey) Then
            Dim oVal() As Object = dicValuesRaw.Item(i_strKey)
            Dim oRet As New RawData(oVal)
            Return oRet
        Else
            ' An unassigned structure has every numeric field 0 and every string Nothing, so
            ' callers must detect this default themselves.
            Dim oRet As RawData
            Return oRet
        End If
    End Function

End Class
