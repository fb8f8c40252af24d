' Computes heating and cooling results for a KC roof-vent unit: the constructor builds a CFDataKC
' from size, ERueckwaermzahl and register type and keeps the same three values in the inherited
' fields. Calculate loads input and generic data into m_dicResults, then runs a fixed chain of
' step objects sharing m_dicResults and m_oData; each writes results under the key names it is
' given, and later steps read them back. The cooling half reuses Volumenstrom from the heating
' half and adds its own PWT, register and performance steps. CFCalculateKC9D, CFCalculateKC9C and
' CFCalculateKC6C fix the size and register type.
Imports System.Math
''' <summary>CF Rechner der den Rooftopmoving bei gas kühlt </summary>
''' <remarks>Klasse</remarks>
Public Class CFCalculateKCBase
	Inherits CFCalculateRoofVent
	Implements ICalculate

	''' <summary>
	''' GROESSE_K1 is also the ERueckwaermzahl that each of the three variants below passes to the
	''' constructor.
	''' </summary>
	Protected Const PWT_GROESSE As CFDataRoofVent.ERueckwaermzahl = CFDataRoofVent.ERueckwaermzahl.GROESSE_K1

#Region "Constructor"
	''' <summary>Construktor des objekts</summary>
	''' <param name="i_eGeraeteGroesse">Geräteröße Roof</param>
	''' <param name="i_eRWZahl">Rückwärmzahl Roof</param>
	''' <param name="i_eRegisterTyp">Registertyp Roof</param>
	''' <remarks>Konstruktor</remarks>
	Public Sub New(ByVal i_eGeraeteGroesse As CFDataRoofVent.EGeraeteGroessen, _
					ByVal i_eRWZahl As CFDataRoofVent.ERueckwaermzahl, _
					ByVal i_eRegisterTyp As CFDataRoofVent.ERegisterTyp)
		' The base gets a new, empty CDictObject and a CFDataKC built from the parameters; the
		' three fields are set afterwards, replacing the GROESSE_6, GROESSE_RX and TYP_A defaults,
		' and are handed again to both register steps, so they must match the CFDataKC.
		MyBase.New(New CDictObject, New CFDataKC(i_eGeraeteGroesse, i_eRWZahl, i_eRegisterTyp))
		m_eGeraeteGroesse = i_eGeraeteGroesse
		m_eRWZahl = i_eRWZahl
		m_eRegisterTyp = i_eRegisterTyp
	End Sub

#End Region

#Region "Result-Calculating"

	'''<summary> Rechnerinstanz Wird in berechnung pf (Filter und Schallschutz) berechnet</summary>
	''' <returns>Abbruchbedingung</returns>
	''' <remarks>Funktion, Grenzwerte für Geräte werden getestet und validiert; Abbruchbedingung PF</remarks>
	Public Shadows Function ValidatePortfolio() As Boolean Implements ICalculate.ValidatePortfolio
		' Forwards to the base; the Implements clause makes this the ICalculate entry point
		' despite Shadows.
		Return MyBase.ValidatePortfolio()
	End Function

	''' <summary>Errechnen der Werte (Kältedaten zur Berechnung für PWT)</summary>
	''' <param name="i_oInput">Eingabedaten</param>
	''' <remarks>Subroutine</remarks>
	Public Overridable Overloads Sub Calculate(ByVal i_oInput As CFInput) Implements ICalculate.Calculate
		'Inputs werden geladen
		AddData("Gtyp")
		AddHinweis("")
		AddDelimiter("Input Data")
		' Each input entry is copied into m_dicResults before any step runs; the steps read user
		' values such as T_Vorlauf_Heizen, T_Ruecklauf_Kuehlen, Rh_Aussenluft_Kuehlen and Medium
		' from there.
		For Each sKey As String In i_oInput.Input.Keys
			m_dicResults.Add(sKey, i_oInput.Input(sKey))
		Next
		AddDelimiter("Generic Data")
		' V_Nenn, RWZ_Nom and RWZ_Ref are read from m_dicResults by both PWT steps and both
		' register steps, so keep these AddData calls before them.
		AddData("V_Nenn")
		AddData("RWZ_Nom")
		AddData("RWZ_Ref")
		AddData("BeaufschlagteFlaeche_Nom")
		AddData("Geraeteabstand_min")
		AddData("Geraeteabstand_max")
		AddData("Wandabstand_min")
		AddData("Wandabstand_max")
		AddData("Anschlussleistung")
		AddData("Stromaufnahme_max")
		AddData("Spannung")
		AddData("Frequenz")
		AddData("Wasserinhalt_Register")

		' Rh_Abluft_Heizen mirrors Rh_Raumluft_Heizen (40 stays 40) and is read only by the
		' heating PWT; the cooling PWT takes Rh_Aussenluft_Kuehlen instead.
		m_dicResults.Add("Rh_Abluft_Heizen", m_dicResults.ValueDbl("Rh_Raumluft_Heizen"))

		AddDelimiter("Berechnung Volumenstrom")
		'velocity calc
		Dim oVolumenstrom As New CFVolumenstromBase(m_dicResults, m_oData)
		' Writes Volumenstrom and Luftvolumenfaktor for both halves; the cooling PWT takes
		' Volumenstrom but not Luftvolumenfaktor.
		oVolumenstrom.Calculate(m_dicResults.ValueDbl("EingabeVolumenstrom"), m_dicResults.ValueBool("VolumenstromNominalBenutzen"), "Volumenstrom", "Luftvolumenfaktor")

		AddDelimiter("Berechnung Beaufschlagte Flaeche")
		'beaufschlagte Flaeche calc
		Dim oBeaufschlagteFlaeche As New CFBeaufschlagteFlaecheBase(m_dicResults, m_oData)
		oBeaufschlagteFlaeche.Calculate(m_dicResults.ValueDbl("Volumenstrom"), "BeaufschlagteFlaeche")

		AddDelimiter("Berechnung Gewicht")
		'weight calc
		Dim oGewicht As New CFGewichtBase(m_dicResults, m_oData)
		oGewicht.Calculate(m_dicResults.ValueBool("SchalldaempferAussen"), m_dicResults.ValueBool("SchalldaempferInnen"), "G_Gesamt")

		AddDelimiter("Berechnung Elektrische Leistung")
		'electrical power calc
		Dim oElektrischeLeistung As New CFElektrischeLeistungBase(m_dicResults, m_oData)
		oElektrischeLeistung.Calculate(m_dicResults.ValueDbl("dp_Zul"), m_dicResults.ValueDbl("dp_Abl"), _
			m_dicResults.ValueBool("SchalldaempferAussen"), m_dicResults.ValueBool("SchalldaempferInnen"), _
			m_dicResults.ValueDbl("Luftvolumenfaktor"), "ElektrischeLeistung")

		AddDelimiter("Berechnung Schalldaten")
		'sound calc
		Dim oSchalldaten As New CFSchalldatenBase(m_dicResults, m_oData)
		oSchalldaten.Calculate(m_dicResults.ValueDbl("dp_Zul"), m_dicResults.ValueDbl("dp_Abl"), _
			m_dicResults.ValueBool("SchalldaempferAussen"), m_dicResults.ValueBool("SchalldaempferInnen"), _
			m_dicResults.ValueDbl("Luftvolumenfaktor"), _
			"Schalldruck_Aussenluft", "Schalldruck_Fortluft", "Schalldruck_Abluft", "Schalldruck_Zuluft")

		AddDelimiter("Berechnung PWT (Heizen)")
		'Rückwaermungstauscher  calc
		Dim oPWTHeizen As New CFPWTHeating(m_dicResults, m_oData)
		' There is no device-type branch here: KC takes the no-freezing variant, so neither a
		' Vereisungsschutz flag nor Luftvolumenfaktor reaches the heating PWT.
		oPWTHeizen.CalculateNoFreezing(m_dicResults.ValueDbl("V_Nenn"), m_dicResults.ValueDbl("RWZ_Nom"), m_dicResults.ValueDbl("RWZ_Ref"), m_dicResults.ValueDbl("T_Aussenluft_Heizen"), m_dicResults.ValueDbl("T_Abluft_Heizen"), m_dicResults.ValueDbl("Rh_Abluft_Heizen"), m_dicResults.ValueDbl("Volumenstrom"), m_dicResults.ValueDbl("T_Raumluft_Heizen"), "T_ZuluftPWT_Heizen", "RWZ_Heizen_Nom", "RWZ_Heizen", "WRG_Leistung_Heizen")

		AddDelimiter("Berechnung Register (Heizen)")
		'register calc
		Dim oRegisterHeizen As New CFRegisterKH(m_dicResults, m_oData, CCommon.ERoofVentDeviceTypes.KC, m_eGeraeteGroesse, m_eRWZahl, m_eRegisterTyp)
		' Reads T_ZuluftPWT_Heizen from the PWT step plus T_Vorlauf_Heizen, T_Ruecklauf_Heizen and
		' Medium; writes T_Zuluft, Heizleistung, Wassermenge_Heizen and Druckverlust_Heizen.
		oRegisterHeizen.Calculate(m_dicResults.ValueDbl("V_Nenn"), m_dicResults.ValueDbl("T_ZuluftPWT_Heizen"), m_dicResults.ValueDbl("T_Vorlauf_Heizen"), m_dicResults.ValueDbl("T_Ruecklauf_Heizen"), m_dicResults.ValueDbl("T_Raumluft_Heizen"), m_dicResults.Value("Medium"), m_dicResults.ValueDbl("Volumenstrom"), m_dicResults.ValueDbl("Luftvolumenfaktor"), "T_Zuluft", "Heizleistung", "Wassermenge_Heizen", "Druckverlust_Heizen")

		AddDelimiter("Berechnung Ausblashoehe (Heizen)")
		'jet length calc
		Dim oAusblashoehe As New CFAusblashoeheBase(m_dicResults, m_oData)
		' Only the heating T_Zuluft feeds Ausblashoehe; T_Zuluft_Kuehlen is not used for it.
		oAusblashoehe.Calculate(m_dicResults.ValueDbl("Volumenstrom"), m_dicResults.ValueDbl("T_Raumluft_Heizen"), m_dicResults.ValueDbl("T_Zuluft"), "Ausblashoehe")

		AddDelimiter("Berechnung Leistungsdaten (Heizen)")
		'energy data heating calc
		Dim oLeistungsdatenHeizen As New CFLeistungsdatenHeating(m_dicResults, m_oData)
		' Must follow the heating PWT and register steps, since it combines WRG_Leistung_Heizen
		' and Heizleistung.
		oLeistungsdatenHeizen.Calculate(m_dicResults.ValueDbl("Volumenstrom"), m_dicResults.ValueDbl("T_Aussenluft_Heizen"), m_dicResults.ValueDbl("T_Raumluft_Heizen"), m_dicResults.ValueDbl("WRG_Leistung_Heizen"), m_dicResults.ValueDbl("Heizleistung"), "InstallierteHeizleistung", "LueftungsWaermebedarf", "EnergieRueckgewinnung_Heizen", "DeckungTransmission_Heizen")

		AddDelimiter("Berechnung PWT (Kuehlen)")
		'Rückwaermungstauscher  calc
		Dim oPWTKuehlen As New CFPWTCooling(m_dicResults, m_oData)
		' Uses no heating output except the shared V_Nenn, RWZ_Nom, RWZ_Ref and Volumenstrom;
		' writes T_, x_ and Rh_ZuluftPWT_Kuehlen plus RWZ_Kuehlen and WRG_Leistung_Kuehlen.
		oPWTKuehlen.Calculate(m_dicResults.ValueDbl("V_Nenn"), m_dicResults.ValueDbl("RWZ_Nom"), m_dicResults.ValueDbl("RWZ_Ref"), m_dicResults.ValueDbl("T_Aussenluft_Kuehlen"), m_dicResults.ValueDbl("Rh_Aussenluft_Kuehlen"), m_dicResults.ValueDbl("T_Abluft_Kuehlen"), m_dicResults.ValueDbl("Volumenstrom"), "T_ZuluftPWT_Kuehlen", "x_ZuluftPWT_Kuehlen", "Rh_ZuluftPWT_Kuehlen", "RWZ_Kuehlen", "WRG_Leistung_Kuehlen")

		AddDelimiter("Berechnung Register (Kuehlen)")
		'register calc
		Dim oRegisterKuehlen As New CFRegisterKC(m_dicResults, m_oData, CCommon.ERoofVentDeviceTypes.KC, m_eGeraeteGroesse, m_eRWZahl, m_eRegisterTyp)
		' Takes all three ZuluftPWT_Kuehlen values from the cooling PWT and the same Medium key as
		' the heating register, and writes eight keys; the Kuehlleistung_sensibel and
		' Kuehlleistung_latent split is what the next step needs.
		oRegisterKuehlen.Calculate(m_dicResults.ValueDbl("V_Nenn"), m_dicResults.ValueDbl("T_ZuluftPWT_Kuehlen"), m_dicResults.ValueDbl("x_ZuluftPWT_Kuehlen"), m_dicResults.ValueDbl("Rh_ZuluftPWT_Kuehlen"), m_dicResults.ValueDbl("T_Vorlauf_Kuehlen"), m_dicResults.ValueDbl("T_Ruecklauf_Kuehlen"), m_dicResults.ValueDbl("T_Raumluft_Kuehlen"), m_dicResults.Value("Medium"), m_dicResults.ValueDbl("Volumenstrom"), m_dicResults.ValueDbl("Luftvolumenfaktor"), "T_Zuluft_Kuehlen", "Rh_Zuluft_Kuehlen_Nom", "Kuehlleistung", "Kuehlleistung_sensibel", "Kuehlleistung_latent", "Kondensatmenge", "Wassermenge_Kuehlen", "Druckverlust_Kuehlen")

		AddDelimiter("Berechnung Leistungsdaten (Kuehlen)")
		'energy data cooling calc
		Dim oLeistungsdatenKuehlen As New CFLeistungsdatenCooling(m_dicResults, m_oData)
		' Last step: reads WRG_Leistung_Kuehlen and the sensible and latent parts from the
		' register rather than the total Kuehlleistung.
		oLeistungsdatenKuehlen.Calculate(m_dicResults.ValueDbl("Volumenstrom"), m_dicResults.ValueDbl("T_Aussenluft_Kuehlen"), m_dicResults.ValueDbl("T_Raumluft_Kuehlen"), m_dicResults.ValueDbl("WRG_Leistung_Kuehlen"), m_dicResults.ValueDbl("Kuehlleistung_sensibel"), m_dicResults.ValueDbl("Kuehlleistung_latent"), "InstallierteKaelteleistung", "LueftungsKaeltebedarf_sensibel", "EnergieRueckgewinnung_Kuehlen", "DeckungTransmission_Kuehlen")

	End Sub
#End Region
End Class
''' <summary>
''' KC variant at GROESSE_9 with register type TYP_D; all three variants here use GROESSE_K1.
''' </summary>
Public Class CFCalculateKC9D
	Inherits CFCalculateKCBase

	Private Const GERAETE_GROESSE As CFDataRoofVent.EGeraeteGroessen = CFDataRoofVent.EGeraeteGroessen.GROESSE_9
	Private Const REGISTER_TYP As CFDataRoofVent.ERegisterTyp = CFDataRoofVent.ERegisterTyp.TYP_D
	Public Sub New()
		MyBase.New(CFDataRoofVent.EGeraeteGroessen.GROESSE_9,
				   CFDataRoofVent.ERueckwaermzahl.GROESSE_K1,
				   CFDataRoofVent.ERegisterTyp.TYP_D)
	End Sub
End Class

''' <summary>
''' GROESSE_9 with TYP_C in place of TYP_D.
''' </summary>
Public Class CFCalculateKC9C
	Inherits CFCalculateKCBase

	Private Const GERAETE_GROESSE As CFDataRoofVent.EGeraeteGroessen = CFDataRoofVent.EGeraeteGroessen.GROESSE_9
	Private Const REGISTER_TYP As CFDataRoofVent.ERegisterTyp = CFDataRoofVent.ERegisterTyp.TYP_C
	Public Sub New()
		MyBase.New(CFDataRoofVent.EGeraeteGroessen.GROESSE_9,
				   CFDataRoofVent.ERueckwaermzahl.GROESSE_K1,
				   CFDataRoofVent.ERegisterTyp.TYP_C)
	End Sub
End Class
''' <summary>
''' Same TYP_C register as CFCalculateKC9C, but at GROESSE_6.
''' </summary>
Public Class CFCalculateKC6C
	Inherits CFCalculateKCBase

	Private Const GERAETE_GROESSE As CFDataRoofVent.EGeraeteGroessen = CFDataRoofVent.EGeraeteGroessen.GROESSE_6
	Private Const REGISTER_TYP As CFDataRoofVent.ERegisterTyp = CFDataRoofVent.ERegisterTyp.TYP_C
	Public Sub New()
		MyBase.New(CFDataRoofVent.EGeraeteGroessen.GROESSE_6,
				   CFDataRoofVent.ERueckwaermzahl.GROESSE_K1,
				   CFDataRoofVent.ERegisterTyp.TYP_C)
	End Sub
End Class
