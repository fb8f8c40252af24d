''' <summary>
''' Holds two fixed tables of six limit values per input name and returns the row for a device,
''' choosing the RP table for RP units and the general table for every other unit type. Lookup
''' failures surface as one exception carrying unit type and input name.
''' </summary>
Public Class CFInputLimitsRoofVent
	'Namenstabelle
	'TAussen
	'RFAussen
	'TAbluft
	'RFInnen
	'TRaum
	'TVorlauf
	'TRuecklauf

	'Werte:
	'1: Wertebereich Min
	'2: Wertebereich Max
	'3: TAB1 Sollwert Min
	'4: TAB1 Sollwert Max
	'5: TAB1 Standard
	'6: TAB1 Istwert Max

	Private Shared dicRoofVent As New Dictionary(Of String, Double())() From { _
	 {"TAussen", New Double() {-60.0, 15.0, -12.0, 0.0, 50.0, 25.0 + 7.0}}, _
	 {"RFAussen", New Double() {0.0, 100.0, 90.0, 0.0, 90.0, 40.0}}, _
	 {"TAbluft", New Double() {0.0, 45.0, 22.0, 0.0, 45.0, 28.0}}, _
   {"RFInnen", New Double() {0.0, 70.0, 30.0, 0.0, 70.0, 50.0}}, _
   {"TRaum", New Double() {0.0, 40.0, 20.0, 0.0, 40.0, 26.0}}, _
	 {"TVorlauf", New Double() {30.0, 90.0, 60.0, 5.0, 28.0, 6.0}}, _
   {"TRuecklauf", New Double() {20.0, 80.0, 40.0, 8.0, 40.0, 12.0}} _
	}

	''' <summary>
	''' Same keys as the general table; only TAussen, TAbluft and TRaum differ, e.g. TAbluft is {14,
	''' 30, 22, 17, 32, 28} here versus {0, 45, 22, 0, 45, 28}.
	''' </summary>
	Private Shared dicRoofVentRP As New Dictionary(Of String, Double())() From { _
	 {"TAussen", New Double() {-25.0, 24.0, -12.0, -15.0,  48.0, 25.0 + 7.0}}, _
	 {"RFAussen", New Double() {0.0, 100.0, 90.0, 0.0,  90.0, 40.0}}, _
	 {"TAbluft", New Double() {14.0, 30.0, 22.0, 17.0, 32.0, 28.0}}, _
   {"RFInnen", New Double() {0.0,  70.0,  30.0,  0.0,  70.0, 50.0}}, _
	 {"TRaum", New Double() {12.0,  30.0,  20.0, 15.0,  32.0, 26.0}}, _
	 {"TVorlauf", New Double() {30.0, 90.0, 60.0, 5.0, 28.0, 6.0}}, _
   {"TRuecklauf", New Double() {20.0, 80.0, 40.0, 8.0, 40.0, 12.0}} _
	}

	Public Shared Function GetLimits(ByVal i_eDevice As CCommon.TDeviceDescription, ByVal i_strInput As String) As Double()
		Try
			Select Case i_eDevice.UnitType
				Case CCommon.ERoofVentDeviceTypes.RP
					Return CFInputLimitsRoofVent.dicRoofVentRP(i_strInput)
			End Select

			' Returns the stored array itself, so a caller that writes into it changes later
			' lookups.
			Return CFInputLimitsRoofVent.dicRoofVent(i_strInput)
		Catch exc As Exception
			Throw New Exception(String.Format("CFInputLimitsRoofVent.GetLimits: UnitType '{0}', Input:'{1}', Exc:{2}", i_eDevice.UnitType, i_strInput, exc.Message))
		End Try
	End Function
End Class
