' Builds the technical data sheet for a calculated device in two layouts. Both layouts read flags
' and the device description from m_oResult, then make a fixed sequence of AddIdTextWithValue,
' AddIdText, AddText and AddHinweis calls. Each call pairs a TechData label id with a result key
' (or ready-made text), a format, a font and a colour. Both layouts run through the same sections:
' general device values, a heating block, a cooling block, and then overall power data for heating
' and cooling. One layout adds its cooling blocks only when AdiabateKuehlung is set. The other
' always adds them and branches on the device's unit type for its outside-air sound, weight label
' and register water content lines.
Partial Public Class CFOutputTechnicalData
  Inherits CFRichTextBoxBase
  Implements IOutput


#Region "Data"

  ''' <summary>
  ''' Builds the layout whose cooling content is optional: general values and the heating block are
  ''' always written, and both cooling blocks depend on AdiabateKuehlung. The function has no path
  ''' that returns False, so a caller cannot use the result to detect missing data.
  ''' </summary>
  Private Function FillDataSH() As Boolean

    '---------------------------------------------------------------------
    'Get current input values
    '---------------------------------------------------------------------
    Dim bMischluftBerechnung As Boolean = m_oResult.oResults.Value("MischluftBerechnung")
    ' DirectCast succeeds only if the stored "Device" input really is a CCommon.TDeviceDescription
    ' (or derives from it); any other type raises InvalidCastException before any line is written.
    Dim oDeviceDescription As CCommon.TDeviceDescription = DirectCast(m_oResult.oInput.Input.Value("Device"), CCommon.TDeviceDescription)
    Dim eUnitType As CCommon.ETopVentDeviceTypes = oDeviceDescription.UnitType
    ' This flag changes only which label id the total weight line uses; the value key stays
    ' G_Gesamt in both cases.
    Dim bHydraulikGroupFlag As Boolean = m_oResult.oResults.Value("HydraulikGruppeFlag")
    ' This single flag gates both the adiabatic cooling block and the cooling power data block,
    ' including their titles and trailing blank lines.
    Dim bAdiabateKuehlung As Boolean = m_oResult.oResults.Value("AdiabateKuehlung")

    '---------------------------------------------------------------------
    'Fill data (G-Typ, Drehzahl, Volumensstrom, elektr. Leistung, etc.)
    '---------------------------------------------------------------------
    AddIdTextWithValue("TechDataGtyp", "Gtyp", CFormatHelper.EFormat.N, CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Normal, True)
    ' The note line goes through AddHinweis, which takes a label id and a result key but no number
    ' format and no trailing flag, unlike the value lines around it.
    AddHinweis("TechDataHinweis", "Hinweis", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal)
    ' The fan speed is first turned into display text by CCommon.GetFanSpeedAsText, and that text
    ' goes in the slot where other calls pass a result key; it is paired with EFormat.DIRECT
    ' rather than a standard format.
    AddIdTextWithValue("TechDataDrehzahl", CCommon.GetFanSpeedAsText(m_oResult.oResults.Value("Drehzahl")), CFormatHelper.EFormat.DIRECT, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

    ' The same EStdFormat members are applied to unrelated quantities here and below (VNenn for
    ' airflow, area, sound pressure and voltage; Strom for current and heating power), so the
    ' format chosen does not identify the physical unit.
    AddIdTextWithValue("TechDataVolumenstromNominal", "V_Nenn", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    AddIdTextWithValue("TechDataVolumenstrom", "Volumenstrom", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    AddIdTextWithValue("TechDataElektrischeLeistung", "ElektrischeLeistung", CFormatHelper.EStdFormat.Qel, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    AddIdTextWithValue("TechDataFlaeche", "BeaufschlagteFlaeche", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    AddIdTextWithValue("TechDataSchall", "Schalldruck_Zuluft", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    AddIdTextWithValue("TechDataSchallAussen", "Schalldruck_Aussenluft", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    AddIdTextWithValue("TechDataElektrischeAnschlussleistung", "Anschlussleistung", CFormatHelper.EStdFormat.Qel, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    AddIdTextWithValue("TechDataStrom", "Stromaufnahme_max", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    AddIdTextWithValue("TechDataSpannung", "Spannung", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    AddIdTextWithValue("TechDataSpannungsfrequenz", "Frequenz", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

    ' Exactly one weight line is written: TechDataGewichtMax when the hydraulic group flag is set,
    ' otherwise TechDataGewicht, both showing the G_Gesamt value.
    If bHydraulikGroupFlag Then
      AddIdTextWithValue("TechDataGewichtMax", "G_Gesamt", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    Else
      AddIdTextWithValue("TechDataGewicht", "G_Gesamt", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    End If

    ' This layout shows one register water content under the heating label id; the multi-type
    ' layout splits this value into heating and cooling registers for some unit types.
    AddIdTextWithValue("TechDataWasserinhaltHeizen", "Wasserinhalt_Register", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

    ' The four spacing lines (maximum and minimum wall distance, then maximum and minimum device
    ' distance) are written unconditionally.
    AddIdTextWithValue("TechDataWabstandmax", "Wandabstand_max", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    AddIdTextWithValue("TechDataWabstandmin", "Wandabstand_min", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    AddIdTextWithValue("TechDataGabstandmax", "Geraeteabstand_max", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    AddIdTextWithValue("TechDataGabstandmin", "Geraeteabstand_min", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    '-----------------------------------------------------------------
    'Fill data (Heizen)
    '-----------------------------------------------------------------
    AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    ' The heating section title is bold red. AddIdText gets only a label id and no result key, and
    ' the blank AddText just before it separates the section from the general values.
    AddIdText("TechDataTitelHeizen", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Red, True, True)

    AddIdTextWithValue("TechDataVtemp", "T_Vorlauf_Heizen", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    AddIdTextWithValue("TechDataRtemp", "T_Ruecklauf_Heizen", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    AddIdTextWithValue("TechDataLeistungheiz", "Heizleistung", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    ' The TechDataTzuluft label id appears again in the adiabatic block with T_Zuluft_Kuehlen, so
    ' changing this id affects both lines.
    AddIdTextWithValue("TechDataTzuluft", "T_Zuluft", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    AddIdTextWithValue("TechDataAusblasmax", "Ausblashoehe", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    AddIdTextWithValue("TechDataMwasser", "Wassermenge_Heizen", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    AddIdTextWithValue("TechDataDpwasser", "Druckverlust_Heizen", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    ' This blank line closes the heating block and is written even when cooling is off, so the
    ' overall power heading below is always separated from it.
    AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    '-----------------------------------------------------------------
    'Fill data (Kuehlen)
    '-----------------------------------------------------------------
    If bAdiabateKuehlung Then
      ' The adiabatic cooling block is entered only when AdiabateKuehlung is True, and its title
      ' is bold blue to match the cooling power heading further down.
      AddIdText("TechDataTitelKuehlen", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Blue, True, True)

      ' General label ids are reused with _Kuehlen result keys. With the flag set,
      ' TechDataVolumenstromNominal appears twice in the output: once with V_Nenn above and once
      ' here with V_Nenn_Kuehlen. The same holds for TechDataElektrischeLeistung and
      ' TechDataFlaeche.
      AddIdTextWithValue("TechDataVolumenstromNominal", "V_Nenn_Kuehlen", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
      AddIdTextWithValue("TechDataElektrischeLeistung", "ElektrischeLeistung_Nominal_Kuehlen", CFormatHelper.EStdFormat.Qel, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
      AddIdTextWithValue("TechDataFlaeche", "BeaufschlagteFlaeche_Kuehlen", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
      AddIdTextWithValue("TechDataLeistungsensibelkuehl", "Kuehlleistung_sensibel", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
      AddIdTextWithValue("TechDataTzuluft", "T_Zuluft_Kuehlen", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
      AddIdTextWithValue("TechDataRFzuluft", "Rh_Zuluft_Kuehlen", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
      AddIdTextWithValue("TechDataWasserverbrauch", "Wasserverbrauch_Kuehlen", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

      ' The blank line sits inside the If, so no extra empty line is added when adiabatic cooling
      ' is off.
      AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    End If
    '-----------------------------------------------------------------
    'Fill data (Power data - Heating)
    '-----------------------------------------------------------------
    AddIdText("TechDataTitelLeistungsdatenGesamt", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Normal, True, True)
    ' A blank line follows the overall power data heading before the first red subsection.
    AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

    AddIdText("TechDataTitelLeistungsdatenHeizen", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Red, True, True)
    AddIdTextWithValue("TechDataInstallierteHeizleistung", "InstallierteHeizleistung", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

    ' In this layout the ventilation heat demand always comes from LueftungsWaermebedarf, whatever
    ' MischluftBerechnung holds; the multi-type layout switches this line on that flag.
    AddIdTextWithValue("TechDataQheizlueftung", "LueftungsWaermebedarf", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

    AddIdTextWithValue("TechDataDeckungTransmission_Heizen", "DeckungTransmission_Heizen", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    '-----------------------------------------------------------------
    'Fill data (Power data - Cooling)
    '-----------------------------------------------------------------
    If bAdiabateKuehlung Then
      ' The cooling power data subsection appears only with adiabatic cooling, mirroring the
      ' cooling block above.
      AddIdText("TechDataTitelLeistungsdatenKuehlen", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Blue, True, True)
      AddIdTextWithValue("TechDataInstallierteKaelteleistung", "InstallierteKaelteleistung", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

      ' The ventilation cooling demand line is always written without a result key. MyBase calls
      ' the CFRichTextBoxBase version directly rather than any redefinition in this class.
      ' DirectCast(Nothing, String) makes the compiler bind to the overload whose second parameter
      ' is a String, and EFormat.E is passed instead of a standard format.
      MyBase.AddIdTextWithValue("TechDataQkuehllueftung", DirectCast(Nothing, String), CFormatHelper.EFormat.E, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

      AddIdTextWithValue("TechDataDeckungTransmission_Kuehlen", "DeckungTransmission_Kuehlen", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
      AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    End If
    '-----------------------------------------------------------------
    'Done
    '-----------------------------------------------------------------
    Return True

  End Function


  ''' <summary>
  ''' Builds the layout for units that always have both heating and cooling. General values branch
  ''' on the unit type for outside-air sound, weight label and register water content, and the
  ''' ventilation demand lines depend on MischluftBerechnung. Returns True whenever it completes.
  ''' </summary>
  Private Function FillDataTC_THC_CC_CHC_MC_MHC_SC_SHC() As Boolean
    '---------------------------------------------------------------------
    'Get current input values
    '---------------------------------------------------------------------
    Dim bMischluftBerechnung As Boolean = m_oResult.oResults.Value("MischluftBerechnung")

    ' As in the SH layout, the Device input must hold a TDeviceDescription for the conversion to
    ' succeed, and eUnitType taken from it drives the three Select Case blocks below.
    Dim oDeviceDescription As CCommon.TDeviceDescription = CType(m_oResult.oInput.Input.Value("Device"), CCommon.TDeviceDescription)
    Dim eUnitType As CCommon.ETopVentDeviceTypes = oDeviceDescription.UnitType

    '---------------------------------------------------------------------
    'Fill data (G-Typ, Drehzahl, Volumensstrom, elektr. Leistung, etc.)
    '---------------------------------------------------------------------
    AddIdTextWithValue("TechDataGtyp", "Gtyp", CFormatHelper.EFormat.N, CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Normal, True)
    AddHinweis("TechDataHinweis", "Hinweis", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal)
    AddIdTextWithValue("TechDataDrehzahl", CCommon.GetFanSpeedAsText(m_oResult.oResults.Value("Drehzahl")), CFormatHelper.EFormat.DIRECT, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

    ' The general block matches the SH layout up to the supply-air sound pressure. The outside-air
    ' sound line is left to the unit-type switch that follows.
    AddIdTextWithValue("TechDataVolumenstromNominal", "V_Nenn", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    AddIdTextWithValue("TechDataVolumenstrom", "Volumenstrom", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    AddIdTextWithValue("TechDataElektrischeLeistung", "ElektrischeLeistung", CFormatHelper.EStdFormat.Qel, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

    AddIdTextWithValue("TechDataFlaeche", "BeaufschlagteFlaeche", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    AddIdTextWithValue("TechDataSchall", "Schalldruck_Zuluft", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    '------------------------------------------------------------------

    Select Case eUnitType

      ' CC, CHC, SC and SHC show outside-air sound pressure with the VNenn standard format.
      Case CCommon.ETopVentDeviceTypes.CC,
           CCommon.ETopVentDeviceTypes.CHC,
           CCommon.ETopVentDeviceTypes.SC,
           CCommon.ETopVentDeviceTypes.SHC
        AddIdTextWithValue("TechDataSchallAussen", "Schalldruck_Aussenluft", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

      ' MC, MHC, TC and THC keep the same line but format it with EFormat.E. The Select has no
      ' Case Else, so CH, TH and any unlisted type get no outside-air sound line at all.
      Case CCommon.ETopVentDeviceTypes.MC,
           CCommon.ETopVentDeviceTypes.MHC,
           CCommon.ETopVentDeviceTypes.TC,
           CCommon.ETopVentDeviceTypes.THC
        AddIdTextWithValue("TechDataSchallAussen", "Schalldruck_Aussenluft", CFormatHelper.EFormat.E, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

    End Select
    '------------------------------------------------------------------
    AddIdTextWithValue("TechDataElektrischeAnschlussleistung", "Anschlussleistung", CFormatHelper.EStdFormat.Qel, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

    AddIdTextWithValue("TechDataStrom", "Stromaufnahme_max", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

    AddIdTextWithValue("TechDataSpannung", "Spannung", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    AddIdTextWithValue("TechDataSpannungsfrequenz", "Frequenz", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)


    ' HydraulikGruppeFlag is looked up only inside the MC, MHC, TC and THC case, so other unit
    ' types never read that key.
    Select Case eUnitType

      Case CCommon.ETopVentDeviceTypes.MC,
           CCommon.ETopVentDeviceTypes.MHC,
           CCommon.ETopVentDeviceTypes.TC,
           CCommon.ETopVentDeviceTypes.THC

        Dim bHydraulikGroupFlag As Boolean = m_oResult.oResults.Value("HydraulikGruppeFlag")
        ' For these four types the flag picks the label exactly as in the SH layout:
        ' TechDataGewichtMax when set, otherwise TechDataGewicht, both with the G_Gesamt value.
        If bHydraulikGroupFlag Then
          AddIdTextWithValue("TechDataGewichtMax", "G_Gesamt", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        Else
          AddIdTextWithValue("TechDataGewicht", "G_Gesamt", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        End If

      ' Every other unit type (CC, CHC, SC, SHC, CH, TH or unlisted) always uses the
      ' TechDataGewicht label.
      Case Else
        AddIdTextWithValue("TechDataGewicht", "G_Gesamt", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    End Select

    ' Types with a single register get one line. For example, TC writes Wasserinhalt_Register
    ' under TechDataWasserinhaltHeizenKuehlen, while THC writes Wasserinhalt_Register_Heizen and
    ' Wasserinhalt_Register_Kuehlen as two separate lines.
    Select Case eUnitType

      Case CCommon.ETopVentDeviceTypes.MC, CCommon.ETopVentDeviceTypes.TC,
         CCommon.ETopVentDeviceTypes.SC, CCommon.ETopVentDeviceTypes.CC
        AddIdTextWithValue("TechDataWasserinhaltHeizenKuehlen", "Wasserinhalt_Register", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

      Case CCommon.ETopVentDeviceTypes.MHC, CCommon.ETopVentDeviceTypes.THC,
         CCommon.ETopVentDeviceTypes.SHC, CCommon.ETopVentDeviceTypes.CHC
        AddIdTextWithValue("TechDataWasserinhaltHeizen", "Wasserinhalt_Register_Heizen", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataWasserinhaltKuehlen", "Wasserinhalt_Register_Kuehlen", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

      ' CH and TH are listed with empty bodies and write no water content line; because there is
      ' no Case Else, unlisted types also write none.
      Case CCommon.ETopVentDeviceTypes.CH
      Case CCommon.ETopVentDeviceTypes.TH

    End Select

    ' The spacing lines are written for every unit type, after all three type-dependent blocks.
    AddIdTextWithValue("TechDataWabstandmax", "Wandabstand_max", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    AddIdTextWithValue("TechDataWabstandmin", "Wandabstand_min", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    AddIdTextWithValue("TechDataGabstandmax", "Geraeteabstand_max", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    AddIdTextWithValue("TechDataGabstandmin", "Geraeteabstand_min", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

    '-----------------------------------------------------------------
    'Fill data (Heizen)
    '-----------------------------------------------------------------
    AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    ' The heating block has the same title, label ids and result keys as in the SH layout.
    AddIdText("TechDataTitelHeizen", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Red, True, True)
    AddIdTextWithValue("TechDataVtemp", "T_Vorlauf_Heizen", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    AddIdTextWithValue("TechDataRtemp", "T_Ruecklauf_Heizen", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    AddIdTextWithValue("TechDataLeistungheiz", "Heizleistung", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    AddIdTextWithValue("TechDataTzuluft", "T_Zuluft", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    AddIdTextWithValue("TechDataAusblasmax", "Ausblashoehe", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    AddIdTextWithValue("TechDataMwasser", "Wassermenge_Heizen", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    AddIdTextWithValue("TechDataDpwasser", "Druckverlust_Heizen", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

    '-----------------------------------------------------------------
    'Fill data (Kuehlen)
    '-----------------------------------------------------------------
    AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    ' Unlike the SH layout, the cooling block here is unconditional and does not check
    ' AdiabateKuehlung.
    AddIdText("TechDataTitelKuehlen", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Blue, True, True)

    ' TechDataVtemp, TechDataRtemp, TechDataTzuluft, TechDataMwasser and TechDataDpwasser repeat
    ' the heating block's label ids with _Kuehlen result keys. Each of these labels therefore
    ' appears twice, told apart only by the section title above it.
    AddIdTextWithValue("TechDataVtemp", "T_Vorlauf_Kuehlen", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    AddIdTextWithValue("TechDataRtemp", "T_Ruecklauf_Kuehlen", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    ' Cooling power is shown as three lines, sensible, latent and total, each from its own result
    ' key rather than being added up here.
    AddIdTextWithValue("TechDataLeistungsensibelkuehl", "Kuehlleistung_sensibel", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    AddIdTextWithValue("TechDataLeistunglatentkuehl", "Kuehlleistung_latent", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    AddIdTextWithValue("TechDataLeistungkuehl", "Kuehlleistung", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    AddIdTextWithValue("TechDataTzuluft", "T_Zuluft_Kuehlen", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    AddIdTextWithValue("TechDataMwasser", "Wassermenge_Kuehlen", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    AddIdTextWithValue("TechDataDpwasser", "Druckverlust_Kuehlen", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    ' The condensate amount appears only in this cooling block; the adiabatic block of the SH
    ' layout shows water consumption instead.
    AddIdTextWithValue("TechDataMkondens", "Kondensatmenge", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

    '-----------------------------------------------------------------
    'Fill data (Power data - Heating)
    '-----------------------------------------------------------------
    AddIdText("TechDataTitelLeistungsdatenGesamt", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Normal, True, True)
    AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

    AddIdText("TechDataTitelLeistungsdatenHeizen", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Red, True, True)
    AddIdTextWithValue("TechDataInstallierteHeizleistung", "InstallierteHeizleistung", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

    ' With MischluftBerechnung True, the ventilation heat demand comes from LueftungsWaermebedarf.
    ' When False, the same label id is added anyway with no result key, so a TechDataQheizlueftung
    ' line is written in both branches.
    If bMischluftBerechnung Then
      AddIdTextWithValue("TechDataQheizlueftung", "LueftungsWaermebedarf", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    Else
      ' This uses the same binding as the SH layout: MyBase targets the base-class method, the
      ' String-typed Nothing selects the String overload, and EFormat.E replaces the standard
      ' format.
      MyBase.AddIdTextWithValue("TechDataQheizlueftung", DirectCast(Nothing, String), CFormatHelper.EFormat.E, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    End If

    AddIdTextWithValue("TechDataDeckungTransmission_Heizen", "DeckungTransmission_Heizen", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

    '-----------------------------------------------------------------
    'Fill data (Power data - Cooling)
    '-----------------------------------------------------------------
    AddIdText("TechDataTitelLeistungsdatenKuehlen", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Blue, True, True)
    ' The cooling power data block is always written here, matching the unconditional cooling
    ' block above.
    AddIdTextWithValue("TechDataInstallierteKaelteleistung", "InstallierteKaelteleistung", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    ' The same pattern as the heating demand line applies: LueftungsKaeltebedarf_sensibel is shown
    ' only when MischluftBerechnung is True, and otherwise the label is written without a result
    ' key.
    If bMischluftBerechnung Then
      AddIdTextWithValue("TechDataQkuehllueftung", "LueftungsKaeltebedarf_sensibel", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    Else
      MyBase.AddIdTextWithValue("TechDataQkuehllueftung", DirectCast(Nothing, String), CFormatHelper.EFormat.E, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

    End If

    AddIdTextWithValue("TechDataDeckungTransmission_Kuehlen", "DeckungTransmission_Kuehlen", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
    AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

    '-----------------------------------------------------------------
    'Done
    '-----------------------------------------------------------------
    Return True

  End Function


#End Region


End Class
