Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms

''' <summary>
''' The main window as the program starts it: New, then Load when it is shown.
''' </summary>
Public Class FMainTests

    ''' <summary>
    ''' Looks the text up in the current language, so expected captions follow whichever language is
    ''' active when the assertion runs.
    ''' </summary>
    Private Shared Function Text(ByVal i_strId As String) As String
        Return CFRessourcenmanager.GetInstance().GetText(i_strId, CFRessourcenmanager.EResourceTypes.ResText)
    End Function

    ''' <summary>
    ''' Starts the window with English and the given last device in the settings, or with the
    ''' settings as they are for Nothing. -DEBUG on the start's command line sets m_bDebugMode;
    ''' the test runner's command line cannot carry it, so i_bDebug sets the flag in its place.
    ''' </summary>
    Private Shared Function Start(ByVal i_strDevice As String, Optional ByVal o_lstCaptions As List(Of String) = Nothing, Optional ByVal i_bDebug As Boolean = False) As FMain
        ' Writing language and device into the user settings before New lets the window pick them
        ' up when it loads; Nothing skips the writes so a test can check what an earlier window
        ' saved.
        If i_strDevice IsNot Nothing Then
            CCommon.SetInteger(CCommon.APPLICATION_NAME, CCommon.SEC_USER, CCommon.KEY_LANGUAGE, CFRessourcenmanager.ESprache.English)
            CCommon.SetString(CCommon.APPLICATION_NAME, CCommon.SEC_USER, CCommon.KEY_DEVICE, i_strDevice)
        End If
        Dim oMain As New FMain
        ' The private field is set by reflection after construction but before Show, so Load
        ' already runs in debug mode.
        If i_bDebug Then GetType(FMain).GetField("m_bDebugMode", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(oMain, True)
        ' Show runs inside Answering so that windows raised while loading, such as message boxes,
        ' are closed and their captions collected; without a list the captions go to a throwaway
        ' one.
        Answering(Function() Open(oMain), If(o_lstCaptions, New List(Of String)))
        Return oMain
    End Function

    Private Shared Function Open(ByVal i_oMain As FMain) As Boolean
        i_oMain.Show()
        Application.DoEvents()
        Return True
    End Function

    <Fact>
    Public Sub PickCalculateShowAndCopyTheTechnicalData()
        ' An empty device is written to the settings, then the tree node is set directly; choosing
        ' RH shows the common table and a RoofVentGas unit panel.
        Using oMain As FMain = Start("")
            oMain.tvDevices.CurrentNode = CCommon.GetFullPath("RH")
            Assert.True(oMain.tblCommon.Visible)
            Assert.IsType(Of UInputUnitRoofVentGas)(oMain.uInputUnitMask.CurDevice)
            Dim lstCaptions As New List(Of String)
            ' An empty caption list means the calculation raised no message box.
            Answering(Function() Click(oMain.bnCalculate), lstCaptions)
            Assert.Empty(lstCaptions)
            Assert.True(oMain.grdOverview.Rows.Count > 1)
            Assert.Same(oMain.tpOutTechnicalData, oMain.tabResult.SelectedTab)
            ' Row 1 is selected and its second cell holds the unit type, which must then appear in
            ' the technical data text.
            oMain.grdOverview.Rows(1).Selected = True
            Dim strGtyp As String = CStr(oMain.grdOverview.Rows(1).Cells(1).Value)
            Assert.Contains(strGtyp, oMain.rtbOutTechnicalData.Text)
            Assert.DoesNotContain("(?", oMain.rtbOutTechnicalData.Text)
            oMain.bnCopyCurrent.PerformClick()
            Assert.Equal(oMain.rtbOutTechnicalData.Text, Clipboard.GetText())
        End Using
    End Sub

    <Fact>
    Public Sub AValueOutOfRangeIsRefusedWithTheProgramsMessage()
        Using oMain As FMain = Start("RH")
            ' 99 is refused for the outdoor temperature, so Calculate shows one message under the
            ' program title and fills no rows.
            oMain.uTAussen.edValue1.Value = 99
            Dim lstCaptions As New List(Of String)
            Answering(Function() Click(oMain.bnCalculate), lstCaptions)
            Assert.Equal({Text("TitelProgramm")}, lstCaptions)
            Assert.Equal(0, oMain.grdOverview.Rows.Count)
        End Using
    End Sub

    ''' <summary>
    ''' Calls PerformClick late-bound on any object and returns True so it fits the Func(Of T) that
    ''' Answering takes; late binding like this requires Option Strict Off.
    ''' </summary>
    Private Shared Function Click(ByVal i_oItem As Object) As Boolean
        i_oItem.PerformClick()
        Return True
    End Function

    <Fact>
    Public Sub SaveThenOpenGivesTheSameInputsBack()
        ' A random file name in the temp folder keeps runs apart, and the Finally deletes it even
        ' when an assertion fails.
        Dim strFile As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() & ".xml")
        Try
            Using oMain As FMain = Start("TH")
                oMain.uTAussen.edValue1.Value = -7
                ' The project data dialog gets a company name; Save As then gets the file name
                ' typed into its name box and confirmed.
                Answering(Function() Click(oMain.miProjektDaten), New List(Of String), , EnterCustomer("Halle AG"))
                Answering(Function() Click(oMain.miFileSaveAs), New List(Of String), strFile)
                Assert.True(File.Exists(strFile))
                Assert.Contains(strFile, oMain.Text)
                ' Device, outdoor temperature and customer are all changed after saving, so Open
                ' has to restore each of them from the file for the assertions to pass.
                oMain.tvDevices.CurrentNode = CCommon.GetFullPath("RH")
                oMain.uTAussen.edValue1.Value = -3
                Answering(Function() Click(oMain.miProjektDaten), New List(Of String), , EnterCustomer("Neu AG"))
                Answering(Function() Click(oMain.miFileOpen), New List(Of String), strFile)
                Assert.Equal(CCommon.GetFullPath("TH"), oMain.tvDevices.CurrentNode)
                Assert.Equal(-7.0, oMain.uTAussen.edValue1.Value)
                Assert.Contains("Halle AG", oMain.rtbOutProjectData.Text)
                Assert.DoesNotContain("Neu AG", oMain.rtbOutProjectData.Text)
            End Using
        Finally
            File.Delete(strFile)
        End Try
    End Sub

    <Fact>
    Public Sub LanguageMenuChangesMenusAndOutputs()
        Using oMain As FMain = Start("")
            ' The English project data text is kept so that switching back can be checked to
            ' restore it exactly.
            Dim strProjectData As String = oMain.rtbOutProjectData.Text
            oMain.miSprachenDE.PerformClick()
            Try
                Assert.Equal(Text("MnuDatei"), oMain.miFile.Text)
                Assert.Equal("Datei", oMain.miFile.Text)
                Assert.NotEqual(strProjectData, oMain.rtbOutProjectData.Text)
                Assert.True(oMain.miSprachenDE.Checked)
            Finally
                ' The language lives in the shared resource manager, so switching back in Finally
                ' leaves English for later tests even when an assertion fails.
                oMain.miSprachenEN.PerformClick()
            End Try
            Assert.Equal(strProjectData, oMain.rtbOutProjectData.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ClosingKeepsLanguageAndDeviceForTheNextStart()
        ' Closing is expected to store the selected device and German; the resource manager is
        ' then forced back to English, so the next window can only show German by reading the
        ' saved setting.
        Dim oMain As FMain = Start("")
        oMain.tvDevices.CurrentNode = CCommon.GetFullPath("TC")
        oMain.miSprachenDE.PerformClick()
        oMain.Close()
        CFRessourcenmanager.GetInstance().SetLanguage(CFRessourcenmanager.ESprache.English)
        ' Nothing leaves the settings untouched, so the values checked come from what the first
        ' window saved on close.
        Using oNext As FMain = Start(Nothing)
            Try
                Assert.Equal("Datei", oNext.miFile.Text)
                Assert.True(oNext.miSprachenDE.Checked)
                Assert.Equal(CCommon.GetFullPath("TC"), oNext.tvDevices.CurrentNode)
            Finally
                oNext.miSprachenEN.PerformClick()
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Answers the project data dialog: the customer's company, then OK.
    ''' </summary>
    Private Shared Function EnterCustomer(ByVal i_strFirma As String) As Action(Of Form)
        ' Controls.Find searches the whole control tree of the dialog and the first match is used;
        ' a name that is not found makes the index (0) throw.
        Return Sub(oForm)
                   oForm.Controls.Find("txtKundeFirma", True)(0).Text = i_strFirma
                   CType(oForm.Controls.Find("bnOK", True)(0), Button).PerformClick()
               End Sub
    End Function

    <Fact>
    Public Sub NewProjectReplacesTheProjectData()
        Using oMain As FMain = Start("")
            Answering(Function() Click(oMain.miProjektDaten), New List(Of String), , EnterCustomer("Alt GmbH"))
            ' New opens the project data dialog itself, and answering it with the new company
            ' replaces the old data.
            Answering(Function() Click(oMain.miFileNew), New List(Of String), , EnterCustomer("Neu AG"))
            Assert.Contains("Neu AG", oMain.rtbOutProjectData.Text)
            Assert.DoesNotContain("Alt GmbH", oMain.rtbOutProjectData.Text)
            Assert.EndsWith("'*'", oMain.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ProjectDataMenuShowsTheDataAndMarksTheProjectChanged()
        Dim oMain As FMain = Start("")
        Dim lstCaptions As New List(Of String)
        Answering(Function() Click(oMain.miProjektDaten), lstCaptions, , EnterCustomer("Halle AG"))
        Assert.Equal({Text("FrmProjectData")}, lstCaptions)
        Assert.Contains("Halle AG", oMain.rtbOutProjectData.Text)
        lstCaptions.Clear()
        ' Exit with changed project data asks whether to save; that box is closed without pressing
        ' a button, and the test disposes the window itself afterwards.
        Answering(Function() Click(oMain.miFileExit), lstCaptions)
        Assert.Equal({Text("TitelProjektDatenSpeichern")}, lstCaptions)
        oMain.Dispose()
    End Sub

    Private Shared Function Press(ByVal i_strButton As String) As Action(Of Form)
        ' Compares the button text with access-key ampersands removed, so '&Yes' matches 'Yes';
        ' First throws if no button matches.
        Return Sub(oForm) oForm.Controls.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = i_strButton).PerformClick()
    End Function

    <Fact>
    Public Sub ClosingWithChangedProjectDataAsksFirst()
        Dim lstCaptions As New List(Of String)
        Dim oMain As FMain = Start("")
        ' With nothing changed, Exit closes and disposes the window without asking.
        Answering(Function() Click(oMain.miFileExit), lstCaptions)
        Assert.Empty(lstCaptions)
        Assert.True(oMain.IsDisposed)

        ' Changed through New here; the project data menu's change is checked in its own test.
        oMain = Start("")
        Answering(Function() Click(oMain.miFileNew), New List(Of String), , EnterCustomer("Halle AG"))
        ' After Yes the window is still visible; No then closes it, adding a second caption from
        ' the same question.
        Answering(Function() Click(oMain.miFileExit), lstCaptions, , Press("Yes"))
        Assert.Equal({Text("TitelProjektDatenSpeichern")}, lstCaptions)
        Assert.True(oMain.Visible)
        Answering(Function() Click(oMain.miFileExit), lstCaptions, , Press("No"))
        Assert.Equal(2, lstCaptions.Count)
        Assert.True(oMain.IsDisposed)
    End Sub

    <Fact>
    Public Sub SortByAColumnHeaderAndBack()
        Using oMain As FMain = Start("RH")
            Answering(Function() Click(oMain.bnCalculate), New List(Of String))
            Dim nColumn As Integer = oMain.colQHeizen.Index
            ' Reads the column afresh on each call, so the arrays show the grid's order before and
            ' after each header click.
            Dim aRows = Function() oMain.grdOverview.Rows.Cast(Of DataGridViewRow).Select(Function(r) CDbl(r.Cells(nColumn).Value)).ToArray()
            ' OnColumnHeaderMouseClick is protected, so it is invoked by reflection to simulate a
            ' click; row index -1 is the header row.
            Dim oHeader As MethodInfo = GetType(DataGridView).GetMethod("OnColumnHeaderMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance)
            Dim oClick As New DataGridViewCellMouseEventArgs(nColumn, -1, 0, 0, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
            oHeader.Invoke(oMain.grdOverview, {oClick})
            Assert.Equal(aRows().OrderBy(Function(d) d), aRows())
            ' A second click on the same header reverses the order; the last check rules out a
            ' column whose values are all equal, which would pass both order checks.
            oHeader.Invoke(oMain.grdOverview, {oClick})
            Assert.Equal(aRows().OrderByDescending(Function(d) d), aRows())
            Assert.NotEqual(aRows().First(), aRows().Last())
        End Using
    End Sub

    <Fact>
    Public Sub CopyAllHoldsTechnicalAndInputData()
        Using oMain As FMain = Start("RH")
            Answering(Function() Click(oMain.bnCalculate), New List(Of String))
            oMain.grdOverview.Rows(1).Selected = True
            Clipboard.Clear()
            oMain.bnCopyAll.PerformClick()
            Dim strCopied As String = Clipboard.GetText()
            Assert.Contains("Unit type" & vbTab & CStr(oMain.grdOverview.Rows(1).Cells(1).Value), strCopied)
            ' The first input-data line holding a tab must appear in the copied text, so Copy All
            ' includes the input data as well as the technical data.
            Assert.Contains(oMain.rtbOutInputData.Lines.First(Function(l) l.Contains(vbTab)), strCopied)
        End Using
    End Sub

    <Fact>
    Public Sub DefaultsBringBackTheUnitTypesValues()
        Using oMain As FMain = Start("RH")
            ' The unit panel resets the fields that are shown: those of its tab.
            oMain.tabInput.SelectedTab = oMain.tpSpecific
            ' Finds the uZusDruckverlust field by name through the unit panel's nested containers.
            Dim oLoss As UInputNumeric = CType(oMain.uInputUnitMask.CurDevice.Controls.Find("uZusDruckverlust", True)(0), UInputNumeric)
            Dim dblOutdoor As Double = oMain.uTAussen.edValue1.Value
            Dim dblLoss As Double = oLoss.edValue1.Value
            oMain.uTAussen.edValue1.Value = dblOutdoor + 3
            oLoss.edValue1.Value = dblLoss + 50
            oMain.bnSetDefaults.PerformClick()
            Assert.Equal(dblOutdoor, oMain.uTAussen.edValue1.Value)
            Assert.Equal(dblLoss, oLoss.edValue1.Value)
        End Using
    End Sub

    <Fact>
    Public Sub TheDebugStartOffersEveryUnitTypeAndTheDebugTabs()
        ' The portfolio is shared state, so it is saved here and restored in Finally, leaving
        ' later tests on the same portfolio.
        Dim ePortfolio As CFPortfolioManager.EPortfolio = CFPortfolioManager.GetInstance.GetCurrentPortfolio()
        Try
            Using oMain As FMain = Start("", Nothing, True)
                ' Setting CurrentNode to a path the tree does not offer leaves a different node
                ' current, so these checks pass only if the debug start lists KH and NHV.
                For Each strUnit As String In {"KH", "NHV"}
                    oMain.tvDevices.CurrentNode = CCommon.GetFullPath(strUnit)
                    Assert.Equal(CCommon.GetFullPath(strUnit), oMain.tvDevices.CurrentNode)
                Next
                Assert.True(oMain.tabResult.TabPages.Contains(oMain.tpDebug))
            End Using
        Finally
            CFPortfolioManager.GetInstance.SetPortFolio(ePortfolio, False, True)
        End Try
    End Sub

    <Fact>
    Public Sub ALanguageSwitchAfterAPortfolioChangeThatEmptiesTheTree()
        Dim oPortfolio As CFPortfolioManager = CFPortfolioManager.GetInstance()
        Dim ePortfolio As CFPortfolioManager.EPortfolio = oPortfolio.GetCurrentPortfolio()
        Using oMain As FMain = Start("MC")
            Try
                ' The Unknown portfolio leaves the tree without nodes; the language switch must
                ' still relabel the menus with no device selected.
                oPortfolio.SetPortFolio(CFPortfolioManager.EPortfolio.Unknown, False, True)
                Assert.Equal(0, oMain.tvDevices.Nodes.Count)
                oMain.miSprachenDE.PerformClick()
                Assert.Equal("Datei", oMain.miFile.Text)
            Finally
                oMain.miSprachenEN.PerformClick()
                oPortfolio.SetPortFolio(ePortfolio, False, True)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub TheTreeHoldsTheDevicesOfThePortfolioAndTheExpiryCheckWarns()
        Dim datExpired As Date = CCommon.DATE_EXPIRED
        Try
            ' An expiry date ten days ahead makes the start show a warning under the expiry title,
            ' yet the window still opens.
            CCommon.DATE_EXPIRED = Now.AddDays(10)
            Dim lstCaptions As New List(Of String)
            Using oMain As FMain = Start("", lstCaptions)
                Assert.Equal({Text("TitelAblaufdatum")}, lstCaptions)
                Assert.True(oMain.Visible)
                oMain.tvDevices.CurrentNode = CCommon.GetFullPath("RH")
                Assert.Equal(CCommon.GetFullPath("RH"), oMain.tvDevices.CurrentNode)
                oMain.tvDevices.CurrentNode = CCommon.GetFullPath("DHV")
                ' DHV's path does not become current, so the tree does not offer that unit in this
                ' portfolio.
                Assert.NotEqual(CCommon.GetFullPath("DHV"), oMain.tvDevices.CurrentNode)
                ' TopVent THC has the second common tab in place of the first, and back.
                oMain.tvDevices.CurrentNode = CCommon.GetFullPath("THC")
                Assert.True(oMain.tblCommon2.Visible)
                oMain.tvDevices.CurrentNode = CCommon.GetFullPath("RH")
                Assert.True(oMain.tblCommon.Visible)
                ' A group node is no unit type: the inputs go away.
                oMain.tvDevices.SelectedNode = oMain.tvDevices.Nodes(0)
                Assert.False(oMain.tblCommon.Visible)
            End Using
        Finally
            CCommon.DATE_EXPIRED = datExpired
        End Try
    End Sub

End Class
