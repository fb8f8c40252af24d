' Writes the technical-data report for three device families into the rich text box inherited from
' CFRichTextBoxBase, with one private fill method per family. Each method appends rows in a fixed
' order: a general device block, a heating block, a cooling block for TP/CP/MP/SP and DKV, then
' power-data blocks, with an empty text row between groups. Every value row pairs a label id with
' one or more keys into m_oResult.oResults and a format selector, so all three methods need
' m_oResult populated before they run. Option Strict Off lets implicit narrowing conversions, such
' as assigning the looked-up mixed-air flag straight to a Boolean, compile without explicit casts.
' Which method runs is decided outside them, and each returns True once its last row is written.
Option Strict Off
Option Explicit On

Imports System.Math
Imports Microsoft.VisualBasic.VBMath

Imports Milazo.RenteRa.CCalcLookups256

Partial Public Class CFOutputTechnicalData
    Inherits CFRichTextBoxBase
    Implements IOutput

#Region "Private Methods"

#Region "TP CP MP SP "
    ''' <summary>
    ''' Builds the report for the TP, CP, MP and SP device types. It is the only method here that
    ''' reads the device description and the MischluftBerechnung flag. The device type decides the
    ''' format of the outside sound row, and the flag decides whether the two ventilation-demand
    ''' rows get a result key or a placeholder. Several rows, for example those for
    ''' Anschlussleistung_WP and G_Kaeltemittel, use the overload that takes a label id followed by
    ''' two or three key/format pairs.
    ''' </summary>
    Private Function FillDataTP_CP_MP_SP() As Boolean

        ' Read once up front and reused for both ventilation rows below. With Option Strict Off
        ' the result value is converted to Boolean implicitly, so a value that cannot be converted
        ' raises an exception here, before any row has been written.
        Dim bMischluftBerechnung As Boolean = m_oResult.oResults.Value("MischluftBerechnung")
        ' CType to TDeviceDescription throws InvalidCastException if the stored Device input is
        ' some other reference type, so this method requires the input set to carry that
        ' description.
        Dim oDev = CType(m_oResult.oInput.Input.Value("Device"), RenteRa.CCommon.TDeviceDescription)
        ' UnitType is reinterpreted as ETopVentDeviceTypes so the Select Case below can compare it
        ' against named members. Only SP and CP are tested; every other value, including MP and
        ' TP, falls into Case Else.
        Dim eDeviceType = CType(oDev.UnitType, RenteRa.CCommon.ETopVentDeviceTypes)

        'All Devices           
        AddIdTextWithValue("TechDataGtyp", "Gtyp", CFormatHelper.EFormat.N, CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Normal, True)
        ' AddHinweis is used for the Hinweis key instead of AddIdTextWithValue and takes no format
        ' or trailing flag. The same call follows the Gtyp row in all three methods.
        AddHinweis("TechDataHinweis", "Hinweis", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal)
        ' Unlike the surrounding rows, the second argument is not a result key but text already
        ' produced by GetFanSpeedAsText from the Drehzahl result cast to EFanSpeed, and it is
        ' paired with the DIRECT format.
        AddIdTextWithValue("TechDataDrehzahl", CCommon.GetFanSpeedAsText(CType(m_oResult.oResults.Value("Drehzahl"), CCommon.EFanSpeed)), CFormatHelper.EFormat.DIRECT, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' V_Nenn and Volumenstrom each get their own row here, while the DHV/NHV and DKV methods
        ' emit only the Volumenstrom row.
        AddIdTextWithValue("TechDataVolumenstromNominal", "V_Nenn", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataVolumenstrom", "Volumenstrom", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' The label id carries the LG suffix here, whereas the other two methods show the same
        ' ElektrischeLeistung key under TechDataElektrischeLeistung. Label ids and result keys are
        ' chosen independently, so one key can appear under different labels.
        AddIdTextWithValue("TechDataElektrischeLeistungLG", "ElektrischeLeistung", CFormatHelper.EStdFormat.Qel, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataFlaeche", "BeaufschlagteFlaeche", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataSchall", "Schalldruck_Zuluft", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' SP and CP write the Schalldruck_Aussenluft value with the VNenn format. For every other
        ' device type the row is still written under the same label and key, but with EFormat.E,
        ' the selector this file also uses for rows that receive Nothing instead of a key.
        Select Case eDeviceType
            Case CCommon.ETopVentDeviceTypes.SP, CCommon.ETopVentDeviceTypes.CP
                AddIdTextWithValue("TechDataSchallAussen", "Schalldruck_Aussenluft", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
            Case Else
                AddIdTextWithValue("TechDataSchallAussen", "Schalldruck_Aussenluft", CFormatHelper.EFormat.E, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        End Select
        AddIdTextWithValue("TechDataSchallWP", "Schalldruckpegel_WP", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataElektrischeAnschlussleistungLG", "Anschlussleistung", CFormatHelper.EStdFormat.Qel, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataStromLG", "Stromaufnahme_max", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' Overload with a label id followed by two key/format pairs: Text_Anzahl_WP formatted with
        ' N, then the value key with its standard format. The same Text_Anzahl_WP prefix repeats
        ' on the rows for Stromaufnahme_max_WP, Anlaufstrom_WP and G_WP.
        AddIdTextWithValue("TechDataElektrischeAnschlussleistungWP", "Text_Anzahl_WP", CFormatHelper.EFormat.N, "Anschlussleistung_WP", CFormatHelper.EStdFormat.Qel, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataStromWP", "Text_Anzahl_WP", CFormatHelper.EFormat.N, "Stromaufnahme_max_WP", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataAnlaufstromWP", "Text_Anzahl_WP", CFormatHelper.EFormat.N, "Anlaufstrom_WP", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataSpannung", "Spannung", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataSpannungsfrequenz", "Frequenz", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataGewichtLG", "G_Gesamt", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataGewichtWP", "Text_Anzahl_WP", CFormatHelper.EFormat.N, "G_WP", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' Three key/format pairs on one row: Typ_Kaeltemittel and Text_Anzahl_WP with N, then
        ' G_Kaeltemittel with the Strom standard format. The argument list is positional, so keep
        ' each key next to its own format if pairs are added or reordered.
        AddIdTextWithValue("TechDataKaeltemittelmengeWP", "Typ_Kaeltemittel", CFormatHelper.EFormat.N, "Text_Anzahl_WP", CFormatHelper.EFormat.N, "G_Kaeltemittel", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' The four rows from Wandabstand_max to Geraeteabstand_min appear with the same label ids,
        ' keys and VNenn format in all three methods and close the general block.
        AddIdTextWithValue("TechDataWabstandmax", "Wandabstand_max", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataWabstandmin", "Wandabstand_min", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataGabstandmax", "Geraeteabstand_max", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataGabstandmin", "Geraeteabstand_min", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' Empty text with the trailing flag set separates the general block from the heating
        ' block. The same call closes every group in all three methods.
        AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        'Title/Heating       
        AddIdText("TechDataTitelHeizen", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Red, True, True)
        AddIdTextWithValue("TechDataLeistungheizWP", "Heizleistung_WP", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataTzuluft", "T_Zuluft", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataAusblasmax", "Ausblashoehe", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' The same label id reappears in the cooling block with ElektrischeLeistung_Kuehlen_WP, so
        ' a text change for this id shows in both places.
        AddIdTextWithValue("TechDataElektrischeLeistungWP", "ElektrischeLeistung_Heizen_WP", CFormatHelper.EStdFormat.Qel, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataCOP", "COP", CFormatHelper.EStdFormat.Qel, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        'Title/Cooling
        AddIdText("TechDataTitelKuehlen", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Blue, True, True)
        ' This cooling block has no T_Vorlauf, T_Ruecklauf or water rows, unlike the DKV one. It
        ' starts directly with the Kuehlleistung_sensibel, Kuehlleistung_latent and Kuehlleistung
        ' rows.
        AddIdTextWithValue("TechDataLeistungsensibelkuehl", "Kuehlleistung_sensibel", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataLeistunglatentkuehl", "Kuehlleistung_latent", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataLeistungkuehl", "Kuehlleistung", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' TechDataTzuluft is reused from the heating block and only the key switches to
        ' T_Zuluft_Kuehlen, so both rows show the same label text with different values.
        AddIdTextWithValue("TechDataTzuluft", "T_Zuluft_Kuehlen", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataMkondens", "Kondensatmenge", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataElektrischeLeistungWP", "ElektrischeLeistung_Kuehlen_WP", CFormatHelper.EStdFormat.Qel, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataEER", "EER", CFormatHelper.EStdFormat.Qel, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        'PowerData/Combined
        AddIdText("TechDataTitelLeistungsdatenGesamt", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Normal, True, True)
        AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        'PowerData/heating
        AddIdText("TechDataTitelLeistungsdatenHeizen", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Red, True, True)
        ' InstallierteHeizleistung and DeckungTransmission_Heizen are written for every device
        ' type; only the row between them depends on the flag.
        AddIdTextWithValue("TechDataInstallierteHeizleistung", "InstallierteHeizleistung", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' When MischluftBerechnung is true the row shows LueftungsWaermebedarf. Otherwise the
        ' label is still written, so the block has the same row count and order either way.
        If bMischluftBerechnung = True Then
            AddIdTextWithValue("TechDataQheizlueftung", "LueftungsWaermebedarf", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        Else
            ' MyBase forces the CFRichTextBoxBase implementation even if this class declares its
            ' own AddIdTextWithValue. The call passes Nothing instead of a result key, together
            ' with the E format.
            MyBase.AddIdTextWithValue("TechDataQheizlueftung", Nothing, CFormatHelper.EFormat.E, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        End If
        AddIdTextWithValue("TechDataDeckungTransmission_Heizen", "DeckungTransmission_Heizen", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        'PowerData/cooling
        AddIdText("TechDataTitelLeistungsdatenKuehlen", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Blue, True, True)
        AddIdTextWithValue("TechDataInstallierteKaelteleistung", "InstallierteKaelteleistung", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' Same rule as on the heating side, driven by the flag read at the top. True writes
        ' LueftungsKaeltebedarf_sensibel; false writes the label through the base method with
        ' Nothing.
        If bMischluftBerechnung = True Then
            AddIdTextWithValue("TechDataQkuehllueftung", "LueftungsKaeltebedarf_sensibel", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        Else
            MyBase.AddIdTextWithValue("TechDataQkuehllueftung", Nothing, CFormatHelper.EFormat.E, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        End If
        AddIdTextWithValue("TechDataDeckungTransmission_Kuehlen", "DeckungTransmission_Kuehlen", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        ' Returns True unconditionally. Nothing here reports a missing value, so a failure reaches
        ' the caller only as an exception from a lookup or cast.
        Return True
    End Function
#End Region

#Region "DHV_NHV "
    ''' <summary>
    ''' Builds the heating-only report for DHV and NHV units. It reads neither the device
    ''' description nor the MischluftBerechnung flag: the ventilation heating row is always written
    ''' as a placeholder through the base method, and there is no cooling block. Besides the
    ''' air-side rows it adds the Wasserinhalt_Register, T_Vorlauf_Heizen, T_Ruecklauf_Heizen,
    ''' Wassermenge_Heizen and Druckverlust_Heizen rows.
    ''' </summary>
    Private Function FillDataDHV_NHV() As Boolean

        'All Devices           
        AddIdTextWithValue("TechDataGtyp", "Gtyp", CFormatHelper.EFormat.N, CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Normal, True)
        AddHinweis("TechDataHinweis", "Hinweis", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal)
        ' The fan-speed row is built as in the TP/CP/MP/SP method: converted text is passed with
        ' DIRECT in place of a key.
        AddIdTextWithValue("TechDataDrehzahl", CCommon.GetFanSpeedAsText(CType(m_oResult.oResults.Value("Drehzahl"), CCommon.EFanSpeed)), CFormatHelper.EFormat.DIRECT, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataVolumenstrom", "Volumenstrom", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataElektrischeLeistung", "ElektrischeLeistung", CFormatHelper.EStdFormat.Qel, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataFlaeche", "BeaufschlagteFlaeche", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataSchall", "Schalldruck_Zuluft", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' This method reads the SchallAussen key for the outside sound row, always with format E.
        ' The other two methods read Schalldruck_Aussenluft under the same label.
        AddIdTextWithValue("TechDataSchallAussen", "SchallAussen", CFormatHelper.EFormat.E, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' TechDataStrom replaces the LG-suffixed label id of the TP/CP/MP/SP method, and there are
        ' no separate _WP electrical rows here.
        AddIdTextWithValue("TechDataStrom", "Stromaufnahme_max", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataSpannung", "Spannung", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataSpannungsfrequenz", "Frequenz", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataGewicht", "G_Gesamt", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' Wasserinhalt_Register is shown under TechDataWasserinhaltHeizen here and under
        ' TechDataWasserinhaltHeizenKuehlen in the DKV method.
        AddIdTextWithValue("TechDataWasserinhaltHeizen", "Wasserinhalt_Register", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataWabstandmax", "Wandabstand_max", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataWabstandmin", "Wandabstand_min", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataGabstandmax", "Geraeteabstand_max", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataGabstandmin", "Geraeteabstand_min", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        'Title/Heating       
        AddIdText("TechDataTitelHeizen", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Red, True, True)
        AddIdTextWithValue("TechDataVtemp", "T_Vorlauf_Heizen", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataRtemp", "T_Ruecklauf_Heizen", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataLeistungheiz", "Heizleistung", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataTzuluft", "T_Zuluft", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataAusblasmax", "Ausblashoehe", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataMwasser", "Wassermenge_Heizen", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' Druckverlust_Heizen uses the fixed F3 format rather than a standard format, unlike the
        ' other value rows in this block.
        AddIdTextWithValue("TechDataDpwasser", "Druckverlust_Heizen", CFormatHelper.EFormat.F3, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        'PowerData/Combined
        AddIdText("TechDataTitelLeistungsdatenGesamt", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Normal, True, True)
        AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        'PowerData/heating
        AddIdText("TechDataTitelLeistungsdatenHeizen", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Red, True, True)
        AddIdTextWithValue("TechDataInstallierteHeizleistung", "InstallierteHeizleistung", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' Always the placeholder form, with no flag check. The base method receives Nothing in
        ' place of a key, with format E.
        MyBase.AddIdTextWithValue("TechDataQheizlueftung", Nothing, CFormatHelper.EFormat.E, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataDeckungTransmission_Heizen", "DeckungTransmission_Heizen", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        ' Unconditional True, as in the other fill methods.
        Return True
    End Function
#End Region

#Region "DKV "
    ''' <summary>
    ''' Builds the report for DKV units, with both a heating and a cooling block and water-side rows
    ''' in each. The cooling block reuses the heating label ids TechDataVtemp, TechDataRtemp,
    ''' TechDataMwasser and TechDataDpwasser with the _Kuehlen keys, so those labels appear twice
    ''' with different values. Like DHV/NHV, it does not read the MischluftBerechnung flag, and both
    ''' ventilation rows in the power-data blocks are always placeholders.
    ''' </summary>
    Private Function FillDataDKV() As Boolean

        'All Devices           
        AddIdTextWithValue("TechDataGtyp", "Gtyp", CFormatHelper.EFormat.N, CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Normal, True)
        AddHinweis("TechDataHinweis", "Hinweis", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal)
        AddIdTextWithValue("TechDataDrehzahl", CCommon.GetFanSpeedAsText(CType(m_oResult.oResults.Value("Drehzahl"), CCommon.EFanSpeed)), CFormatHelper.EFormat.DIRECT, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataVolumenstrom", "Volumenstrom", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataElektrischeLeistung", "ElektrischeLeistung", CFormatHelper.EStdFormat.Qel, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataFlaeche", "BeaufschlagteFlaeche", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataSchall", "Schalldruck_Zuluft", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' Outside sound is written from Schalldruck_Aussenluft with format E, matching the
        ' non-SP/CP branch of the TP/CP/MP/SP method.
        AddIdTextWithValue("TechDataSchallAussen", "Schalldruck_Aussenluft", CFormatHelper.EFormat.E, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataStrom", "Stromaufnahme_max", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataSpannung", "Spannung", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataSpannungsfrequenz", "Frequenz", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataGewicht", "G_Gesamt", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataWasserinhaltHeizenKuehlen", "Wasserinhalt_Register", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataWabstandmax", "Wandabstand_max", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataWabstandmin", "Wandabstand_min", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataGabstandmax", "Geraeteabstand_max", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataGabstandmin", "Geraeteabstand_min", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        'Title/Heating       
        AddIdText("TechDataTitelHeizen", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Red, True, True)
        AddIdTextWithValue("TechDataVtemp", "T_Vorlauf_Heizen", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataRtemp", "T_Ruecklauf_Heizen", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataLeistungheiz", "Heizleistung", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataTzuluft", "T_Zuluft", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataAusblasmax", "Ausblashoehe", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataMwasser", "Wassermenge_Heizen", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataDpwasser", "Druckverlust_Heizen", CFormatHelper.EFormat.F3, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        'Title/Cooling
        AddIdText("TechDataTitelKuehlen", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Blue, True, True)
        ' The cooling water rows mirror the heating ones above. They use the same label ids, with
        ' keys switched to the _Kuehlen variants, and the same formats: VNenn for temperatures and
        ' water amount, F3 for pressure drop.
        AddIdTextWithValue("TechDataVtemp", "T_Vorlauf_Kuehlen", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataRtemp", "T_Ruecklauf_Kuehlen", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataLeistungsensibelkuehl", "Kuehlleistung_sensibel", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataLeistunglatentkuehl", "Kuehlleistung_latent", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataLeistungkuehl", "Kuehlleistung", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataTzuluft", "T_Zuluft_Kuehlen", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataMwasser", "Wassermenge_Kuehlen", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataDpwasser", "Druckverlust_Kuehlen", CFormatHelper.EFormat.F3, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' Kondensatmenge closes the cooling block here, after the water rows, whereas the
        ' TP/CP/MP/SP method writes it before its electrical cooling rows.
        AddIdTextWithValue("TechDataMkondens", "Kondensatmenge", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        'PowerData/Combined
        AddIdText("TechDataTitelLeistungsdatenGesamt", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Normal, True, True)
        AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        'PowerData/heating
        AddIdText("TechDataTitelLeistungsdatenHeizen", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Red, True, True)
        AddIdTextWithValue("TechDataInstallierteHeizleistung", "InstallierteHeizleistung", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' Placeholder rows in both power-data blocks are unconditional for DKV. The base method is
        ' called with Nothing and E, as in DHV/NHV.
        MyBase.AddIdTextWithValue("TechDataQheizlueftung", Nothing, CFormatHelper.EFormat.E, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataDeckungTransmission_Heizen", "DeckungTransmission_Heizen", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        'PowerData/cooling
        AddIdText("TechDataTitelLeistungsdatenKuehlen", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Blue, True, True)
        AddIdTextWithValue("TechDataInstallierteKaelteleistung", "InstallierteKaelteleistung", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' Cooling counterpart of the placeholder above. Unlike the TP/CP/MP/SP method, there is no
        ' branch that writes LueftungsKaeltebedarf_sensibel.
        MyBase.AddIdTextWithValue("TechDataQkuehllueftung", Nothing, CFormatHelper.EFormat.E, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataDeckungTransmission_Kuehlen", "DeckungTransmission_Kuehlen", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        ' Always True, so the result carries no information beyond having reached the end without
        ' an exception.
        Return True
    End Function
#End Region

#End Region

End Class
