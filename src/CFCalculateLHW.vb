' Computes a heating-only unit selection with the same dictionary-driven chain as the other
' calculators, using CFDataLHW and CFRegisterLHW. The airflow step is passed only "Volumenstrom",
' so this class names no Luftvolumenfaktor key, and no later step here reads one. The weight,
' electrical and sound modules are called with result key names only. The PWT, Ausblashoehe and
' Leistungsdaten steps take the same arguments as in the KH chain. Six subclasses fix size 9 or 11
' with coil type A, B or C and RWZ size GROESSE_K1.
Imports Milazo.DBKernel
'------------------------------------------------------------------------------------------------------------------
' CFCalculateLHWBase
'------------------------------------------------------------------------------------------------------------------
''' <summary>
''' Heating variant whose airflow, weight, electrical and sound steps use the shorter overloads
''' without pressure drops, silencer flags or air volume factor. Subclasses differ only in unit
''' size and coil type.
''' </summary>
Public Class CFCalculateLHWBase : Inherits CFCalculateRoofVent : Implements ICalculate
#Region "Member Constants"
	''' <summary>
	''' Equals GROESSE_K1, the value every subclass below passes; the constructor stores the passed
	''' argument, not this constant.
	''' </summary>
	Protected Const PWT_GROESSE As CFDataRoofVent.ERueckwaermzahl = CFDataRoofVent.ERueckwaermzahl.GROESSE_K1
#End Region

	''' <summary>
	''' The three values build the CFDataLHW object for the base class and are kept in fields for
	''' CFRegisterLHW. Coming from the same parameters keeps the data object and the coil step on
	''' one unit.
	''' </summary>
	Public Sub New(ByVal i_eGeraeteGroesse As CFDataRoofVent.EGeraeteGroessen, _
	               ByVal i_eRWZahl As CFDataRoofVent.ERueckwaermzahl, _
	               ByVal i_eRegisterTyp As CFDataRoofVent.ERegisterTyp)
		' MyBase.New runs first, and each instance gets its own fresh CDictObject as the result
		' dictionary.
		MyBase.new(New CDictObject, _
			           New CFDataLHW(i_eGeraeteGroesse, i_eRWZahl, i_eRegisterTyp))

		' Calculate reads these fields when it builds CFRegisterLHW with device type LHW.
		Me.m_eGeraeteGroesse = i_eGeraeteGroesse
		Me.m_eRWZahl = i_eRWZahl
		Me.m_eRegisterTyp = i_eRegisterTyp
	End Sub

	''' <summary>
	''' Shadows plus Implements routes ICalculate.ValidatePortfolio here; the result is exactly the
	''' base check's result.
	''' </summary>
	Public Shadows Function ValidatePortfolio() As Boolean Implements ICalculate.ValidatePortfolio
		Return MyBase.ValidatePortfolio()
	End Function

	''' <summary>
	''' Runs the heating chain in dependency order. Volumenstrom from the airflow step is read by
	''' the area, PWT, coil, Ausblashoehe and Leistungsdaten steps. The PWT step writes
	''' T_ZuluftPWT_Heizen for the coil and WRG_Leistung_Heizen for Leistungsdaten. The coil writes
	''' T_Zuluft for Ausblashoehe and Heizleistung for Leistungsdaten. The electrical call passes
	''' the literal "dummy" before "ElektrischeLeistung". Any reordering must keep each writer above
	''' its readers.
	''' </summary>
	Public Overridable Overloads Sub Calculate(ByVal i_oInput As CFInput) Implements ICalculate.Calculate
		' Gtyp goes in ahead of the input block, followed by an empty AddHinweis entry.
		Me.AddData("Gtyp")
		Me.AddHinweis("")

		'-----------------------------------------------------------------
		'---- Input Values copieren
		'-----------------------------------------------------------------
		Me.AddDelimiter("Input Data")
		' Copies every input unchanged. This class reads T_Aussenluft_Heizen, T_Abluft_Heizen,
		' T_Raumluft_Heizen, Rh_Raumluft_Heizen, T_Vorlauf_Heizen, T_Ruecklauf_Heizen and Medium
		' back from m_dicResults. Inputs such as EingabeVolumenstrom, dp_Zul or the silencer flags
		' are copied if present, but no step here reads them.
		For Each item As String In i_oInput.Input.Keys
			Me.m_dicResults.Add(item, i_oInput.Input.Item(item))
		Next

		'-----------------------------------------------------------------
		'---- Generic Data kopieren
		'-----------------------------------------------------------------
		Me.AddDelimiter("Generic Data")
		' V_Nenn, RWZ_Nom and RWZ_Ref are read back by the PWT step, and V_Nenn by the coil step,
		' so these lines must precede them. The rest are only carried into the result.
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
		' Supplies the PWT step with an exhaust humidity equal to the room humidity from the
		' input; an Rh_Raumluft_Heizen of 45 gives an Rh_Abluft_Heizen of 45. It must follow the
		' input loop.
		Me.m_dicResults.Add("Rh_Abluft_Heizen", Me.m_dicResults.ValueDbl("Rh_Raumluft_Heizen"))

		'-----------------------------------------------------------------
		'---- Volumenstrom
		'-----------------------------------------------------------------
		Me.AddDelimiter("Berechnung Volumenstrom")
		'  Define Calculation Module
		Dim oVolumenstrom As New CFVolumenstromBase(Me.m_dicResults, Me.m_oData)
		'  Calculate
		oVolumenstrom.Calculate("Volumenstrom")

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
		oGewicht.Calculate("G_Gesamt")

		'-----------------------------------------------------------------
		'---- Elektrische Leistung
		'-----------------------------------------------------------------
		Me.AddDelimiter("Berechnung Elektrische Leistung")
		'  Define Calculation Module
		Dim oElektrischeLeistung As New CFElektrischeLeistungBase(Me.m_dicResults, Me.m_oData)
		'  Calculate
		oElektrischeLeistung.Calculate("dummy", "ElektrischeLeistung")

		'-----------------------------------------------------------------
		'---- Schall
		'-----------------------------------------------------------------
		Me.AddDelimiter("Berechnung Schalldaten")
		'  Define Calculation Module
		Dim oSchall As New CFSchalldatenBase(Me.m_dicResults, Me.m_oData)
		'  Calculate
		oSchall.Calculate("Schalldruck_Aussenluft", _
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
		Dim oRegisterLHW As New CFRegisterLHW(Me.m_dicResults, Me.m_oData, CCommon.ERoofVentDeviceTypes.LHW, Me.m_eGeraeteGroesse, Me.m_eRWZahl, Me.m_eRegisterTyp)
		'  Calculate
		oRegisterLHW.Calculate(Me.m_dicResults.ValueDbl("V_Nenn"), _
			Me.m_dicResults.ValueDbl("T_ZuluftPWT_Heizen"), _
			Me.m_dicResults.ValueDbl("T_Vorlauf_Heizen"), _
			Me.m_dicResults.ValueDbl("T_Ruecklauf_Heizen"), _
			Me.m_dicResults.ValueDbl("T_Raumluft_Heizen"), _
			Me.m_dicResults.Value("Medium"), _
			Me.m_dicResults.ValueDbl("Volumenstrom"), _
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
		Dim oLeistungsdatenLHW As New CFLeistungsdatenHeating(Me.m_dicResults, Me.m_oData)
		'  Calculate
		oLeistungsdatenLHW.Calculate(Me.m_dicResults.ValueDbl("Volumenstrom"), _
			Me.m_dicResults.ValueDbl("T_Aussenluft_Heizen"), _
			Me.m_dicResults.ValueDbl("T_Raumluft_Heizen"), _
			Me.m_dicResults.ValueDbl("WRG_Leistung_Heizen"), _
			Me.m_dicResults.ValueDbl("Heizleistung"), _
			"InstallierteHeizleistung", _
			"LueftungsWaermebedarf", _
			"EnergieRueckgewinnung_Heizen", _
			"DeckungTransmission_Heizen")

	End Sub

End Class

'------------------------------------------------------------------------------------------------------------------
' CFCalculateLHW11A
'------------------------------------------------------------------------------------------------------------------
Public Class CFCalculateLHW11A : Inherits CFCalculateLHWBase
#Region "Member Constants"
	''' <summary>
	''' These two constants name the same size and coil type that the constructor passes as
	''' literals.
	''' </summary>
	Private Const GERAETE_GROESSE As CFDataRoofVent.EGeraeteGroessen = CFDataRoofVent.EGeraeteGroessen.GROESSE_11
	Private Const REGISTER_TYP As CFDataRoofVent.ERegisterTyp = CFDataRoofVent.ERegisterTyp.TYP_A
#End Region

	''' <summary>
	''' Fixes size 11, GROESSE_K1 and coil TYP_A for both the CFDataLHW object and the CFRegisterLHW
	''' step.
	''' </summary>
	Public Sub New()
		MyBase.new(CFDataRoofVent.EGeraeteGroessen.GROESSE_11, _
			CFDataRoofVent.ERueckwaermzahl.GROESSE_K1, _
			CFDataRoofVent.ERegisterTyp.TYP_A)
	End Sub
End Class

'------------------------------------------------------------------------------------------------------------------
' CFCalculateLHW11B
'------------------------------------------------------------------------------------------------------------------
Public Class CFCalculateLHW11B : Inherits CFCalculateLHWBase
#Region "Member Constants"
	Private Const GERAETE_GROESSE As CFDataRoofVent.EGeraeteGroessen = CFDataRoofVent.EGeraeteGroessen.GROESSE_11
	Private Const REGISTER_TYP As CFDataRoofVent.ERegisterTyp = CFDataRoofVent.ERegisterTyp.TYP_B
#End Region

	''' <summary>
	''' Fixes size 11, GROESSE_K1 and coil TYP_B for the data object and the coil step.
	''' </summary>
	Public Sub New()
		MyBase.new(CFDataRoofVent.EGeraeteGroessen.GROESSE_11, _
			CFDataRoofVent.ERueckwaermzahl.GROESSE_K1, _
			CFDataRoofVent.ERegisterTyp.TYP_B)
	End Sub
End Class

'------------------------------------------------------------------------------------------------------------------
' CFCalculateLHW11C
'------------------------------------------------------------------------------------------------------------------
Public Class CFCalculateLHW11C : Inherits CFCalculateLHWBase
#Region "Member Constants"
	Private Const GERAETE_GROESSE As CFDataRoofVent.EGeraeteGroessen = CFDataRoofVent.EGeraeteGroessen.GROESSE_11
	Private Const REGISTER_TYP As CFDataRoofVent.ERegisterTyp = CFDataRoofVent.ERegisterTyp.TYP_C
#End Region

	''' <summary>
	''' Fixes size 11, GROESSE_K1 and coil TYP_C for the data object and the coil step.
	''' </summary>
	Public Sub New()
		MyBase.new(CFDataRoofVent.EGeraeteGroessen.GROESSE_11, _
			CFDataRoofVent.ERueckwaermzahl.GROESSE_K1, _
			CFDataRoofVent.ERegisterTyp.TYP_C)
	End Sub
End Class

'------------------------------------------------------------------------------------------------------------------
' CFCalculateLHW9C
'------------------------------------------------------------------------------------------------------------------
Public Class CFCalculateLHW9C : Inherits CFCalculateLHWBase
#Region "Member Constants"
	Private Const GERAETE_GROESSE As CFDataRoofVent.EGeraeteGroessen = CFDataRoofVent.EGeraeteGroessen.GROESSE_9
	Private Const REGISTER_TYP As CFDataRoofVent.ERegisterTyp = CFDataRoofVent.ERegisterTyp.TYP_C
#End Region

	''' <summary>
	''' Fixes size 9, GROESSE_K1 and coil TYP_C for the data object and the coil step.
	''' </summary>
	Public Sub New()
		MyBase.new(CFDataRoofVent.EGeraeteGroessen.GROESSE_9, _
			CFDataRoofVent.ERueckwaermzahl.GROESSE_K1, _
			CFDataRoofVent.ERegisterTyp.TYP_C)
	End Sub
End Class

'------------------------------------------------------------------------------------------------------------------
' CFCalculateLHW9B
'------------------------------------------------------------------------------------------------------------------
Public Class CFCalculateLHW9B : Inherits CFCalculateLHWBase
#Region "Member Constants"
	Private Const GERAETE_GROESSE As CFDataRoofVent.EGeraeteGroessen = CFDataRoofVent.EGeraeteGroessen.GROESSE_9
	Private Const REGISTER_TYP As CFDataRoofVent.ERegisterTyp = CFDataRoofVent.ERegisterTyp.TYP_B
#End Region

	''' <summary>
	''' Fixes size 9, GROESSE_K1 and coil TYP_B for the data object and the coil step.
	''' </summary>
	Public Sub New()
		MyBase.new(CFDataRoofVent.EGeraeteGroessen.GROESSE_9, _
			CFDataRoofVent.ERueckwaermzahl.GROESSE_K1, _
			CFDataRoofVent.ERegisterTyp.TYP_B)
	End Sub
End Class

'------------------------------------------------------------------------------------------------------------------
' CFCalculateLHW9A
'------------------------------------------------------------------------------------------------------------------
Public Class CFCalculateLHW9A : Inherits CFCalculateLHWBase
#Region "Member Constants"
	Private Const GERAETE_GROESSE As CFDataRoofVent.EGeraeteGroessen = CFDataRoofVent.EGeraeteGroessen.GROESSE_9
	Private Const REGISTER_TYP As CFDataRoofVent.ERegisterTyp = CFDataRoofVent.ERegisterTyp.TYP_A
#End Region

	''' <summary>
	''' Fixes size 9, GROESSE_K1 and coil TYP_A for the data object and the coil step.
	''' </summary>
	Public Sub New()
		MyBase.new(CFDataRoofVent.EGeraeteGroessen.GROESSE_9, _
			CFDataRoofVent.ERueckwaermzahl.GROESSE_K1, _
			CFDataRoofVent.ERegisterTyp.TYP_A)
	End Sub
End Class
