'=======================================================================================
' als Ablösung T_V_raw_data, V_raw_Data
' The rows of dicValuesRaw are placeholders, not measured product data.
'=======================================================================================

Public Class CFDataTVraw

  ''' <summary>
  ''' Matches the 12 fields of RawData and the second dimension of dicValuesRaw, so code walking a
  ''' row by column stays within 0 to ROW_LENGTH - 1.
  ''' </summary>
  Public Const ROW_LENGTH As Integer = 12 ' Anzahl Spalten pro Zeile im TVrawData Array

  ''' <summary>
  ''' Typed form of one dicValuesRaw row. The field order mirrors the column order, from the row id
  ''' in column 0 to the combined temperature text in column 11.
  ''' </summary>
  Public Structure RawData
    Public nId As Integer
    Public strVR As String
    Public nAirFlow As Integer
    Public nAirTempIn As Integer
    Public nWaterTempIn As Integer
    Public nWaterTempOut As Integer
    Public dblCapacity As Double
    Public dblAirTempOut As Double
    Public dblFldMassFlow As Double
    Public dblFldPressureDrop As Double
    Public nAntiFreez As Integer
    ''' <summary>
    ''' In each row of dicValuesRaw, this equals columns 4 and 5 joined by a slash, so 40 and 20
    ''' give "40/20".
    ''' </summary>
    Public strCombtemp As String

    ''' <summary>
    ''' Builds a row from untyped cells such as dicValuesRaw(i, 0 to 11). CInt rounds a fractional
    ''' cell to the nearest even integer, so 2.5 becomes 2, and a cell that cannot be converted
    ''' throws InvalidCastException.
    ''' </summary>
    Public Sub New(ByVal i_nId As Object, ByVal i_strVR As Object, ByVal i_nAirFlow As Object, _
                   ByVal i_nAirTempIn As Object, ByVal i_nWaterTempIn As Object, ByVal i_nWaterTempOut As Object, _
                   ByVal i_dblCapacity As Object, ByVal i_dblAirTempOut As Object, _
                   ByVal i_dblFldMassFlow As Object, ByVal i_dblFldPressureDrop As Object, _
                   ByVal i_nAntiFreez As Object, ByVal i_strCombtemp As Object)
      nId = CInt(i_nId)
      strVR = CStr(i_strVR)
      nAirFlow = CInt(i_nAirFlow)
      nAirTempIn = CInt(i_nAirTempIn)
      nWaterTempIn = CInt(i_nWaterTempIn)
      nWaterTempOut = CInt(i_nWaterTempOut)
      dblCapacity = CDbl(i_dblCapacity)
      dblAirTempOut = CDbl(i_dblAirTempOut)
      dblFldMassFlow = CDbl(i_dblFldMassFlow)
      dblFldPressureDrop = CDbl(i_dblFldPressureDrop)
      nAntiFreez = CInt(i_nAntiFreez)
      strCombtemp = CStr(i_strCombtemp)
    End Sub

    ''' <summary>
    ''' Overload resolution picks this typed constructor when each argument already has the declared
    ''' type, so no conversion takes place.
    ''' </summary>
    Public Sub New(ByVal i_nId As Integer, ByVal i_strVR As String, _
                   ByVal i_nAirFlow As Integer, ByVal i_nAirTempIn As Integer, _
                   ByVal i_nWaterTempIn As Integer, ByVal i_nWaterTempOut As Integer, _
                   ByVal i_dblCapacity As Double, ByVal i_dblAirTempOut As Double, _
                   ByVal i_dblFldMassFlow As Double, ByVal i_dblFldPressureDrop As Double, _
                   ByVal i_nAntiFreez As Integer, ByVal i_strCombtemp As String)
      nId = i_nId
      strVR = i_strVR
      nAirFlow = i_nAirFlow
      nAirTempIn = i_nAirTempIn
      nWaterTempIn = i_nWaterTempIn
      nWaterTempOut = i_nWaterTempOut
      dblCapacity = i_dblCapacity
      dblAirTempOut = i_dblAirTempOut
      dblFldMassFlow = i_dblFldMassFlow
      dblFldPressureDrop = i_dblFldPressureDrop
      nAntiFreez = i_nAntiFreez
      strCombtemp = i_strCombtemp
    End Sub
  End Structure

  ''' <summary>
  ''' Each row holds ROW_LENGTH cells. Placeholder rows, not measured data: one row per unit and
  ''' fan speed air flow at the panel defaults (room 0 °C, flow/return 40/20, water); any other
  ''' combination finds no row.
  ''' </summary>
  Public Shared dicValuesRaw(,) As Object = {
    {1, "VR MINI", 1100, 0, 40, 20, 5.5, 14.9, 0.236, 4.0, 0, "40/20"},
    {2, "VR MINI", 1650, 0, 40, 20, 7.0, 12.7, 0.301, 6.0, 0, "40/20"},
    {3, "VR MINI", 2100, 0, 40, 20, 8.0, 11.4, 0.344, 8.0, 0, "40/20"},
    {4, "VR2", 2400, 0, 40, 20, 13.0, 16.2, 0.558, 5.0, 0, "40/20"},
    {5, "VR2", 3600, 0, 40, 20, 16.5, 13.7, 0.709, 7.5, 0, "40/20"},
    {6, "VR2", 4850, 0, 40, 20, 19.5, 12.0, 0.838, 10.0, 0, "40/20"},
    {7, "VR3", 3000, 0, 40, 20, 18.0, 17.9, 0.773, 6.0, 0, "40/20"},
    {8, "VR3", 4100, 0, 40, 20, 22.0, 16.0, 0.945, 8.5, 0, "40/20"},
    {9, "VR3", 5700, 0, 40, 20, 27.0, 14.1, 1.16, 12.0, 0, "40/20"}
  }

End Class
