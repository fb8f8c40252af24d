' Builds the technical-data text for RG, KG and TopVent projects by adding labelled lines to the
' rich text box, each pairing a text id with a value identified by a key and rendered with a
' chosen format, font and colour. FillDataKG produces the RG layout unchanged by delegating to
' FillDataRG. FillDataTopVent writes a title, reads the device description from the project input,
' and dispatches on its unit type to a per-family method such as FillDataTH_CH_MH. That method
' lays out general data, a heating section and an overall heating performance block. All methods
' read the shared m_oResult, so it must hold both input and results before any of them runs, and
' the order of the calls sets the order of the lines in the output.
Partial Public Class CFOutputTechnicalData
    Inherits CFRichTextBoxBase

    Implements IOutput

#Region "Fill Data"
    '''------------------------------------------------------------------------------------------
    ''' <summary>
    '''     Fill output data with a projects results data. </summary>
    ''' 
    ''' <returns>   True is success, false is fail. </returns>
    '''-------------------------------------------------------------------------------------------
    Private Function FillDataRG() As Boolean

        ' The RG layout opens with the device type in bold using the plain N format from EFormat,
        ' whereas most rows below use a standard format from EStdFormat; a note line added through
        ' AddHinweis follows it.
        AddIdTextWithValue("TechDataGtyp", "Gtyp", CFormatHelper.EFormat.N, CFRichTextBoxBase.EFont.Bold, _
            CFRichTextBoxBase.EColor.Normal, True)
        AddHinweis("TechDataHinweis", "Hinweis", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal)

        ' In each row the first argument picks the label text and the second names the value to
        ' show; nominal and actual airflow share the VNenn standard format.
        AddIdTextWithValue("TechDataVolumenstromNominal", "V_Nenn", CFormatHelper.EStdFormat.VNenn, _
          CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataVolumenstrom", "Volumenstrom", CFormatHelper.EStdFormat.VNenn, _
          CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        ' ElektrischeLeistung and, further down, Anschlussleistung both use the Qel standard
        ' format, while the maximum current row uses Strom.
        AddIdTextWithValue("TechDataElektrischeLeistung", "ElektrischeLeistung", CFormatHelper.EStdFormat.Qel, _
          CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataFlaeche", "BeaufschlagteFlaeche", CFormatHelper.EStdFormat.VNenn, _
          CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        ' Four sound-pressure rows follow, each with its own label and key, in the order
        ' Aussenluft, Abluft, Zuluft, Fortluft; the TopVent TH_CH_MH layout shows only two of
        ' these.
        AddIdTextWithValue("TechDataSchallAussenluft", "Schalldruck_Aussenluft", CFormatHelper.EStdFormat.VNenn, _
          CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataSchallAbluft", "Schalldruck_Abluft", CFormatHelper.EStdFormat.VNenn, _
          CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataSchallZuluft", "Schalldruck_Zuluft", CFormatHelper.EStdFormat.VNenn, _
          CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataSchallFortluft", "Schalldruck_Fortluft", CFormatHelper.EStdFormat.VNenn, _
          CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        AddIdTextWithValue("TechDataElektrischeAnschlussleistung", "Anschlussleistung", CFormatHelper.EStdFormat.Qel, _
          CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataStrom", "Stromaufnahme_max", CFormatHelper.EStdFormat.Strom, _
          CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        AddIdTextWithValue("TechDataSpannung", "Spannung", CFormatHelper.EStdFormat.VNenn, _
          CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataSpannungsfrequenz", "Frequenz", CFormatHelper.EStdFormat.VNenn, _
          CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' RG has no hydraulic-group branch, so the weight always uses the TechDataGewicht label.
        AddIdTextWithValue("TechDataGewicht", "G_Gesamt", CFormatHelper.EStdFormat.VNenn, _
          CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' Wall distances are listed maximum before minimum, and the device distances that follow
        ' use the same order.
        AddIdTextWithValue("TechDataWabstandmax", "Wandabstand_max", CFormatHelper.EStdFormat.VNenn, _
          CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataWabstandmin", "Wandabstand_min", CFormatHelper.EStdFormat.VNenn, _
          CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        AddIdTextWithValue("TechDataGabstandmax", "Geraeteabstand_max", CFormatHelper.EStdFormat.VNenn, _
          CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataGabstandmin", "Geraeteabstand_min", CFormatHelper.EStdFormat.VNenn, _
          CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' The empty text entry closes the general block and separates it from the red heating
        ' title.
        AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        ' Section titles go through AddIdText, which takes no value key; red marks the heating
        ' titles here and in FillDataTH_CH_MH.
        AddIdText("TechDataTitelHeizen", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Red, True, True)
        AddIdTextWithValue("TechDataLeistungheiz", "Heizleistung", CFormatHelper.EStdFormat.Strom, _
          CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataTzuluft", "T_Zuluft", CFormatHelper.EStdFormat.Strom, _
          CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataAusblasmax", "Ausblashoehe", CFormatHelper.EStdFormat.Strom, _
          CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        ' Nominal and actual RWZ_Heizen rows appear only in the RG layout; the TH_CH_MH layout
        ' shows flow and return temperatures, water quantity and pressure drop instead.
        AddIdTextWithValue("TechDataRueckwaermzahlNominal", "RWZ_Heizen_Nom", CFormatHelper.EStdFormat.VNenn, _
          CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataRueckwaermzahl", "RWZ_Heizen", CFormatHelper.EStdFormat.VNenn, _
          CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        ' The overall performance title is followed directly by a blank line and then the heating
        ' performance subsection, with no values of its own.
        AddIdText("TechDataTitelLeistungsdatenGesamt", CFRichTextBoxBase.EFont.Bold, _
          CFRichTextBoxBase.EColor.Normal, True, True)
        AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        AddIdText("TechDataTitelLeistungsdatenHeizen", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Red, _
          True, True)
        AddIdTextWithValue("TechDataInstallierteHeizleistung", "InstallierteHeizleistung", CFormatHelper.EStdFormat.Strom, _
          CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' RG always shows LueftungsWaermebedarf under the TechDataLueftungsWaermebedarf label,
        ' unlike FillDataTH_CH_MH, which passes no key for this row when MischluftBerechnung is
        ' false.
        AddIdTextWithValue("TechDataLueftungsWaermebedarf", "LueftungsWaermebedarf", CFormatHelper.EStdFormat.Strom, _
          CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataEnergieRueckgewinnung_Heizen", "EnergieRueckgewinnung_Heizen", CFormatHelper.EStdFormat.Strom, _
          CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataDeckungTransmission_Heizen", "DeckungTransmission_Heizen", CFormatHelper.EStdFormat.Strom, _
          CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' No step here is checked, so the function always returns True.
        Return True

    End Function


    '''------------------------------------------------------------------------------------------
    ''' <summary>
    '''     Fill output data with a projects results data. </summary>
    ''' 
    ''' <returns>   True is success, false is fail. </returns>
    '''-------------------------------------------------------------------------------------------
    Private Function FillDataKG() As Boolean
        ' KG devices get exactly the RG layout, so any change to FillDataRG also changes the KG
        ' output.
        Return FillDataRG()
    End Function

    ''' <summary>
    ''' Entry point for TopVent projects: writes the common title and a blank line, then lets the
    ''' unit type choose the body.
    ''' </summary>
    Private Function FillDataTopVent() As Boolean

        AddIdText("TechDataTitel", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Normal, True, True)
        AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        ' The device description comes from the project input, not the results; a stored value of
        ' an incompatible type makes CType throw InvalidCastException.
        Dim oDeviceDescr As CCommon.TDeviceDescription = CType(m_oResult.oInput.Input.Value("Device"), CCommon.TDeviceDescription)
        ' UnitType is converted to ETopVentDeviceTypes so the Select can match it; any value not
        ' listed below, including a number with no enum member, falls to Case Else.
        Dim eDeviceType As CCommon.ETopVentDeviceTypes = CType(oDeviceDescr.UnitType, CCommon.ETopVentDeviceTypes)

        Select Case eDeviceType
            ' MH, TH and CH share one layout, while SH, which FillDataTH_CH_MH also tests for, is
            ' routed to its own method.
            Case CCommon.ETopVentDeviceTypes.MH, CCommon.ETopVentDeviceTypes.TH, CCommon.ETopVentDeviceTypes.CH
                Call FillDataTH_CH_MH()
            Case CCommon.ETopVentDeviceTypes.SH
                Call FillDataSH()
            ' These eight types share a single layout method.
            Case CCommon.ETopVentDeviceTypes.MC, CCommon.ETopVentDeviceTypes.MHC, CCommon.ETopVentDeviceTypes.TC, CCommon.ETopVentDeviceTypes.THC, CCommon.ETopVentDeviceTypes.SC, CCommon.ETopVentDeviceTypes.SHC, CCommon.ETopVentDeviceTypes.CC, CCommon.ETopVentDeviceTypes.CHC
                Call FillDataTC_THC_CC_CHC_MC_MHC_SC_SHC()
            ' These four types share a single layout method.
            Case CCommon.ETopVentDeviceTypes.SP, CCommon.ETopVentDeviceTypes.MP, CCommon.ETopVentDeviceTypes.CP, CCommon.ETopVentDeviceTypes.TP
                Call FillDataTP_CP_MP_SP()
            Case CCommon.ETopVentDeviceTypes.DHV, CCommon.ETopVentDeviceTypes.NHV
                Call FillDataDHV_NHV()
            Case CCommon.ETopVentDeviceTypes.DKV
                Call FillDataDKV()
            Case CCommon.ETopVentDeviceTypes.TV
                Call FillDataTV()
            Case CCommon.ETopVentDeviceTypes.TW
                Call FillDataTW()
            Case Else
                ' Unlisted types return whatever AddNotImplemented returns, skipping the final
                ' True.
                Return AddNotImplemented()
        End Select

        ' Call discards the per-type methods' results, so every listed type yields True here.
        Return True

    End Function

    ''' <summary>
    ''' Two results values steer this layout: MischluftBerechnung decides whether the ventilation
    ''' heat demand row gets a key, and HydraulikGruppeFlag picks the weight label for SH and CH.
    ''' Unlike RG it also shows fan speed, register water content and water-side heating data.
    ''' </summary>
    Private Function FillDataTH_CH_MH() As Boolean
        ' Zuluft betrachtung
        Dim bMischluft As Boolean = CType(m_oResult.oResults.Value("MischluftBerechnung"), Boolean)

        ' The device type is read again here rather than passed in, so this method depends on the
        ' same input entry as FillDataTopVent.
        Dim oDeviceDescr As CCommon.TDeviceDescription = CType(m_oResult.oInput.Input.Value("Device"), CCommon.TDeviceDescription)
        Dim eDeviceType As CCommon.ETopVentDeviceTypes = CType(oDeviceDescr.UnitType, CCommon.ETopVentDeviceTypes)

        ' Gerätetyp
        AddIdTextWithValue("TechDataGtyp", "Gtyp", CFormatHelper.EFormat.N, CFRichTextBoxBase.EFont.Bold, _
            CFRichTextBoxBase.EColor.Normal, True)
        AddHinweis("TechDataHinweis", "Hinweis", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal)
        ' Here the second argument is already display text rather than a key, paired with the
        ' DIRECT format: the Drehzahl result is converted to EFanSpeed and GetFanSpeedAsText turns
        ' it into the text shown.
        AddIdTextWithValue("TechDataDrehzahl", CCommon.GetFanSpeedAsText(CType(m_oResult.oResults.Value("Drehzahl"), CCommon.EFanSpeed)), _
                           CFormatHelper.EFormat.DIRECT, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        AddIdTextWithValue("TechDataVolumenstromNominal", "V_Nenn", CFormatHelper.EStdFormat.VNenn, _
            CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataVolumenstrom", "Volumenstrom", CFormatHelper.EStdFormat.VNenn, _
          CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        AddIdTextWithValue("TechDataElektrischeLeistung", "ElektrischeLeistung", CFormatHelper.EStdFormat.Qel, _
          CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataFlaeche", "BeaufschlagteFlaeche", CFormatHelper.EStdFormat.VNenn, _
          CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        ' Only two sound rows appear in this layout: supply air under the TechDataSchall label,
        ' then outdoor air, against four in RG.
        AddIdTextWithValue("TechDataSchall", "Schalldruck_Zuluft", CFormatHelper.EStdFormat.VNenn, _
          CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' Reached from FillDataTopVent, only CH can match the SH/CH branch, since SH is dispatched
        ' to FillDataSH; MH and TH get the outdoor-air row with the E format instead of VNenn.
        Select Case eDeviceType
            Case CCommon.ETopVentDeviceTypes.SH, CCommon.ETopVentDeviceTypes.CH
                AddIdTextWithValue("TechDataSchallAussen", "Schalldruck_Aussenluft", CFormatHelper.EStdFormat.VNenn, _
                                   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
            Case Else
                AddIdTextWithValue("TechDataSchallAussen", "Schalldruck_Aussenluft", CFormatHelper.EFormat.E, _
                                   CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        End Select

        AddIdTextWithValue("TechDataElektrischeAnschlussleistung", "Anschlussleistung", CFormatHelper.EStdFormat.Qel, _
          CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataStrom", "Stromaufnahme_max", CFormatHelper.EStdFormat.Strom, _
          CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        AddIdTextWithValue("TechDataSpannung", "Spannung", CFormatHelper.EStdFormat.VNenn, _
          CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataSpannungsfrequenz", "Frequenz", CFormatHelper.EStdFormat.VNenn, _
          CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' For SH and CH the HydraulikGruppeFlag result selects the TechDataGewichtMax label
        ' instead of TechDataGewicht; both read the same G_Gesamt value, so only the label
        ' changes.
        Select Case eDeviceType
            Case CCommon.ETopVentDeviceTypes.SH, CCommon.ETopVentDeviceTypes.CH
                ' A Nothing result converts to False, which gives the plain weight label.
                Dim bHydraulikGroup As Boolean = CType(m_oResult.oResults.Value("HydraulikGruppeFlag"), Boolean)
                If bHydraulikGroup Then
                    AddIdTextWithValue("TechDataGewichtMax", "G_Gesamt", CFormatHelper.EStdFormat.VNenn, _
                        CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
                Else
                    AddIdTextWithValue("TechDataGewicht", "G_Gesamt", CFormatHelper.EStdFormat.VNenn, _
                                CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
                End If
            Case Else
                AddIdTextWithValue("TechDataGewicht", "G_Gesamt", CFormatHelper.EStdFormat.VNenn, _
                    CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        End Select
        ' Register water content appears in this layout but not in RG, and it uses the Strom
        ' standard format.
        AddIdTextWithValue("TechDataWasserinhaltHeizen", "Wasserinhalt_Register", CFormatHelper.EStdFormat.Strom, _
                CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataWabstandmax", "Wandabstand_max", CFormatHelper.EStdFormat.VNenn, _
          CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataWabstandmin", "Wandabstand_min", CFormatHelper.EStdFormat.VNenn, _
          CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        AddIdTextWithValue("TechDataGabstandmax", "Geraeteabstand_max", CFormatHelper.EStdFormat.VNenn, _
              CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataGabstandmin", "Geraeteabstand_min", CFormatHelper.EStdFormat.VNenn, _
              CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        ' The heating section starts with flow and return temperatures before the heating output,
        ' supply temperature and discharge height rows.
        AddIdText("TechDataTitelHeizen", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Red, True, True)
        AddIdTextWithValue("TechDataVtemp", "T_Vorlauf_Heizen", CFormatHelper.EStdFormat.VNenn, _
          CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataRtemp", "T_Ruecklauf_Heizen", CFormatHelper.EStdFormat.VNenn, _
          CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        AddIdTextWithValue("TechDataLeistungheiz", "Heizleistung", CFormatHelper.EStdFormat.Strom, _
          CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataTzuluft", "T_Zuluft", CFormatHelper.EStdFormat.Strom, _
          CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataAusblasmax", "Ausblashoehe", CFormatHelper.EStdFormat.Strom, _
          CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)


        ' Water quantity and pressure drop for heating close the heating section before the blank
        ' separator.
        AddIdTextWithValue("TechDataMwasser", "Wassermenge_Heizen", CFormatHelper.EStdFormat.VNenn, _
            CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataDpwasser", "Druckverlust_Heizen", CFormatHelper.EStdFormat.VNenn, _
            CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        AddIdText("TechDataTitelLeistungsdatenGesamt", CFRichTextBoxBase.EFont.Bold, _
          CFRichTextBoxBase.EColor.Normal, True, True)
        AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        AddIdText("TechDataTitelLeistungsdatenHeizen", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Red, _
          True, True)
        AddIdTextWithValue("TechDataInstallierteHeizleistung", "InstallierteHeizleistung", CFormatHelper.EStdFormat.Strom, _
          CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' With MischluftBerechnung true the row shows LueftungsWaermebedarf; otherwise the same
        ' label is added with Nothing as key and the E format, and a Nothing result also converts
        ' to False and takes that second path.
        If bMischluft Then
            AddIdTextWithValue("TechDataQheizlueftung", "LueftungsWaermebedarf", CFormatHelper.EStdFormat.Strom, _
                CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        Else
            AddIdTextWithValue("TechDataQheizlueftung", Nothing, CFormatHelper.EFormat.E, _
                CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        End If
        AddIdTextWithValue("TechDataDeckungTransmission_Heizen", "DeckungTransmission_Heizen", CFormatHelper.EStdFormat.Strom, _
          CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' Returns True unconditionally, and FillDataTopVent discards the value in any case.
        Return True
    End Function


#End Region

End Class
