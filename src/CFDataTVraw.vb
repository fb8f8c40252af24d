'=======================================================================================
' als Ablösung T_V_raw_data, V_raw_Data
'=======================================================================================

Public Class CFDataTVraw

  ''' <summary>
  ''' Must equal the number of fields in RawData and the number of arguments of its constructors.
  ''' </summary>
  Public Const ROW_LENGTH As Integer = 12 ' Anzahl Spalten pro Zeile im TVrawData Array

  ''' <summary>
  ''' One measured performance record. Its field order matches the twelve columns counted by
  ''' ROW_LENGTH.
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
    Public strCombtemp As String

    ''' <summary>
    ''' Converts untyped cells. CInt rounds halves to even (2.5 gives 2), DBNull throws
    ''' InvalidCastException, and numeric strings are parsed with the current culture.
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
  ''' Stays Nothing until assigned elsewhere. Each row holds ROW_LENGTH cells.
  ''' </summary>
  Public Shared dicValuesRaw(,) As Object

End Class
