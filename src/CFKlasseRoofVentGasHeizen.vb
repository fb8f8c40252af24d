''' <summary>CF Rechner der den Rooftopmoving heizen </summary>
''' <remarks>Klasse</remarks>
Public Class CFCalculateRoofVentGasHeizen
	Inherits CFCalculateRoofVentGas
	Implements ICalculate

#Region "Constructor"
	''' <summary>Construktor des objekts (von <see cref="CFDataRG"></see>)</summary>
	''' <param name="i_eGeraeteGroesse">Geräteröße Roof</param>
	''' <param name="i_eRWZahl">Rückwärmzahl Roof</param>
	''' <param name="i_oData">parameter von <see cref="CFDataRG"></see></param>
	''' <remarks>Konstruktor</remarks>
	Public Sub New(ByVal i_eGeraeteGroesse As CFDataRoofVent.EGeraeteGroessen, _
					ByVal i_eRWZahl As CFDataRoofVent.ERueckwaermzahl, _
																			ByVal i_oData As CFDataRG)
		' RG overload: the base receives a new, empty CDictObject for this instance's results
		' together with the CFDataRG. The two fields are assigned only after MyBase.New returns,
		' so they replace the GROESSE_6 and GROESSE_RX defaults that CFCalculateRoofVent's field
		' initializers set during base construction.
		MyBase.New(New CDictObject, i_oData)
		m_eGeraeteGroesse = i_eGeraeteGroesse
		m_eRWZahl = i_eRWZahl
	End Sub

	''' <summary>Konstruktor des objekts (von <see cref="CFDataKG"></see>)</summary>
	''' <param name="i_eGeraeteGroesse">Geräteröße Roof</param>
	''' <param name="i_eRWZahl">Rückwärmzahl Roof</param>
	''' <param name="i_oData">parameter von <see cref="CFDataKG"></see></param>
	''' <remarks>Konstruktor</remarks>
	Public Sub New(ByVal i_eGeraeteGroesse As CFDataRoofVent.EGeraeteGroessen, _
		ByVal i_eRWZahl As CFDataRoofVent.ERueckwaermzahl, _
																ByVal i_oData As CFDataKG)
		' Same as the RG overload but for CFDataKG; neither constructor here assigns
		' m_eRegisterTyp, m_eRegisterTyp2 or m_eWPTyp.
		MyBase.New(New CDictObject, i_oData)
		m_eGeraeteGroesse = i_eGeraeteGroesse
		m_eRWZahl = i_eRWZahl
	End Sub
#End Region

#Region "Result-Calculating"

	'''<summary> Rechnerinstanz Wird in berechnung pf (Filter und Schallschutz) berechnet</summary>
	''' <returns>Abbruchbedingung</returns>
	''' <remarks>Funktion, Grenzwerte für Geräte werden getestet und validiert; Abbruchbedingung PF</remarks>
	Public Shadows Function ValidatePortfolio() As Boolean Implements ICalculate.ValidatePortfolio
		' Shadows hides the base member, but the Implements clause binds
		' ICalculate.ValidatePortfolio to this method, so callers through the interface get
		' exactly the base result.
		Return MyBase.ValidatePortfolio()
	End Function

	''' <summary>Errechnen der Werte (Kältedaten zur Berechnung für PWT)</summary>
	''' <param name="i_oInput">Eingabedaten</param>
	''' <remarks>Subroutine</remarks>
	Public Overridable Overloads Sub Calculate(ByVal i_oInput As CFInput) Implements ICalculate.Calculate
		' The PWT branch below is chosen from the Device entry of the input, not from whether the
		' constructor received CFDataRG or CFDataKG; that entry must hold a TDeviceDescription.
		Dim oDeviceDescriptionTmp As CCommon.TDeviceDescription = i_oInput.Input.Value("Device")
		Dim eDevice As CCommon.TDeviceDescription = oDeviceDescriptionTmp
		Dim eUnitType As CCommon.ERoofVentDeviceTypes = eDevice.UnitType
		'Inputs werden geladen
		AddData("Gtyp")
		AddHinweis("")
		AddDelimiter("Input Data")
		' Every input entry is copied into m_dicResults; the steps below read user values such as
		' EingabeVolumenstrom, dp_Zul and the _Heizen temperatures from there, so this copy must
		' come before them.
		For Each sKey As String In i_oInput.Input.Keys
			m_dicResults.Add(sKey, i_oInput.Input(sKey))
		Next
		AddDelimiter("Generic Data")
		' The PWT and register steps read V_Nenn, RWZ_Nom and RWZ_Ref from m_dicResults, so keep
		' these AddData calls ahead of them.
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
		' Rh_Abluft_Heizen is set equal to Rh_Raumluft_Heizen, e.g. 40 gives 40; it reads a copied
		' input key, so it must follow the loop, and the PWT step consumes it.
		m_dicResults.Add("Rh_Abluft_Heizen", m_dicResults.ValueDbl("Rh_Raumluft_Heizen"))

		AddDelimiter("Berechnung Volumenstroms")
		'velocity calc
		Dim oVolumenstrom As New CFVolumenstromBase(m_dicResults, m_oData)
		' Each step object shares m_dicResults and m_oData and gets the key names to write its
		' results under, which later steps read back. Every later step except the weight step
		' reads Volumenstrom, Luftvolumenfaktor or both.
		oVolumenstrom.Calculate(m_dicResults.ValueDbl("EingabeVolumenstrom"), m_dicResults.ValueBool("VolumenstromNominalBenutzen"), "Volumenstrom", "Luftvolumenfaktor")

		AddDelimiter("Berechnung Beaufschlagte Flaeche")
		'beaufschlagte Flaeche calc
		Dim oBeaufschlagteFlaeche As New CFBeaufschlagteFlaecheBase(m_dicResults, m_oData)
		oBeaufschlagteFlaeche.Calculate(m_dicResults.ValueDbl("Volumenstrom"), "BeaufschlagteFlaeche")

		AddDelimiter("Berechnung Gewicht")
		'weight calc
		Dim oGewicht As New CFGewichtBase(m_dicResults, m_oData)
		' Takes only the SchalldaempferAussen and SchalldaempferInnen flags as arguments, no
		' earlier result.
		oGewicht.Calculate(m_dicResults.ValueBool("SchalldaempferAussen"), m_dicResults.ValueBool("SchalldaempferInnen"), "G_Gesamt")

		AddDelimiter("Berechnung Elektrische Leistung")
		'electrical power calc
		Dim oElektrischeLeistung As New CFElektrischeLeistungBase(m_dicResults, m_oData)
		' The electrical and sound steps take the same pressure drops, flags and
		' Luftvolumenfaktor; the sound step writes four Schalldruck keys.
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
		'Rückwaermungstauscher calc
		Dim oPWTHeizen As New CFPWTHeating(m_dicResults, m_oData)
		' RG units take the freezing variant, which also uses Luftvolumenfaktor and the
		' Vereisungsschutz flag; KG units use neither. Any other unit type runs neither branch, so
		' T_ZuluftPWT_Heizen and WRG_Leistung_Heizen, read below, are not written by this method.
		Select Case eUnitType
			Case CCommon.ERoofVentDeviceTypes.RG
				oPWTHeizen.CalculateWithFreezing(m_dicResults.ValueDbl("V_Nenn"), m_dicResults.ValueDbl("RWZ_Nom"), m_dicResults.ValueDbl("RWZ_Ref"), m_dicResults.ValueDbl("T_Aussenluft_Heizen"), m_dicResults.ValueDbl("T_Abluft_Heizen"), m_dicResults.ValueDbl("Rh_Abluft_Heizen"), m_dicResults.ValueDbl("Volumenstrom"), m_dicResults.ValueDbl("Luftvolumenfaktor"), m_dicResults.ValueBool("Vereisungsschutz"), m_dicResults.ValueDbl("T_Raumluft_Heizen"), "T_ZuluftPWT_Heizen", "RWZ_Heizen_Nom", "RWZ_Heizen", "WRG_Leistung_Heizen")
			Case CCommon.ERoofVentDeviceTypes.KG
				oPWTHeizen.CalculateNoFreezing(m_dicResults.ValueDbl("V_Nenn"), m_dicResults.ValueDbl("RWZ_Nom"), m_dicResults.ValueDbl("RWZ_Ref"), m_dicResults.ValueDbl("T_Aussenluft_Heizen"), m_dicResults.ValueDbl("T_Abluft_Heizen"), m_dicResults.ValueDbl("Rh_Abluft_Heizen"), m_dicResults.ValueDbl("Volumenstrom"), m_dicResults.ValueDbl("T_Raumluft_Heizen"), "T_ZuluftPWT_Heizen", "RWZ_Heizen_Nom", "RWZ_Heizen", "WRG_Leistung_Heizen")

		End Select

		AddDelimiter("Berechnung Register (Heizen)")
		'register calc
		Dim oRegisterHeizenGas As New CFRegisterBaseRoofVentGas(m_dicResults, m_oData)
		' Consumes T_ZuluftPWT_Heizen from the PWT step and writes T_Zuluft and Heizleistung;
		' EingabeGlykolAnteil is passed untyped through Value rather than ValueDbl.
		oRegisterHeizenGas.Calculate(m_dicResults.ValueDbl("V_Nenn"), m_dicResults.ValueDbl("T_ZuluftPWT_Heizen"), m_dicResults.ValueDbl("T_Raumluft_Heizen"), m_dicResults.ValueDbl("Volumenstrom"), m_dicResults.ValueDbl("Luftvolumenfaktor"), m_dicResults.ValueBool("GlykolAnteilNominalBenutzen"), m_dicResults.Value("EingabeGlykolAnteil"), "T_Zuluft", "Heizleistung")

		AddDelimiter("Berechnung Ausblashoehe")
		'jet length calc
		Dim oAusblashoehe As New CFAusblashoeheBase(m_dicResults, m_oData)
		' Needs T_Zuluft from the register step, so it must run after it.
		oAusblashoehe.Calculate(m_dicResults.ValueDbl("Volumenstrom"), m_dicResults.ValueDbl("T_Raumluft_Heizen"), m_dicResults.ValueDbl("T_Zuluft"), "Ausblashoehe")

		AddDelimiter("Berechnung Leistungsdaten (Heizen)")
		'energy data heating calc
		Dim oLeistungsdatenHeizen As New CFLeistungsdatenHeating(m_dicResults, m_oData)
		' Combines WRG_Leistung_Heizen from the PWT step and Heizleistung from the register step,
		' so it has to stay last.
		oLeistungsdatenHeizen.Calculate(m_dicResults.ValueDbl("Volumenstrom"), m_dicResults.ValueDbl("T_Aussenluft_Heizen"), m_dicResults.ValueDbl("T_Raumluft_Heizen"), m_dicResults.ValueDbl("WRG_Leistung_Heizen"), m_dicResults.ValueDbl("Heizleistung"), "InstallierteHeizleistung", "LueftungsWaermebedarf", "EnergieRueckgewinnung_Heizen", "DeckungTransmission_Heizen")

	End Sub
#End Region
End Class
''' <summary>
''' Fixes the KG device at GROESSE_9 with GROESSE_K1 by passing both to CFCalculateKGBase.
''' </summary>
Public Class CFCalculateKG9
	Inherits CFCalculateKGBase

	Private Const GERAETE_GROESSE As CFDataRoofVent.EGeraeteGroessen = CFDataRoofVent.EGeraeteGroessen.GROESSE_9
	Private Const PWT_GROESSE As CFDataRoofVent.ERueckwaermzahl = CFDataRoofVent.ERueckwaermzahl.GROESSE_K1

	Public Sub New()
		MyBase.New(CFDataRoofVent.EGeraeteGroessen.GROESSE_9, CFDataRoofVent.ERueckwaermzahl.GROESSE_K1)
	End Sub

End Class
''' <summary>
''' Builds a CFDataKG from the same size and ERueckwaermzahl it forwards, so the data object matches
''' the fields set by the base constructor; the CFDataKG argument type selects the KG overload.
''' </summary>
Public Class CFCalculateKGBase
	Inherits CFCalculateRoofVentGasHeizen

	Public Sub New(ByVal i_eGeraeteGroesse As CFDataRoofVent.EGeraeteGroessen, _
		ByVal i_eRWZahl As CFDataRoofVent.ERueckwaermzahl)
		MyBase.New(i_eGeraeteGroesse, _
			i_eRWZahl, _
		New CFDataKG(i_eGeraeteGroesse, _
			i_eRWZahl))
	End Sub

End Class
''' <summary>
''' RG counterpart of CFCalculateKG9, paired with GROESSE_RY instead of GROESSE_K1.
''' </summary>
Public Class CFCalculateRG9
	Inherits CFCalculateRGBase

	Private Const GERAETE_GROESSE As CFDataRoofVent.EGeraeteGroessen = CFDataRoofVent.EGeraeteGroessen.GROESSE_9
	Private Const PWT_GROESSE As CFDataRoofVent.ERueckwaermzahl = CFDataRoofVent.ERueckwaermzahl.GROESSE_RY

	Public Sub New()
		MyBase.New(CFDataRoofVent.EGeraeteGroessen.GROESSE_9, CFDataRoofVent.ERueckwaermzahl.GROESSE_RY)
	End Sub

End Class
''' <summary>
''' RG counterpart of CFCalculateKGBase: the CFDataRG argument selects the RG overload.
''' </summary>
Public Class CFCalculateRGBase
	Inherits CFCalculateRoofVentGasHeizen

	Public Sub New(ByVal i_eGeraeteGroesse As CFDataRoofVent.EGeraeteGroessen, _
		ByVal i_eRWZahl As CFDataRoofVent.ERueckwaermzahl)
		MyBase.New(i_eGeraeteGroesse, _
			i_eRWZahl, _
		New CFDataRG(i_eGeraeteGroesse, _
			i_eRWZahl))
	End Sub

End Class
