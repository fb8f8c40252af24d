' Writes the technical-data report for one calculation result into the RichTextBox held by the
' CFRichTextBoxBase base, one labelled row at a time. FillData is the IOutput entry point. It
' stores the result in m_oResult, applies language-dependent tab stops from GetTabs, and then
' picks a family-specific fill routine from the device description in the input. FillDataGV reads
' the mounting type and its row values from m_oResult, so that field must be assigned before it
' runs. The other IOutput members forward to the base class.
Option Explicit On
Option Strict On
Option Infer Off

Partial Public Class CFOutputTechnicalData
    Inherits CFRichTextBoxBase
    Implements IOutput


    ''' <summary>
    ''' Writes rows in a fixed order: general data, a heating block under a bold red title, a bold
    ''' total-performance title, and a heating-performance block. Calls to AddText with an empty
    ''' string insert blank separator lines. Each AddIdTextWithValue call takes a text id, the key
    ''' of the result value, a format choice, a font and a colour. Two rows pass Nothing as the key.
    ''' The function returns True whatever was written, so the caller cannot use the return value to
    ''' detect a missing row.
    ''' </summary>
    Private Function FillDataGV() As Boolean

        AddIdTextWithValue("TechDataGtyp", "Gtyp", CFormatHelper.EFormat.N, CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Normal, True)
        AddHinweis("TechDataHinweis", "Hinweis", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal)

        AddIdTextWithValue("TechDataVolumenstromNominal", "V_Nenn", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        AddIdTextWithValue("TechDataVolumenstrom", "Volumenstrom", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataFlaeche", "BeaufschlagteFlaeche", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataSchall", "Schalldruck_Zuluft", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataSchallAussen", Nothing, CFormatHelper.EFormat.E, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataQelektrischNennwaermeleistung", "ElektrischeLeistung", CFormatHelper.EStdFormat.Qel3, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataQelektrischMindestleistung", "Pel_min", CFormatHelper.EStdFormat.Qel3, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataQelektrischBereitschaft", "Pel_standby", CFormatHelper.EStdFormat.Qel3, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataStrom", "Stromaufnahme", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataSpannung", "Spannung", CFormatHelper.EFormat.N, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataSpannungsfrequenz", "Frequenz", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataGewicht", "G_Gesamt", CFormatHelper.EStdFormat.VNenn, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        ' Montage is cast to EMounting. Ceiling and Wall both write the same
        ' Wandabstand_max/Wandabstand_min pair. Any other mounting value writes neither row, and
        ' the following rows simply move up.
        Select Case CType(m_oResult.oResults.Value("Montage"), CCommon.EMounting)

            Case CCommon.EMounting.Ceiling
                'HINWEIS: Decke entspricht Wand
                AddIdTextWithValue("TechDataWabstandmax", "Wandabstand_max", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
                AddIdTextWithValue("TechDataWabstandmin", "Wandabstand_min", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

            Case CCommon.EMounting.Wall
                AddIdTextWithValue("TechDataWabstandmax", "Wandabstand_max", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
                AddIdTextWithValue("TechDataWabstandmin", "Wandabstand_min", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        End Select

        ' These device-distance and flue-length rows are written for every mounting type, after
        ' the mounting-dependent pair.
        AddIdTextWithValue("TechDataGabstandmax", "Geraeteabstand_max", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataGabstandmin", "Geraeteabstand_min", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataAbgasleitungMax", "LaengeAbgasleitung_max", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        ' The heating block starts with its title, written bold and red.
        AddIdText("TechDataTitelHeizen", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Red, True, True)
        AddIdTextWithValue("TechDataNennwaermeleistung", "Nennwärmeleistung", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataTzuluft", "T_Zuluft", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        ' Montage is read and cast again for the heating block. Ceiling adds the single
        ' Ausblashoehe row, and Wall adds the Wurfweite_max/Wurfweite_min pair. Any other value
        ' adds nothing here.
        Select Case CType(m_oResult.oResults.Value("Montage"), CCommon.EMounting)
            Case CCommon.EMounting.Ceiling
                AddIdTextWithValue("TechDataAusblasmax", "Ausblashoehe", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

            Case CCommon.EMounting.Wall
                AddIdTextWithValue("TechDataWurfweitemax", "Wurfweite_max", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
                AddIdTextWithValue("TechDataWurfweitemin", "Wurfweite_min", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        End Select
        AddIdTextWithValue("TechDataGasverbrauch", "Gasverbrauch", CFormatHelper.EStdFormat.Qel, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        AddIdText("TechDataTitelLeistungsdatenGesamt", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Normal, True, True)
        AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        AddIdText("TechDataTitelLeistungsdatenHeizen", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Red, True, True)

        ' Nennwärmeleistung is read a second time. The same result value therefore appears both in
        ' the heating block above and under this title, with a different text id.
        AddIdTextWithValue("TechDataQheizverfuegbar", "Nennwärmeleistung", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataQheizlueftung", "Lüftungswärmebedarf", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataQheiztransmission", "DeckungTransmission", CFormatHelper.EStdFormat.Strom, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        ' The efficiency and emission rows use EFormat values directly instead of the EStdFormat
        ' presets used by most rows above.
        AddIdTextWithValue("TechDataWirkungsgradWaermeabgabe", "WirkungsgradWaermeAbgabe", CFormatHelper.EFormat.F1, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataRaumheizungsNutzungsgrad", "RaumheizungsNutzungsgrad", CFormatHelper.EFormat.F1, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataStickoxidemissionen", "StickoxidEmissionen", CFormatHelper.EFormat.F0, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddIdTextWithValue("TechDataHuellenverlustfaktor", Nothing, CFormatHelper.EFormat.E, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)
        AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        Return True

    End Function

    ''' <summary>
    ''' Gibt die Tabs je nach Sprache zurück
    ''' </summary>
    Private Shared Function GetTabs() As Integer()

        ' The current language shortcut is looked up in the shared m_dicTabs. If no entry exists
        ' for it, the "DEFAULT" entry is returned, so m_dicTabs must contain that key for any
        ' language without its own tab set.
        If m_dicTabs.ContainsKey(CFRessourcenmanager.GetInstance.GetLanguageAsShortCut) Then
            Return m_dicTabs.Item(CFRessourcenmanager.GetInstance.GetLanguageAsShortCut)
        Else
            Return m_dicTabs.Item("DEFAULT")
        End If

    End Function

#Region "Constructors / Destructor"

    ''' <summary>
    ''' The caller supplies the target RichTextBox and passes it to the base. This class writes into
    ''' that box but does not create it.
    ''' </summary>
    Public Sub New(ByVal i_nTabIndex As Integer, ByVal io_rtbText As RichTextBox)

        MyBase.New(i_nTabIndex, io_rtbText, CFRessourcenmanager.EResourceTypes.ResOutputTechnicalData)

    End Sub

#End Region

#Region "Methods & Functions"

    ''' <summary>
    ''' These property overrides add the IOutput binding and return the base value unchanged.
    ''' </summary>
    Public Overrides ReadOnly Property TabIndex() As Integer Implements IOutput.TabIndex
        Get
            Return MyBase.TabIndex
        End Get
    End Property

    ''' <summary>
    ''' Returns ERtbType.Text regardless of which family or result is shown.
    ''' </summary>
    Public ReadOnly Property RtbType() As CFRichTextBoxBase.ERtbType Implements IOutput.RtbType
        Get
            Return CFRichTextBoxBase.ERtbType.Text
        End Get
    End Property

    Public Overrides ReadOnly Property RtbTextBox() As RichTextBox Implements IOutput.RtbTextBox
        Get
            Return MyBase.RtbTextBox
        End Get
    End Property

    Public Overrides ReadOnly Property RtbImage() As Image Implements IOutput.RtbImage
        Get
            Return MyBase.RtbImage
        End Get
    End Property

    ''' <summary>
    ''' Clear comes from the base class. ClearData exposes it through IOutput.
    ''' </summary>
    Public Sub ClearData() Implements IOutput.ClearData
        Clear()
    End Sub

    Public Function FillData(ByVal i_oResult As CFCalculate.TResult, ByVal i_eSubLanguage As CFRessourcenmanager.ESubLanguage) As Boolean Implements IOutput.FillData

        ' The result is stored first, because FillDataGV reads m_oResult.
        m_oResult = i_oResult
        ' Tab stops are applied before any row is added, so every row written below uses the
        ' current language's stops.
        SetTabs(GetTabs())

        Dim oDevice As CCommon.TDeviceDescription
        ' The input's "Device" entry is cast to TDeviceDescription. Its Family selects which
        ' routine writes the report body.
        oDevice = CType(m_oResult.oInput.Input.Value("Device"), CCommon.TDeviceDescription)

        Select Case oDevice.Family
            Case CCommon.EFamilies.RoofVent
                FillDataRoofVent()

            Case CCommon.EFamilies.TopVentGas
                FillDataTopVentGas()

            Case CCommon.EFamilies.TopVent
                FillDataTopVent()

            Case CCommon.EFamilies.ProcessVent
                FillDataProcessVent()

            ' For an unhandled family, FillData returns whatever AddNotImplemented returns and
            ' skips the trailing blank line.
            Case Else
                Return AddNotImplemented()
        End Select

        ' Every handled family ends with one blank line.
        AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

        Return True

    End Function

    ''' <summary>
    ''' LockUpdates and UnlockUpdates add the IOutput binding and only forward to the base
    ''' implementation.
    ''' </summary>
    Public Overrides Sub LockUpdates() Implements IOutput.LockUpdates
        MyBase.LockUpdates()
    End Sub

    Public Overrides Sub UnlockUpdates() Implements IOutput.UnlockUpdates
        MyBase.UnlockUpdates()
    End Sub

#End Region
End Class
