' Computes a heating and cooling unit selection in one pass over a single result dictionary. After
' inputs and unit data are copied, the airflow step sets Volumenstrom and Luftvolumenfaktor, which
' both chains reuse. The heating chain passes T_ZuluftPWT_Heizen from its PWT step to the KH coil,
' then T_Zuluft and Heizleistung on to Ausblashoehe and Leistungsdaten. The cooling chain is
' passed none of the heating results. Its PWT step writes T_ZuluftPWT_Kuehlen, x_ZuluftPWT_Kuehlen
' and Rh_ZuluftPWT_Kuehlen for the KC coil. The coil's sensible and latent outputs, together with
' WRG_Leistung_Kuehlen from that PWT step, feed the cooling Leistungsdaten.
Imports Milazo.DBKernel
'------------------------------------------------------------------------------------------------------------------
' CFCalculateKHCBase
'------------------------------------------------------------------------------------------------------------------
''' <summary>
''' Heating and cooling variant. It runs the same heating chain as the KH variant, then a
''' cooling chain with its own heat recovery, coil and energy balance steps. All steps write to
''' one result dictionary.
''' </summary>
Public Class CFCalculateKHCBase : Inherits CFCalculateRoofVent : Implements ICalculate
#Region "Member Constants"
   ''' <summary>
   ''' Set to GROESSE_K1; the constructor stores the i_eRWZahl argument instead, and that stored
   ''' value is what both coil steps receive.
   ''' </summary>
   Protected Const PWT_GROESSE As CFDataRoofVent.ERueckwaermzahl = CFDataRoofVent.ERueckwaermzahl.GROESSE_K1
#End Region

	''' <summary>
	''' Takes two coil types. i_eRegisterTyp goes to the heating coil step and i_eRegisterTyp2 to
	''' the cooling coil step, and both go into CFDataKHC so the data object matches the pair.
	''' Swapping the arguments would hand each coil module the other's type.
	''' </summary>
	Public Sub New(ByVal i_eGeraeteGroesse As CFDataRoofVent.EGeraeteGroessen, _
								ByVal i_eRWZahl As CFDataRoofVent.ERueckwaermzahl, _
								ByVal i_eRegisterTyp As CFDataRoofVent.ERegisterTyp, _
								ByVal i_eRegisterTyp2 As CFDataRoofVent.ERegisterTyp)
		' MyBase.New must run first. Each instance owns a fresh CDictObject, so heating and
		' cooling results share one dictionary within a calculator but never across instances.
		MyBase.new(New CDictObject, _
								New CFDataKHC(i_eGeraeteGroesse, i_eRWZahl, i_eRegisterTyp, i_eRegisterTyp2))

		' Calculate reads these fields when it builds CFRegisterKH and CFRegisterKC. Both get the
		' same size and RWZ size but different coil types, the second from m_eRegisterTyp2.
		Me.m_eGeraeteGroesse = i_eGeraeteGroesse
		Me.m_eRWZahl = i_eRWZahl
		Me.m_eRegisterTyp = i_eRegisterTyp
		Me.m_eRegisterTyp2 = i_eRegisterTyp2
	End Sub

	''' <summary>
	''' Shadows plus Implements routes ICalculate.ValidatePortfolio here; the result is the base
	''' check's result unchanged.
	''' </summary>
	Public Shadows Function ValidatePortfolio() As Boolean Implements ICalculate.ValidatePortfolio
		Return MyBase.ValidatePortfolio()
	End Function

	''' <summary>
	''' Within each chain, a step reads keys written by the step before. The cooling chain needs
	''' only the shared V_Nenn, RWZ, Volumenstrom and Luftvolumenfaktor keys and the cooling inputs,
	''' so it must stay below those steps. The cooling PWT uses Calculate with the outdoor humidity,
	''' while the heating PWT uses CalculateNoFreezing with the exhaust humidity. Cooling output
	''' keys carry _Kuehlen or distinct names such as Kuehlleistung and Kondensatmenge, so no
	''' heating key is reused. Both coil modules get ERoofVentDeviceTypes.KHC.
	''' </summary>
	Public Overridable Overloads Sub Calculate(ByVal i_oInput As CFInput) Implements ICalculate.Calculate
		' Gtyp precedes the input block in the result, followed by an empty AddHinweis entry.
		Me.AddData("Gtyp")
		Me.AddHinweis("")

		'-----------------------------------------------------------------
		'---- Input Values copieren
		'-----------------------------------------------------------------
		Me.AddDelimiter("Input Data")
		' Copies every input unchanged. Beyond the heating inputs, the cooling steps read
		' T_Aussenluft_Kuehlen, Rh_Aussenluft_Kuehlen, T_Abluft_Kuehlen, T_Vorlauf_Kuehlen,
		' T_Ruecklauf_Kuehlen, T_Raumluft_Kuehlen and Medium_Kuehlen from m_dicResults, so they
		' must arrive through this loop before any step runs.
		For Each item As String In i_oInput.Input.Keys
			Me.m_dicResults.Add(item, i_oInput.Input.Item(item))
		Next

		'-----------------------------------------------------------------
		'---- Generic Data kopieren
		'-----------------------------------------------------------------
		Me.AddDelimiter("Generic Data")
		' V_Nenn is read by both PWT steps and both coil steps, and RWZ_Nom and RWZ_Ref by both
		' PWT steps. Each of these AddData calls must therefore precede the heating chain.
		Me.AddData("V_Nenn")
		Me.AddData("RWZ_Nom")
		Me.AddData("RWZ_Ref")
		Me.AddData("BeaufschlagteFlaeche_Nom")
		Me.AddData("Geraeteabstand_min")
		Me.AddData("Geraeteabstand_max")
		Me.AddData("Wandabstand_min")
		Me.AddData("Wandabstand_max")
		Me.AddData("Anschlussleistung")
		Me.AddData("Stromaufnahme_max")
		Me.AddData("Spannung")
		Me.AddData("Frequenz")
		Me.AddData("Wasserinhalt_Register")
		' Unlike the KH variant, this unit also carries separate water contents for the heating
		' and cooling coils beside Wasserinhalt_Register. All three go into the result and are not
		' read again in this method.
		Me.AddData("Wasserinhalt_Register_Heizen")
		Me.AddData("Wasserinhalt_Register_Kuehlen")
		' Only the heating PWT step takes an exhaust humidity, so only Rh_Abluft_Heizen is derived
		' here, equal to Rh_Raumluft_Heizen. For example, an input of 35 gives 35. The cooling PWT
		' step uses Rh_Aussenluft_Kuehlen from the input instead.
		Me.m_dicResults.Add("Rh_Abluft_Heizen", Me.m_dicResults.ValueDbl("Rh_Raumluft_Heizen"))

		'-----------------------------------------------------------------
		'---- Volumenstrom
		'-----------------------------------------------------------------
		Me.AddDelimiter("Berechnung Volumenstrom")
		'  Define Calculation Module
		Dim oVolumenstrom As New CFVolumenstromBase(Me.m_dicResults, Me.m_oData)
		'  Calculate
		oVolumenstrom.Calculate(Me.m_dicResults.ValueDbl("EingabeVolumenstrom"), _
														Me.m_dicResults.ValueBool("VolumenstromNominalBenutzen"), _
														"Volumenstrom", _
														"Luftvolumenfaktor")

		'-----------------------------------------------------------------
		'---- Beaufschlagte Flaeche
		'-----------------------------------------------------------------
		Me.AddDelimiter("Berechnung Beaufschlagte Flaeche")
		'  Define Calculation Module
		Dim oBeaufschlagteFlaeche As New CFBeaufschlagteFlaecheBase(Me.m_dicResults, Me.m_oData)
		'  Calculate
		oBeaufschlagteFlaeche.Calculate(Me.m_dicResults.ValueDbl("Volumenstrom"), _
																		"BeaufschlagteFlaeche")

		'-----------------------------------------------------------------
		'---- Gewicht
		'-----------------------------------------------------------------
		Me.AddDelimiter("Berechnung Gewicht")
		'  Define Calculation Module
		Dim oGewicht As New CFGewichtBase(Me.m_dicResults, Me.m_oData)
		'  Calculate
		oGewicht.Calculate(Me.m_dicResults.ValueBool("SchalldaempferAussen"), _
											 Me.m_dicResults.ValueBool("SchalldaempferInnen"), _
											"G_Gesamt")

		'-----------------------------------------------------------------
		'---- Elektrische Leistung
		'-----------------------------------------------------------------
		Me.AddDelimiter("Berechnung Elektrische Leistung")
		'  Define Calculation Module
		Dim oElektrischeLeistung As New CFElektrischeLeistungBase(Me.m_dicResults, Me.m_oData)
		'  Calculate
		oElektrischeLeistung.Calculate(Me.m_dicResults.ValueDbl("dp_Zul"), _
																	 Me.m_dicResults.ValueDbl("dp_Abl"), _
																	 Me.m_dicResults.ValueBool("SchalldaempferAussen"), _
																	 Me.m_dicResults.ValueBool("SchalldaempferInnen"), _
																	 Me.m_dicResults.ValueDbl("Luftvolumenfaktor"), _
																	 "ElektrischeLeistung")

		'-----------------------------------------------------------------
		'---- Schall
		'-----------------------------------------------------------------
		Me.AddDelimiter("Berechnung Schalldaten")
		'  Define Calculation Module
		Dim oSchall As New CFSchalldatenBase(Me.m_dicResults, Me.m_oData)
		'  Calculate
		oSchall.Calculate(Me.m_dicResults.ValueDbl("dp_Zul"), _
										  Me.m_dicResults.ValueDbl("dp_Abl"), _
										  Me.m_dicResults.ValueBool("SchalldaempferAussen"), _
										  Me.m_dicResults.ValueBool("SchalldaempferInnen"), _
										  Me.m_dicResults.ValueDbl("Luftvolumenfaktor"), _
											"Schalldruck_Aussenluft", _
										  "Schalldruck_Fortluft", _
										  "Schalldruck_Abluft", _
										  "Schalldruck_Zuluft")

		'-----------------------------------------------------------------
		'---- PWT Heizen
		'-----------------------------------------------------------------
		Me.AddDelimiter("Berechnung PWT (Heizen)")
		'  Define Calculation Module
		Dim oPWT As New CFPWTHeating(Me.m_dicResults, Me.m_oData)
		'  Calculate
		oPWT.CalculateNoFreezing(Me.m_dicResults.ValueDbl("V_Nenn"), _
														 Me.m_dicResults.ValueDbl("RWZ_Nom"), _
														 Me.m_dicResults.ValueDbl("RWZ_Ref"), _
														 Me.m_dicResults.ValueDbl("T_Aussenluft_Heizen"), _
														 Me.m_dicResults.ValueDbl("T_Abluft_Heizen"), _
														 Me.m_dicResults.ValueDbl("Rh_Abluft_Heizen"), _
														 Me.m_dicResults.ValueDbl("Volumenstrom"), _
														 Me.m_dicResults.ValueDbl("T_Raumluft_Heizen"), _
														 "T_ZuluftPWT_Heizen", _
														 "RWZ_Heizen_Nom", _
														 "RWZ_Heizen", _
														 "WRG_Leistung_Heizen")

		'-----------------------------------------------------------------
		'---- Register Heizen
		'-----------------------------------------------------------------
		Me.AddDelimiter("Berechnung Register (Heizen)")
		'  Define Calculation Module
		Dim oRegisterKH As New CFRegisterKH(Me.m_dicResults, Me.m_oData, CCommon.ERoofVentDeviceTypes.KHC, Me.m_eGeraeteGroesse, Me.m_eRWZahl, Me.m_eRegisterTyp)
		'  Calculate
		oRegisterKH.Calculate(Me.m_dicResults.ValueDbl("V_Nenn"), _
													Me.m_dicResults.ValueDbl("T_ZuluftPWT_Heizen"), _
													Me.m_dicResults.ValueDbl("T_Vorlauf_Heizen"), _
													Me.m_dicResults.ValueDbl("T_Ruecklauf_Heizen"), _
													Me.m_dicResults.ValueDbl("T_Raumluft_Heizen"), _
													Me.m_dicResults.Value("Medium"), _
													Me.m_dicResults.ValueDbl("Volumenstrom"), _
													Me.m_dicResults.ValueDbl("Luftvolumenfaktor"), _
													"T_Zuluft", _
													"Heizleistung", _
													"Wassermenge_Heizen", _
													"Druckverlust_Heizen")

		'-----------------------------------------------------------------
		'---- Ausblashoehe Heizen
		'-----------------------------------------------------------------
		Me.AddDelimiter("Berechnung Ausblashoehe (Heizen)")
		'  Define Calculation Module
		Dim oAusblashoehe As New CFAusblashoeheBase(Me.m_dicResults, Me.m_oData)
		'  Calculate
		oAusblashoehe.Calculate(Me.m_dicResults.ValueDbl("Volumenstrom"), _
														Me.m_dicResults.ValueDbl("T_Raumluft_Heizen"), _
														Me.m_dicResults.ValueDbl("T_Zuluft"), _
														"Ausblashoehe")

		'-----------------------------------------------------------------
		'---- Leistungsdaten Heizen
		'-----------------------------------------------------------------
		Me.AddDelimiter("Berechnung Leistungsdaten (Heizen)")
		'  Define Calculation Module
		Dim oLeistungsdatenKH As New CFLeistungsdatenHeating(Me.m_dicResults, Me.m_oData)
		'  Calculate
		oLeistungsdatenKH.Calculate(Me.m_dicResults.ValueDbl("Volumenstrom"), _
																Me.m_dicResults.ValueDbl("T_Aussenluft_Heizen"), _
																Me.m_dicResults.ValueDbl("T_Raumluft_Heizen"), _
																Me.m_dicResults.ValueDbl("WRG_Leistung_Heizen"), _
																Me.m_dicResults.ValueDbl("Heizleistung"), _
																"InstallierteHeizleistung", _
																"LueftungsWaermebedarf", _
																"EnergieRueckgewinnung_Heizen", _
																"DeckungTransmission_Heizen")

		'-----------------------------------------------------------------
		'---- PWT Kuehlen
		'-----------------------------------------------------------------
		Me.AddDelimiter("Berechnung PWT (Kuehlen)")
		'  Define Calculation Module
		Dim oPWTc As New CFPWTCooling(Me.m_dicResults, Me.m_oData)
		'  Calculate
		oPWTc.Calculate(Me.m_dicResults.ValueDbl("V_Nenn"), _
										Me.m_dicResults.ValueDbl("RWZ_Nom"), _
										Me.m_dicResults.ValueDbl("RWZ_Ref"), _
										Me.m_dicResults.ValueDbl("T_Aussenluft_Kuehlen"), _
										Me.m_dicResults.ValueDbl("Rh_Aussenluft_Kuehlen"), _
										Me.m_dicResults.ValueDbl("T_Abluft_Kuehlen"), _
										Me.m_dicResults.ValueDbl("Volumenstrom"), _
										"T_ZuluftPWT_Kuehlen", _
										"x_ZuluftPWT_Kuehlen", _
										"Rh_ZuluftPWT_Kuehlen", _
										"RWZ_Kuehlen", _
										"WRG_Leistung_Kuehlen")

		'-----------------------------------------------------------------
		'---- Register Kuehlen
		'-----------------------------------------------------------------
		Me.AddDelimiter("Berechnung Register (Kuehlen)")
		'  Define Calculation Module
		Dim oRegisterKC As New CFRegisterKC(Me.m_dicResults, Me.m_oData, CCommon.ERoofVentDeviceTypes.KHC, Me.m_eGeraeteGroesse, Me.m_eRWZahl, Me.m_eRegisterTyp2)
		'  Calculate
		oRegisterKC.Calculate(Me.m_dicResults.ValueDbl("V_Nenn"), _
													Me.m_dicResults.ValueDbl("T_ZuluftPWT_Kuehlen"), _
													Me.m_dicResults.ValueDbl("x_ZuluftPWT_Kuehlen"), _
													Me.m_dicResults.ValueDbl("Rh_ZuluftPWT_Kuehlen"), _
													Me.m_dicResults.ValueDbl("T_Vorlauf_Kuehlen"), _
													Me.m_dicResults.ValueDbl("T_Ruecklauf_Kuehlen"), _
													Me.m_dicResults.ValueDbl("T_Raumluft_Kuehlen"), _
													Me.m_dicResults.Value("Medium_Kuehlen"), _
													Me.m_dicResults.ValueDbl("Volumenstrom"), _
													Me.m_dicResults.ValueDbl("Luftvolumenfaktor"), _
													"T_Zuluft_Kuehlen", _
													"Rh_Zuluft_Kuehlen_Nom", _
													"Kuehlleistung", _
													"Kuehlleistung_sensibel", _
													"Kuehlleistung_latent", _
													"Kondensatmenge", _
													"Wassermenge_Kuehlen", _
													"Druckverlust_Kuehlen")

		'-----------------------------------------------------------------
		'---- Leistungsdaten Kuehlen
		'-----------------------------------------------------------------
		Me.AddDelimiter("Berechnung Leistungsdaten (Kuehlen)")
		'  Define Calculation Module
		Dim oLeistungsdatenKC As New CFLeistungsdatenCooling(Me.m_dicResults, Me.m_oData)
		'  Calculate
		oLeistungsdatenKC.Calculate(Me.m_dicResults.ValueDbl("Volumenstrom"), _
																Me.m_dicResults.ValueDbl("T_Aussenluft_Kuehlen"), _
																Me.m_dicResults.ValueDbl("T_Raumluft_Kuehlen"), _
																Me.m_dicResults.ValueDbl("WRG_Leistung_Kuehlen"), _
																Me.m_dicResults.ValueDbl("Kuehlleistung_sensibel"), _
																Me.m_dicResults.ValueDbl("Kuehlleistung_latent"), _
																"InstallierteKaelteleistung", _
																"LueftungsKaeltebedarf_sensibel", _
																"EnergieRueckgewinnung_Kuehlen", _
																"DeckungTransmission_Kuehlen")

	End Sub

End Class
