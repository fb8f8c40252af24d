''' <summary>
''' Dispatches a limits lookup by device family to that family's table class, passing device and
''' input name through unchanged.
''' </summary>
Public Class CFInputLimits
	Public Shared Function GetLimits(ByVal i_eDevice As CCommon.TDeviceDescription, ByVal i_strInput As String) As Double()
		' Seven zeros, returned as is when the family matches none of the four cases.
		Dim dCodeBorders(6) As Double
		Select Case i_eDevice.Family
			Case CCommon.EFamilies.RoofVent
				dCodeBorders = CFInputLimitsRoofVent.GetLimits(i_eDevice, i_strInput)
			Case CCommon.EFamilies.TopVentGas
				dCodeBorders = CFInputLimitsTopVentGas.GetLimits(i_eDevice, i_strInput)
			Case CCommon.EFamilies.TopVent
				dCodeBorders = CFInputLimitsTopVent.GetLimits(i_eDevice, i_strInput)
			Case CCommon.EFamilies.ProcessVent
				dCodeBorders = CFInputLimitsProcessVent.GetLimits(i_eDevice, i_strInput)
		End Select
		Return dCodeBorders
	End Function
End Class
