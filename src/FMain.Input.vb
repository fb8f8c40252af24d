' Drives the input side of the main window. On load it reads the debug switch, restores settings,
' localizes the menus, builds the device tree from the active portfolio and tries to reselect the
' last device. Selecting a tree node calls SetInputMask, which finds the device's generic input
' mask, enables each heat/cool field from its mask position, picks the medium list providers,
' applies limits and loads the device-specific unit mask. The calculate button collects the
' validated values through GetInputValues into a CFInput keyed by field name, runs CFCalculate and
' passes the results to the overview grid. Language and portfolio changes reach the form as events
' from the two singleton managers, which the constructor subscribes to together with creating the
' grid and output helpers that later handlers use.
Option Strict On
Option Explicit On

Imports System.XML.Serialization
Imports Microsoft.Win32


Partial Public Class FMain
    Inherits System.Windows.Forms.Form


#Region "Formhandling"

    ''' <summary>
    ''' The order matters: the debug flag must be known before the portfolio is forced and the debug
    ''' tabs are set, HandleLanguageChanged runs before the menu check marks are set, and
    ''' HandlePortfolioChanged fills the tree before SetCurrentDeviceInTree searches it.
    ''' </summary>
    Private Sub FMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strarrArguments As String() = Environment.GetCommandLineArgs()
        Dim strArgument As String

        For Each strArgument In strarrArguments
            ' The comparison ignores case and runs over every argument, including index 0, which
            ' holds the program path, so the switch is found at any position.
            If String.Compare(strArgument, CMDLINE_ARG_DEBUG, True) = 0 Then
                m_bDebugMode = True
            End If
        Next
        If m_bDebugMode Then
            ' In debug mode a fixed portfolio is set before LoadSettings runs. What the two False
            ' arguments mean is decided inside CFPortfolioManager.
            CFPortfolioManager.GetInstance().SetPortFolio(CFPortfolioManager.EPortfolio.Milazo, False, False)
        End If

        LoadSettings()

        HandleLanguageChanged(New EventArgs())

        SetCaption("") ' untitled
        ' Sprache-Menü
        Dim strShortcutCurrentLanguage As String = CFRessourcenmanager.GetInstance.GetLanguageAsShortCut

        Dim tsmiMenuItem As ToolStripMenuItem
        For Each tsmiMenuItem In miSprachen.DropDownItems
            ' The last two characters of each menu item name are read as its language shortcut, so
            ' every item under miSprachen must be named with its shortcut as the final two
            ' characters. For example, a name ending in "EN" yields "EN".
            Dim strShortcut As String = tsmiMenuItem.Name.Substring(tsmiMenuItem.Name.Length - 2, 2)
            If strShortcut.Contains(strShortcutCurrentLanguage) Then
                tsmiMenuItem.Checked = True
            Else
                tsmiMenuItem.Checked = False
            End If
        Next

        For Each tsmiMenuItem In miSprachen.DropDownItems
            ' Handlers are attached here once rather than in the designer, and all language items
            ' share HandleLanguageClick.
            AddHandler tsmiMenuItem.Click, AddressOf HandleLanguageClick
        Next

        ' If the expiry date has passed, CheckAblaufdatum calls Application.Exit and returns. The
        ' statements after this call in FMain_Load still run before the application closes.
        CheckAblaufdatum()

        ' The sub-language list is bound through a BindingSource, with Key as the value and Value
        ' as the display text. Setting SelectedIndex to 0 requires the list to have at least one
        ' entry.
        cbSubLanguage.DataSource = New BindingSource(CFRessourcenmanager.GetSubLanguageList, Nothing)
        cbSubLanguage.DisplayMember = "Value"
        cbSubLanguage.ValueMember = "Key"
        cbSubLanguage.SelectedIndex = 0

        HandlePortfolioChanged(New EventArgs())

        ' An empty device name is passed on the assumption that its TDeviceDescription is not
        ' Valid, so SetInputMask takes its else branch and hides both input tables until a device
        ' is chosen.
        SetInputMask("") ' all invisible

        If m_strCurrentDevice.Length > 0 Then
            ' set last selected unit to current unit
            ' catch exceptions because default unit may not be available in actual portfolio
            Try
                ' Exceptions are swallowed so that a stored device that is not in the current
                ' portfolio leaves the tree without a selection instead of stopping startup.
                SetCurrentDeviceInTree(m_strCurrentDevice)
            Catch ex As Exception

            End Try
        End If

        ' The three diagnostic result pages follow m_bDebugMode.
        tabResult.Item(tpHXDiagram) = m_bDebugMode
        tabResult.Item(tpDebug) = m_bDebugMode
        tabResult.Item(tpDebug2) = m_bDebugMode

    End Sub


    ''' <summary>
    ''' On OK, the edited project data replaces m_oFacProjectData and the document is marked dirty.
    ''' Cancel or any other result leaves the data unchanged. FillProjectData is called in every
    ''' case.
    ''' </summary>
    Private Sub ProjektdatenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miProjektDaten.Click
        Dim dlgRes As DialogResult

        Using dlgProjectData As FProjectData = New FProjectData
            dlgProjectData.SetProjectData(m_oFacProjectData)

            dlgRes = dlgProjectData.ShowDialog()
            Select Case dlgRes
                Case DialogResult.OK
                    m_oFacProjectData = dlgProjectData.GetProjectData
                    m_bDirtyFlag = True
                Case DialogResult.Cancel

                Case Else

            End Select
        End Using

        FillProjectData()

    End Sub

    Private Sub miInfo_Click(sender As Object, e As EventArgs) Handles miInfo.Click
        Using formAbout As FAbout = New FAbout
            formAbout.ShowDialog()
        End Using
    End Sub


    ''' <summary>
    ''' Applies two thresholds against CCommon.DATE_EXPIRED: a date already past shows a message and
    ''' exits, and a date within the next 30 days shows a warning with the days left. For example,
    ''' with 10.5 days remaining the first test is false, the second is true, and DateDiff.Days
    ''' gives 10 because TimeSpan.Days truncates.
    ''' </summary>
    Public Sub CheckAblaufdatum()
        Dim datNow As Date = Now
        Dim DateDiff As TimeSpan

        If CCommon.DATE_EXPIRED < datNow Then
            MessageBox.Show(CFRessourcenmanager.GetInstance().GetText("MsgAblaufdatumAbgelaufen", CFRessourcenmanager.EResourceTypes.ResText), CFRessourcenmanager.GetInstance().GetText("TitelAblaufdatum", CFRessourcenmanager.EResourceTypes.ResText))
            Application.Exit()
            Exit Sub
        End If

        ' Because the check above has already returned for past dates, this branch only covers an
        ' expiry between now and 30 days from now.
        If CCommon.DATE_EXPIRED < datNow.AddDays(30) Then
            ' display warning
            DateDiff = CCommon.DATE_EXPIRED.Subtract(datNow)
            Dim strMessage As String = String.Format(CFRessourcenmanager.GetInstance().GetText("MsgAblaufdatumWarnung", CFRessourcenmanager.EResourceTypes.ResText), DateDiff.Days)
            MessageBox.Show(strMessage, CFRessourcenmanager.GetInstance().GetText("TitelAblaufdatum", CFRessourcenmanager.EResourceTypes.ResText))
        End If

    End Sub

    ''' <summary>
    ''' The clicked item's two-character name suffix is used both to move the check mark and as the
    ''' language passed to SetLanguage. The menu and control texts are refreshed through
    ''' HandleLanguageChanged when the manager raises LanguageChanged.
    ''' </summary>
    Private Sub HandleLanguageClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' connected with AddHandler for every language menu item
        Dim tsmiTemp As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        Dim strShortcut As String = tsmiTemp.Name.Substring(tsmiTemp.Name.Length - 2, 2)
        Dim tsmiMenuItem As ToolStripMenuItem
        For Each tsmiMenuItem In miSprachen.DropDownItems
            Dim strShortcutLoop As String = tsmiMenuItem.Name.Substring(tsmiMenuItem.Name.Length - 2, 2)
            If strShortcutLoop.Contains(strShortcut) Then
                tsmiMenuItem.Checked = True
            Else
                tsmiMenuItem.Checked = False
            End If
        Next
        CFRessourcenmanager.GetInstance().SetLanguage(strShortcut)
    End Sub


    ''' <summary>
    ''' An empty name shows only the localized program title. Otherwise the file name is appended in
    ''' quotes. For example, "report.xml" gives the title text followed by " - 'report.xml'".
    ''' </summary>
    Private Sub SetCaption(ByVal i_strFileName As String)
        If i_strFileName.Length = 0 Then
            Me.Text = CFRessourcenmanager.GetInstance().GetText("TitelProgramm", CFRessourcenmanager.EResourceTypes.ResText)
        Else
            Me.Text = String.Format("{0} - '{1}'", CFRessourcenmanager.GetInstance().GetText("TitelProgramm", CFRessourcenmanager.EResourceTypes.ResText), i_strFileName)
        End If

    End Sub

    Private Sub OpenDoku()

    End Sub

    ''' <summary>
    ''' Runs both directly from FMain_Load and as the LanguageChanged handler. It resets the caption
    ''' to the untitled form, relabels the menus by resource key, relabels the controls, and calls
    ''' FillOutput so that any existing output is redrawn in the new language.
    ''' </summary>
    Private Sub HandleLanguageChanged(ByRef e As EventArgs)
        SetCaption("")

        miFile.Text = CFRessourcenmanager.GetInstance().GetText("MnuDatei", CFRessourcenmanager.EResourceTypes.ResText)
        miFileNew.Text = CFRessourcenmanager.GetInstance().GetText("MnuDateiNeu", CFRessourcenmanager.EResourceTypes.ResText)
        miFileOpen.Text = CFRessourcenmanager.GetInstance().GetText("MnuDateiOeffnen", CFRessourcenmanager.EResourceTypes.ResText)
        miFileSaveAs.Text = CFRessourcenmanager.GetInstance().GetText("MnuDateiSpeichernUnter", CFRessourcenmanager.EResourceTypes.ResText)
        miFileExit.Text = CFRessourcenmanager.GetInstance().GetText("MnuDateiBeenden", CFRessourcenmanager.EResourceTypes.ResText)
        miProjekt.Text = CFRessourcenmanager.GetInstance().GetText("MnuProjekt", CFRessourcenmanager.EResourceTypes.ResText)
        miProjektDaten.Text = CFRessourcenmanager.GetInstance().GetText("MnuProjektDaten", CFRessourcenmanager.EResourceTypes.ResText)
        miSprachen.Text = CFRessourcenmanager.GetInstance().GetText("MnuSprachen", CFRessourcenmanager.EResourceTypes.ResText)
        miHelp.Text = CFRessourcenmanager.GetInstance().GetText("MnuHilfe", CFRessourcenmanager.EResourceTypes.ResText)
        miHelpManual.Text = CFRessourcenmanager.GetInstance().GetText("MnuHilfeManual", CFRessourcenmanager.EResourceTypes.ResText)

        ' The sub-language combo is hidden on every language change, including the call from
        ' FMain_Load, which happens before the combo is bound.
        cbSubLanguage.Visible = False

        UpdateLanguage()
        m_oFacGridOverview.UpdateLanguage()
        FillOutput()
    End Sub

    ''' <summary>
    ''' Replaces the device list with the new portfolio's devices and rebuilds the tree collapsed.
    ''' Any previous tree selection is not restored here.
    ''' </summary>
    Private Sub HandlePortfolioChanged(ByRef e As EventArgs)
        m_oDevices = CFPortfolioManager.GetInstance().GetDevicesForPortfolio()
        CreateDeviceTree(False)
    End Sub

    ''' <summary>
    ''' CHelper relabels the controls. The device label is refreshed from the tree only when a node
    ''' is selected, because CurrentLeaf is read from the current node.
    ''' </summary>
    Private Sub UpdateLanguage()
        CHelper.UpdateLanguage(Me.Controls)
        If Not IsNothing(tvDevices.CurrentNode) Then
            lblDevice.Text = tvDevices.CurrentLeaf
        End If
    End Sub
#End Region


#Region "Construction"

    ''' <summary>
    ''' InitializeComponent must run first because CFGridOverview and CFOutput wrap designer-created
    ''' controls. CFOutput receives each result page's index paired with its rich text box, plus the
    ''' PDF button and browser.
    ''' </summary>
    Public Sub New()

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        grdOverview.BorderStyle = BorderStyle.None
        m_oFacGridOverview = New CFGridOverview(grdOverview)

        m_oFacOutput = New CFOutput( _
                tabResult.TabPages.IndexOf(tpOutProjectData), _
                rtbOutProjectData, _
                tabResult.TabPages.IndexOf(tpOutInputData), _
                rtbOutInputData, _
                tabResult.TabPages.IndexOf(tpOutTechnicalData), _
                rtbOutTechnicalData, _
                tabResult.TabPages.IndexOf(tpOutSpecification), _
                rtbOutSpecification, _
                tabResult.TabPages.IndexOf(tpOutOptions), _
                rtbOutOptions, _
                tabResult.TabPages.IndexOf(tpOutControl), _
                rtbOutControl, _
                tabResult.TabPages.IndexOf(tpOutDimensions), _
                rtbOutDimensions, _
                tabResult.TabPages.IndexOf(tpOutPDF), _
                rtbOutPDF, _
                bnShowPDF, _
                wbOutPDF)

        ' Both managers are singletons, so these subscriptions route application-wide language and
        ' portfolio changes to this form's handlers.
        AddHandler CFRessourcenmanager.GetInstance.LanguageChanged, AddressOf HandleLanguageChanged
        AddHandler CFPortfolioManager.GetInstance.PortfolioChanged, AddressOf HandlePortfolioChanged

        m_oFacProjectData = New CFProjectData
        m_oFacInOut = New CFInOut

        ' The document starts clean. The flag is set only after the project data dialog is
        ' confirmed with OK.
        m_bDirtyFlag = False

    End Sub

#End Region


#Region "Events"

    ''' <summary>
    ''' Rebuilds the input mask for the newly selected node. The grid, output and debug boxes are
    ''' cleared because their results belong to the previous device.
    ''' </summary>
    Private Sub tvDevices_SelectionChanged(ByVal sender As Object, ByVal e As UTree.SelectionChangedEventArgs) Handles tvDevices.SelectionChanged
        ' deviceselection changed
        SetInputMask(e.strNode)

        lblDevice.Text = tvDevices.CurrentLeaf

        m_oFacGridOverview.Clear()
        m_oFacOutput.Clear()
        If m_bDebugMode Then
            rtbDebug.Clear()
            rtbDebug2.Clear()
        End If

    End Sub

    ''' <summary>
    ''' Builds m_eCurrentDevice from the node name. For a Valid device it configures every common
    ''' input control; otherwise it hides the tables and clears the unit mask.
    ''' </summary>
    Private Sub SetInputMask(ByVal i_strDevice As String)


        ' set the inputmask according to selecte device
        ' invisible when device empty
        m_eCurrentDevice = New CCommon.TDeviceDescription(i_strDevice)
        ' check device selction changed from empty to a device in the combobox
        If m_eCurrentDevice.Valid Then

            ' Both input tables are made visible here. Which tab page is active is decided just
            ' below.
            tblCommon.Visible = True
            tblCommon2.Visible = True

            ' Only TopVent MHC and THC units switch to the second common page, tpCommon2. Every
            ' other device, including other TopVent types, uses tpCommon.
            Dim boolCondWaterPumpDisplayOnly As Boolean = False
            If m_eCurrentDevice.Family = CCommon.EFamilies.TopVent Then
                If m_eCurrentDevice.UnitType = CInt(CCommon.ETopVentDeviceTypes.MHC) Or
                    m_eCurrentDevice.UnitType = CInt(CCommon.ETopVentDeviceTypes.THC) Then
                    boolCondWaterPumpDisplayOnly = True
                End If
            End If

            If Not boolCondWaterPumpDisplayOnly Then
                tabInput.Item(tpCommon) = True
                tabInput.Item(tpCommon2) = False
                tabInput.SelectedTab = tpCommon
            Else
                tabInput.Item(tpCommon) = False
                tabInput.Item(tpCommon2) = True
                tabInput.SelectedTab = tpCommon2
            End If
            ' heatcool is check if there is a heating/cooling field enabled -> show
            ' mask depends on the enabled fields (heaten, cool, heatcool)
            ' maske for heat, cool, heatcool
            Dim strMaskHeatEnable As String = ""
            Dim strMaskHeatMust As String = ""
            Dim strMaskCoolEnable As String = ""
            Dim strMaskCoolMust As String = ""

            Dim bMedHeatEnable As Boolean
            Dim bMedCoolEnable As Boolean
            Dim bMedHideWhenDisabled As Boolean

            ' get input mask from constants
            Dim tInputMask As CCommon.TInputMaskGeneric
            ' Linear search for the first entry whose Energy, AirHandling, Family and UnitType all
            ' match the device. If no entry matches, the four mask strings keep their initial
            ' value and the three medium flags stay False.
            For Each tInputMask In CCommon.INPUTMASK_GENERIC
                If tInputMask.InputMask.Energy = m_eCurrentDevice.Energy Then
                    If tInputMask.InputMask.AirHandling = m_eCurrentDevice.AirHandling Then
                        If tInputMask.InputMask.Family = m_eCurrentDevice.Family Then
                            If tInputMask.InputMask.UnitType = m_eCurrentDevice.UnitType Then
                                strMaskHeatEnable = tInputMask.InputMask.MaskHeatEnable
                                strMaskHeatMust = tInputMask.InputMask.MaskHeatMust
                                strMaskCoolEnable = tInputMask.InputMask.MaskCoolEnable
                                strMaskCoolMust = tInputMask.InputMask.MaskCoolMust

                                bMedHeatEnable = tInputMask.MediumHeatEnable
                                bMedCoolEnable = tInputMask.MediumCoolEnable
                                bMedHideWhenDisabled = tInputMask.MediumHideWhenDisabled

                                Exit For
                            End If
                        End If
                    End If
                End If
            Next

            Dim bIsHeatEnabled As Boolean
            Dim bIsCoolEnabled As Boolean

            ' Whether the heat and cool columns are shown depends only on whether each enable mask
            ' has any enabled field. The must masks do not affect visibility.
            bIsHeatEnabled = CCommon.HasAnyEnabledFields(strMaskHeatEnable)
            bIsCoolEnabled = CCommon.HasAnyEnabledFields(strMaskCoolEnable)

            ShowHeatAndCoolInput(bIsHeatEnabled, bIsCoolEnabled)

            ' T_Aussenluft
            Dim nIndex As Integer = 1
            ' Field positions in the mask strings are fixed by this order: 1 outdoor temperature,
            ' 2 outdoor humidity, 3 room temperature, 4 exhaust temperature, 5 room humidity, 6
            ' flow, 7 return. Inserting a field here shifts every later position. The last
            ' argument is False for positions 1 to 5, so those fields are never hidden when
            ' disabled.
            uTAussen.EnableEdit(CCommon.IsBitEnabled(strMaskHeatEnable, nIndex), _
                                CCommon.IsBitEnabled(strMaskHeatMust, nIndex), _
                                CCommon.IsBitEnabled(strMaskCoolEnable, nIndex), _
                                CCommon.IsBitEnabled(strMaskCoolMust, nIndex), _
                                False)

            ' rF_Aussenluft
            nIndex = nIndex + 1
            uRFAussen.EnableEdit(CCommon.IsBitEnabled(strMaskHeatEnable, nIndex), _
                                CCommon.IsBitEnabled(strMaskHeatMust, nIndex), _
                                CCommon.IsBitEnabled(strMaskCoolEnable, nIndex), _
                                CCommon.IsBitEnabled(strMaskCoolMust, nIndex), _
                                False)

            ' T_Raumluft
            nIndex = nIndex + 1
            uTRaum.EnableEdit(CCommon.IsBitEnabled(strMaskHeatEnable, nIndex), _
                                CCommon.IsBitEnabled(strMaskHeatMust, nIndex), _
                                CCommon.IsBitEnabled(strMaskCoolEnable, nIndex), _
                                CCommon.IsBitEnabled(strMaskCoolMust, nIndex), _
                                False)

            ' T_Abluft
            nIndex = nIndex + 1
            uTAbluft.EnableEdit(CCommon.IsBitEnabled(strMaskHeatEnable, nIndex), _
                                CCommon.IsBitEnabled(strMaskHeatMust, nIndex), _
                                CCommon.IsBitEnabled(strMaskCoolEnable, nIndex), _
                                CCommon.IsBitEnabled(strMaskCoolMust, nIndex), _
                                False)

            ' rF_Raumluft, neu "Relative Abluftfeuchte"
            nIndex = nIndex + 1
            uRFInnen.EnableEdit(CCommon.IsBitEnabled(strMaskHeatEnable, nIndex), _
                                CCommon.IsBitEnabled(strMaskHeatMust, nIndex), _
                                CCommon.IsBitEnabled(strMaskCoolEnable, nIndex), _
                                CCommon.IsBitEnabled(strMaskCoolMust, nIndex), _
                                False)

            ' T_Vorlauf
            nIndex = nIndex + 1
            ' Flow and return are the first fields that take bMedHideWhenDisabled from the matched
            ' mask entry, so they can disappear entirely for some devices.
            uTVorlauf.EnableEdit(CCommon.IsBitEnabled(strMaskHeatEnable, nIndex), _
                                CCommon.IsBitEnabled(strMaskHeatMust, nIndex), _
                                CCommon.IsBitEnabled(strMaskCoolEnable, nIndex), _
                                CCommon.IsBitEnabled(strMaskCoolMust, nIndex), _
                                bMedHideWhenDisabled)

            ' T_Ruecklauf
            nIndex = nIndex + 1
            uTRuecklauf.EnableEdit(CCommon.IsBitEnabled(strMaskHeatEnable, nIndex), _
                                CCommon.IsBitEnabled(strMaskHeatMust, nIndex), _
                                CCommon.IsBitEnabled(strMaskCoolEnable, nIndex), _
                                CCommon.IsBitEnabled(strMaskCoolMust, nIndex), _
                                bMedHideWhenDisabled)

            ' Medium (Opposite to the heat/cool fields, here bIsHeatEnable represents the availability of this field)
            nIndex = nIndex + 1
            ' Unlike the fields above, the medium combo is not driven by a mask bit.
            ' bMedHeatEnable is used as both of its enable arguments, and the nIndex step above it
            ' is not used afterwards.
            uMedium.EnableEdit(bMedHeatEnable, bMedHeatEnable, bMedHideWhenDisabled)
            ' Exception: RoofVent
            Select Case m_eCurrentDevice.Family
                ' Only RoofVent RWC800, RWC1200 and RWC1600 get the medium list from
                ' GetMediumList_K. Every other device gets GetMediumList. The first entry is
                ' always the default.
                Case CCommon.EFamilies.RoofVent
                    Dim eSubDevice As CCommon.ERoofVentDeviceTypes = CType(m_eCurrentDevice.UnitType, CCommon.ERoofVentDeviceTypes)
                    Select Case eSubDevice
                        Case CCommon.ERoofVentDeviceTypes.RWC800, _
                            CCommon.ERoofVentDeviceTypes.RWC1200, _
                            CCommon.ERoofVentDeviceTypes.RWC1600
                            uMedium.GetListAsProperty = New UInputCombo.GetList(AddressOf CCommon.GetMediumList_K)
                            uMedium.DefaultIndex = 0
                        Case Else
                            uMedium.GetListAsProperty = New UInputCombo.GetList(AddressOf CCommon.GetMediumList)
                            uMedium.DefaultIndex = 0
                    End Select
                Case Else
                    uMedium.GetListAsProperty = New UInputCombo.GetList(AddressOf CCommon.GetMediumList)
                    uMedium.DefaultIndex = 0
            End Select

            ' added medium cooling
            ' same method as above for medium
            uMediumCooling.EnableEdit(bMedCoolEnable, bMedCoolEnable, bMedHideWhenDisabled)

            ' Applies the same provider choice as for uMedium, so the heating and cooling medium
            ' lists always come from the same source.
            Select Case m_eCurrentDevice.Family
                Case CCommon.EFamilies.RoofVent
                    Dim eSubDevice As CCommon.ERoofVentDeviceTypes = CType(m_eCurrentDevice.UnitType, CCommon.ERoofVentDeviceTypes)
                    Select Case eSubDevice
                        Case CCommon.ERoofVentDeviceTypes.RWC800, CCommon.ERoofVentDeviceTypes.RWC1200, CCommon.ERoofVentDeviceTypes.RWC1600
                            uMediumCooling.GetListAsProperty = New UInputCombo.GetList(AddressOf CCommon.GetMediumList_K)
                            uMediumCooling.DefaultIndex = 0
                        Case Else
                            uMediumCooling.GetListAsProperty = New UInputCombo.GetList(AddressOf CCommon.GetMediumList)
                            uMediumCooling.DefaultIndex = 0
                    End Select
                Case Else
                    uMediumCooling.GetListAsProperty = New UInputCombo.GetList(AddressOf CCommon.GetMediumList)
                    uMediumCooling.DefaultIndex = 0
            End Select

            ' medium 2, not enabled for everything but warmwasser
            If m_eCurrentDevice.Family = CCommon.EFamilies.TopVent And _
                (m_eCurrentDevice.UnitType = CInt(CCommon.ETopVentDeviceTypes.MHC) _
                Or _
                m_eCurrentDevice.UnitType = CInt(CCommon.ETopVentDeviceTypes.THC)) Then

                ' TopVent MHC uses the _TV lists for room temperature and flow/return, while THC
                ' uses the _TW lists. Both use the _TV medium list, and all three controls are
                ' enabled.
                If m_eCurrentDevice.UnitType = CInt(CCommon.ETopVentDeviceTypes.MHC) Then

                    uTRaum2.EnableEdit(True, True, False) '_bHeatEnable, _bCoolEnable, _bHideWhenDisabled
                    uTRaum2.GetListAsProperty = New UInputComboWithUnit.GetList(AddressOf CCommon.GetTRaumList_TV)
                    uTRaum2.DefaultIndex = 0

                    uTVorRuecklauf.EnableEdit(True, True, False)
                    uTVorRuecklauf.GetListAsProperty = New UInputComboWithUnit.GetList(AddressOf CCommon.GetFlowReturnList_TV)
                    uTVorRuecklauf.DefaultIndex = 0

                    uMedium2.EnableEdit(True, True, False)
                    uMedium2.GetListAsProperty = New UInputCombo.GetList(AddressOf CCommon.GetMediumList_TV)
                    uMedium2.DefaultIndex = 0

                ElseIf m_eCurrentDevice.UnitType = CInt(CCommon.ETopVentDeviceTypes.THC) Then

                    uTRaum2.EnableEdit(True, True, False) '_bHeatEnable, _bCoolEnable, _bHideWhenDisabled
                    uTRaum2.GetListAsProperty = New UInputComboWithUnit.GetList(AddressOf CCommon.GetTRaumList_TW)
                    uTRaum2.DefaultIndex = 0

                    uTVorRuecklauf.EnableEdit(True, True, False)
                    uTVorRuecklauf.GetListAsProperty = New UInputComboWithUnit.GetList(AddressOf CCommon.GetFlowReturnList_TW)
                    uTVorRuecklauf.DefaultIndex = 0

                    uMedium2.EnableEdit(True, True, False)
                    uMedium2.GetListAsProperty = New UInputCombo.GetList(AddressOf CCommon.GetMediumList_TV)
                    uMedium2.DefaultIndex = 0
                End If

            Else
                ' Every device other than TopVent MHC or THC uses the _TV lists with room
                ' temperature and flow/return enabled, while uMedium2 is disabled.
                uTRaum2.EnableEdit(True, True, False) '_bHeatEnable, _bCoolEnable, _bHideWhenDisabled
                uTRaum2.GetListAsProperty = New UInputComboWithUnit.GetList(AddressOf CCommon.GetTRaumList_TV)
                uTRaum2.DefaultIndex = 0

                uTVorRuecklauf.EnableEdit(True, True, False)
                uTVorRuecklauf.GetListAsProperty = New UInputComboWithUnit.GetList(AddressOf CCommon.GetFlowReturnList_TV)
                uTVorRuecklauf.DefaultIndex = 0

                uMedium2.EnableEdit(False, False, False)
                uMedium2.GetListAsProperty = New UInputCombo.GetList(AddressOf CCommon.GetMediumList_TV)
                uMedium2.DefaultIndex = 0

            End If


            ' set the limits
            uTAussen.SetLimits(CFInputLimits.GetLimits(m_eCurrentDevice, "TAussen"))
            ' Limits are looked up by field name string, so these names must match the keys that
            ' CFInputLimits knows for the device.
            uRFAussen.SetLimits(CFInputLimits.GetLimits(m_eCurrentDevice, "RFAussen"))
            uTRaum.SetLimits(CFInputLimits.GetLimits(m_eCurrentDevice, "TRaum"))
            uTAbluft.SetLimits(CFInputLimits.GetLimits(m_eCurrentDevice, "TAbluft"))
            uRFInnen.SetLimits(CFInputLimits.GetLimits(m_eCurrentDevice, "RFInnen"))
            uTVorlauf.SetLimits(CFInputLimits.GetLimits(m_eCurrentDevice, "TVorlauf"))
            uTRuecklauf.SetLimits(CFInputLimits.GetLimits(m_eCurrentDevice, "TRuecklauf"))

            ' The device-specific unit mask is added and then configured for every valid
            ' selection. The else branch reverses this with Clear.
            uInputUnitMask.Add(m_eCurrentDevice)
            uInputUnitMask.SetInputMask(m_eCurrentDevice)

            ' set text depending on the device (language is done in update language)
            Select Case m_eCurrentDevice.Family
                ' RoofVent and ProcessVent label the humidity field as exhaust humidity, and all
                ' other families as room humidity. UpdateLanguage is called because TextId changed
                ' after the last language pass.
                Case CCommon.EFamilies.RoofVent, CCommon.EFamilies.ProcessVent
                    uRFInnen.TextId = "LblRelativeAbluftfeuchte"
                Case Else
                    uRFInnen.TextId = "LblRelativeRaumfeuchte"
            End Select
            uRFInnen.UpdateLanguage()

            ' set header medium and display enable for specific units
            Select Case m_eCurrentDevice.Family
                ' The cooling medium combo is shown only for RoofVent RHC/KHC and TopVent
                ' MHC/THC/SHC/CHC. For those units the first medium is relabeled as the heating
                ' medium. This visibility is separate from the enable state set above.
                Case CCommon.EFamilies.RoofVent
                    Select Case CType(m_eCurrentDevice.UnitType, CCommon.ERoofVentDeviceTypes)
                        Case CCommon.ERoofVentDeviceTypes.RHC, _
                            CCommon.ERoofVentDeviceTypes.KHC
                            uMedium.TextId = "LblMediumHeizen"
                            uMediumCooling.Visible = True
                        Case Else
                            uMedium.TextId = "LblMedium"
                            uMediumCooling.Visible = False
                    End Select
                Case CCommon.EFamilies.TopVent
                    Select Case CType(m_eCurrentDevice.UnitType, CCommon.ETopVentDeviceTypes)
                        Case CCommon.ETopVentDeviceTypes.MHC, _
                            CCommon.ETopVentDeviceTypes.THC, _
                            CCommon.ETopVentDeviceTypes.SHC, _
                            CCommon.ETopVentDeviceTypes.CHC
                            uMedium.TextId = "LblMediumHeizen"
                            uMediumCooling.Visible = True
                        Case Else
                            uMedium.TextId = "LblMedium"
                            uMediumCooling.Visible = False
                    End Select
                Case Else
                    uMedium.TextId = "LblMedium"
                    uMediumCooling.Visible = False
            End Select
            uMedium.UpdateLanguage()

        Else

            ' device empty no device selected --> set all invisible
            tblCommon.Visible = False
            ' Hiding the tables does not reset the values held in their controls.
            tblCommon2.Visible = False

            uInputUnitMask.Clear()

        End If

    End Sub

    ''' <summary>
    ''' Only direct children of tblCommon that implement IInput are changed. Show1 carries the heat
    ''' column and Show2 the cool column. Controls in tblCommon2 are not touched.
    ''' </summary>
    Private Sub ShowHeatAndCoolInput(ByVal i_bShowHeat As Boolean, ByVal i_bShowCool As Boolean)
        Dim ctrlInputField As Control

        For Each ctrlInputField In tblCommon.Controls
            If TypeOf (ctrlInputField) Is IInput Then
                DirectCast(ctrlInputField, IInput).Show1 = i_bShowHeat
                DirectCast(ctrlInputField, IInput).Show2 = i_bShowCool
            End If
        Next

    End Sub

    ''' <summary>
    ''' Clears old results, collects the inputs and, only when they are valid, runs the calculation
    ''' while the form is disabled and the wait dialog is shown. The Finally block restores the
    ''' cursor and form and disposes the dialog on every path, including invalid input and
    ''' exceptions.
    ''' </summary>
    Private Sub bnCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnCalculate.Click
        Dim oWaitDialog As New FWait
        Dim oInput As CFInput
        Dim bResultAvailable As Boolean = False

        Try
            m_oFacGridOverview.Clear()
            m_oFacOutput.Clear()

            oInput = GetInputValues()

            If Not IsNothing(oInput) Then
                Me.Cursor = Cursors.WaitCursor
                ' The form is disabled so that no further clicks reach it while the calculation
                ' runs on this thread.
                Me.Enabled = False

                oWaitDialog.Info = CFRessourcenmanager.GetInstance.GetText("MsgCalulationInProgress", CFRessourcenmanager.EResourceTypes.ResText)
                oWaitDialog.Show(Me)
                ' create new calculation
                m_oCalculate = New CFCalculate(oInput)
                ' execute calculation
                m_oCalculate.Calculate()
                ' get results for output
                m_oResults = m_oCalculate.GetResults()
                ' Calculate for specification Panel
                m_oFacGridOverview.FillOverview(m_eCurrentDevice, m_oResults)

                ' The flag is set only after FillOverview succeeds, so an exception at any earlier
                ' step leaves the result tab unchanged.
                bResultAvailable = True

            End If
        Catch ex As Exception
            MsgBox("exception occured: " & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            Me.Cursor = Cursors.Default
            Me.Enabled = True
            If bResultAvailable Then
                tabResult.SelectedTab = tpOutTechnicalData
            End If

            oWaitDialog.Hide()
            oWaitDialog.Dispose()
            oWaitDialog = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Without a Valid device the mask controls are hidden, so defaults are applied only when a
    ''' device is selected.
    ''' </summary>
    Private Sub bnSetDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnSetDefaults.Click
        If m_eCurrentDevice.Valid Then
            SetDefaults()
        End If
    End Sub

#End Region


#Region "Private Methoden"
    ''' <summary>
    ''' And is used rather than AndAlso, so every IInput child of tblCommon runs its own
    ''' ValidateInput even after an earlier one fails. The result is True only if all of them pass.
    ''' </summary>
    Private Function ValidateInput() As Boolean
        Dim ctrlInputField As Control

        ValidateInput = True

        For Each ctrlInputField In tblCommon.Controls
            If TypeOf (ctrlInputField) Is IInput Then
                ValidateInput = ValidateInput And DirectCast(ctrlInputField, IInput).ValidateInput()
            End If
        Next

    End Function

    ''' <summary>
    ''' The grouping relies on m_oDevices being ordered by Energy and then AirHandling. A new energy
    ''' node starts whenever Energy changes, and a new group whenever AirHandling changes. For
    ''' example, (E1,A1,d1), (E1,A1,d2), (E1,A2,d3), (E2,A1,d4) gives E1[A1[d1,d2], A2[d3]] and
    ''' E2[A1[d4]]. Inactive devices are skipped.
    ''' </summary>
    Private Sub CreateDeviceTree(ByVal i_bExpandAll As Boolean)

        ' The value -1 acts as a sentinel so that the first active device always opens an energy
        ' node and a group node.
        Dim eEnergy As CCommon.EEnergy = CType(-1, CCommon.EEnergy)
        Dim eAirHandling As CCommon.EAirHandling = CType(-1, CCommon.EAirHandling)
        Dim tnTemp As TreeNode = Nothing
        Dim tnGroup As TreeNode = Nothing
        Dim tnNode As TreeNode = Nothing
        Dim nIndex As Integer

        tvDevices.Nodes.Clear()

        For Each tDevice As CCommon.TDeviceDescription In m_oDevices
            If tDevice.Active Then
                If tDevice.Energy <> eEnergy Then
                    nIndex = tvDevices.Nodes.Add(New UTreeNode(True, False, tDevice))
                    tnTemp = tvDevices.Nodes.Item(nIndex)
                    eEnergy = tDevice.Energy
                    ' The air-handling sentinel is reset so that a new energy node always gets its
                    ' own group, even when its AirHandling equals the last one.
                    eAirHandling = CType(-1, CCommon.EAirHandling) ' invalidate airhandling for next device
                End If

                If tDevice.AirHandling <> eAirHandling Then
                    nIndex = tnTemp.Nodes.Add(New UTreeNode(False, True, tDevice))
                    tnGroup = tnTemp.Nodes.Item(nIndex)
                    eAirHandling = tDevice.AirHandling
                End If

                tnGroup.Nodes.Add(New UTreeNode(False, False, tDevice))
            End If
        Next

        If i_bExpandAll Then
            tvDevices.ExpandAll()
        End If

    End Sub

    ''' <summary>
    ''' A name that contains a backslash is used as a full tree path. A bare name is expanded
    ''' through CCommon.GetFullPath. After selecting the node, the loop expands every ancestor so
    ''' the node is visible.
    ''' </summary>
    Private Sub SetCurrentDeviceInTree(ByVal i_strDevice As String)
        Dim strDeviceToSel As String
        Dim tN As TreeNode

        If i_strDevice.Length > 0 Then
            If i_strDevice.Contains("\") Then
                strDeviceToSel = i_strDevice
            Else
                strDeviceToSel = CCommon.GetFullPath(i_strDevice)
            End If

            tvDevices.CurrentNode = strDeviceToSel

            tN = tvDevices.SelectedNode
            ' If no node matched, SelectedNode is Nothing and reading Parent throws. FMain_Load
            ' wraps this call in a Try.
            While Not IsNothing(tN.Parent)
                ' expand all parent nodes of the selected node
                tN = tN.Parent
                tN.Expand()
            End While

        End If
    End Sub

    ''' <summary>
    ''' Returns Nothing unless the device is Valid and both the common fields and the unit mask
    ''' validate. On success it fills a CFInput keyed by fixed names with heat/cool values, medium
    ''' keys and list keys, then appends every entry from the device-specific unit.
    ''' </summary>
    Private Function GetInputValues() As CFInput
        Dim bErrorFound As Boolean

        GetInputValues = Nothing

        If m_eCurrentDevice.Valid Then
            If ValidateInput() Then
                If uInputUnitMask.ValidateInput() Then
                    Dim oInput As New CFInput(m_eCurrentDevice)

                    oInput.Input.Add("T_Aussenluft_Heizen", CDbl(uTAussen.edValue1.Value))
                    oInput.Input.Add("T_Aussenluft_Kuehlen", CDbl(uTAussen.edValue2.Value))
                    oInput.Input.Add("Rh_Aussenluft_Heizen", CDbl(uRFAussen.edValue1.Value))
                    oInput.Input.Add("Rh_Aussenluft_Kuehlen", CDbl(uRFAussen.edValue2.Value))

                    oInput.Input.Add("T_Raumluft_Heizen", CDbl(uTRaum.edValue1.Value))
                    oInput.Input.Add("T_Raumluft_Kuehlen", CDbl(uTRaum.edValue2.Value))
                    oInput.Input.Add("Rh_Raumluft_Heizen", CDbl(uRFInnen.edValue1.Value))
                    oInput.Input.Add("Rh_Raumluft_Kuehlen", CDbl(uRFInnen.edValue2.Value))

                    oInput.Input.Add("T_Abluft_Heizen", CDbl(uTAbluft.edValue1.Value))
                    oInput.Input.Add("T_Abluft_Kuehlen", CDbl(uTAbluft.edValue2.Value))

                    oInput.Input.Add("T_Vorlauf_Heizen", CDbl(uTVorlauf.edValue1.Value))
                    oInput.Input.Add("T_Ruecklauf_Heizen", CDbl(uTRuecklauf.edValue1.Value))

                    oInput.Input.Add("T_Vorlauf_Kuehlen", CDbl(uTVorlauf.edValue2.Value))
                    oInput.Input.Add("T_Ruecklauf_Kuehlen", CDbl(uTRuecklauf.edValue2.Value))

                    ' added medium cooling
                    oInput.Input.Add("Medium", CType(CType(uMedium.Values.SelectedItem, KeyValuePair(Of Integer, String)).Key, CCommon.EMedium))
                    oInput.Input.Add("Medium_Kuehlen", CType(CType(uMediumCooling.Values.SelectedItem, KeyValuePair(Of Integer, String)).Key, CCommon.EMedium))

                    oInput.Input.Add("T_Raumluft_2", CType(uTRaum2.Values.SelectedItem, KeyValuePair(Of Integer, String)).Key)
                    oInput.Input.Add("T_VorRuecklauf", CType(uTVorRuecklauf.Values.SelectedItem, KeyValuePair(Of Integer, String)).Key)

                    oInput.Input.Add("Medium_2", CType(CType(uMedium2.Values.SelectedItem, KeyValuePair(Of Integer, String)).Key, CCommon.EMedium))
                    ' add inputs from units
                    For Each strKey As String In DirectCast(uInputUnitMask.CurDevice, IInputUnit).Input.Keys
                        oInput.Input.Add(strKey, DirectCast(uInputUnitMask.CurDevice, IInputUnit).Input.Item(strKey))
                    Next

                    Return oInput
                Else
                    ' A unit-mask failure keeps bErrorFound False, so the specific tab is shown. A
                    ' common-field failure selects tpCommon. With no Valid device, bErrorFound
                    ' stays at its default False and tpSpecific is selected.
                    bErrorFound = False
                End If
            Else
                bErrorFound = True
            End If
        End If

        If bErrorFound Then
            tabInput.SelectedTab = tpCommon
        Else
            tabInput.SelectedTab = tpSpecific
        End If

    End Function

    ''' <summary>
    ''' And rather than AndAlso resets every IInput child of tblCommon and then the unit mask, even
    ''' if an earlier reset returns False. The combined result is ignored by bnSetDefaults_Click.
    ''' </summary>
    Private Function SetDefaults() As Boolean
        Dim ctrlInputField As Control

        SetDefaults = True

        For Each ctrlInputField In tblCommon.Controls
            If TypeOf (ctrlInputField) Is IInput Then
                SetDefaults = SetDefaults And DirectCast(ctrlInputField, IInput).SetDefault()
            End If
        Next
        SetDefaults = SetDefaults And uInputUnitMask.SetDefaults()

    End Function



#End Region


End Class
