''' <summary>
''' Holds five fixed tables of six limit values per input name and returns one row for a device by
''' its unit type: TP, CP, MP and SP each read their own table, any other unit type reads the
''' general one. All five tables share the same seven keys, which are matched case-sensitively.
''' </summary>
Public Class CFInputLimitsTopVent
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

	Private Shared dicTopVent As New Dictionary(Of String, Double())() From { _
	 {"TAussen", New Double() {-60.0, 15.0, -12.0, 0.0, 50.0, 25.0 + 7.0}}, _
	 {"RFAussen", New Double() {0.0, 100.0, 90.0, 0.0, 90.0, 40.0}}, _
	 {"TAbluft", New Double() {0.0, 45.0, 22.0, 0.0, 45.0, 28.0}}, _
   {"RFInnen", New Double() {0.0, 70.0, 30.0, 0.0, 70.0, 50.0}}, _
   {"TRaum", New Double() {0.0, 40.0, 20.0, 0.0, 40.0, 26.0}}, _
	 {"TVorlauf", New Double() {30.0, 90.0, 60.0, 5.0, 28.0, 6.0}}, _
   {"TRuecklauf", New Double() {20.0, 80.0, 40.0, 8.0, 40.0, 12.0}} _
	}

	''' <summary>
	''' The TP, CP, MP and SP tables hold identical values but are separate instances, so editing
	''' one unit type's row leaves the others untouched.
	''' </summary>
	Private Shared dicTopVentTP As New Dictionary(Of String, Double())() From {
	 {"TAussen", New Double() {-25.0, 24.0, -12.0, -15.0, 48.0, 25.0 + 7.0}},
	 {"RFAussen", New Double() {0.0, 100.0, 90.0, 0.0, 90.0, 40.0}},
	 {"TAbluft", New Double() {14.0, 30.0, 22.0, 17.0, 32.0, 28.0}},
   {"RFInnen", New Double() {0.0, 70.0, 30.0, 0.0, 70.0, 50.0}},
   {"TRaum", New Double() {12.0, 30.0, 20.0, 15.0, 32.0, 26.0}},
	 {"TVorlauf", New Double() {30.0, 90.0, 60.0, 5.0, 28.0, 6.0}},
   {"TRuecklauf", New Double() {20.0, 80.0, 40.0, 8.0, 40.0, 12.0}}
	}

	Private Shared dicTopVentCP As New Dictionary(Of String, Double())() From {
	 {"TAussen", New Double() {-25.0, 24.0, -12.0, -15.0, 48.0, 25.0 + 7.0}},
	 {"RFAussen", New Double() {0.0, 100.0, 90.0, 0.0, 90.0, 40.0}},
	 {"TAbluft", New Double() {14.0, 30.0, 22.0, 17.0, 32.0, 28.0}},
   {"RFInnen", New Double() {0.0, 70.0, 30.0, 0.0, 70.0, 50.0}},
   {"TRaum", New Double() {12.0, 30.0, 20.0, 15.0, 32.0, 26.0}},
	 {"TVorlauf", New Double() {30.0, 90.0, 60.0, 5.0, 28.0, 6.0}},
   {"TRuecklauf", New Double() {20.0, 80.0, 40.0, 8.0, 40.0, 12.0}}
	}

	Private Shared dicTopVentMP As New Dictionary(Of String, Double())() From {
	 {"TAussen", New Double() {-25.0, 24.0, -12.0, -15.0, 48.0, 25.0 + 7.0}},
	 {"RFAussen", New Double() {0.0, 100.0, 90.0, 0.0, 90.0, 40.0}},
	 {"TAbluft", New Double() {14.0, 30.0, 22.0, 17.0, 32.0, 28.0}},
   {"RFInnen", New Double() {0.0, 70.0, 30.0, 0.0, 70.0, 50.0}},
   {"TRaum", New Double() {12.0, 30.0, 20.0, 15.0, 32.0, 26.0}},
	 {"TVorlauf", New Double() {30.0, 90.0, 60.0, 5.0, 28.0, 6.0}},
   {"TRuecklauf", New Double() {20.0, 80.0, 40.0, 8.0, 40.0, 12.0}}
	}

	Private Shared dicTopVentSP As New Dictionary(Of String, Double())() From {
	 {"TAussen", New Double() {-25.0, 24.0, -12.0, -15.0, 48.0, 25.0 + 7.0}},
	 {"RFAussen", New Double() {0.0, 100.0, 90.0, 0.0, 90.0, 40.0}},
	 {"TAbluft", New Double() {14.0, 30.0, 22.0, 17.0, 32.0, 28.0}},
   {"RFInnen", New Double() {0.0, 70.0, 30.0, 0.0, 70.0, 50.0}},
   {"TRaum", New Double() {12.0, 30.0, 20.0, 15.0, 32.0, 26.0}},
	 {"TVorlauf", New Double() {30.0, 90.0, 60.0, 5.0, 28.0, 6.0}},
	 {"TRuecklauf", New Double() {20.0, 80.0, 40.0, 8.0, 40.0, 12.0}}
	}

	Public Shared Function GetLimits(ByVal i_eDevice As CCommon.TDeviceDescription, ByVal i_strInput As String) As Double()
		Try
			' Unit types outside the four cases fall through past End Select to the general table,
			' whose TAussen range is -60 to 15 instead of -25 to 24.
			Select Case i_eDevice.UnitType
				Case CCommon.ETopVentDeviceTypes.TP
					' For a TP unit and "TRaum" this returns {12, 30, 20, 15, 32, 26}; a unit of
					' another type gets {0, 40, 20, 0, 40, 26}.
					Return CFInputLimitsTopVent.dicTopVentTP(i_strInput)
				Case CCommon.ETopVentDeviceTypes.CP
					Return CFInputLimitsTopVent.dicTopVentCP(i_strInput)
				Case CCommon.ETopVentDeviceTypes.MP
					Return CFInputLimitsTopVent.dicTopVentMP(i_strInput)
				Case CCommon.ETopVentDeviceTypes.SP
					Return CFInputLimitsTopVent.dicTopVentSP(i_strInput)
			End Select

			Return CFInputLimitsTopVent.dicTopVent(i_strInput)
		Catch exc As Exception
			' Wraps any lookup error, such as a missing key or a Nothing input name, into a plain
			' Exception whose message names class, unit type, input and the original message; the
			' original exception object is not attached as inner exception.
			Throw New Exception(String.Format("CFInputLimitsTopVent.GetLimits: UnitType '{0}', Input:'{1}', Exc:{2}", i_eDevice.UnitType, i_strInput, exc.Message))
		End Try
	End Function

End Class
