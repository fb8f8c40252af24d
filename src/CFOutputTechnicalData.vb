' Writes a technical-data report into the rich-text output for ventilation devices. A top-level
' routine for each device family (process and roof ventilation) prints a bold title, reads the
' "Device" entry from the input held in m_oResult, and branches on its UnitType to a routine for
' that unit type. Each of those routines emits rows in a fixed order through the Add* helpers,
' pairing a label resource id with a result key and a format. The rows are grouped under coloured
' headings and separated by empty lines. An unknown unit type falls through to AddNotImplemented,
' whose result is handed back to the caller.
Option Strict On
Option Explicit On

Imports System.Resources.ResourceManager

Partial Public Class CFOutputTechnicalData
    Inherits CFRichTextBoxBase
    Implements IOutput

    ''' <summary>
    ''' Shared table, built once when the class is first used and seen by every instance. Each key
    ''' maps to a pair of integers, and in every entry listed the second is exactly 100 above the
    ''' first; for example "PL" gives 470 and 570. Six keys (IT, SR, UA, HR, RO, LT) share the pair
    ''' 400/500. Keys go through the default case-sensitive string comparer, so "pl" would not match
    ''' "PL", and reading an absent key through the indexer throws KeyNotFoundException.
    ''' </summary>
    Private Shared m_dicTabs As New Dictionary(Of String, Integer()) From {
        {"DEFAULT", New Integer() {350, 450}},
        {"IT", New Integer() {400, 500}},
        {"FR", New Integer() {450, 550}},
        {"PL", New Integer() {470, 570}},
        {"SR", New Integer() {400, 500}},
        {"BG", New Integer() {520, 620}},
        {"UA", New Integer() {400, 500}},
        {"RU", New Integer() {570, 670}},
        {"HR", New Integer() {400, 500}},
        {"RO", New Integer() {400, 500}},
        {"LT", New Integer() {400, 500}}
        }

#Region " Process Ventilation "
    ''' <summary>
    ''' Prints the process-ventilation section. The title and a blank line are written before the
    ''' device is inspected, so an unsupported type still leaves the heading in the output ahead of
    ''' the not-implemented text. The Boolean returned by the routine for each unit type is ignored,
    ''' so only the unsupported branch can make this return anything other than True.
    ''' </summary>
    Private Function FillDataProcessVent() As Boolean
        Dim l_oValue As Object
        Dim l_oDeviceNumber As CCommon.TDeviceDescription

        'Überschrift
        Call AddIdText("TechDataTitel", EFont.Bold, EColor.Normal, True, True)
        Call AddText("", EFont.Normal, EColor.Normal, True)

        'Ermittel den Device-Type
        l_oValue = m_oResult.oInput.Input.Value("Device")

        ' A missing "Device" entry is replaced by a newly constructed description, so the Select
        ' always has a UnitType to test. Whether that default matches one of the cases depends on
        ' the initial UnitType of TDeviceDescription. A non-Nothing value of a different type
        ' makes CType throw InvalidCastException; it does not fall back to the default.
        If Not l_oValue Is Nothing Then
            l_oDeviceNumber = CType(l_oValue, CCommon.TDeviceDescription)
        Else
            l_oDeviceNumber = New CCommon.TDeviceDescription
        End If

        'Eingabewerte und Resultate drucken
        Select Case l_oDeviceNumber.UnitType
            ' Only three process-ventilation unit types have layouts here. PV, PVH and PVC share
            ' the same opening rows and differ only in the water-content row and the cooling
            ' blocks.
            Case CCommon.EProcessVentDeviceTypes.PV
                Call FillDataPV()
            Case CCommon.EProcessVentDeviceTypes.PVH
                Call FillDataPVH()
            Case CCommon.EProcessVentDeviceTypes.PVC
                Call FillDataPVC()
            Case Else
                ' The caller receives AddNotImplemented's result instead of True, after the title
                ' has already been written.
                Return AddNotImplemented()
        End Select
        Return True
    End Function


    ''' <summary>
    ''' Layout for PV: device header rows, a red heating block, then a summary heading with its own
    ''' red heating sub-block. Every row is printed in exactly the order of the calls, so moving a
    ''' line moves the row in the report. Nothing here checks whether a result key has a value, and
    ''' the function always returns True.
    ''' </summary>
    Private Function FillDataPV() As Boolean
        'Gtyp 
        Call AddIdTextWithValue("TechDataGtyp", "Gtyp", CFormatHelper.EFormat.N, EFont.Bold, EColor.Normal, True)
        ' The hint takes the same label-id-plus-key pair as the value rows but no format and no
        ' trailing flag. It sits directly under the type row, which is the only row formatted with
        ' EFormat.N instead of an EStdFormat.
        Call AddHinweis("TechDataHinweis", "Hinweis", EFont.Normal, EColor.Normal)
        'Volumenstrom Zuluft
        Call AddIdTextWithValue("TechDataVolumenstromNominal", "V_Nenn", CFormatHelper.EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        ' Nominal flow (V_Nenn) and actual flow (Volumenstrom) are two consecutive rows with the
        ' same VNenn format.
        Call AddIdTextWithValue("TechDataVolumenstrom", "Volumenstrom", CFormatHelper.EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        'el. Leistung bei Nennvolumenstrom
        Call AddIdTextWithValue("TechDataElektrischeLeistung", "ElektrischeLeistung", CFormatHelper.EStdFormat.Qel, EFont.Normal, EColor.Normal, True)
        'Schallleistung gemäss ISO 3741 an Aussenluftkanal und als abgestrahlter Schall
        Call AddIdTextWithValue("TechDataSchallLeistungAussenluftkanal", "Schalldruck_Aussenluft", CFormatHelper.EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        ' The three sound rows read separate keys for the outside-air duct, the supply duct and
        ' the source-air outlet.
        Call AddIdTextWithValue("TechDataSchallLeistungZuluftkanal", "Schalldruck_Zuluft", CFormatHelper.EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        Call AddIdTextWithValue("TechDataSchallLeistungQuellluftauslass", "Schalldruck_Quellluftauslass", CFormatHelper.EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        'maximale elektrische Anschlussleistung
        Call AddIdTextWithValue("TechDataElektrischeAnschlussleistung", "Anschlussleistung", CFormatHelper.EStdFormat.Qel, EFont.Normal, EColor.Normal, True)
        'Stromaufnahme max.
        Call AddIdTextWithValue("TechDataStrom", "Stromaufnahme_max", CFormatHelper.EStdFormat.Strom, EFont.Normal, EColor.Normal, True)
        'Spannung und Spannungsfrequenz
        Call AddIdTextWithValue("TechDataSpannung", "Spannung", CFormatHelper.EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        ' Voltage and frequency are separate rows, both formatted with VNenn.
        Call AddIdTextWithValue("TechDataSpannungsfrequenz", "Frequenz", CFormatHelper.EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        'Gewicht
        Call AddIdTextWithValue("TechDataGewicht", "G_Gesamt", CFormatHelper.EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        ' The empty line closes the device block before the red heating heading.
        Call AddText("", EFont.Normal, EColor.Normal, True)

        'Überschrift Heizen
        Call AddIdText("TechDataTitelHeizen", EFont.Bold, EColor.Red, True, True)
        'Wasservorlauftemperatur 
        Call AddIdTextWithValue("TechDataVtemp", "T_Vorlauf_Heizen", CFormatHelper.EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        ' Return temperature follows flow temperature under the generic
        ' TechDataVtemp/TechDataRtemp labels, which PVC also reuses for its cooling block.
        Call AddIdTextWithValue("TechDataRtemp", "T_Ruecklauf_Heizen", CFormatHelper.EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        'Heizleistung 
        Call AddIdTextWithValue("TechDataLeistungheiz", "Heizleistung", CFormatHelper.EStdFormat.Strom, EFont.Normal, EColor.Normal, True)
        'Zuluftaustrittstemp.
        Call AddIdTextWithValue("TechDataTzuluft", "T_Zuluft", CFormatHelper.EStdFormat.Strom, EFont.Normal, EColor.Normal, True)
        ' The water-quantity and pressure-drop rows read the *_Heizen keys. Nominal and actual
        ' recovery figures follow as two rows under different label ids.
        Call AddIdTextWithValue("TechDataMwasser", "Wassermenge_Heizen", CFormatHelper.EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        'Druckverlust
        Call AddIdTextWithValue("TechDataDpwasser", "Druckverlust_Heizen", CFormatHelper.EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        'Rückwärmungszahl
        Call AddIdTextWithValue("TechDataRueckwaermzahlNominal", "RWZ_Heizen_Nom", CFormatHelper.EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        'Rückwärmungszahl
        Call AddIdTextWithValue("TechDataRueckwaermzahl", "RWZ_Heizen", CFormatHelper.EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        'Leistungsdaten 
        Call AddText("", EFont.Normal, EColor.Normal, True)
        ' The summary heading uses the normal colour. The red sub-heading below it matches the
        ' colour of the heating section above.
        Call AddIdText("TechDataTitelLeistungsdatenGesamt", EFont.Bold, EColor.Normal, True, True)
        Call AddText("", EFont.Normal, EColor.Normal, True)
        Call AddIdText("TechDataTitelLeistungsdatenHeizen", EFont.Bold, EColor.Red, True, True)
        'Installierte Heizleistung
        Call AddIdTextWithValue("TechDataInstallierteHeizleistung", "InstallierteHeizleistung", CFormatHelper.EStdFormat.Strom, EFont.Normal, EColor.Normal, True)
        ' The four summary rows all use the Strom format. Each reads the key that equals its label
        ' id minus the TechData prefix.
        Call AddIdTextWithValue("TechDataLueftungsWaermebedarf", "LueftungsWaermebedarf", CFormatHelper.EStdFormat.Strom, EFont.Normal, EColor.Normal, True)
        Call AddIdTextWithValue("TechDataEnergieRueckgewinnung_Heizen", "EnergieRueckgewinnung_Heizen", CFormatHelper.EStdFormat.Strom, EFont.Normal, EColor.Normal, True)
        Call AddIdTextWithValue("TechDataDeckungTransmission_Heizen", "DeckungTransmission_Heizen", CFormatHelper.EStdFormat.Strom, EFont.Normal, EColor.Normal, True)

        ' A trailing empty line leaves a gap before whatever the caller writes next.
        Call AddText("", EFont.Normal, EColor.Normal, True)
        Return True
    End Function

    ''' <summary>
    ''' Layout for PVH: identical to PV row for row, except for one extra water-content row
    ''' (Wasserinhalt_Register, labelled TechDataWasserinhaltHeizen) after the weight. PV, PVH and
    ''' PVC do not share a helper, so a change to a common row must be repeated in all three
    ''' routines.
    ''' </summary>
    Private Function FillDataPVH() As Boolean
        'Gtyp 
        Call AddIdTextWithValue("TechDataGtyp", "Gtyp", CFormatHelper.EFormat.N, EFont.Bold, EColor.Normal, True)
        Call AddHinweis("TechDataHinweis", "Hinweis", EFont.Normal, EColor.Normal)
        'Volumenstrom Zuluft
        Call AddIdTextWithValue("TechDataVolumenstromNominal", "V_Nenn", CFormatHelper.EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        Call AddIdTextWithValue("TechDataVolumenstrom", "Volumenstrom", CFormatHelper.EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        'el. Leistung bei Nennvolumenstrom
        Call AddIdTextWithValue("TechDataElektrischeLeistung", "ElektrischeLeistung", CFormatHelper.EStdFormat.Qel, EFont.Normal, EColor.Normal, True)
        'Schallleistung gemäss ISO 3741 an Aussenluftkanal und als abgestrahlter Schall
        Call AddIdTextWithValue("TechDataSchallLeistungAussenluftkanal", "Schalldruck_Aussenluft", CFormatHelper.EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        Call AddIdTextWithValue("TechDataSchallLeistungZuluftkanal", "Schalldruck_Zuluft", CFormatHelper.EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        Call AddIdTextWithValue("TechDataSchallLeistungQuellluftauslass", "Schalldruck_Quellluftauslass", CFormatHelper.EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        'maximale elektrische Anschlussleistung
        Call AddIdTextWithValue("TechDataElektrischeAnschlussleistung", "Anschlussleistung", CFormatHelper.EStdFormat.Qel, EFont.Normal, EColor.Normal, True)
        'Stromaufnahme max.
        Call AddIdTextWithValue("TechDataStrom", "Stromaufnahme_max", CFormatHelper.EStdFormat.Strom, EFont.Normal, EColor.Normal, True)
        'Spannung und Spannungsfrequenz
        Call AddIdTextWithValue("TechDataSpannung", "Spannung", CFormatHelper.EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        Call AddIdTextWithValue("TechDataSpannungsfrequenz", "Frequenz", CFormatHelper.EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        'Gewicht
        Call AddIdTextWithValue("TechDataGewicht", "G_Gesamt", CFormatHelper.EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        'Wasserinhalt
        Call AddIdTextWithValue("TechDataWasserinhaltHeizen", "Wasserinhalt_Register", CFormatHelper.EStdFormat.Strom, EFont.Normal, EColor.Normal, True)
        ' The empty line follows the water-content row here, not the weight row as in PV.
        Call AddText("", EFont.Normal, EColor.Normal, True)

        'Überschrift Heizen
        Call AddIdText("TechDataTitelHeizen", EFont.Bold, EColor.Red, True, True)
        'Wasservorlauftemperatur 
        Call AddIdTextWithValue("TechDataVtemp", "T_Vorlauf_Heizen", CFormatHelper.EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        Call AddIdTextWithValue("TechDataRtemp", "T_Ruecklauf_Heizen", CFormatHelper.EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        'Heizleistung 
        Call AddIdTextWithValue("TechDataLeistungheiz", "Heizleistung", CFormatHelper.EStdFormat.Strom, EFont.Normal, EColor.Normal, True)
        'Zuluftaustrittstemp.
        Call AddIdTextWithValue("TechDataTzuluft", "T_Zuluft", CFormatHelper.EStdFormat.Strom, EFont.Normal, EColor.Normal, True)
        Call AddIdTextWithValue("TechDataMwasser", "Wassermenge_Heizen", CFormatHelper.EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        'Druckverlust
        Call AddIdTextWithValue("TechDataDpwasser", "Druckverlust_Heizen", CFormatHelper.EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        'Rückwärmungszahl
        Call AddIdTextWithValue("TechDataRueckwaermzahlNominal", "RWZ_Heizen_Nom", CFormatHelper.EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        'Rückwärmungszahl
        Call AddIdTextWithValue("TechDataRueckwaermzahl", "RWZ_Heizen", CFormatHelper.EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        'Leistungsdaten 
        Call AddText("", EFont.Normal, EColor.Normal, True)
        Call AddIdText("TechDataTitelLeistungsdatenGesamt", EFont.Bold, EColor.Normal, True, True)
        Call AddText("", EFont.Normal, EColor.Normal, True)
        ' The heating summary rows are the same four keys and formats as in PV.
        Call AddIdText("TechDataTitelLeistungsdatenHeizen", EFont.Bold, EColor.Red, True, True)
        'Installierte Heizleistung
        Call AddIdTextWithValue("TechDataInstallierteHeizleistung", "InstallierteHeizleistung", CFormatHelper.EStdFormat.Strom, EFont.Normal, EColor.Normal, True)
        Call AddIdTextWithValue("TechDataLueftungsWaermebedarf", "LueftungsWaermebedarf", CFormatHelper.EStdFormat.Strom, EFont.Normal, EColor.Normal, True)
        Call AddIdTextWithValue("TechDataEnergieRueckgewinnung_Heizen", "EnergieRueckgewinnung_Heizen", CFormatHelper.EStdFormat.Strom, EFont.Normal, EColor.Normal, True)
        Call AddIdTextWithValue("TechDataDeckungTransmission_Heizen", "DeckungTransmission_Heizen", CFormatHelper.EStdFormat.Strom, EFont.Normal, EColor.Normal, True)

        Call AddText("", EFont.Normal, EColor.Normal, True)
        Return True
    End Function

    ''' <summary>
    ''' Layout for PVC: the PV rows plus a water-content row, then a blue cooling block and a
    ''' cooling summary sub-block. The water-content row uses the same Wasserinhalt_Register key as
    ''' PVH but the TechDataWasserinhaltHeizenKuehlen label. Heating and cooling rows reuse the same
    ''' label ids with different result keys, so in the report only the red or blue heading tells
    ''' them apart.
    ''' </summary>
    Private Function FillDataPVC() As Boolean
        'Gtyp 
        Call AddIdTextWithValue("TechDataGtyp", "Gtyp", CFormatHelper.EFormat.N, EFont.Bold, EColor.Normal, True)
        Call AddHinweis("TechDataHinweis", "Hinweis", EFont.Normal, EColor.Normal)
        'Volumenstrom Zuluft
        Call AddIdTextWithValue("TechDataVolumenstromNominal", "V_Nenn", CFormatHelper.EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        Call AddIdTextWithValue("TechDataVolumenstrom", "Volumenstrom", CFormatHelper.EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        'el. Leistung bei Nennvolumenstrom
        Call AddIdTextWithValue("TechDataElektrischeLeistung", "ElektrischeLeistung", CFormatHelper.EStdFormat.Qel, EFont.Normal, EColor.Normal, True)
        'Schallleistung gemäss ISO 3741 an Aussenluftkanal und als abgestrahlter Schall
        Call AddIdTextWithValue("TechDataSchallLeistungAussenluftkanal", "Schalldruck_Aussenluft", CFormatHelper.EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        Call AddIdTextWithValue("TechDataSchallLeistungZuluftkanal", "Schalldruck_Zuluft", CFormatHelper.EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        Call AddIdTextWithValue("TechDataSchallLeistungQuellluftauslass", "Schalldruck_Quellluftauslass", CFormatHelper.EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        'maximale elektrische Anschlussleistung
        Call AddIdTextWithValue("TechDataElektrischeAnschlussleistung", "Anschlussleistung", CFormatHelper.EStdFormat.Qel, EFont.Normal, EColor.Normal, True)
        'Stromaufnahme max.
        Call AddIdTextWithValue("TechDataStrom", "Stromaufnahme_max", CFormatHelper.EStdFormat.Strom, EFont.Normal, EColor.Normal, True)
        'Spannung und Spannungsfrequenz
        Call AddIdTextWithValue("TechDataSpannung", "Spannung", CFormatHelper.EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        Call AddIdTextWithValue("TechDataSpannungsfrequenz", "Frequenz", CFormatHelper.EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        'Gewicht
        Call AddIdTextWithValue("TechDataGewicht", "G_Gesamt", CFormatHelper.EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        'Wasserinhalt
        Call AddIdTextWithValue("TechDataWasserinhaltHeizenKuehlen", "Wasserinhalt_Register", CFormatHelper.EStdFormat.Strom, EFont.Normal, EColor.Normal, True)
        Call AddText("", EFont.Normal, EColor.Normal, True)

        'Überschrift Heizen
        Call AddIdText("TechDataTitelHeizen", EFont.Bold, EColor.Red, True, True)
        'Wasservorlauftemperatur 
        Call AddIdTextWithValue("TechDataVtemp", "T_Vorlauf_Heizen", CFormatHelper.EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        Call AddIdTextWithValue("TechDataRtemp", "T_Ruecklauf_Heizen", CFormatHelper.EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        'Heizleistung 
        Call AddIdTextWithValue("TechDataLeistungheiz", "Heizleistung", CFormatHelper.EStdFormat.Strom, EFont.Normal, EColor.Normal, True)
        'Zuluftaustrittstemp.
        Call AddIdTextWithValue("TechDataTzuluft", "T_Zuluft", CFormatHelper.EStdFormat.Strom, EFont.Normal, EColor.Normal, True)
        Call AddIdTextWithValue("TechDataMwasser", "Wassermenge_Heizen", CFormatHelper.EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        'Druckverlust
        Call AddIdTextWithValue("TechDataDpwasser", "Druckverlust_Heizen", CFormatHelper.EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        'Rückwärmungszahl
        Call AddIdTextWithValue("TechDataRueckwaermzahlNominal", "RWZ_Heizen_Nom", CFormatHelper.EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        'Rückwärmungszahl
        Call AddIdTextWithValue("TechDataRueckwaermzahl", "RWZ_Heizen", CFormatHelper.EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)

        ' The empty line separates the heating block from the cooling block.
        Call AddText("", EFont.Normal, EColor.Normal, True)

        'Überschrift Kühlen
        Call AddIdText("TechDataTitelKuehlen", EFont.Bold, EColor.Blue, True, True)
        'Wasservorlauftemperatur 
        Call AddIdTextWithValue("TechDataVtemp", "T_Vorlauf_Kuehlen", CFormatHelper.EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        ' Cooling reads T_Vorlauf_Kuehlen and T_Ruecklauf_Kuehlen under the same labels that
        ' heating uses for its temperatures.
        Call AddIdTextWithValue("TechDataRtemp", "T_Ruecklauf_Kuehlen", CFormatHelper.EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        ' Sensible, latent and total cooling output are three separate rows. This code does not
        ' add them up; it prints the Kuehlleistung key as it is stored.
        Call AddIdTextWithValue("TechDataLeistungsensibelkuehl", "Kuehlleistung_sensibel", CFormatHelper.EStdFormat.Strom, EFont.Normal, EColor.Normal, True)
        Call AddIdTextWithValue("TechDataLeistunglatentkuehl", "Kuehlleistung_latent", CFormatHelper.EStdFormat.Strom, EFont.Normal, EColor.Normal, True)
        Call AddIdTextWithValue("TechDataLeistungkuehl", "Kuehlleistung", CFormatHelper.EStdFormat.Strom, EFont.Normal, EColor.Normal, True)
        'Zuluftaustrittstemp.
        Call AddIdTextWithValue("TechDataTzuluft", "T_Zuluft_Kuehlen", CFormatHelper.EStdFormat.Strom, EFont.Normal, EColor.Normal, True)
        ' Water quantity, pressure drop, condensate and recovery follow. Unlike heating, cooling
        ' shows only RWZ_Kuehlen and has no nominal recovery row.
        Call AddIdTextWithValue("TechDataMwasser", "Wassermenge_Kuehlen", CFormatHelper.EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        'Druckverlust
        Call AddIdTextWithValue("TechDataDpwasser", "Druckverlust_Kuehlen", CFormatHelper.EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        'Kondensat menge
        Call AddIdTextWithValue("TechDataMkondens", "Kondensatmenge", CFormatHelper.EStdFormat.Strom, EFont.Normal, EColor.Normal, True)
        'Rückwärmungszahl
        Call AddIdTextWithValue("TechDataRueckwaermzahl", "RWZ_Kuehlen", CFormatHelper.EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        'Leistungsdaten 
        Call AddText("", EFont.Normal, EColor.Normal, True)
        Call AddIdText("TechDataTitelLeistungsdatenGesamt", EFont.Bold, EColor.Normal, True, True)
        Call AddText("", EFont.Normal, EColor.Normal, True)
        Call AddIdText("TechDataTitelLeistungsdatenHeizen", EFont.Bold, EColor.Red, True, True)
        'Installierte Heizleistung
        Call AddIdTextWithValue("TechDataInstallierteHeizleistung", "InstallierteHeizleistung", CFormatHelper.EStdFormat.Strom, EFont.Normal, EColor.Normal, True)
        Call AddIdTextWithValue("TechDataLueftungsWaermebedarf", "LueftungsWaermebedarf", CFormatHelper.EStdFormat.Strom, EFont.Normal, EColor.Normal, True)
        Call AddIdTextWithValue("TechDataEnergieRueckgewinnung_Heizen", "EnergieRueckgewinnung_Heizen", CFormatHelper.EStdFormat.Strom, EFont.Normal, EColor.Normal, True)
        Call AddIdTextWithValue("TechDataDeckungTransmission_Heizen", "DeckungTransmission_Heizen", CFormatHelper.EStdFormat.Strom, EFont.Normal, EColor.Normal, True)
        ' The empty line, then a blue cooling summary heading, mirrors the red heating summary
        ' just above.
        Call AddText("", EFont.Normal, EColor.Normal, True)
        Call AddIdText("TechDataTitelLeistungsdatenKuehlen", EFont.Bold, EColor.Blue, True, True)
        ' The four cooling summary rows parallel the four heating ones, with the sensible cooling
        ' demand in the place of LueftungsWaermebedarf.
        Call AddIdTextWithValue("TechDataInstallierteKaelteleistung", "InstallierteKaelteleistung", CFormatHelper.EStdFormat.Strom, EFont.Normal, EColor.Normal, True)
        Call AddIdTextWithValue("TechDataLueftungsKaeltebedarf_sensibel", "LueftungsKaeltebedarf_sensibel", CFormatHelper.EStdFormat.Strom, EFont.Normal, EColor.Normal, True)
        Call AddIdTextWithValue("TechDataEnergieRueckgewinnung_Kuehlen", "EnergieRueckgewinnung_Kuehlen", CFormatHelper.EStdFormat.Strom, EFont.Normal, EColor.Normal, True)
        Call AddIdTextWithValue("TechDataDeckungTransmission_Kuehlen", "DeckungTransmission_Kuehlen", CFormatHelper.EStdFormat.Strom, EFont.Normal, EColor.Normal, True)
        Call AddText("", EFont.Normal, EColor.Normal, True)
        ' Always True, whatever values the keys held.
        Return True
    End Function
#End Region

#Region "Roof Ventilation"
    ''' <summary>
    ''' Roof-ventilation counterpart of FillDataProcessVent, with the same title, the same "Device"
    ''' lookup and the same default, but dispatching across twelve roof unit types. As with the
    ''' process path, the title is already written when an unsupported type is reported.
    ''' </summary>
    Private Function FillDataRoofVent() As Boolean
        Dim l_oValue As Object
        Dim l_oDeviceNumber As CCommon.TDeviceDescription

        'Überschrift
        Call AddIdText("TechDataTitel", EFont.Bold, EColor.Normal, True, True)
        Call AddText("", EFont.Normal, EColor.Normal, True)

        'Ermittel den Device-Type
        l_oValue = m_oResult.oInput.Input.Value("Device")

        ' The same default-construction rule applies: no "Device" entry yields a new description
        ' instead of an error.
        If Not l_oValue Is Nothing Then
            l_oDeviceNumber = CType(l_oValue, CCommon.TDeviceDescription)
        Else
            l_oDeviceNumber = New CCommon.TDeviceDescription
        End If

        'Eingabewerte und Resultate drucken
        Select Case l_oDeviceNumber.UnitType
            ' Each Case runs its routine on the same line after the colon statement separator.
            ' Calling a function as a statement discards its Boolean result, so these routines
            ' cannot change what this method returns.
            Case CCommon.ERoofVentDeviceTypes.R : FillDataR()
            Case CCommon.ERoofVentDeviceTypes.RH : FillDataRH()
            Case CCommon.ERoofVentDeviceTypes.RC : FillDataRC()
            Case CCommon.ERoofVentDeviceTypes.RHC : FillDataRHC()
            Case CCommon.ERoofVentDeviceTypes.KH : FillDataKH()
            Case CCommon.ERoofVentDeviceTypes.KC : FillDataKC()
            Case CCommon.ERoofVentDeviceTypes.KHC : FillDataKHC()
            Case CCommon.ERoofVentDeviceTypes.LHW : FillDataLHW()
            Case CCommon.ERoofVentDeviceTypes.LKW : FillDataLKW()
            Case CCommon.ERoofVentDeviceTypes.RP : FillDataRP()
            Case CCommon.ERoofVentDeviceTypes.RG : FillDataRG()
            Case CCommon.ERoofVentDeviceTypes.KG : FillDataKG()
            ' An unmatched UnitType returns AddNotImplemented's result directly, skipping the
            ' final Return True.
            Case Else : Return AddNotImplemented()
        End Select

        ' Reached after any of the twelve matched cases, regardless of what the called routine
        ' returned.
        Return True
    End Function

#End Region

End Class
