' Builds the technical-data text for several device families by appending labelled rows, in a
' fixed order, to the rich-text output. It uses the base-class helpers AddIdText, AddText,
' AddIdTextWithValue and AddHinweis, with values drawn from the result and input collections held
' in m_oResult. FillDataTV writes every row and section unconditionally. FillDataTW writes the
' water-content row and the whole heating part only when the result flag HeizenBerechnen converts
' to True. FillDataTopVentGas writes a shared title, then picks a filler from the device's
' UnitType read as a gas device type: TG and MG go to FillDataTG_MG, GV goes to FillDataGV, and
' anything else goes to AddNotImplemented. Because each call appends, the order of the calls
' inside a method is the order of the rows in the output, so moving a line moves that row.
Option Explicit On

Partial Public Class CFOutputTechnicalData
    Inherits CFRichTextBoxBase
    Implements IOutput

#Region "Methoden"
#Region "Private"
#Region "TV"
    ''' <summary>
    ''' Writes the TV layout: the type line and note, the general data rows, then a heating section
    ''' and an overall heating summary. No flag is checked anywhere here, so every row is written
    ''' whatever the result holds.
    ''' </summary>
    Private Function FillDataTV() As Boolean
        ' The type row is the only bold row and the only one formatted with EFormat.N; the same
        ' type-and-note pair also opens FillDataTW and FillDataTG_MG.
        Me.AddIdTextWithValue("TechDataGtyp", "Gtyp", CFormatHelper.EFormat.N, CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Normal, True)
        AddHinweis("TechDataHinweis", "Hinweis", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal)

        ' Unlike the neighbouring rows, the second argument is already display text: the stored
        ' Drehzahl result is cast to CCommon.EFanSpeed, turned into text by
        ' CCommon.GetFanSpeedAsText, and passed with EFormat.DIRECT instead of a numeric format. A
        ' stored value that CType cannot convert to the enum throws and ends the whole fill.
        Me.AddIdTextWithValue("TechDataDrehzahl", CCommon.GetFanSpeedAsText(CType(m_oResult.oResults.Value("Drehzahl"), CCommon.EFanSpeed)), CFormatHelper.EFormat.DIRECT, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        Me.AddIdTextWithValue("TechDataVolumenstromNominal", "V_Nenn", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        ' Nominal and actual air volume flow are separate rows with separate ids and keys (V_Nenn
        ' and Volumenstrom), even though both use EStdFormat.VNenn.
        Me.AddIdTextWithValue("TechDataVolumenstrom", "Volumenstrom", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        Me.AddIdTextWithValue("TechDataElektrischeLeistung", "ElektrischeLeistung", CFormatHelper.EStdFormat.Qel, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        Me.AddIdTextWithValue("TechDataSchall", "Schalldruckpegel", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        Me.AddIdTextWithValue("TechDataElektrischeAnschlussleistung", "Anschlussleistung", CFormatHelper.EStdFormat.Qel, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        Me.AddIdTextWithValue("TechDataStrom", "Stromaufnahme", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        Me.AddIdTextWithValue("TechDataSpannung", "Spannung", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        Me.AddIdTextWithValue("TechDataSpannungsfrequenz", "Frequenz", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        Me.AddIdTextWithValue("TechDataGewicht", "Gewicht", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        ' immer anzeigen
        Me.AddIdTextWithValue("TechDataWasserinhalt", "Wasserinhalt_Register", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        ' This call omits the Me qualifier; inside the class the unqualified name resolves to the
        ' same AddIdTextWithValue, so the row is written like its neighbours.
        AddIdTextWithValue("TechDataWurfweitemax", "Max_Wurfweite_hor", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        ' Four spacing rows follow, in this order: maximum and minimum wall distance, then maximum
        ' and minimum device distance. FillDataTG_MG writes the same four ids in the same order.
        Me.AddIdTextWithValue("TechDataWabstandmax", "Wandabstand_max", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        Me.AddIdTextWithValue("TechDataWabstandmin", "Wandabstand_min", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        Me.AddIdTextWithValue("TechDataGabstandmax", "Geraeteabstand_max", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        Me.AddIdTextWithValue("TechDataGabstandmin", "Geraeteabstand_min", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        ' An AddText call with empty text acts as a separator row. The heading after it uses
        ' AddIdText with bold red styling, which every heating heading in this file shares.
        Me.AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        Me.AddIdText("TechDataTitelHeizen", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Red, True, True)
        Me.AddIdTextWithValue("TechDataVtemp", "T_Vorlauf_Heizen", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        Me.AddIdTextWithValue("TechDataRtemp", "T_Ruecklauf_Heizen", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        Me.AddIdTextWithValue("TechDataLeistungheiz", "Heizleistung", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        Me.AddIdTextWithValue("TechDataTzuluft", "T_Zuluft", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        Me.AddIdTextWithValue("TechDataMwasser", "Wassermenge_Heizen", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' The pressure-loss row uses the plain EFormat.F1 rather than one of the EStdFormat
        ' presets used by the rows above it.
        Me.AddIdTextWithValue("TechDataDpwasser", "Druckverlust_Heizen", CFormatHelper.EFormat.F1, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        Me.AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)


        ' The overall performance heading keeps the normal colour, while the heating sub-heading
        ' two rows below is red; an empty text row sits between them.
        Me.AddIdText("TechDataTitelLeistungsdatenGesamt", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Normal, True, True)
        Me.AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        Me.AddIdText("TechDataTitelLeistungsdatenHeizen", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Red, True, True)
        Me.AddIdTextWithValue("TechDataInstallierteHeizleistung", "InstallierteHeizleistung", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        Me.AddIdTextWithValue("TechDataQheiztransmission", "DeckungTransmission_Heizen", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' Returns True unconditionally; no step in the method signals failure through the return
        ' value.
        Return True
    End Function
#End Region

#Region "TW"
    ''' <summary>
    ''' Writes the TW layout. It shares the type, note and most electrical rows with TV, but has no
    ''' fan-speed, nominal-flow, electrical-power or spacing rows. It adds a maximum blow-out height
    ''' row and makes the heating parts depend on the HeizenBerechnen result.
    ''' </summary>
    Private Function FillDataTW() As Boolean
        Dim oDevice As CCommon.TDeviceDescription = CType(m_oResult.oInput.Input.Value("Device"), CCommon.TDeviceDescription)
        Dim ETopVentDevice As CCommon.ETopVentDeviceTypes = CType(oDevice.UnitType, CCommon.ETopVentDeviceTypes)

        Me.AddIdTextWithValue("TechDataGtyp", "Gtyp", CFormatHelper.EFormat.N, CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Normal, True)
        AddHinweis("TechDataHinweis", "Hinweis", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal)

        Me.AddIdTextWithValue("TechDataVolumenstrom", "Volumenstrom", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        Me.AddIdTextWithValue("TechDataSchall", "Schalldruckpegel", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        Me.AddIdTextWithValue("TechDataElektrischeAnschlussleistung", "Anschlussleistung", CFormatHelper.EStdFormat.Qel, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        Me.AddIdTextWithValue("TechDataStrom", "Stromaufnahme", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        Me.AddIdTextWithValue("TechDataSpannung", "Spannung", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        Me.AddIdTextWithValue("TechDataSpannungsfrequenz", "Frequenz", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        Me.AddIdTextWithValue("TechDataGewicht", "Gewicht", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        ' The water-content row appears only when the HeizenBerechnen result converts to True with
        ' CBool; a value CBool cannot convert throws InvalidCastException. TV writes this row
        ' without such a test.
        If CBool(m_oResult.oResults("HeizenBerechnen")) Then Me.AddIdTextWithValue("TechDataWasserinhalt", "Wasserinhalt_Register", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        ' Maximum blow-out height and maximum horizontal throw are written regardless of the
        ' heating flag, followed by an empty separator row.
        AddIdTextWithValue("TechDataAusblasmax", "Max_Ausblashoehe", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataWurfweitemax", "Max_Wurfweite_hor", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        Me.AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)


        ' The same flag is read again here and gates the heating section and the overall heating
        ' summary together. With HeizenBerechnen False, the output ends after the separator
        ' written just above. The rows inside match FillDataTV's heating part id for id and in the
        ' same order.
        If CBool(m_oResult.oResults("HeizenBerechnen")) Then
            Me.AddIdText("TechDataTitelHeizen", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Red, True, True)
            Me.AddIdTextWithValue("TechDataVtemp", "T_Vorlauf_Heizen", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
            Me.AddIdTextWithValue("TechDataRtemp", "T_Ruecklauf_Heizen", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
            Me.AddIdTextWithValue("TechDataLeistungheiz", "Heizleistung", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
            Me.AddIdTextWithValue("TechDataTzuluft", "T_Zuluft", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
            Me.AddIdTextWithValue("TechDataMwasser", "Wassermenge_Heizen", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
            Me.AddIdTextWithValue("TechDataDpwasser", "Druckverlust_Heizen", CFormatHelper.EFormat.F1, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
            Me.AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)


            Me.AddIdText("TechDataTitelLeistungsdatenGesamt", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Normal, True, True)
            Me.AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
            Me.AddIdText("TechDataTitelLeistungsdatenHeizen", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Red, True, True)
            Me.AddIdTextWithValue("TechDataInstallierteHeizleistung", "InstallierteHeizleistung", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

            Me.AddIdTextWithValue("TechDataQheiztransmission", "DeckungTransmission_Heizen", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        End If

        ' Returns True whether or not the heating block was written.
        Return True
    End Function
#End Region

#Region "TopVentGas"
    ''' <summary>
    ''' Entry point for the gas device family. The title and an empty row are written before the
    ''' device type is examined, so they appear even when the type is unsupported.
    ''' </summary>
    Private Function FillDataTopVentGas() As Boolean
        AddIdText("TechDataTitel", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Normal, True, True)
        AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        ' The device description comes from the input collection under the key Device, and its
        ' UnitType is cast to ETopVentGasDeviceTypes. FillDataTG_MG reads the same entry again
        ' rather than receiving it as a parameter.
        With CType(m_oResult.oInput.Input.Value("Device"), CCommon.TDeviceDescription)
            Select Case CType(.UnitType, CCommon.ETopVentGasDeviceTypes)
                ' TG and MG share one filler, which itself branches on the type for the envelope
                ' loss factor row.
                Case CCommon.ETopVentGasDeviceTypes.TG, CCommon.ETopVentGasDeviceTypes.MG
                    FillDataTG_MG()
                Case CCommon.ETopVentGasDeviceTypes.GV
                    FillDataGV()
                ' Any other type, including a value outside the enum, returns the result of
                ' AddNotImplemented. This is the only return path in this method not fixed to
                ' True.
                Case Else
                    Return AddNotImplemented()
            End Select
        End With

        ' Reached after TG, MG or GV. The Boolean from FillDataTG_MG or FillDataGV is not used, so
        ' True is returned in those cases.
        Return True
    End Function
#End Region

#Region "TG_MG"
    ''' <summary>
    ''' Writes the TG and MG layout in four parts: general device data, a heating block, an overall
    ''' heating summary, and efficiency and emission rows. One row among the efficiency and emission
    ''' rows depends on the device type.
    ''' </summary>
    Private Function FillDataTG_MG() As Boolean
        Dim oDevice As CCommon.TDeviceDescription = CType(m_oResult.oInput.Input.Value("Device"), CCommon.TDeviceDescription)
        Dim ETopVentDevice As CCommon.ETopVentGasDeviceTypes = CType(oDevice.UnitType, CCommon.ETopVentGasDeviceTypes)
        Me.AddIdTextWithValue("TechDataGtyp", "Gtyp", CFormatHelper.EFormat.N, CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Normal, True)
        AddHinweis("TechDataHinweis", "Hinweis", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal)

        Me.AddIdTextWithValue("TechDataVolumenstromNominal", "V_Nenn", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        Me.AddIdTextWithValue("TechDataVolumenstrom", "Volumenstrom", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        Me.AddIdTextWithValue("TechDataFlaeche", "BeaufschlagteFlaeche", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' The sound row reuses the TechDataSchall id of the other layouts but reads the
        ' Schalldruck_Zuluft key instead of Schalldruckpegel.
        Me.AddIdTextWithValue("TechDataSchall", "Schalldruck_Zuluft", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' Calling through MyBase bypasses any AddIdTextWithValue declared in this class. It passes
        ' no value name (CStr(Nothing)) together with EFormat.E, so the external sound row keeps
        ' its id and position without naming a result. The same pattern is used for the envelope
        ' loss factor on non-TG types below.
        MyBase.AddIdTextWithValue("TechDataSchallAussen", CStr(Nothing), CFormatHelper.EFormat.E, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' The three electrical power rows here (nominal, minimum, standby) all use
        ' EStdFormat.Qel3, whereas TV formats its electrical power row with Qel.
        Me.AddIdTextWithValue("TechDataQelektrischNennwaermeleistung", "ElektrischeLeistung", CFormatHelper.EStdFormat.Qel3, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        Me.AddIdTextWithValue("TechDataQelektrischMindestleistung", "Pel_min", CFormatHelper.EStdFormat.Qel3, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        Me.AddIdTextWithValue("TechDataQelektrischBereitschaft", "Pel_standby", CFormatHelper.EStdFormat.Qel3, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        Me.AddIdTextWithValue("TechDataStrom", "Stromaufnahme", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' Voltage uses EFormat.N here, whereas the TV and TW layouts format it with
        ' EStdFormat.VNenn.
        Me.AddIdTextWithValue("TechDataSpannung", "Spannung", CFormatHelper.EFormat.N, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        Me.AddIdTextWithValue("TechDataSpannungsfrequenz", "Frequenz", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        ' The weight row keeps the TechDataGewicht id but reads G_Gesamt instead of Gewicht.
        Me.AddIdTextWithValue("TechDataGewicht", "G_Gesamt", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        Me.AddIdTextWithValue("TechDataWabstandmax", "Wandabstand_max", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        Me.AddIdTextWithValue("TechDataWabstandmin", "Wandabstand_min", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        Me.AddIdTextWithValue("TechDataGabstandmax", "Geraeteabstand_max", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        Me.AddIdTextWithValue("TechDataGabstandmin", "Geraeteabstand_min", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        Me.AddIdTextWithValue("TechDataAbgasleitungMax", "LaengeAbgasleitung_max", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        Me.AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        Me.AddIdText("TechDataTitelHeizen", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Red, True, True)
        ' The key Nennwärmeleistung contains an umlaut and must match the stored key exactly. It
        ' is read again below under the TechDataQheizverfuegbar id, so one value feeds two rows.
        Me.AddIdTextWithValue("TechDataNennwaermeleistung", "Nennwärmeleistung", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        Me.AddIdTextWithValue("TechDataTzuluft", "T_Zuluft", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        Me.AddIdTextWithValue("TechDataAusblasmax", "Ausblashoehe", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' Gas consumption is formatted with EStdFormat.Qel, the same preset the other layouts use
        ' for electrical connection power.
        Me.AddIdTextWithValue("TechDataGasverbrauch", "Gasverbrauch", CFormatHelper.EStdFormat.Qel, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)


        Me.AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        Me.AddIdText("TechDataTitelLeistungsdatenGesamt", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Normal, True, True)

        Me.AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        Me.AddIdText("TechDataTitelLeistungsdatenHeizen", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Red, True, True)
        Me.AddIdTextWithValue("TechDataQheizverfuegbar", "Nennwärmeleistung", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        Me.AddIdTextWithValue("TechDataQheizlueftung", "Lüftungswärmebedarf", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        ' The transmission coverage key here is DeckungTransmission, without the _Heizen suffix
        ' that TV and TW use for the same TechDataQheiztransmission id.
        Me.AddIdTextWithValue("TechDataQheiztransmission", "DeckungTransmission", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        Me.AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' After the empty separator row, the two efficiency figures use EFormat.F1 and the
        ' nitrogen oxide emission row uses EFormat.F0.
        Me.AddIdTextWithValue("TechDataWirkungsgradWaermeabgabe", "WirkungsgradWaermeAbgabe", CFormatHelper.EFormat.F1, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        Me.AddIdTextWithValue("TechDataRaumheizungsNutzungsgrad", "RaumheizungsNutzungsgrad", CFormatHelper.EFormat.F1, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        Me.AddIdTextWithValue("TechDataStickoxidemissionen", "StickoxidEmissionen", CFormatHelper.EFormat.F0, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        ' Only TG reads a HuellenverlustFaktor value. MG, when dispatched from FillDataTopVentGas,
        ' takes the Case Else branch.
        Select Case ETopVentDevice
            Case CCommon.ETopVentGasDeviceTypes.TG
                Me.AddIdTextWithValue("TechDataHuellenverlustfaktor", "HuellenverlustFaktor", CFormatHelper.EFormat.F1, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
            Case Else
                ' Case Else writes the same row id through MyBase with no value name and
                ' EFormat.E. The row therefore stays in place for MG, and the row order matches
                ' TG.
                MyBase.AddIdTextWithValue("TechDataHuellenverlustfaktor", CStr(Nothing), CFormatHelper.EFormat.E, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        End Select

        ' A closing empty row ends the layout; the method then returns True without checking any
        ' earlier step.
        Me.AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        Return True
    End Function
#End Region
#End Region
#End Region
End Class
