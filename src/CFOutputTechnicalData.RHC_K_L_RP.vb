' Builds the technical-data text for the RHC and RP unit types by adding formatted entries to the
' rich text base this class inherits, and maps the KH, KC, KHC, LHW and LKW types onto existing
' layouts by delegation. Each Add call writes one entry in call order, so the order of calls is
' the printed layout: a header block, a red heating section, a blue cooling section, then an
' overall performance block. AddIdTextWithValue pairs a TechData id with one or more named values,
' each with its own format. AddIdText writes the bold section headings, and AddText with an empty
' string writes a spacer line.
Option Explicit On
Option Strict On


Partial Public Class CFOutputTechnicalData
    Inherits CFRichTextBoxBase
    Implements IOutput

#Region "   Methods"
    ''' <summary>
    ''' Fill Data Method for the type 'RHC'
    ''' </summary>
	Private Function FillDataRHC() As Boolean

        ' The output runs in blocks separated by AddText spacer lines. First the type in bold and
        ' the Hinweis, then the general unit values from V_Nenn through Geraeteabstand_min. Then a
        ' red heating title with its values and a blue cooling title with its values. Last comes
        ' the Gesamt title, followed by its own red heating and blue cooling subheadings. Several
        ' ids appear in both the heating and cooling sections with different values; for example,
        ' TechDataVtemp shows T_Vorlauf_Heizen first and T_Vorlauf_Kuehlen later. Only the heading
        ' above such a line tells the two apart, and a change to that label shows up in both
        ' places.
        AddIdTextWithValue("TechDataGtyp", "Gtyp", CFormatHelper.EFormat.N, CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Normal, True)

		' Hinweis
		AddHinweis("TechDataHinweis", "Hinweis", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal)

		' Volumenstrom Nominal
		AddIdTextWithValue("TechDataVolumenstromNominal", "V_Nenn", CFormatHelper.EStdFormat.VNenn,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Volumenstrom
		AddIdTextWithValue("TechDataVolumenstrom", "Volumenstrom", CFormatHelper.EStdFormat.VNenn,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Elektrische Leistung
		AddIdTextWithValue("TechDataElektrischeLeistung", "ElektrischeLeistung", CFormatHelper.EStdFormat.Qel,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' beaufschlage Flaehe
		AddIdTextWithValue("TechDataFlaeche", "BeaufschlagteFlaeche", CFormatHelper.EStdFormat.VNenn,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Schalldruckpegel Aussen
		AddIdTextWithValue("TechDataSchallAussenluft", "Schalldruck_Aussenluft", CFormatHelper.EStdFormat.VNenn,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Schalldruckpegel Abluft
		AddIdTextWithValue("TechDataSchallAbluft", "Schalldruck_Abluft", CFormatHelper.EStdFormat.VNenn,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Schalldruckpegel Zuluft
		AddIdTextWithValue("TechDataSchallZuluft", "Schalldruck_Zuluft", CFormatHelper.EStdFormat.VNenn,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Schalldruckpegel Fortluft
		AddIdTextWithValue("TechDataSchallFortluft", "Schalldruck_Fortluft", CFormatHelper.EStdFormat.VNenn,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Elektrische Anschlussleistung
		AddIdTextWithValue("TechDataElektrischeAnschlussleistung", "Anschlussleistung", CFormatHelper.EStdFormat.Qel,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Stomaufnahme
		AddIdTextWithValue("TechDataStrom", "Stromaufnahme_max", CFormatHelper.EStdFormat.Strom,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Spannung
		AddIdTextWithValue("TechDataSpannung", "Spannung", CFormatHelper.EStdFormat.VNenn,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Spannungsfrequenz
		AddIdTextWithValue("TechDataSpannungsfrequenz", "Frequenz", CFormatHelper.EStdFormat.VNenn,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Gewicht
		AddIdTextWithValue("TechDataGewicht", "G_Gesamt", CFormatHelper.EStdFormat.VNenn,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Wasserinhalt Heizregister
		AddIdTextWithValue("TechDataWasserinhaltHeizen", "Wasserinhalt_Register_Heizen", CFormatHelper.EStdFormat.Strom,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Wasserinhalt Kuehlregister
		AddIdTextWithValue("TechDataWasserinhaltKuehlen", "Wasserinhalt_Register_Kuehlen", CFormatHelper.EStdFormat.Strom,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Wandabstand max
		AddIdTextWithValue("TechDataWabstandmax", "Wandabstand_max", CFormatHelper.EStdFormat.VNenn,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Wandabstand min
		AddIdTextWithValue("TechDataWabstandmin", "Wandabstand_min", CFormatHelper.EStdFormat.VNenn,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Geraeteabstand max
		AddIdTextWithValue("TechDataGabstandmax", "Geraeteabstand_max", CFormatHelper.EStdFormat.VNenn,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Geraeteabstand min
		AddIdTextWithValue("TechDataGabstandmin", "Geraeteabstand_min", CFormatHelper.EStdFormat.VNenn,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Line
		AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Title Heizen
		AddIdText("TechDataTitelHeizen", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Red, True, True)

		' Warmwassertemperatur
		AddIdTextWithValue("TechDataVtemp", "T_Vorlauf_Heizen", CFormatHelper.EStdFormat.VNenn,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Ruecklauftemperatur
		AddIdTextWithValue("TechDataRtemp", "T_Ruecklauf_Heizen", CFormatHelper.EStdFormat.VNenn,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Heizleistung
		AddIdTextWithValue("TechDataLeistungheiz", "Heizleistung", CFormatHelper.EStdFormat.Strom,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Zuluft temperatur
		AddIdTextWithValue("TechDataTzuluft", "T_Zuluft", CFormatHelper.EStdFormat.Strom,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' max. Ausblashoehe
		AddIdTextWithValue("TechDataAusblasmax", "Ausblashoehe", CFormatHelper.EStdFormat.Strom,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Wassermenge
		AddIdTextWithValue("TechDataMwasser", "Wassermenge_Heizen", CFormatHelper.EStdFormat.VNenn,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Druckverlust
		AddIdTextWithValue("TechDataDpwasser", "Druckverlust_Heizen", CFormatHelper.EStdFormat.VNenn,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Rückwärmzahl Nominal
		AddIdTextWithValue("TechDataRueckwaermzahlNominal", "RWZ_Heizen_Nom", CFormatHelper.EStdFormat.VNenn,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Rückwärmzahl
		AddIdTextWithValue("TechDataRueckwaermzahl", "RWZ_Heizen", CFormatHelper.EStdFormat.VNenn,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Line
		AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Title Kuehlen 
		AddIdText("TechDataTitelKuehlen", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Blue, True, True)

		' Kuehlwassertemperatur
		AddIdTextWithValue("TechDataVtemp", "T_Vorlauf_Kuehlen", CFormatHelper.EStdFormat.VNenn,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Kuehlruecklauftemperatur
		AddIdTextWithValue("TechDataRtemp", "T_Ruecklauf_Kuehlen", CFormatHelper.EStdFormat.VNenn,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Kuehl Leistung sensibel
		AddIdTextWithValue("TechDataLeistungsensibelkuehl", "Kuehlleistung_sensibel", CFormatHelper.EStdFormat.Strom,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Kuehl Leistung latent
		AddIdTextWithValue("TechDataLeistunglatentkuehl", "Kuehlleistung_latent", CFormatHelper.EStdFormat.Strom,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Kuehl Leistung
		AddIdTextWithValue("TechDataLeistungkuehl", "Kuehlleistung", CFormatHelper.EStdFormat.Strom,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Kuehlzuluft temperatur
		AddIdTextWithValue("TechDataTzuluft", "T_Zuluft_Kuehlen", CFormatHelper.EStdFormat.Strom,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Wassermenge Kühlen
		AddIdTextWithValue("TechDataMwasser", "Wassermenge_Kuehlen", CFormatHelper.EStdFormat.VNenn,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Druckverlust Kühlen
		AddIdTextWithValue("TechDataDpwasser", "Druckverlust_Kuehlen", CFormatHelper.EStdFormat.VNenn,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Kondensatmenge
		AddIdTextWithValue("TechDataMkondens", "Kondensatmenge", CFormatHelper.EStdFormat.Strom,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Rückwärmzahl
		AddIdTextWithValue("TechDataRueckwaermzahl", "RWZ_Kuehlen", CFormatHelper.EStdFormat.VNenn,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Line
		AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Title Leistungsdaten Gesamt
		AddIdText("TechDataTitelLeistungsdatenGesamt", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Normal, True, True)
		' Line
		AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Title Leistungsdaten Heizen
		AddIdText("TechDataTitelLeistungsdatenHeizen", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Red, True, True)

		' Installierte Heizleistung
		AddIdTextWithValue("TechDataInstallierteHeizleistung", "InstallierteHeizleistung", CFormatHelper.EStdFormat.Strom,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Lueftungswärmebedarf
		AddIdTextWithValue("TechDataLueftungsWaermebedarf", "LueftungsWaermebedarf", CFormatHelper.EStdFormat.Strom,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Energierueckgewinnung
		AddIdTextWithValue("TechDataEnergieRueckgewinnung_Heizen", "EnergieRueckgewinnung_Heizen", CFormatHelper.EStdFormat.Strom,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Deckung Transmission 
		AddIdTextWithValue("TechDataDeckungTransmission_Heizen", "DeckungTransmission_Heizen", CFormatHelper.EStdFormat.Strom,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Line
		AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Title Leistungsdaten Kuehlen
		AddIdText("TechDataTitelLeistungsdatenKuehlen", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Blue, True, True)

		' Installierte Kälteleistung
		AddIdTextWithValue("TechDataInstallierteKaelteleistung", "InstallierteKaelteleistung", CFormatHelper.EStdFormat.Strom,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Lueftungskaltebedarf sensibel
		AddIdTextWithValue("TechDataLueftungsKaeltebedarf_sensibel", "LueftungsKaeltebedarf_sensibel", CFormatHelper.EStdFormat.Strom,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Energierueckgewinnung
		AddIdTextWithValue("TechDataEnergieRueckgewinnung_Kuehlen", "EnergieRueckgewinnung_Kuehlen", CFormatHelper.EStdFormat.Strom,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Deckung Transmission 
		AddIdTextWithValue("TechDataDeckungTransmission_Kuehlen", "DeckungTransmission_Kuehlen", CFormatHelper.EStdFormat.Strom,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Line
		AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' The result is the constant True, and no branch in this method sets anything else.
		' Whatever the Add calls report is discarded, so a caller testing this result cannot learn
		' from it whether any line was written. An exception from an Add call still propagates out
		' of the method, and in that case the lines added before the failing call stay in the
		' output. A later change that needs to signal a missing or failed entry would have to
		' introduce its own check here, because nothing in the current body carries that
		' information back.
		Return True
	End Function

	''' <summary>
	''' Fill Data Method Heating Register as Heating Coil
	''' </summary>
	Private Function FillDataKH() As Boolean

        ' KH has no layout of its own and shares the RH layout. Its output and its return value
        ' are exactly those of FillDataRH, with nothing added before or after. Any change to
        ' FillDataRH therefore alters KH and, through FillDataLHW, LHW as well. To give KH its own
        ' lines, this call has to be replaced with a separate body, and FillDataLHW must then be
        ' checked, because it would start following the new KH layout instead of the RH one.
        Return FillDataRH()

	End Function

    ''' <summary>
    ''' Fill Data Method Heating Register as Cooling Coil
    ''' </summary>
	Private Function FillDataKC() As Boolean

        ' KC has no layout of its own and shares the RC layout. Its output and its return value
        ' are exactly those of FillDataRC, with nothing added around the call. Editing FillDataRC
        ' therefore changes KC and, through FillDataLKW, LKW too. To make KC differ, this call
        ' needs its own body, and FillDataLKW should then be reviewed, because it would inherit
        ' whatever the new KC layout writes.
        Return FillDataRC()

	End Function

    ''' <summary>
    ''' Fill Data Method 
    ''' </summary>
	Private Function FillDataKHC() As Boolean

        ' KHC prints exactly the RHC layout shown above and returns its constant True. Every line
        ' added, removed or reordered in FillDataRHC therefore appears in the KHC output as well.
        ' If KHC ever needs a line that RHC must not have, this delegation has to give way to a
        ' separate body. Otherwise the extra line would appear in both outputs.
        Return FillDataRHC()

	End Function

    ''' <summary>
    ''' Fill Data Method Heating Register as Heating Coil
    ''' </summary>
	Private Function FillDataLHW() As Boolean

        ' LHW goes through two steps: FillDataKH, which in turn calls FillDataRH. That makes LHW
        ' output identical to both KH and RH. Pointing this call directly at FillDataRH would give
        ' the same result today, but LHW would then stop following any later change made to KH
        ' alone.
        Return FillDataKH()

	End Function

    ''' <summary>
    ''' Fill Data Method Heating Register as Cooling Coil
    ''' </summary>
	Private Function FillDataLKW() As Boolean

        ' LKW goes through two steps: FillDataKC, which in turn calls FillDataRC. That makes LKW
        ' output identical to both KC and RC. Calling FillDataRC directly would print the same
        ' lines today, but LKW would then no longer pick up any later change made to KC on its
        ' own.
        Return FillDataKC()

	End Function

    ''' <summary>
    ''' Fill Data Method for the Heatpump type 'RP'
    ''' </summary>
	Private Function FillDataRP() As Boolean

        ' This follows the same block structure as FillDataRHC but uses LG-suffixed ids for the
        ' power, current and weight lines. It drops the water-side values and adds
        ' Schalldruckpegel_WP, COP and EER. Some lines use the longer AddIdTextWithValue overload,
        ' which takes two or three value-and-format pairs before font, colour and the flag.
        ' Text_Anzahl_WP is always paired with EFormat.N, and in the refrigerant line the pairs
        ' run Typ_Kaeltemittel, Text_Anzahl_WP, G_Kaeltemittel. Swapping pairs changes which value
        ' each position receives. TechDataElektrischeLeistungWP appears under both heating and
        ' cooling with different values.
        AddIdTextWithValue("TechDataGtyp", "Gtyp", CFormatHelper.EFormat.N, CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Normal, True)

		' Hinweis
		AddHinweis("TechDataHinweis", "Hinweis", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal)

		' Volumenstrom Nominal
		AddIdTextWithValue("TechDataVolumenstromNominal", "V_Nenn", CFormatHelper.EStdFormat.VNenn,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Volumenstrom
		AddIdTextWithValue("TechDataVolumenstrom", "Volumenstrom", CFormatHelper.EStdFormat.VNenn,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Elektrische Leistung
		AddIdTextWithValue("TechDataElektrischeLeistungLG", "ElektrischeLeistung", CFormatHelper.EStdFormat.Qel,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' beaufschlage Flaehe
		AddIdTextWithValue("TechDataFlaeche", "BeaufschlagteFlaeche", CFormatHelper.EStdFormat.VNenn,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Schalldruckpegel Aussen
		AddIdTextWithValue("TechDataSchallAussenluft", "Schalldruck_Aussenluft", CFormatHelper.EStdFormat.VNenn,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Schalldruckpegel Abluft
		AddIdTextWithValue("TechDataSchallAbluft", "Schalldruck_Abluft", CFormatHelper.EStdFormat.VNenn,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Schalldruckpegel Zuluft
		AddIdTextWithValue("TechDataSchallZuluft", "Schalldruck_Zuluft", CFormatHelper.EStdFormat.VNenn,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Schalldruckpegel Fortluft
		AddIdTextWithValue("TechDataSchallFortluft", "Schalldruck_Fortluft", CFormatHelper.EStdFormat.VNenn,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Schalldruckpegel Wärmepumpe
		AddIdTextWithValue("TechDataSchallWP", "Schalldruckpegel_WP", CFormatHelper.EStdFormat.VNenn,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Elektrische Anschlussleistung
		AddIdTextWithValue("TechDataElektrischeAnschlussleistungLG", "Anschlussleistung", CFormatHelper.EStdFormat.Qel,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Stomaufnahme
		AddIdTextWithValue("TechDataStromLG", "Stromaufnahme_max", CFormatHelper.EStdFormat.Strom,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Elektrische Anschlussleistung kompl. WP
		AddIdTextWithValue("TechDataElektrischeAnschlussleistungWP", "Text_Anzahl_WP", CFormatHelper.EFormat.N,
						   "Anschlussleistung_WP", CFormatHelper.EStdFormat.Qel,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Stomaufnahme kompl. WP
		AddIdTextWithValue("TechDataStromWP", "Text_Anzahl_WP", CFormatHelper.EFormat.N,
						   "Stromaufnahme_max_WP", CFormatHelper.EStdFormat.Strom,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Anlaufstrom kompl. WP
		AddIdTextWithValue("TechDataAnlaufstromWP", "Text_Anzahl_WP", CFormatHelper.EFormat.N,
						   "Anlaufstrom_WP", CFormatHelper.EStdFormat.Strom,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Spannung
		AddIdTextWithValue("TechDataSpannung", "Spannung", CFormatHelper.EStdFormat.VNenn,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Spannungsfrequenz
		AddIdTextWithValue("TechDataSpannungsfrequenz", "Frequenz", CFormatHelper.EStdFormat.VNenn,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Gewicht
		AddIdTextWithValue("TechDataGewichtLG", "G_Gesamt", CFormatHelper.EStdFormat.VNenn,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Gewicht kompl. WP
		AddIdTextWithValue("TechDataGewichtWP", "Text_Anzahl_WP", CFormatHelper.EFormat.N,
						   "G_WP", CFormatHelper.EStdFormat.VNenn,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Kaeltemittelmenge kompl. WP
		AddIdTextWithValue("TechDataKaeltemittelmengeWP", "Typ_Kaeltemittel", CFormatHelper.EFormat.N,
						   "Text_Anzahl_WP", CFormatHelper.EFormat.N,
						   "G_Kaeltemittel", CFormatHelper.EStdFormat.Strom,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Wandabstand max
		AddIdTextWithValue("TechDataWabstandmax", "Wandabstand_max", CFormatHelper.EStdFormat.VNenn,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Wandabstand min
		AddIdTextWithValue("TechDataWabstandmin", "Wandabstand_min", CFormatHelper.EStdFormat.VNenn,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Geraeteabstand max
		AddIdTextWithValue("TechDataGabstandmax", "Geraeteabstand_max", CFormatHelper.EStdFormat.VNenn,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Geraeteabstand min
		AddIdTextWithValue("TechDataGabstandmin", "Geraeteabstand_min", CFormatHelper.EStdFormat.VNenn,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Line
		AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Title Heizen
		AddIdText("TechDataTitelHeizen", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Red, True, True)

		' Heizleistung WP
		AddIdTextWithValue("TechDataLeistungheizWP", "Heizleistung_WP", CFormatHelper.EStdFormat.Strom,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Zuluft temperatur
		AddIdTextWithValue("TechDataTzuluft", "T_Zuluft", CFormatHelper.EStdFormat.Strom,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' max. Ausblashoehe
		AddIdTextWithValue("TechDataAusblasmax", "Ausblashoehe", CFormatHelper.EStdFormat.Strom,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Elektrische Leistung
		AddIdTextWithValue("TechDataElektrischeLeistungWP", "ElektrischeLeistung_Heizen_WP", CFormatHelper.EStdFormat.Qel,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' COP
		AddIdTextWithValue("TechDataCOP", "COP", CFormatHelper.EStdFormat.Qel,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Rückwärmzahl Nominal
		AddIdTextWithValue("TechDataRueckwaermzahlNominal", "RWZ_Heizen_Nom", CFormatHelper.EStdFormat.VNenn,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Rückwärmzahl
		AddIdTextWithValue("TechDataRueckwaermzahl", "RWZ_Heizen", CFormatHelper.EStdFormat.VNenn,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Line
		AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Title Kuehlen 
		AddIdText("TechDataTitelKuehlen", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Blue, True, True)

		' Kuehl Leistung sensibel
		AddIdTextWithValue("TechDataLeistungsensibelkuehl", "Kuehlleistung_sensibel", CFormatHelper.EStdFormat.Strom,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Kuehl Leistung latent
		AddIdTextWithValue("TechDataLeistunglatentkuehl", "Kuehlleistung_latent", CFormatHelper.EStdFormat.Strom,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Kuehl Leistung
		AddIdTextWithValue("TechDataLeistungkuehl", "Kuehlleistung", CFormatHelper.EStdFormat.Strom,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Kuehlzuluft temperatur
		AddIdTextWithValue("TechDataTzuluft", "T_Zuluft_Kuehlen", CFormatHelper.EStdFormat.Strom,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Kondensatmenge
		AddIdTextWithValue("TechDataMkondens", "Kondensatmenge", CFormatHelper.EStdFormat.Strom,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Elektrische Leistung
		AddIdTextWithValue("TechDataElektrischeLeistungWP", "ElektrischeLeistung_Kuehlen_WP", CFormatHelper.EStdFormat.Qel,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' EER
		AddIdTextWithValue("TechDataEER", "EER", CFormatHelper.EStdFormat.Qel,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Rückwärmzahl
		AddIdTextWithValue("TechDataRueckwaermzahl", "RWZ_Kuehlen", CFormatHelper.EStdFormat.VNenn,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Line
		AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Title Leistungsdaten Gesamt
		AddIdText("TechDataTitelLeistungsdatenGesamt", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Normal, True, True)
		' Line
		AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Title Leistungsdaten Heizen
		AddIdText("TechDataTitelLeistungsdatenHeizen", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Red, True, True)

		' Installierte Heizleistung
		AddIdTextWithValue("TechDataInstallierteHeizleistung", "InstallierteHeizleistung", CFormatHelper.EStdFormat.Strom,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Lueftungswärmebedarf
		AddIdTextWithValue("TechDataLueftungsWaermebedarf", "LueftungsWaermebedarf", CFormatHelper.EStdFormat.Strom,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Energierueckgewinnung
		AddIdTextWithValue("TechDataEnergieRueckgewinnung_Heizen", "EnergieRueckgewinnung_Heizen", CFormatHelper.EStdFormat.Strom,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Deckung Transmission 
		AddIdTextWithValue("TechDataDeckungTransmission_Heizen", "DeckungTransmission_Heizen", CFormatHelper.EStdFormat.Strom,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Line
		AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Title Leistungsdaten Kuehlen
		AddIdText("TechDataTitelLeistungsdatenKuehlen", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Blue, True, True)

		' Installierte Kälteleistung
		AddIdTextWithValue("TechDataInstallierteKaelteleistung", "InstallierteKaelteleistung", CFormatHelper.EStdFormat.Strom,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Lueftungskaeltebedarf sensibel
		AddIdTextWithValue("TechDataLueftungsKaeltebedarf_sensibel", "LueftungsKaeltebedarf_sensibel", CFormatHelper.EStdFormat.Strom,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Energierueckgewinnung
		AddIdTextWithValue("TechDataEnergieRueckgewinnung_Kuehlen", "EnergieRueckgewinnung_Kuehlen", CFormatHelper.EStdFormat.Strom,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Deckung Transmission 
		AddIdTextWithValue("TechDataDeckungTransmission_Kuehlen", "DeckungTransmission_Kuehlen", CFormatHelper.EStdFormat.Strom,
						   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' Line
		AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

		' As in FillDataRHC, the method ends on a spacer line and returns the constant True,
		' ignoring anything the Add calls report. Callers therefore cannot tell a complete
		' heat-pump listing from a partial one through this value. Only an exception thrown inside
		' an Add call stops the method early, and it leaves the lines added before the failing
		' call in the output.
		Return True
	End Function

#End Region

End Class
