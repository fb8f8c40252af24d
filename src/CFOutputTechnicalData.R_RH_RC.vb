' Builds a technical data sheet for three return-air unit variants by passing labelled rows,
' section titles and blank separator lines to the helpers of the inherited CFRichTextBoxBase.
' FillDataR, FillDataRH and FillDataRC each start with the same general block of unit type, note,
' air flow, sound, electrical, weight and spacing rows. Each then adds a heating block and an
' overall heating summary. FillDataRH adds one register water content row, and FillDataRC adds
' that row under a different id plus a cooling block and a cooling summary. The functions share no
' state and each issues its calls in a fixed top-to-bottom sequence that defines the layout.
Option Strict On
Option Explicit On

Partial Public Class CFOutputTechnicalData
    Inherits CFRichTextBoxBase

#Region "Methods"

    ''' <summary>
    ''' Füllt die Tabelle mit Daten (Rückluft)
    ''' </summary>
    Private Function FillDataR() As Boolean
        ' Each of the three functions opens with this unit type row, set in bold. It is the only
        ' row here that passes a CFormatHelper.EFormat value instead of a CFormatHelper.EStdFormat
        ' value, so it resolves to a different AddIdTextWithValue overload than every other row.
        ' All AddIdTextWithValue calls follow the same argument pattern: a TechData-prefixed text
        ' id, then the name of the value, then format, font, color and a trailing True.
        AddIdTextWithValue("TechDataGtyp", "Gtyp", CFormatHelper.EFormat.N, CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Normal, True)
        ' AddHinweis receives only id, value name, font and color. It takes neither the format
        ' argument nor the trailing True flag that the other row helpers get.
        AddHinweis("TechDataHinweis", "Hinweis", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal)
        ' Nominal and actual volume flow are listed as a pair, nominal first, and both use the
        ' VNenn standard format.
        AddIdTextWithValue("TechDataVolumenstromNominal", "V_Nenn", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataVolumenstrom", "Volumenstrom", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' Only this electrical power row and the connection power row further down use the Qel
        ' standard format.
        AddIdTextWithValue("TechDataElektrischeLeistung", "ElektrischeLeistung", CFormatHelper.EStdFormat.Qel, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataFlaeche", "BeaufschlagteFlaeche", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' The four sound pressure rows run outdoor, exhaust, supply and discharge air in that
        ' order. Each id is paired with its own value name, so reordering or editing them means
        ' keeping both strings in step.
        AddIdTextWithValue("TechDataSchallAussenluft", "Schalldruck_Aussenluft", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataSchallAbluft", "Schalldruck_Abluft", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataSchallZuluft", "Schalldruck_Zuluft", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataSchallFortluft", "Schalldruck_Fortluft", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' Connection power shares the Qel format with the electrical power row above.
        AddIdTextWithValue("TechDataElektrischeAnschlussleistung", "Anschlussleistung", CFormatHelper.EStdFormat.Qel, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' The Strom format passed here is also passed by many later rows, including heating and
        ' cooling figures. Any change to how EStdFormat.Strom is rendered therefore reaches all of
        ' those rows, not just this maximum current row.
        AddIdTextWithValue("TechDataStrom", "Stromaufnahme_max", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' Voltage and frequency follow current draw and complete the electrical group before
        ' weight.
        AddIdTextWithValue("TechDataSpannung", "Spannung", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataSpannungsfrequenz", "Frequenz", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataGewicht", "G_Gesamt", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' Wall and unit spacing limits close the general block, each listed max before min.
        ' FillDataRH and FillDataRC insert their register water content row just before this
        ' group.
        AddIdTextWithValue("TechDataWabstandmax", "Wandabstand_max", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataWabstandmin", "Wandabstand_min", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataGabstandmax", "Geraeteabstand_max", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataGabstandmin", "Geraeteabstand_min", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        ' An empty AddText with True is the separator placed between every block in all three
        ' functions.
        AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        ' Section titles go through AddIdText with two True flags. Heating titles are red, cooling
        ' titles blue, and the overall performance title uses the normal color.
        AddIdText("TechDataTitelHeizen", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Red, True, True)
        ' Flow and return temperatures for heating come first in the heating block, ahead of
        ' heating power and supply air temperature.
        AddIdTextWithValue("TechDataVtemp", "T_Vorlauf_Heizen", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataRtemp", "T_Ruecklauf_Heizen", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataLeistungheiz", "Heizleistung", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' Supply air temperature and blow-out height use the Strom format like the heating power
        ' row before them.
        AddIdTextWithValue("TechDataTzuluft", "T_Zuluft", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataAusblasmax", "Ausblashoehe", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' Water quantity and pressure drop on the water side are listed as a pair, both with
        ' VNenn.
        AddIdTextWithValue("TechDataMwasser", "Wassermenge_Heizen", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataDpwasser", "Druckverlust_Heizen", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' The nominal heat recovery figure precedes the actual one. Only heating blocks carry a
        ' nominal row; the cooling block in FillDataRC lists just RWZ_Kuehlen.
        AddIdTextWithValue("TechDataRueckwaermzahlNominal", "RWZ_Heizen_Nom", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataRueckwaermzahl", "RWZ_Heizen", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        ' The overall performance title is followed directly by a blank line before the heating
        ' summary subtitle.
        AddIdText("TechDataTitelLeistungsdatenGesamt", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Normal, True, True)
        AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        AddIdText("TechDataTitelLeistungsdatenHeizen", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Red, True, True)
        ' The four summary rows are installed heating power, ventilation heat demand, heating
        ' energy recovery and transmission coverage. All of them use the Strom format.
        AddIdTextWithValue("TechDataInstallierteHeizleistung", "InstallierteHeizleistung", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataLueftungsWaermebedarf", "LueftungsWaermebedarf", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataEnergieRueckgewinnung_Heizen", "EnergieRueckgewinnung_Heizen", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataDeckungTransmission_Heizen", "DeckungTransmission_Heizen", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        ' A trailing blank line closes the sheet.
        AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        ' Returns True once every call has run. Nothing here catches exceptions, so a helper that
        ' throws propagates to the caller rather than producing False.
        Return True
    End Function

    ''' <summary>
    ''' Füllt die Tabelle mit Daten (Rückluft mit Heizregister)
    ''' </summary>
    Private Function FillDataRH() As Boolean
        ' FillDataRH repeats FillDataR row for row except for one inserted row. A change to a
        ' shared row has to be copied into all three functions to keep the variants consistent.
        AddIdTextWithValue("TechDataGtyp", "Gtyp", CFormatHelper.EFormat.N, CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Normal, True)
        AddHinweis("TechDataHinweis", "Hinweis", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal)
        AddIdTextWithValue("TechDataVolumenstromNominal", "V_Nenn", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataVolumenstrom", "Volumenstrom", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataElektrischeLeistung", "ElektrischeLeistung", CFormatHelper.EStdFormat.Qel, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataFlaeche", "BeaufschlagteFlaeche", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataSchallAussenluft", "Schalldruck_Aussenluft", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataSchallAbluft", "Schalldruck_Abluft", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataSchallZuluft", "Schalldruck_Zuluft", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataSchallFortluft", "Schalldruck_Fortluft", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataElektrischeAnschlussleistung", "Anschlussleistung", CFormatHelper.EStdFormat.Qel, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataStrom", "Stromaufnahme_max", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataSpannung", "Spannung", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataSpannungsfrequenz", "Frequenz", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataGewicht", "G_Gesamt", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' This is the only row FillDataR lacks: register water content, under the id
        ' TechDataWasserinhaltHeizen. FillDataRC shows the same value name Wasserinhalt_Register
        ' under TechDataWasserinhaltHeizenKuehlen instead.
        AddIdTextWithValue("TechDataWasserinhaltHeizen", "Wasserinhalt_Register", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' Spacing limits follow the inserted register row, in the same max-before-min order as in
        ' FillDataR.
        AddIdTextWithValue("TechDataWabstandmax", "Wandabstand_max", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataWabstandmin", "Wandabstand_min", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataGabstandmax", "Geraeteabstand_max", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataGabstandmin", "Geraeteabstand_min", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        ' The heating block matches FillDataR call for call, including the red title and the
        ' nominal heat recovery row.
        AddIdText("TechDataTitelHeizen", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Red, True, True)
        AddIdTextWithValue("TechDataVtemp", "T_Vorlauf_Heizen", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataRtemp", "T_Ruecklauf_Heizen", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataLeistungheiz", "Heizleistung", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataTzuluft", "T_Zuluft", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataAusblasmax", "Ausblashoehe", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataMwasser", "Wassermenge_Heizen", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataDpwasser", "Druckverlust_Heizen", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataRueckwaermzahlNominal", "RWZ_Heizen_Nom", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataRueckwaermzahl", "RWZ_Heizen", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        ' The overall summary repeats FillDataR's layout: title, blank line, red heating subtitle,
        ' then four rows.
        AddIdText("TechDataTitelLeistungsdatenGesamt", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Normal, True, True)
        AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        AddIdText("TechDataTitelLeistungsdatenHeizen", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Red, True, True)
        AddIdTextWithValue("TechDataInstallierteHeizleistung", "InstallierteHeizleistung", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataLueftungsWaermebedarf", "LueftungsWaermebedarf", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataEnergieRueckgewinnung_Heizen", "EnergieRueckgewinnung_Heizen", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataDeckungTransmission_Heizen", "DeckungTransmission_Heizen", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        ' Returns True once all calls complete; exceptions from the helpers are not caught.
        Return True
    End Function

    ''' <summary>
    ''' Füllt die Tabelle mit Daten (Rückluft mit Kühlung)
    ''' </summary>
    Private Function FillDataRC() As Boolean
        ' FillDataRC begins with the same general block as the other two variants.
        AddIdTextWithValue("TechDataGtyp", "Gtyp", CFormatHelper.EFormat.N, CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Normal, True)
        AddHinweis("TechDataHinweis", "Hinweis", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal)
        AddIdTextWithValue("TechDataVolumenstromNominal", "V_Nenn", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataVolumenstrom", "Volumenstrom", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataElektrischeLeistung", "ElektrischeLeistung", CFormatHelper.EStdFormat.Qel, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataFlaeche", "BeaufschlagteFlaeche", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataSchallAussenluft", "Schalldruck_Aussenluft", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataSchallAbluft", "Schalldruck_Abluft", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataSchallZuluft", "Schalldruck_Zuluft", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataSchallFortluft", "Schalldruck_Fortluft", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataElektrischeAnschlussleistung", "Anschlussleistung", CFormatHelper.EStdFormat.Qel, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataStrom", "Stromaufnahme_max", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataSpannung", "Spannung", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataSpannungsfrequenz", "Frequenz", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataGewicht", "G_Gesamt", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' Same value name as the register row in FillDataRH, but under
        ' TechDataWasserinhaltHeizenKuehlen, so the two variants can show different label text for
        ' it.
        AddIdTextWithValue("TechDataWasserinhaltHeizenKuehlen", "Wasserinhalt_Register", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataWabstandmax", "Wandabstand_max", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataWabstandmin", "Wandabstand_min", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataGabstandmax", "Geraeteabstand_max", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataGabstandmin", "Geraeteabstand_min", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        ' The heating block is identical to the other two variants; the cooling block follows
        ' after a separator.
        AddIdText("TechDataTitelHeizen", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Red, True, True)
        AddIdTextWithValue("TechDataVtemp", "T_Vorlauf_Heizen", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataRtemp", "T_Ruecklauf_Heizen", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataLeistungheiz", "Heizleistung", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataTzuluft", "T_Zuluft", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataAusblasmax", "Ausblashoehe", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataMwasser", "Wassermenge_Heizen", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataDpwasser", "Druckverlust_Heizen", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataRueckwaermzahlNominal", "RWZ_Heizen_Nom", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataRueckwaermzahl", "RWZ_Heizen", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        ' The cooling block is titled in blue. It reuses the ids TechDataVtemp, TechDataRtemp,
        ' TechDataTzuluft, TechDataMwasser, TechDataDpwasser and TechDataRueckwaermzahl from the
        ' heating block with cooling value names. Whatever text those ids produce therefore
        ' appears in both blocks, so giving a cooling row its own label needs a new id rather than
        ' an edit to the shared one.
        AddIdText("TechDataTitelKuehlen", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Blue, True, True)
        ' Flow and return temperatures for cooling sit under the same ids as the heating
        ' temperatures, fed from the _Kuehlen value names.
        AddIdTextWithValue("TechDataVtemp", "T_Vorlauf_Kuehlen", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataRtemp", "T_Ruecklauf_Kuehlen", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' Cooling power is listed as sensible, then latent, then total, all in the Strom format.
        AddIdTextWithValue("TechDataLeistungsensibelkuehl", "Kuehlleistung_sensibel", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataLeistunglatentkuehl", "Kuehlleistung_latent", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataLeistungkuehl", "Kuehlleistung", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' Supply air temperature for cooling uses T_Zuluft_Kuehlen under the heating block's id.
        ' Unlike the heating block, there is no blow-out height row here.
        AddIdTextWithValue("TechDataTzuluft", "T_Zuluft_Kuehlen", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' Water quantity and pressure drop for cooling reuse the heating ids with the _Kuehlen
        ' value names.
        AddIdTextWithValue("TechDataMwasser", "Wassermenge_Kuehlen", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataDpwasser", "Druckverlust_Kuehlen", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' Condensate quantity appears only in the cooling block; no other function lists it.
        AddIdTextWithValue("TechDataMkondens", "Kondensatmenge", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' The cooling block has a single heat recovery row and no nominal counterpart.
        AddIdTextWithValue("TechDataRueckwaermzahl", "RWZ_Kuehlen", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        ' The overall title and blank line match the other variants; the heating and cooling
        ' summaries follow.
        AddIdText("TechDataTitelLeistungsdatenGesamt", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Normal, True, True)
        AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' The heating summary rows are the same four as in FillDataR and FillDataRH.
        AddIdText("TechDataTitelLeistungsdatenHeizen", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Red, True, True)
        AddIdTextWithValue("TechDataInstallierteHeizleistung", "InstallierteHeizleistung", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataLueftungsWaermebedarf", "LueftungsWaermebedarf", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataEnergieRueckgewinnung_Heizen", "EnergieRueckgewinnung_Heizen", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataDeckungTransmission_Heizen", "DeckungTransmission_Heizen", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' This blank line separates the heating summary from the cooling summary, which has no
        ' counterpart in the other two variants.
        AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' The cooling summary subtitle is blue, matching the cooling block title.
        AddIdText("TechDataTitelLeistungsdatenKuehlen", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Blue, True, True)
        AddIdTextWithValue("TechDataInstallierteKaelteleistung", "InstallierteKaelteleistung", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' The cooling summary lists only the sensible ventilation cooling demand; no latent demand
        ' row is passed.
        AddIdTextWithValue("TechDataLueftungsKaeltebedarf_sensibel", "LueftungsKaeltebedarf_sensibel", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' Energy recovery and transmission coverage for cooling mirror the last two rows of the
        ' heating summary.
        AddIdTextWithValue("TechDataEnergieRueckgewinnung_Kuehlen", "EnergieRueckgewinnung_Kuehlen", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataDeckungTransmission_Kuehlen", "DeckungTransmission_Kuehlen", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        ' A trailing blank line ends the sheet, as in the other two functions.
        AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        ' Returns True once all calls complete; a helper that throws propagates out instead.
        Return True
    End Function

#End Region

End Class
