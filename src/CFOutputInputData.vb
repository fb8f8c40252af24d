' Lists the inputs of a calculation as formatted text in a RichTextBox, and picks which input
' values to show from the selected device's family and unit type. FillData is the only code that
' assigns m_oResult, and it also sets the language-dependent tab values. Every FillData* method
' reads that shared field, so none of them can produce output before FillData has run. Control
' goes from FillData to one family dispatcher (RoofVent, TopVentGas, TopVent or ProcessVent),
' which writes the title and a blank line, then switches on UnitType to a per-type method that
' appends heating, cooling and device-specific sections in a fixed order. Many unit types reuse
' another type's method, so one edit can change the output of several types.
Option Strict On
Option Explicit On

Imports System.Collections.Generic
Imports Milazo.RenteRa.CFormatHelper

''' <summary>
''' Implements IOutput. The display members forward to CFRichTextBoxBase, and FillData builds the
''' device-dependent listing of input values. Fill methods append rows in call order, so the order
''' of the Add* calls in each method is the order the user sees.
''' </summary>
Public Class CFOutputInputData : Inherits CFRichTextBoxBase : Implements IOutput

#Region "member vars"

    ''' <summary>
    ''' Values handed to SetTabs, keyed by the language shortcut from CFRessourcenmanager. Worked
    ''' lookup: "BG" and "PL" both give {400, 500}, "RU" gives {500, 600}, and any shortcut without
    ''' its own entry gives the "DEFAULT" pair {300, 400}. The field is Shared, so every instance
    ''' reads the same arrays. GetTabs returns the stored array itself rather than a copy, so
    ''' writing into a returned array would change the table for all later calls.
    ''' </summary>
    Private Shared m_dicTabs As New Dictionary(Of String, Integer()) From {
        {"DEFAULT", New Integer() {300, 400}},
        {"BG", New Integer() {400, 500}},
        {"PL", New Integer() {400, 500}},
        {"RU", New Integer() {500, 600}}}

#End Region ' member vars

#Region "private"

#Region "fill Data"

    ''' <summary>
    ''' ProcessVent dispatcher. It writes the section title and a blank line first, so even an
    ''' unrecognised unit type produces those two rows before AddNotImplemented adds its own output.
    ''' </summary>
    Private Function FillDataProcessVent() As Boolean

        AddIdText("InputTitel", EFont.Bold, EColor.Normal, True, True)
        AddText("", EFont.Normal, EColor.Normal, True)

        ' The device description is taken from the input record, not from oResults. FillData has
        ' already read the same "Device" entry to choose this family.
        Dim oDev As CCommon.TDeviceDescription = CType(m_oResult.oInput.Input.Value("Device"), CCommon.TDeviceDescription)

        ' UnitType is interpreted through the ProcessVent enum only here, after FillData has
        ' selected the ProcessVent family. Each family dispatcher casts the same field to its own
        ' enum.
        Select Case CType(oDev.UnitType, CCommon.EProcessVentDeviceTypes)
            Case CCommon.EProcessVentDeviceTypes.PV
                ' The Boolean returned by the per-type method is discarded. Any matched case
                ' reaches the Return True below, whatever the per-type method returned.
                FillDataPV()
            Case CCommon.EProcessVentDeviceTypes.PVH
                FillDataPVH()
            Case CCommon.EProcessVentDeviceTypes.PVC
                FillDataPVC()
            Case Else
                ' Only an unmatched unit type returns a value other than True from this
                ' dispatcher, namely whatever AddNotImplemented returns.
                Return AddNotImplemented()
        End Select

        Return True

    End Function

    ''' <summary>
    ''' PV listing: a red heating section with outdoor, room and extract air values plus the
    ''' Vorlauf/Ruecklauf temperatures and the medium, then a specific section with dp_Zul and the
    ''' AussenluftModul orientation. It has no cooling block and no dp_Abl row.
    ''' </summary>
    Private Function FillDataPV() As Boolean

        AddIdText("InputTitelHeizen", EFont.Bold, EColor.Red, True, True)
        ' Each AddIdTextWithValue call pairs a label id with a value name. The label id and the
        ' value name are chosen independently; renaming one does not rename the other.
        AddIdTextWithValue("InputTempAussenluft", "T_Aussenluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputRFAussenluft", "Rh_Aussenluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempRaumluft", "T_Raumluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputRFAbluft", "Rh_Raumluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempAbluft", "T_Abluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempVorlauf", "T_Vorlauf_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempRuecklauf", "T_Ruecklauf_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        ' The medium is read from oResults, cast to CCommon.EMedium and turned into display text
        ' by CCommon.GetMediumAsText. That text is passed with EFormat.DIRECT, unlike the
        ' value-name rows around it, which use EFormat.F2.
        AddIdTextWithValue("InputMedium", CCommon.GetMediumAsText(CType(m_oResult.oResults.Value("Medium"), CCommon.EMedium)), EFormat.DIRECT, EFont.Normal, EColor.Normal, True)
        AddText("", EFont.Normal, EColor.Normal, True)

        AddIdText("InputTitelSpezifisch", EFont.Bold, EColor.Normal, True, True)
        AddIdTextWithValue("InputZusaetzlicherDruckverlustzuluftseitig", "dp_Zul", EFormat.F2, EFont.Normal, EColor.Normal, True)
        ' The AussenluftModul value from oResults is cast to CCommon.EOrientation and converted by
        ' GetOrientationAsText. Only the three ProcessVent methods in this class add this
        ' orientation row.
        AddIdTextWithValue("InputAussenluftModul", CCommon.GetOrientationAsText(CType(m_oResult.oResults.Value("AussenluftModul"), CCommon.EOrientation)), EFormat.DIRECT, EFont.Normal, EColor.Normal, True)
        AddText("", EFont.Normal, EColor.Normal, True)

        Return True

    End Function

    ''' <summary>
    ''' Produces exactly the same rows as FillDataPV, but as a separate copy rather than a call. A
    ''' change meant for both unit types has to be made in both methods.
    ''' </summary>
    Private Function FillDataPVH() As Boolean

        AddIdText("InputTitelHeizen", EFont.Bold, EColor.Red, True, True)
        AddIdTextWithValue("InputTempAussenluft", "T_Aussenluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputRFAussenluft", "Rh_Aussenluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempRaumluft", "T_Raumluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputRFAbluft", "Rh_Raumluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempAbluft", "T_Abluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempVorlauf", "T_Vorlauf_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempRuecklauf", "T_Ruecklauf_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputMedium", CCommon.GetMediumAsText(CType(m_oResult.oResults.Value("Medium"), CCommon.EMedium)), EFormat.DIRECT, EFont.Normal, EColor.Normal, True)
        AddText("", EFont.Normal, EColor.Normal, True)

        AddIdText("InputTitelSpezifisch", EFont.Bold, EColor.Normal, True, True)
        AddIdTextWithValue("InputZusaetzlicherDruckverlustzuluftseitig", "dp_Zul", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputAussenluftModul", CCommon.GetOrientationAsText(CType(m_oResult.oResults.Value("AussenluftModul"), CCommon.EOrientation)), EFormat.DIRECT, EFont.Normal, EColor.Normal, True)
        AddText("", EFont.Normal, EColor.Normal, True)

        Return True

    End Function

    ''' <summary>
    ''' PVC listing: the heating block from PV, then a blue cooling block read from the _Kuehlen
    ''' value names, then one medium row shared by both blocks, then the specific section. The
    ''' cooling block has no Rh_Raumluft row.
    ''' </summary>
    Private Function FillDataPVC() As Boolean

        AddIdText("InputTitelHeizen", EFont.Bold, EColor.Red, True, True)
        AddIdTextWithValue("InputTempAussenluft", "T_Aussenluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputRFAussenluft", "Rh_Aussenluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempRaumluft", "T_Raumluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputRFAbluft", "Rh_Raumluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempAbluft", "T_Abluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempVorlauf", "T_Vorlauf_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempRuecklauf", "T_Ruecklauf_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)

        AddText("", EFont.Normal, EColor.Normal, True)

        ' The cooling section title reuses the same header call shape as the heating title, with
        ' EColor.Blue instead of EColor.Red. This keeps the two blocks visually distinct.
        AddIdText("InputTitelKuehlen", EFont.Bold, EColor.Blue, True, True)

        AddIdTextWithValue("InputTempAussenluft", "T_Aussenluft_Kuehlen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputRFAussenluft", "Rh_Aussenluft_Kuehlen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempRaumluft", "T_Raumluft_Kuehlen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempAbluft", "T_Abluft_Kuehlen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempVorlauf", "T_Vorlauf_Kuehlen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempRuecklauf", "T_Ruecklauf_Kuehlen", EFormat.F2, EFont.Normal, EColor.Normal, True)

        AddText("", EFont.Normal, EColor.Normal, True)
        ' Only one medium row is written for PVC, and it is taken from the "Medium" result. Unlike
        ' the RoofVent and TopVent combined types, it does not read "Medium_Kuehlen". Blank lines
        ' on both sides set it apart from the cooling block and the specific section.
        AddIdTextWithValue("InputMedium", CCommon.GetMediumAsText(CType(m_oResult.oResults.Value("Medium"), CCommon.EMedium)), EFormat.DIRECT, EFont.Normal, EColor.Normal, True)
        AddText("", EFont.Normal, EColor.Normal, True)

        AddIdText("InputTitelSpezifisch", EFont.Bold, EColor.Normal, True, True)
        AddIdTextWithValue("InputZusaetzlicherDruckverlustzuluftseitig", "dp_Zul", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputAussenluftModul", CCommon.GetOrientationAsText(CType(m_oResult.oResults.Value("AussenluftModul"), CCommon.EOrientation)), EFormat.DIRECT, EFont.Normal, EColor.Normal, True)
        AddText("", EFont.Normal, EColor.Normal, True)

        Return True

    End Function

#End Region ' fill Data

#Region "RoofVent"

    ''' <summary>
    ''' RoofVent dispatcher with twelve cases. KH, KC and KHC reuse the R* methods, LHW and LKW
    ''' reach RH and RC through two levels of aliasing, and KG reuses RG. As in the other
    ''' dispatchers, the title and a blank line come before the switch, and per-type return values
    ''' are ignored.
    ''' </summary>
    Private Function FillDataRoofVent() As Boolean

        AddIdText("InputTitel", EFont.Bold, EColor.Normal, True, True)
        AddText("", EFont.Normal, EColor.Normal, True)

        Dim oDev As CCommon.TDeviceDescription = CType(m_oResult.oInput.Input.Value("Device"), CCommon.TDeviceDescription)

        ' UnitType is read through the RoofVent enum here. The same field is cast to a different
        ' enum in each family dispatcher, so cases must be added to the dispatcher of the family
        ' that FillData selects.
        Select Case CType(oDev.UnitType, CCommon.ERoofVentDeviceTypes)
            Case CCommon.ERoofVentDeviceTypes.R
                FillDataR()
            Case CCommon.ERoofVentDeviceTypes.RH
                FillDataRH()
            Case CCommon.ERoofVentDeviceTypes.RC
                FillDataRC()
            Case CCommon.ERoofVentDeviceTypes.RHC
                FillDataRHC()
            Case CCommon.ERoofVentDeviceTypes.KH
                FillDataKH()
            Case CCommon.ERoofVentDeviceTypes.KC
                FillDataKC()
            Case CCommon.ERoofVentDeviceTypes.KHC
                FillDataKHC()
            Case CCommon.ERoofVentDeviceTypes.LHW
                FillDataLHW()
            Case CCommon.ERoofVentDeviceTypes.LKW
                FillDataLKW()
            Case CCommon.ERoofVentDeviceTypes.RP
                FillDataRP()
            Case CCommon.ERoofVentDeviceTypes.RG
                FillDataRG()
            Case CCommon.ERoofVentDeviceTypes.KG
                FillDataKG()
            Case Else
                Return AddNotImplemented()
        End Select

        Return True

    End Function

    ''' <summary>
    ''' R listing: the heating block with supply and return temperatures and the medium, then the
    ''' specific section with both dp_Zul and dp_Abl and the optional volume flow row. The rows are
    ''' the same as in FillDataRH, kept as a separate copy.
    ''' </summary>
    Private Function FillDataR() As Boolean

        AddIdText("InputTitelHeizen", EFont.Bold, EColor.Red, True, True)
        AddIdTextWithValue("InputTempAussenluft", "T_Aussenluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputRFAussenluft", "Rh_Aussenluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempRaumluft", "T_Raumluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        ' The label id "InputRFAbluft" is paired here with the value name "Rh_Raumluft_Heizen".
        ' The label and the value come from different names, so both must be checked when either
        ' one is renamed.
        AddIdTextWithValue("InputRFAbluft", "Rh_Raumluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempAbluft", "T_Abluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempVorlauf", "T_Vorlauf_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempRuecklauf", "T_Ruecklauf_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputMedium", CCommon.GetMediumAsText(CType(m_oResult.oResults.Value("Medium"), CCommon.EMedium)), EFormat.DIRECT, EFont.Normal, EColor.Normal, True)
        AddText("", EFont.Normal, EColor.Normal, True)

        AddIdText("InputTitelSpezifisch", EFont.Bold, EColor.Normal, True, True)
        AddIdTextWithValue("InputZusaetzlicherDruckverlustzuluftseitig", "dp_Zul", EFormat.F2, EFont.Normal, EColor.Normal, True)
        ' The RoofVent methods add dp_Abl after dp_Zul. The ProcessVent and TopVent methods in
        ' this class only ever add dp_Zul.
        AddIdTextWithValue("InputZusaetzlicherDruckverlustabluftseitig", "dp_Abl", EFormat.F2, EFont.Normal, EColor.Normal, True)

        ' The entered volume flow is listed only when the input flag VolumenstromNominalBenutzen
        ' converts to False. CBool turns a Nothing value into False, so a Nothing flag also shows
        ' the row. A True flag hides it, and the section then ends directly with the blank line.
        If CBool(m_oResult.oInput.Input.Value("VolumenstromNominalBenutzen")) = False Then
            ' The volume flow row is formatted with EStdFormat.VNenn instead of an EFormat member.
            ' This is the same format the TopVent methods use for their Vorlauf/Ruecklauf rows.
            AddIdTextWithValue("InputVolumenstrom", "EingabeVolumenstrom", EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        End If

        AddText("", EFont.Normal, EColor.Normal, True)

        Return True

    End Function

    ''' <summary>
    ''' RH listing: heating block, medium and specific section, with the same rows as FillDataR.
    ''' This method is also the output for KH, and through FillDataKH for LHW, so edits here change
    ''' all three unit types.
    ''' </summary>
    Private Function FillDataRH() As Boolean

        AddIdText("InputTitelHeizen", EFont.Bold, EColor.Red, True, True)
        AddIdTextWithValue("InputTempAussenluft", "T_Aussenluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputRFAussenluft", "Rh_Aussenluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempRaumluft", "T_Raumluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputRFAbluft", "Rh_Raumluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempAbluft", "T_Abluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempVorlauf", "T_Vorlauf_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempRuecklauf", "T_Ruecklauf_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputMedium", CCommon.GetMediumAsText(CType(m_oResult.oResults.Value("Medium"), CCommon.EMedium)), EFormat.DIRECT, EFont.Normal, EColor.Normal, True)
        AddText("", EFont.Normal, EColor.Normal, True)

        AddIdText("InputTitelSpezifisch", EFont.Bold, EColor.Normal, True, True)
        AddIdTextWithValue("InputZusaetzlicherDruckverlustzuluftseitig", "dp_Zul", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputZusaetzlicherDruckverlustabluftseitig", "dp_Abl", EFormat.F2, EFont.Normal, EColor.Normal, True)

        If CBool(m_oResult.oInput.Input.Value("VolumenstromNominalBenutzen")) = False Then
            AddIdTextWithValue("InputVolumenstrom", "EingabeVolumenstrom", EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        End If

        AddText("", EFont.Normal, EColor.Normal, True)

        Return True

    End Function

    ''' <summary>
    ''' RC listing: the RH heating block without its medium row, a blue cooling block, one shared
    ''' medium row from "Medium", then the specific section with dp_Zul, dp_Abl and the optional
    ''' volume flow. KC and LKW also end up here through aliases.
    ''' </summary>
    Private Function FillDataRC() As Boolean

        AddIdText("InputTitelHeizen", EFont.Bold, EColor.Red, True, True)

        AddIdTextWithValue("InputTempAussenluft", "T_Aussenluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputRFAussenluft", "Rh_Aussenluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempRaumluft", "T_Raumluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputRFAbluft", "Rh_Raumluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempAbluft", "T_Abluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempVorlauf", "T_Vorlauf_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempRuecklauf", "T_Ruecklauf_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)

        AddText("", EFont.Normal, EColor.Normal, True)

        ' The cooling block repeats the heating label ids with _Kuehlen value names. The RH row
        ' for Rh_Raumluft is left out here, so the cooling block has one row fewer than the
        ' heating block.
        AddIdText("InputTitelKuehlen", EFont.Bold, EColor.Blue, True, True)

        AddIdTextWithValue("InputTempAussenluft", "T_Aussenluft_Kuehlen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputRFAussenluft", "Rh_Aussenluft_Kuehlen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempRaumluft", "T_Raumluft_Kuehlen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempAbluft", "T_Abluft_Kuehlen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempVorlauf", "T_Vorlauf_Kuehlen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempRuecklauf", "T_Ruecklauf_Kuehlen", EFormat.F2, EFont.Normal, EColor.Normal, True)

        ' A blank line, the shared medium row and another blank line follow the cooling block, so
        ' the medium is not shown inside either coloured section.
        AddText("", EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputMedium", CCommon.GetMediumAsText(CType(m_oResult.oResults.Value("Medium"), CCommon.EMedium)), EFormat.DIRECT, EFont.Normal, EColor.Normal, True)
        AddText("", EFont.Normal, EColor.Normal, True)

        AddIdText("InputTitelSpezifisch", EFont.Bold, EColor.Normal, True, True)
        AddIdTextWithValue("InputZusaetzlicherDruckverlustzuluftseitig", "dp_Zul", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputZusaetzlicherDruckverlustabluftseitig", "dp_Abl", EFormat.F2, EFont.Normal, EColor.Normal, True)

        If CBool(m_oResult.oInput.Input.Value("VolumenstromNominalBenutzen")) = False Then
            AddIdTextWithValue("InputVolumenstrom", "EingabeVolumenstrom", EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        End If

        AddText("", EFont.Normal, EColor.Normal, True)

        Return True

    End Function

    ''' <summary>
    ''' RHC listing: heating and cooling blocks that each end with their own medium row, then the
    ''' specific section. KHC reuses this method.
    ''' </summary>
    Private Function FillDataRHC() As Boolean

        AddIdText("InputTitelHeizen", EFont.Bold, EColor.Red, True, True)

        AddIdTextWithValue("InputTempAussenluft", "T_Aussenluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputRFAussenluft", "Rh_Aussenluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempRaumluft", "T_Raumluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputRFAbluft", "Rh_Raumluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempAbluft", "T_Abluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempVorlauf", "T_Vorlauf_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempRuecklauf", "T_Ruecklauf_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)

        ' Unlike the other combined types, RHC labels its heating medium with "InputMediumHeizen"
        ' instead of "InputMedium", while still reading the "Medium" result.
        AddIdTextWithValue("InputMediumHeizen", CCommon.GetMediumAsText(CType(m_oResult.oResults.Value("Medium"), CCommon.EMedium)), EFormat.DIRECT, EFont.Normal, EColor.Normal, True)
        AddText("", EFont.Normal, EColor.Normal, True)

        AddIdText("InputTitelKuehlen", EFont.Bold, EColor.Blue, True, True)

        AddIdTextWithValue("InputTempAussenluft", "T_Aussenluft_Kuehlen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputRFAussenluft", "Rh_Aussenluft_Kuehlen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempRaumluft", "T_Raumluft_Kuehlen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempAbluft", "T_Abluft_Kuehlen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempVorlauf", "T_Vorlauf_Kuehlen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempRuecklauf", "T_Ruecklauf_Kuehlen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        ' The cooling medium uses the separate result "Medium_Kuehlen" and the label
        ' "InputMediumKuehlen". The heating and cooling media can therefore differ in the listing.
        AddIdTextWithValue("InputMediumKuehlen", CCommon.GetMediumAsText(CType(m_oResult.oResults.Value("Medium_Kuehlen"), CCommon.EMedium)), EFormat.DIRECT, EFont.Normal, EColor.Normal, True)
        AddText("", EFont.Normal, EColor.Normal, True)

        AddIdText("InputTitelSpezifisch", EFont.Bold, EColor.Normal, True, True)
        AddIdTextWithValue("InputZusaetzlicherDruckverlustzuluftseitig", "dp_Zul", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputZusaetzlicherDruckverlustabluftseitig", "dp_Abl", EFormat.F2, EFont.Normal, EColor.Normal, True)

        If CBool(m_oResult.oInput.Input.Value("VolumenstromNominalBenutzen")) = False Then
            AddIdTextWithValue("InputVolumenstrom", "EingabeVolumenstrom", EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        End If

        AddText("", EFont.Normal, EColor.Normal, True)

        Return True

    End Function

    ''' <summary>
    ''' KH output is identical to RH because it delegates and returns FillDataRH's result unchanged.
    ''' </summary>
    Private Function FillDataKH() As Boolean
        Return FillDataRH()
    End Function

    ''' <summary>
    ''' KC output is identical to RC because it delegates to FillDataRC.
    ''' </summary>
    Private Function FillDataKC() As Boolean
        Return FillDataRC()
    End Function

    ''' <summary>
    ''' KHC output is identical to RHC, including its two separate medium rows.
    ''' </summary>
    Private Function FillDataKHC() As Boolean
        Return FillDataRHC()
    End Function

    ''' <summary>
    ''' LHW goes through FillDataKH, which calls FillDataRH. Changing what KH delegates to would
    ''' change LHW as well.
    ''' </summary>
    Private Function FillDataLHW() As Boolean
        Return FillDataKH()
    End Function

    ''' <summary>
    ''' LKW goes through FillDataKC to FillDataRC, so it shares the same two-step chain as LHW does
    ''' for heating.
    ''' </summary>
    Private Function FillDataLKW() As Boolean
        Return FillDataKC()
    End Function

    ''' <summary>
    ''' RP listing: heating and cooling blocks with only air values, meaning no Vorlauf/Ruecklauf
    ''' and no medium row, then the specific section with dp_Zul, dp_Abl and the optional volume
    ''' flow.
    ''' </summary>
    Private Function FillDataRP() As Boolean

        AddIdText("InputTitelHeizen", EFont.Bold, EColor.Red, True, True)
        AddIdTextWithValue("InputTempAussenluft", "T_Aussenluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputRFAussenluft", "Rh_Aussenluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempRaumluft", "T_Raumluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputRFAbluft", "Rh_Raumluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempAbluft", "T_Abluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddText("", EFont.Normal, EColor.Normal, True)

        AddIdText("InputTitelKuehlen", EFont.Bold, EColor.Blue, True, True)
        AddIdTextWithValue("InputTempAussenluft", "T_Aussenluft_Kuehlen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputRFAussenluft", "Rh_Aussenluft_Kuehlen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempRaumluft", "T_Raumluft_Kuehlen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempAbluft", "T_Abluft_Kuehlen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddText("", EFont.Normal, EColor.Normal, True)

        AddIdText("InputTitelSpezifisch", EFont.Bold, EColor.Normal, True, True)
        AddIdTextWithValue("InputZusaetzlicherDruckverlustzuluftseitig", "dp_Zul", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputZusaetzlicherDruckverlustabluftseitig", "dp_Abl", EFormat.F2, EFont.Normal, EColor.Normal, True)

        If CBool(m_oResult.oInput.Input.Value("VolumenstromNominalBenutzen")) = False Then
            AddIdTextWithValue("InputVolumenstrom", "EingabeVolumenstrom", EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        End If

        AddText("", EFont.Normal, EColor.Normal, True)

        Return True

    End Function

    ''' <summary>
    ''' RG listing: a heating block with air values only, then the specific section, where both the
    ''' volume flow row and the medium row depend on input flags. KG reuses this method.
    ''' </summary>
    Private Function FillDataRG() As Boolean

        AddIdText("InputTitelHeizen", EFont.Bold, EColor.Red, True, True)
        AddIdTextWithValue("InputTempAussenluft", "T_Aussenluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputRFAussenluft", "Rh_Aussenluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempRaumluft", "T_Raumluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputRFAbluft", "Rh_Raumluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempAbluft", "T_Abluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddText("", EFont.Normal, EColor.Normal, True)

        AddIdText("InputTitelSpezifisch", EFont.Bold, EColor.Normal, True, True)
        AddIdTextWithValue("InputZusaetzlicherDruckverlustzuluftseitig", "dp_Zul", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputZusaetzlicherDruckverlustabluftseitig", "dp_Abl", EFormat.F2, EFont.Normal, EColor.Normal, True)

        If CBool(m_oResult.oInput.Input.Value("VolumenstromNominalBenutzen")) = False Then
            AddIdTextWithValue("InputVolumenstrom", "EingabeVolumenstrom", EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        End If
        ' The medium row appears only when GlykolAnteilNominalBenutzen converts to False. A
        ' Nothing flag also converts to False and shows the row.
        If CBool(m_oResult.oInput.Input.Value("GlykolAnteilNominalBenutzen")) = False Then
            ' The displayed medium comes from the result "EingabeGlykolAnteil", which is cast to
            ' CCommon.EMedium before GetMediumAsText. It does not come from the "Medium" result
            ' that the other methods read.
            AddIdTextWithValue("InputMedium", CCommon.GetMediumAsText(CType(m_oResult.oResults.Value("EingabeGlykolAnteil"), CCommon.EMedium)), EFormat.DIRECT, EFont.Normal, EColor.Normal, True)
        End If

        AddText("", EFont.Normal, EColor.Normal, True)

        Return True

    End Function

    ''' <summary>
    ''' KG output is identical to RG, including the conditional medium row.
    ''' </summary>
    Private Function FillDataKG() As Boolean
        Return FillDataRG()
    End Function

#End Region ' RoofVent

#Region "TopVent"

    ''' <summary>
    ''' TopVent dispatcher. Most unit types have their own method, but CH, CC and CHC reuse the T*
    ''' methods, SC and SHC reuse MC and MHC, CP reuses TP and SP reuses MP. The title and a blank
    ''' line are written before the switch, so they appear even when AddNotImplemented is reached.
    ''' </summary>
    Private Function FillDataTopVent() As Boolean

        AddIdText("InputTitel", EFont.Bold, EColor.Normal, True, True)
        AddText("", EFont.Normal, EColor.Normal, True)

        Dim oDev As CCommon.TDeviceDescription = CType(m_oResult.oInput.Input.Value("Device"), CCommon.TDeviceDescription)

        Select Case CType(oDev.UnitType, CCommon.ETopVentDeviceTypes)
            Case CCommon.ETopVentDeviceTypes.TH
                FillDataTH()
            Case CCommon.ETopVentDeviceTypes.TC
                FillDataTC()
            Case CCommon.ETopVentDeviceTypes.THC
                FillDataTHC()
            Case CCommon.ETopVentDeviceTypes.CH
                FillDataCH()
            Case CCommon.ETopVentDeviceTypes.CC
                FillDataCC()
            Case CCommon.ETopVentDeviceTypes.CHC
                FillDataCHC()
            Case CCommon.ETopVentDeviceTypes.MH
                FillDataMH()
            Case CCommon.ETopVentDeviceTypes.MC
                FillDataMC()
            Case CCommon.ETopVentDeviceTypes.MHC
                FillDataMHC()
            Case CCommon.ETopVentDeviceTypes.SH
                FillDataSH()
            Case CCommon.ETopVentDeviceTypes.SC
                FillDataSC()
            Case CCommon.ETopVentDeviceTypes.SHC
                FillDataSHC()
            Case CCommon.ETopVentDeviceTypes.TP
                FillDataTP()
            Case CCommon.ETopVentDeviceTypes.CP
                FillDataCP()
            Case CCommon.ETopVentDeviceTypes.MP
                FillDataMP()
            Case CCommon.ETopVentDeviceTypes.SP
                FillDataSP()
            ' Two enum values share one Case, so DHV and NHV devices always get the same listing,
            ' produced by FillDataDHV_NHV.
            Case CCommon.ETopVentDeviceTypes.DHV, CCommon.ETopVentDeviceTypes.NHV
                FillDataDHV_NHV()
            Case CCommon.ETopVentDeviceTypes.DKV
                FillDataDKV()
            ' TV and TW likewise share FillDataTV_TW.
            Case CCommon.ETopVentDeviceTypes.TV, CCommon.ETopVentDeviceTypes.TW
                FillDataTV_TW()
            Case Else
                Return AddNotImplemented()
        End Select

        Return True

    End Function

    ''' <summary>
    ''' TH listing: a heating block with room and extract air temperatures, supply and return
    ''' temperatures and the medium. The specific section has dp_Zul and then three optional rows:
    ''' filter, entered volume flow and the comfort note. CH reuses this method.
    ''' </summary>
    Private Function FillDataTH() As Boolean

        AddIdText("InputTitelHeizen", EFont.Bold, EColor.Red, True, True)

        AddIdTextWithValue("InputTempRaumluft", "T_Raumluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempAbluft", "T_Abluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        ' In the TopVent methods the Vorlauf/Ruecklauf rows use EStdFormat.VNenn, while the
        ' RoofVent and ProcessVent methods format the same value names with EFormat.F2. The two
        ' groups are therefore formatted independently.
        AddIdTextWithValue("InputTempVorlauf", "T_Vorlauf_Heizen", EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempRuecklauf", "T_Ruecklauf_Heizen", EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputMedium", CCommon.GetMediumAsText(CType(m_oResult.oResults.Value("Medium"), CCommon.EMedium)), EFormat.DIRECT, EFont.Normal, EColor.Normal, True)
        AddText("", EFont.Normal, EColor.Normal, True)

        AddIdText("InputTitelSpezifisch", EFont.Bold, EColor.Normal, True, True)

        AddIdTextWithValue("InputZusaetzlicherDruckverlustzuluftseitig", "dp_Zul", EFormat.F2, EFont.Normal, EColor.Normal, True)
        ' The "Filter" flag is read from oResults, not from the input record. When it is True, a
        ' fixed text row without a value is added. A False or Nothing flag adds nothing.
        If CBool(m_oResult.oResults.Value("Filter")) Then
            AddIdText("InputFilterGewaehlt", EFont.Normal, EColor.Normal, True, True)
        End If
        ' Same rule as in the RoofVent methods: the entered volume flow is shown only when
        ' VolumenstromNominalBenutzen converts to False.
        If CBool(m_oResult.oInput.Input.Value("VolumenstromNominalBenutzen")) = False Then
            AddIdTextWithValue("InputVolumenstrom", "EingabeVolumenstrom", EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        End If
        ' The comfort note is another fixed text row without a value. It appears only when the
        ' "NiedrigerKomfortanspruch" result converts to True.
        If CBool(m_oResult.oResults.Value("NiedrigerKomfortanspruch")) Then
            AddIdText("InputNiedrigerKomfortanspruch", EFont.Normal, EColor.Normal, True, True)
        End If

        AddText("", EFont.Normal, EColor.Normal, True)

        Return True

    End Function

    ''' <summary>
    ''' TC listing: a heating block without a medium row, a blue cooling block that includes
    ''' Rh_Raumluft_Kuehlen, one medium row from "Medium" between blank lines, then the same
    ''' specific section as TH. CC reuses this method.
    ''' </summary>
    Private Function FillDataTC() As Boolean

        AddIdText("InputTitelHeizen", EFont.Bold, EColor.Red, True, True)

        AddIdTextWithValue("InputTempRaumluft", "T_Raumluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempAbluft", "T_Abluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempVorlauf", "T_Vorlauf_Heizen", EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempRuecklauf", "T_Ruecklauf_Heizen", EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        AddText("", EFont.Normal, EColor.Normal, True)

        AddIdText("InputTitelKuehlen", EFont.Bold, EColor.Blue, True, True)
        AddIdTextWithValue("InputTempRaumluft", "T_Raumluft_Kuehlen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        ' The TopVent cooling blocks label relative humidity with "InputRFRaumluft". The RoofVent
        ' methods use "InputRFAbluft" for the same kind of Rh_Raumluft value.
        AddIdTextWithValue("InputRFRaumluft", "Rh_Raumluft_Kuehlen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempAbluft", "T_Abluft_Kuehlen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempVorlauf", "T_Vorlauf_Kuehlen", EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempRuecklauf", "T_Ruecklauf_Kuehlen", EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        AddText("", EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputMedium", CCommon.GetMediumAsText(CType(m_oResult.oResults.Value("Medium"), CCommon.EMedium)), EFormat.DIRECT, EFont.Normal, EColor.Normal, True)
        AddText("", EFont.Normal, EColor.Normal, True)

        AddIdText("InputTitelSpezifisch", EFont.Bold, EColor.Normal, True, True)

        AddIdTextWithValue("InputZusaetzlicherDruckverlustzuluftseitig", "dp_Zul", EFormat.F2, EFont.Normal, EColor.Normal, True)
        If CBool(m_oResult.oResults.Value("Filter")) Then
            AddIdText("InputFilterGewaehlt", EFont.Normal, EColor.Normal, True, True)
        End If
        If CBool(m_oResult.oInput.Input.Value("VolumenstromNominalBenutzen")) = False Then
            AddIdTextWithValue("InputVolumenstrom", "EingabeVolumenstrom", EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        End If
        If CBool(m_oResult.oResults.Value("NiedrigerKomfortanspruch")) Then
            AddIdText("InputNiedrigerKomfortanspruch", EFont.Normal, EColor.Normal, True, True)
        End If
        AddText("", EFont.Normal, EColor.Normal, True)

        Return True

    End Function

    ''' <summary>
    ''' THC listing: each section ends with its own medium row, and the specific section is the same
    ''' as in TH. CHC reuses this method.
    ''' </summary>
    Private Function FillDataTHC() As Boolean

        AddIdText("InputTitelHeizen", EFont.Bold, EColor.Red, True, True)

        AddIdTextWithValue("InputTempRaumluft", "T_Raumluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempAbluft", "T_Abluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempVorlauf", "T_Vorlauf_Heizen", EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempRuecklauf", "T_Ruecklauf_Heizen", EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputMedium", CCommon.GetMediumAsText(CType(m_oResult.oResults.Value("Medium"), CCommon.EMedium)), EFormat.DIRECT, EFont.Normal, EColor.Normal, True)
        AddText("", EFont.Normal, EColor.Normal, True)

        AddIdText("InputTitelKuehlen", EFont.Bold, EColor.Blue, True, True)
        AddIdTextWithValue("InputTempRaumluft", "T_Raumluft_Kuehlen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputRFRaumluft", "Rh_Raumluft_Kuehlen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempAbluft", "T_Abluft_Kuehlen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempVorlauf", "T_Vorlauf_Kuehlen", EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempRuecklauf", "T_Ruecklauf_Kuehlen", EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        ' Both medium rows use the label "InputMedium" but read different results ("Medium" and
        ' "Medium_Kuehlen"). Only the section above each row tells them apart, unlike RHC, which
        ' uses distinct labels.
        AddIdTextWithValue("InputMedium", CCommon.GetMediumAsText(CType(m_oResult.oResults.Value("Medium_Kuehlen"), CCommon.EMedium)), EFormat.DIRECT, EFont.Normal, EColor.Normal, True)
        AddText("", EFont.Normal, EColor.Normal, True)

        AddIdText("InputTitelSpezifisch", EFont.Bold, EColor.Normal, True, True)
        AddIdTextWithValue("InputZusaetzlicherDruckverlustzuluftseitig", "dp_Zul", EFormat.F2, EFont.Normal, EColor.Normal, True)
        If CBool(m_oResult.oResults.Value("Filter")) Then
            AddIdText("InputFilterGewaehlt", EFont.Normal, EColor.Normal, True, True)
        End If
        If CBool(m_oResult.oInput.Input.Value("VolumenstromNominalBenutzen")) = False Then
            AddIdTextWithValue("InputVolumenstrom", "EingabeVolumenstrom", EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        End If
        If CBool(m_oResult.oResults.Value("NiedrigerKomfortanspruch")) Then
            AddIdText("InputNiedrigerKomfortanspruch", EFont.Normal, EColor.Normal, True, True)
        End If
        AddText("", EFont.Normal, EColor.Normal, True)

        Return True

    End Function

    ''' <summary>
    ''' CH output is identical to TH because it delegates to FillDataTH.
    ''' </summary>
    Private Function FillDataCH() As Boolean
        Return FillDataTH()
    End Function

    ''' <summary>
    ''' CC output is identical to TC.
    ''' </summary>
    Private Function FillDataCC() As Boolean
        Return FillDataTC()
    End Function

    ''' <summary>
    ''' CHC output is identical to THC, including its two medium rows labelled "InputMedium".
    ''' </summary>
    Private Function FillDataCHC() As Boolean
        Return FillDataTHC()
    End Function

    ''' <summary>
    ''' MH listing: a heating block that adds the outdoor air temperature, then a specific section
    ''' with MindestAussenluftMenge, dp_Zul and the optional volume flow, without filter or comfort
    ''' rows. It is Public, but it reads m_oResult like the private methods, so it only works after
    ''' FillData has stored a result.
    ''' </summary>
    Public Function FillDataMH() As Boolean

        AddIdText("InputTitelHeizen", EFont.Bold, EColor.Red, True, True)
        AddIdTextWithValue("InputTempAussenluft", "T_Aussenluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempRaumluft", "T_Raumluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempAbluft", "T_Abluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempVorlauf", "T_Vorlauf_Heizen", EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempRuecklauf", "T_Ruecklauf_Heizen", EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputMedium", CCommon.GetMediumAsText(CType(m_oResult.oResults.Value("Medium"), CCommon.EMedium)), EFormat.DIRECT, EFont.Normal, EColor.Normal, True)
        AddText("", EFont.Normal, EColor.Normal, True)

        AddIdText("InputTitelSpezifisch", EFont.Bold, EColor.Normal, True, True)
        ' The MindestAussenluftMenge row appears only in the M*, S* and MG listings in this class.
        ' In each of them it precedes dp_Zul.
        AddIdTextWithValue("InputMindestaussenluftmenge", "MindestAussenluftMenge", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputZusaetzlicherDruckverlustzuluftseitig", "dp_Zul", EFormat.F2, EFont.Normal, EColor.Normal, True)

        If CBool(m_oResult.oInput.Input.Value("VolumenstromNominalBenutzen")) = False Then
            AddIdTextWithValue("InputVolumenstrom", "EingabeVolumenstrom", EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        End If

        AddText("", EFont.Normal, EColor.Normal, True)

        Return True

    End Function

    ''' <summary>
    ''' MC listing: heating without a medium row, then a cooling block that includes outdoor and
    ''' room humidity, then one shared medium row and the M specific section. SC delegates here, so
    ''' SC never shows the adiabatic rows that SH adds.
    ''' </summary>
    Private Function FillDataMC() As Boolean

        AddIdText("InputTitelHeizen", EFont.Bold, EColor.Red, True, True)

        AddIdTextWithValue("InputTempAussenluft", "T_Aussenluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempRaumluft", "T_Raumluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempAbluft", "T_Abluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempVorlauf", "T_Vorlauf_Heizen", EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempRuecklauf", "T_Ruecklauf_Heizen", EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        AddText("", EFont.Normal, EColor.Normal, True)

        AddIdText("InputTitelKuehlen", EFont.Bold, EColor.Blue, True, True)

        AddIdTextWithValue("InputTempAussenluft", "T_Aussenluft_Kuehlen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputRFAussenluft", "Rh_Aussenluft_Kuehlen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempRaumluft", "T_Raumluft_Kuehlen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputRFRaumluft", "Rh_Raumluft_Kuehlen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempAbluft", "T_Abluft_Kuehlen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempVorlauf", "T_Vorlauf_Kuehlen", EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempRuecklauf", "T_Ruecklauf_Kuehlen", EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)

        AddText("", EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputMedium", CCommon.GetMediumAsText(CType(m_oResult.oResults.Value("Medium"), CCommon.EMedium)), EFormat.DIRECT, EFont.Normal, EColor.Normal, True)
        AddText("", EFont.Normal, EColor.Normal, True)

        AddIdText("InputTitelSpezifisch", EFont.Bold, EColor.Normal, True, True)
        AddIdTextWithValue("InputMindestaussenluftmenge", "MindestAussenluftMenge", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputZusaetzlicherDruckverlustzuluftseitig", "dp_Zul", EFormat.F2, EFont.Normal, EColor.Normal, True)

        If CBool(m_oResult.oInput.Input.Value("VolumenstromNominalBenutzen")) = False Then
            AddIdTextWithValue("InputVolumenstrom", "EingabeVolumenstrom", EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        End If

        AddText("", EFont.Normal, EColor.Normal, True)

        Return True

    End Function

    ''' <summary>
    ''' MHC listing: each section ends with its own medium row ("Medium", then "Medium_Kuehlen",
    ''' both labelled "InputMedium"), followed by the M specific section. SHC delegates here.
    ''' </summary>
    Private Function FillDataMHC() As Boolean

        AddIdText("InputTitelHeizen", EFont.Bold, EColor.Red, True, True)
        AddIdTextWithValue("InputTempAussenluft", "T_Aussenluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempRaumluft", "T_Raumluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempAbluft", "T_Abluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempVorlauf", "T_Vorlauf_Heizen", EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempRuecklauf", "T_Ruecklauf_Heizen", EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputMedium", CCommon.GetMediumAsText(CType(m_oResult.oResults.Value("Medium"), CCommon.EMedium)), EFormat.DIRECT, EFont.Normal, EColor.Normal, True)
        AddText("", EFont.Normal, EColor.Normal, True)

        AddIdText("InputTitelKuehlen", EFont.Bold, EColor.Blue, True, True)
        AddIdTextWithValue("InputTempAussenluft", "T_Aussenluft_Kuehlen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputRFAussenluft", "Rh_Aussenluft_Kuehlen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempRaumluft", "T_Raumluft_Kuehlen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputRFRaumluft", "Rh_Raumluft_Kuehlen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempAbluft", "T_Abluft_Kuehlen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempVorlauf", "T_Vorlauf_Kuehlen", EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempRuecklauf", "T_Ruecklauf_Kuehlen", EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputMedium", CCommon.GetMediumAsText(CType(m_oResult.oResults.Value("Medium_Kuehlen"), CCommon.EMedium)), EFormat.DIRECT, EFont.Normal, EColor.Normal, True)
        AddText("", EFont.Normal, EColor.Normal, True)

        AddIdText("InputTitelSpezifisch", EFont.Bold, EColor.Normal, True, True)
        AddIdTextWithValue("InputMindestaussenluftmenge", "MindestAussenluftMenge", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputZusaetzlicherDruckverlustzuluftseitig", "dp_Zul", EFormat.F2, EFont.Normal, EColor.Normal, True)

        If CBool(m_oResult.oInput.Input.Value("VolumenstromNominalBenutzen")) = False Then
            AddIdTextWithValue("InputVolumenstrom", "EingabeVolumenstrom", EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        End If

        AddText("", EFont.Normal, EColor.Normal, True)

        Return True

    End Function

    ''' <summary>
    ''' SH listing: the same rows as FillDataMH, copied rather than delegated, plus an optional
    ''' adiabatic cooling block at the end of the specific section. It is the only method in this
    ''' class that reads AdiabateKuehlung.
    ''' </summary>
    Private Function FillDataSH() As Boolean

        AddIdText("InputTitelHeizen", EFont.Bold, EColor.Red, True, True)

        AddIdTextWithValue("InputTempAussenluft", "T_Aussenluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempRaumluft", "T_Raumluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempAbluft", "T_Abluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempVorlauf", "T_Vorlauf_Heizen", EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempRuecklauf", "T_Ruecklauf_Heizen", EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputMedium", CCommon.GetMediumAsText(CType(m_oResult.oResults.Value("Medium"), CCommon.EMedium)), EFormat.DIRECT, EFont.Normal, EColor.Normal, True)
        AddText("", EFont.Normal, EColor.Normal, True)

        AddIdText("InputTitelSpezifisch", EFont.Bold, EColor.Normal, True, True)
        AddIdTextWithValue("InputMindestaussenluftmenge", "MindestAussenluftMenge", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputZusaetzlicherDruckverlustzuluftseitig", "dp_Zul", EFormat.F2, EFont.Normal, EColor.Normal, True)

        If CBool(m_oResult.oInput.Input.Value("VolumenstromNominalBenutzen")) = False Then
            AddIdTextWithValue("InputVolumenstrom", "EingabeVolumenstrom", EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        End If

        ' AdiabateKuehlung is read from the input record. The block has three rows: a fixed text,
        ' then the T_Mischluft and Rh_Mischluft values. All three are skipped when the flag
        ' converts to False.
        If CBool(m_oResult.oInput.Input.Value("AdiabateKuehlung")) = True Then
            AddIdText("InputAdiabateKuehlung", EFont.Normal, EColor.Normal, True, True)
            AddIdTextWithValue("InputTempMischluft", "T_Mischluft", EFormat.F2, EFont.Normal, EColor.Normal, True)
            AddIdTextWithValue("InputRFMischluft", "Rh_Mischluft", EFormat.F2, EFont.Normal, EColor.Normal, True)
        End If

        AddText("", EFont.Normal, EColor.Normal, True)

        Return True

    End Function

    ''' <summary>
    ''' SC output is identical to MC, so it has no adiabatic rows even though SH has them.
    ''' </summary>
    Private Function FillDataSC() As Boolean
        Return FillDataMC()
    End Function

    ''' <summary>
    ''' SHC output is identical to MHC.
    ''' </summary>
    Private Function FillDataSHC() As Boolean
        Return FillDataMHC()
    End Function

    ''' <summary>
    ''' TP listing: heating and cooling blocks with only outdoor, room and extract air values,
    ''' meaning no supply or return temperatures and no medium, then the TH-style specific section
    ''' with filter, volume flow and comfort note. CP reuses this method.
    ''' </summary>
    Private Function FillDataTP() As Boolean

        AddIdText("InputTitelHeizen", EFont.Bold, EColor.Red, True, True)
        AddIdTextWithValue("InputTempAussenluft", "T_Aussenluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempRaumluft", "T_Raumluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempAbluft", "T_Abluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)

        AddText("", EFont.Normal, EColor.Normal, True)

        AddIdText("InputTitelKuehlen", EFont.Bold, EColor.Blue, True, True)
        AddIdTextWithValue("InputTempAussenluft", "T_Aussenluft_Kuehlen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempRaumluft", "T_Raumluft_Kuehlen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        ' The label "InputRFAbluft" is paired with the value name "Rh_Raumluft_Kuehlen". The label
        ' id and the value name do not follow the same naming here, so renaming one does not
        ' require renaming the other.
        AddIdTextWithValue("InputRFAbluft", "Rh_Raumluft_Kuehlen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempAbluft", "T_Abluft_Kuehlen", EFormat.F2, EFont.Normal, EColor.Normal, True)

        AddText("", EFont.Normal, EColor.Normal, True)

        AddIdText("InputTitelSpezifisch", EFont.Bold, EColor.Normal, True, True)

        AddIdTextWithValue("InputZusaetzlicherDruckverlustzuluftseitig", "dp_Zul", EFormat.F2, EFont.Normal, EColor.Normal, True)
        If CBool(m_oResult.oResults.Value("Filter")) Then
            AddIdText("InputFilterGewaehlt", EFont.Normal, EColor.Normal, True, True)
        End If
        If CBool(m_oResult.oInput.Input.Value("VolumenstromNominalBenutzen")) = False Then
            AddIdTextWithValue("InputVolumenstrom", "EingabeVolumenstrom", EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        End If

        If CBool(m_oResult.oResults.Value("NiedrigerKomfortanspruch")) Then
            AddIdText("InputNiedrigerKomfortanspruch", EFont.Normal, EColor.Normal, True, True)
        End If
        AddText("", EFont.Normal, EColor.Normal, True)

        Return True

    End Function

    ''' <summary>
    ''' CP output is identical to TP.
    ''' </summary>
    Private Function FillDataCP() As Boolean
        Return FillDataTP()
    End Function

    ''' <summary>
    ''' MP listing: the same air-only sections as TP, but the specific section starts with
    ''' MindestAussenluftMenge before dp_Zul and then has the optional filter, volume flow and
    ''' comfort rows. SP reuses this method.
    ''' </summary>
    Private Function FillDataMP() As Boolean

        AddIdText("InputTitelHeizen", EFont.Bold, EColor.Red, True, True)
        AddIdTextWithValue("InputTempAussenluft", "T_Aussenluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempRaumluft", "T_Raumluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempAbluft", "T_Abluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)

        AddText("", EFont.Normal, EColor.Normal, True)

        AddIdText("InputTitelKuehlen", EFont.Bold, EColor.Blue, True, True)
        AddIdTextWithValue("InputTempAussenluft", "T_Aussenluft_Kuehlen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempRaumluft", "T_Raumluft_Kuehlen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputRFAbluft", "Rh_Raumluft_Kuehlen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempAbluft", "T_Abluft_Kuehlen", EFormat.F2, EFont.Normal, EColor.Normal, True)

        AddText("", EFont.Normal, EColor.Normal, True)

        AddIdText("InputTitelSpezifisch", EFont.Bold, EColor.Normal, True, True)
        AddIdTextWithValue("InputMindestaussenluftmenge", "MindestAussenluftMenge", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputZusaetzlicherDruckverlustzuluftseitig", "dp_Zul", EFormat.F2, EFont.Normal, EColor.Normal, True)
        If CBool(m_oResult.oResults.Value("Filter")) Then
            AddIdText("InputFilterGewaehlt", EFont.Normal, EColor.Normal, True, True)
        End If
        If CBool(m_oResult.oInput.Input.Value("VolumenstromNominalBenutzen")) = False Then
            AddIdTextWithValue("InputVolumenstrom", "EingabeVolumenstrom", EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        End If
        If CBool(m_oResult.oResults.Value("NiedrigerKomfortanspruch")) Then
            AddIdText("InputNiedrigerKomfortanspruch", EFont.Normal, EColor.Normal, True, True)
        End If
        AddText("", EFont.Normal, EColor.Normal, True)

        Return True

    End Function

    ''' <summary>
    ''' SP output is identical to MP.
    ''' </summary>
    Private Function FillDataSP() As Boolean
        Return FillDataMP()
    End Function

    ''' <summary>
    ''' Shared listing for DHV and NHV: a heating block with room and extract temperatures, supply
    ''' and return temperatures and the medium. There is no specific section, so no dp_Zul or volume
    ''' flow row is ever written for these types.
    ''' </summary>
    Private Function FillDataDHV_NHV() As Boolean

        AddIdText("InputTitelHeizen", EFont.Bold, EColor.Red, True, True)

        AddIdTextWithValue("InputTempRaumluft", "T_Raumluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempAbluft", "T_Abluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempVorlauf", "T_Vorlauf_Heizen", EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempRuecklauf", "T_Ruecklauf_Heizen", EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputMedium", CCommon.GetMediumAsText(CType(m_oResult.oResults.Value("Medium"), CCommon.EMedium)), EFormat.DIRECT, EFont.Normal, EColor.Normal, True)
        AddText("", EFont.Normal, EColor.Normal, True)

        Return True

    End Function

    ''' <summary>
    ''' DKV listing: a heating block, a cooling block with room humidity, and one medium row from
    ''' "Medium" after both, with no specific section.
    ''' </summary>
    Private Function FillDataDKV() As Boolean

        AddIdText("InputTitelHeizen", EFont.Bold, EColor.Red, True, True)
        AddIdTextWithValue("InputTempRaumluft", "T_Raumluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempAbluft", "T_Abluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempVorlauf", "T_Vorlauf_Heizen", EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempRuecklauf", "T_Ruecklauf_Heizen", EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        AddText("", EFont.Normal, EColor.Normal, True)

        AddIdText("InputTitelKuehlen", EFont.Bold, EColor.Blue, True, True)
        AddIdTextWithValue("InputTempRaumluft", "T_Raumluft_Kuehlen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputRFRaumluft", "Rh_Raumluft_Kuehlen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempAbluft", "T_Abluft_Kuehlen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempVorlauf", "T_Vorlauf_Kuehlen", EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempRuecklauf", "T_Ruecklauf_Kuehlen", EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        AddText("", EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputMedium", CCommon.GetMediumAsText(CType(m_oResult.oResults.Value("Medium"), CCommon.EMedium)), EFormat.DIRECT, EFont.Normal, EColor.Normal, True)
        AddText("", EFont.Normal, EColor.Normal, True)

        Return True

    End Function

    ''' <summary>
    ''' Shared listing for TV and TW, the shortest in the class: room temperature, supply and return
    ''' temperatures and the medium, with no extract air row and no specific section.
    ''' </summary>
    Private Function FillDataTV_TW() As Boolean

        AddIdText("InputTitelHeizen", EFont.Bold, EColor.Red, True, True)
        AddIdTextWithValue("InputTempRaumluft", "T_Raumluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempVorlauf", "T_Vorlauf_Heizen", EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempRuecklauf", "T_Ruecklauf_Heizen", EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputMedium", CCommon.GetMediumAsText(CType(m_oResult.oResults.Value("Medium"), CCommon.EMedium)), EFormat.DIRECT, EFont.Normal, EColor.Normal, True)
        AddText("", EFont.Normal, EColor.Normal, True)

        Return True

    End Function

#End Region ' TopVent

#Region "TopVent Gas"

    ''' <summary>
    ''' TopVentGas dispatcher with three cases. It follows the same pattern as the other families:
    ''' title and blank line first, a switch on UnitType cast to the TopVentGas enum, and per-type
    ''' results ignored.
    ''' </summary>
    Private Function FillDataTopVentGas() As Boolean

        AddIdText("InputTitel", EFont.Bold, EColor.Normal, True, True)
        AddText("", EFont.Normal, EColor.Normal, True)

        Dim oDev As CCommon.TDeviceDescription = CType(m_oResult.oInput.Input.Value("Device"), CCommon.TDeviceDescription)

        Select Case CType(oDev.UnitType, CCommon.ETopVentGasDeviceTypes)
            Case CCommon.ETopVentGasDeviceTypes.TG
                FillDataTG()
            Case CCommon.ETopVentGasDeviceTypes.MG
                FillDataMG()
            Case CCommon.ETopVentGasDeviceTypes.GV
                FillDataGV()
            Case Else
                Return AddNotImplemented()
        End Select

        Return True

    End Function

    ''' <summary>
    ''' TG listing: a heating block with only room and extract air temperatures, then the TH-style
    ''' specific section with dp_Zul and the optional filter, volume flow and comfort rows. No
    ''' medium or supply and return rows are written for this family.
    ''' </summary>
    Private Function FillDataTG() As Boolean

        AddIdText("InputTitelHeizen", EFont.Bold, EColor.Red, True, True)
        AddIdTextWithValue("InputTempRaumluft", "T_Raumluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempAbluft", "T_Abluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddText("", EFont.Normal, EColor.Normal, True)

        AddIdText("InputTitelSpezifisch", EFont.Bold, EColor.Normal, True, True)
        AddIdTextWithValue("InputZusaetzlicherDruckverlustzuluftseitig", "dp_Zul", EFormat.F2, EFont.Normal, EColor.Normal, True)
        If CBool(m_oResult.oResults.Value("Filter")) Then
            AddIdText("InputFilterGewaehlt", EFont.Normal, EColor.Normal, True, True)
        End If
        If CBool(m_oResult.oInput.Input.Value("VolumenstromNominalBenutzen")) = False Then
            AddIdTextWithValue("InputVolumenstrom", "EingabeVolumenstrom", EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        End If
        If CBool(m_oResult.oResults.Value("NiedrigerKomfortanspruch")) Then
            AddIdText("InputNiedrigerKomfortanspruch", EFont.Normal, EColor.Normal, True, True)
        End If
        AddText("", EFont.Normal, EColor.Normal, True)

        Return True

    End Function

    ''' <summary>
    ''' MG listing: the heating block adds the outdoor air temperature, and the specific section has
    ''' MindestAussenluftMenge, dp_Zul and the optional volume flow, without filter or comfort rows.
    ''' </summary>
    Private Function FillDataMG() As Boolean

        AddIdText("InputTitelHeizen", EFont.Bold, EColor.Red, True, True)
        AddIdTextWithValue("InputTempAussenluft", "T_Aussenluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempRaumluft", "T_Raumluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempAbluft", "T_Abluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddText("", EFont.Normal, EColor.Normal, True)

        AddIdText("InputTitelSpezifisch", EFont.Bold, EColor.Normal, True, True)

        AddIdTextWithValue("InputMindestaussenluftmenge", "MindestAussenluftMenge", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputZusaetzlicherDruckverlustzuluftseitig", "dp_Zul", EFormat.F2, EFont.Normal, EColor.Normal, True)

        If CBool(m_oResult.oInput.Input.Value("VolumenstromNominalBenutzen")) = False Then
            AddIdTextWithValue("InputVolumenstrom", "EingabeVolumenstrom", EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        End If
        AddText("", EFont.Normal, EColor.Normal, True)

        Return True

    End Function

    ''' <summary>
    ''' GV listing: room and extract air temperatures, then a specific section with no dp_Zul row.
    ''' It contains only the optional volume flow and the mounting row.
    ''' </summary>
    Private Function FillDataGV() As Boolean

        AddIdText("InputTitelHeizen", EFont.Bold, EColor.Red, True, True)
        AddIdTextWithValue("InputTempRaumluft", "T_Raumluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddIdTextWithValue("InputTempAbluft", "T_Abluft_Heizen", EFormat.F2, EFont.Normal, EColor.Normal, True)
        AddText("", EFont.Normal, EColor.Normal, True)

        AddIdText("InputTitelSpezifisch", EFont.Bold, EColor.Normal, True, True)

        If CBool(m_oResult.oInput.Input.Value("VolumenstromNominalBenutzen")) = False Then
            AddIdTextWithValue("InputVolumenstrom", "EingabeVolumenstrom", EStdFormat.VNenn, EFont.Normal, EColor.Normal, True)
        End If

        ' The "Montage" result is cast to CCommon.EMounting and turned into text by
        ' GetMountingAsText, then passed with EFormat.DIRECT. Only GV adds this row.
        AddIdTextWithValue("InputMontage", CCommon.GetMountingAsText(CType(m_oResult.oResults.Value("Montage"), CCommon.EMounting)), EFormat.DIRECT, EFont.Normal, EColor.Normal, True)
        AddText("", EFont.Normal, EColor.Normal, True)

        Return True

    End Function

#End Region ' TopVent Gas

    ''' <summary>
    ''' Picks the values for SetTabs from the current language. Example: shortcut "RU" returns {500,
    ''' 600}, while a shortcut with no entry returns the "DEFAULT" pair {300, 400}.
    ''' </summary>
    Private Shared Function GetTabs() As Integer()

        ' The lookup uses the Dictionary's default string comparer, which is case-sensitive, so
        ' only shortcuts spelled exactly like the keys match. Any other spelling falls through to
        ' "DEFAULT". GetLanguageAsShortCut is called once for the check and again for the read.
        If m_dicTabs.ContainsKey(CFRessourcenmanager.GetInstance().GetLanguageAsShortCut()) Then

            Return m_dicTabs(CFRessourcenmanager.GetInstance().GetLanguageAsShortCut())

        Else

            ' This indexer throws KeyNotFoundException if the "DEFAULT" entry is ever removed from
            ' m_dicTabs, so that entry must remain.
            Return m_dicTabs("DEFAULT")

        End If

    End Function

#End Region ' private

#Region "public override"

    ''' <summary>
    ''' Hands the tab index, the target RichTextBox and the resource type ResOutputInputData to the
    ''' base constructor. This class does no further setup of its own.
    ''' </summary>
    Public Sub New(ByVal i_nTabIndex As Integer, ByVal io_rtbText As RichTextBox)
        MyBase.New(i_nTabIndex, io_rtbText, CFRessourcenmanager.EResourceTypes.ResOutputInputData)
    End Sub

    ''' <summary>
    ''' Forwards to the base value so IOutput callers see the tab index given to the constructor.
    ''' </summary>
    Public Overrides ReadOnly Property TabIndex As Integer Implements IOutput.TabIndex
        Get
            Return(MyBase.TabIndex)
        End Get
    End Property

    ''' <summary>
    ''' Always reports ERtbType.Text. Unlike the neighbouring properties it is not Overrides and
    ''' does not consult the base.
    ''' </summary>
    Public ReadOnly Property RtbType As ERtbType Implements IOutput.RtbType
        Get
            Return ERtbType.Text
        End Get
    End Property

    ''' <summary>
    ''' Returns the base's RichTextBox, the one passed to the constructor, as the IOutput text box.
    ''' </summary>
    Public Overrides ReadOnly Property RtbTextBox As RichTextBox Implements IOutput.RtbTextBox
        Get
            Return(MyBase.RtbTextBox)
        End Get
    End Property

    ''' <summary>
    ''' Forwards the base image unchanged. This class never sets an image itself.
    ''' </summary>
    Public Overrides ReadOnly Property RtbImage As Image Implements IOutput.RtbImage
        Get
            Return(MyBase.RtbImage)
        End Get
    End Property

#End Region ' public override

#Region "public"

    ''' <summary>
    ''' Delegates to Clear. FillData does not call ClearData or Clear itself.
    ''' </summary>
    Public Sub ClearData() Implements IOutput.ClearData
        Clear()
    End Sub

    ''' <summary>
    ''' Entry point. It stores the result in m_oResult, sets the language-dependent tabs, then hands
    ''' off to the dispatcher for the device family. It returns True once a known family has been
    ''' dispatched, or AddNotImplemented's result for an unknown family or unit type.
    ''' </summary>
    Public Function FillData(
        ByVal i_oResult As CFCalculate.TResult,
        ByVal i_eSubLanguage As CFRessourcenmanager.ESubLanguage) As Boolean _
        Implements IOutput.FillData

        ' This assignment must stay first. Every dispatcher and per-type method reads m_oResult,
        ' and m_oResult stays set after the call returns.
        m_oResult = i_oResult
        ' Tabs are set before any text is added, on every call, including calls that end in
        ' AddNotImplemented.
        SetTabs(GetTabs())

        ' Family selects the dispatcher, and each dispatcher then reads the same "Device" entry
        ' again for UnitType. The family and unit type must agree for the right per-type method to
        ' be found.
        Select Case CType(m_oResult.oInput.Input.Value("Device"), CCommon.TDeviceDescription).Family

            Case CCommon.EFamilies.RoofVent
                Return FillDataRoofVent()

            Case CCommon.EFamilies.TopVentGas
                Return FillDataTopVentGas()

            Case CCommon.EFamilies.TopVent
                Return FillDataTopVent()

            Case CCommon.EFamilies.ProcessVent
                Return FillDataProcessVent()

            Case Else
                ' An unknown family writes no title. Only AddNotImplemented's output follows the
                ' tab setup.
                Return AddNotImplemented()
        End Select

    End Function

    ''' <summary>
    ''' Forwards to the base so IOutput callers can lock updates on the underlying text box.
    ''' </summary>
    Public Overrides Sub LockUpdates() Implements IOutput.LockUpdates
        MyBase.LockUpdates()
    End Sub

    ''' <summary>
    ''' Forwards to the base so IOutput callers can release the lock set by LockUpdates.
    ''' </summary>
    Public Overrides Sub UnlockUpdates() Implements IOutput.UnlockUpdates
        MyBase.UnlockUpdates()
    End Sub

#End Region ' public

End Class
