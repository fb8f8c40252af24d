Imports System.IO
Imports System.Windows.Forms

''' <summary>
''' The result tabs, the overview grid and the file export, joined as FMain joins them: one
''' CFOutput over eight boxes (tab index = position), CFGridOverview over the 11-column grid.
''' </summary>
Public Class OutputTests
    Implements IDisposable

    ''' <summary>
    ''' GetInstance returns the manager that every tab text and grid header in these tests is read
    ''' from. The constructor switches it to English so the English assertions match, and Dispose
    ''' switches it back to German.
    ''' </summary>
    Private ReadOnly m_oRes As CFRessourcenmanager = CFRessourcenmanager.GetInstance()
    ''' <summary>
    ''' There is one read-only box per result tab, and the box at index n is what the tests read as
    ''' arstrTabs(n). From the assertions: 0 is project data, 1 room air, 2 unit data and notes, 3
    ''' specification, 4 options, 5 control, 6 drawing and 7 the data sheet link.
    ''' </summary>
    Private ReadOnly m_artbBoxes As RichTextBox() = Enumerable.Range(0, 8).Select(Function(i) New RichTextBox With {.Width = 600, .Height = 400, .ReadOnly = True}).ToArray()
    ''' <summary>
    ''' Each box is passed right after its tab index, so the tab numbers 0 to 7 match the array
    ''' positions. The button and browser are new controls placed in no form.
    ''' </summary>
    Private ReadOnly m_oOutput As New CFOutput(0, m_artbBoxes(0), 1, m_artbBoxes(1), 2, m_artbBoxes(2), 3, m_artbBoxes(3),
                                               4, m_artbBoxes(4), 5, m_artbBoxes(5), 6, m_artbBoxes(6), 7, m_artbBoxes(7), New Button, New WebBrowser)

    Public Sub New()
        ' xUnit builds a new instance for each test, so every test starts in English whatever an
        ' earlier test switched to.
        m_oRes.SetLanguage("EN")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' This runs after each test, including the tests that switch to German themselves.
        m_oRes.SetLanguage(CFRessourcenmanager.ESprache.German)
    End Sub

    ''' <summary>
    ''' Runs the calculation for the unit name and returns the first result whose Gtyp equals the
    ''' given type, or the very first result when no type is given. First throws if nothing matches,
    ''' which fails the calling test.
    ''' </summary>
    Private Shared Function FirstResult(ByVal i_strUnit As String, Optional ByVal i_strGtyp As String = Nothing) As CFCalculate.TResult
        Return CalculateTests.Calculate(CalculateTests.NewInput(i_strUnit)).First(Function(r) i_strGtyp Is Nothing OrElse r.oResults.ValueStr("Gtyp") = i_strGtyp)
    End Function

    ''' <summary>
    ''' FMain.FillOutput: Clear, FillData of the selected result, FillProjectData.
    ''' </summary>
    Private Function Fill(ByVal i_oResult As CFCalculate.TResult, Optional ByVal i_eSub As CFRessourcenmanager.ESubLanguage = CFRessourcenmanager.ESubLanguage.Default) As String()
        Dim oProject As New CFProjectData
        oProject.ProjektInfo.Name = "Hall 3"
        ' Clearing first means the boxes hold only this result's text even when a test calls Fill
        ' more than once.
        m_oOutput.Clear()
        m_oOutput.FillData(i_oResult, i_eSub)
        ' The sub-language reaches FillData only; project data is always filled with Default.
        m_oOutput.FillProjectData(oProject, CFRessourcenmanager.ESubLanguage.Default)
        ' Returns the text of all eight boxes in tab order, so index n is tab n.
        Return m_artbBoxes.Select(Function(b) b.Text).ToArray()
    End Function

    ''' <summary>
    ''' Each row gives the unit name for the calculation and the code expected in the tab titles.
    ''' For "TW Pro" the titles use the shorter code "TW".
    ''' </summary>
    <Theory>
    <InlineData("RH", "RH")>
    <InlineData("TH", "TH")>
    <InlineData("TG", "TG")>
    <InlineData("PVH", "PVH")>
    <InlineData("TW Pro", "TW")>
    Public Sub EveryTabShowsTheResultOfEachFamily(ByVal i_strUnit As String, ByVal i_strCode As String)
        Dim oResult As CFCalculate.TResult = FirstResult(i_strUnit)
        Dim arstrTabs As String() = Fill(oResult)

        Assert.Contains("Project name:" & vbTab & "Hall 3", arstrTabs(0))
        ' The expected rows follow label, tab, value, tab, unit. The room temperature uses two
        ' decimals ("f2") and the air flow below is rounded to a whole number ("f0").
        Assert.Contains(String.Format("Room air temperature{0}{1:f2}{0}°C", vbTab, oResult.oResults.ValueDbl("T_Raumluft_Heizen")), arstrTabs(1))
        Assert.Contains("Unit type" & vbTab & oResult.oResults.ValueStr("Gtyp"), arstrTabs(2))
        Assert.Contains(String.Format("Air flow{0}{1:f0}{0}m³/h", vbTab, oResult.oResults.ValueDbl("Volumenstrom")), arstrTabs(2))
        ' Rows after a red title go back to the box's own colour.
        m_artbBoxes(2).Select(arstrTabs(2).TrimEnd().Length - 1, 1)
        Assert.Equal(m_artbBoxes(2).ForeColor, m_artbBoxes(2).SelectionColor)
        ' Only the RH result is checked for the icing hint; other families are not checked for it.
        If i_strCode = "RH" Then Assert.Contains("Notes" & vbTab & "Risk of icing in the heat exchanger", arstrTabs(2))
        ' Every hint attached to the result must appear in tab 2. The cast throws if "Hinweis"
        ' holds another type.
        For Each oHinweis As CFCalculateResults.CHinweis In CType(oResult.oResults.Value("Hinweis"), List(Of CFCalculateResults.CHinweis))
            Assert.Contains(oHinweis.Hinweis, arstrTabs(2))
        Next
        Assert.Contains("Specification of unit type " & i_strCode, arstrTabs(3))
        Assert.Contains("Options of unit type " & i_strCode, arstrTabs(4))
        Assert.Contains("Control of unit type " & i_strCode, arstrTabs(5))
        ' Only the presence of the drawing is checked, not its content.
        Assert.True(m_artbBoxes(6).TextLength > 0) ' the drawing
        ' This holds while no data sheet exists in the export folder. The export test creates one
        ' only inside its own Try block and deletes it in Finally.
        Assert.StartsWith("file not found - ", arstrTabs(7))
    End Sub

    <Fact>
    Public Sub DrawingTabShowsNotImplementedWithoutDrawingAndClearDropsIt()
        ' DHV-10/A has no drawing, so tab 6 holds only the not-implemented text. The export test
        ' lists the size-10 DHV among the units without drawings.
        Assert.Equal("This function is not implemented yet!", Fill(FirstResult("DHV", "DHV-10/A"))(6).Trim())

        ' A separate CFOutputDimensions writes into the same box 6 that CFOutput filled.
        Dim oDimensions As New CFOutputDimensions(6, m_artbBoxes(6))
        oDimensions.ClearData()
        ' True means a drawing was placed in the box.
        Assert.True(oDimensions.FillData(FirstResult("TH"), CFRessourcenmanager.ESubLanguage.Default))
        ' The image is scaled to the inner width left beside the scroll bar. For example, a client
        ' width of 596 and a 17-pixel scroll bar give 579.
        Assert.Equal(m_artbBoxes(6).ClientSize.Width - SystemInformation.VerticalScrollBarWidth, oDimensions.RtbImage.Width)
        oDimensions.ClearData()
        ' ClearData drops the image reference as well as the box text.
        Assert.Null(oDimensions.RtbImage)
        Assert.Equal(0, m_artbBoxes(6).TextLength)
    End Sub

    <Fact>
    Public Sub GermanSpecificationTakesTheSubLanguage()
        ' The main language becomes German, while AT is passed only as the sub-language. The
        ' specification tab must still carry the German title.
        m_oRes.SetLanguage("DE")
        Assert.Contains("Ausschreibungstext des Gerätetyps RP", Fill(FirstResult("RP"), CFRessourcenmanager.ESubLanguage.AT)(3))
    End Sub

    <Fact>
    Public Sub OverviewListsEveryResultWithTheMaskColumnsAndHints()
        ' Without the empty new-row line, Rows.Count and the row indexes match the results one to
        ' one.
        Dim oGrid As New DataGridView With {.AllowUserToAddRows = False}
        ' Eleven plain text columns; FillOverview sets which of them are visible.
        oGrid.Columns.AddRange(Enumerable.Range(0, 11).Select(Function(i) New DataGridViewTextBoxColumn()).ToArray())
        Dim oOverview As New CFGridOverview(oGrid)
        Dim oInput As CFInput = CalculateTests.NewInput("RH")
        Dim oResults As List(Of CFCalculate.TResult) = CalculateTests.Calculate(oInput)

        ' The device description is the one stored under "Device" in the input. True means the
        ' device was known and rows were filled.
        Assert.True(oOverview.FillOverview(CType(oInput.Input.Value("Device"), CCommon.TDeviceDescription), oResults))
        ' Column 1 holds each result's Gtyp, in the order of the results.
        Assert.Equal(oResults.Select(Function(r) r.oResults.Value("Gtyp")), oGrid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(1).Value))
        Assert.Equal(oResults(0).oResults.Value("Heizleistung"), oGrid.Rows(0).Cells(5).Value)
        ' For RH, columns 0, 1, 5, 7 and 9 are visible. The hint ids in column 10 stay hidden.
        Assert.Equal({True, True, False, False, False, True, False, True, False, True, False}, oGrid.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.Visible).ToArray())
        Dim oHinweise As List(Of CFCalculateResults.CHinweis) = CType(oResults(0).oResults.Value("Hinweis"), List(Of CFCalculateResults.CHinweis))
        ' Column 10 joins the hint ids, each followed by a semicolon, so ids A and B give "A;B;".
        Assert.Equal(String.Concat(oHinweise.Select(Function(h) h.HinweisId & ";")), oGrid.Rows(0).Cells(10).Value)
        Assert.Equal("Risk of icing in the heat exchanger;", oGrid.Rows(0).Cells(9).Value)

        ' A language change re-reads headers and hint texts from the ids the row keeps.
        m_oRes.SetLanguage("DE")
        oOverview.UpdateLanguage()
        Assert.Equal("Bemerkung", oGrid.Columns(9).HeaderText)
        ' The German hint text is rebuilt from the ids in column 10, so it differs from the
        ' English text but keeps the semicolon ending.
        Assert.NotEqual("Risk of icing in the heat exchanger;", oGrid.Rows(0).Cells(9).Value)
        Assert.EndsWith(";", CStr(oGrid.Rows(0).Cells(9).Value))

        ' The fan speed column shows the speed's text; an unknown device fills nothing.
        oInput = CalculateTests.NewInput("TH")
        ' Filling again with the TH results replaces the RH rows, and this family makes column 3
        ' visible.
        Assert.True(oOverview.FillOverview(CType(oInput.Input.Value("Device"), CCommon.TDeviceDescription), CalculateTests.Calculate(oInput)))
        Assert.True(oGrid.Columns(3).Visible)
        Assert.Equal(CCommon.GetFanSpeedAsText(CCommon.EFanSpeed.Speed2), oGrid.Rows(0).Cells(3).Value)
        ' An empty device path is not a known device, so FillOverview returns False. The next line
        ' shows the grid is emptied rather than left with the TH rows.
        Assert.False(oOverview.FillOverview(New CCommon.TDeviceDescription(""), CalculateTests.Calculate(oInput)))
        Assert.Equal(0, oGrid.Rows.Count)
    End Sub

    <Fact>
    Public Sub ExportCopiesTheUnitFilesAndWarnsOfMissingOnes()
        Dim strFolder As String = Path.Combine(Application.StartupPath, CFExportDXFFile.FILE_DIRECTORY)
        ' Remembers whether the folder already existed, so Finally deletes only a folder this test
        ' created.
        Dim bMadeFolder As Boolean = Not Directory.Exists(strFolder)
        Dim strTarget As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        ' Only the DXF and PDF of TH-6A are created; the STP is deliberately left missing.
        Dim arstrMade As String() = {Path.Combine(strFolder, "TH-6A.dxf"), Path.Combine(strFolder, "TH-6A.pdf")}
        Directory.CreateDirectory(strFolder)
        Directory.CreateDirectory(strTarget)
        Try
            For Each strFile As String In arstrMade
                ' Each file's content is its own extension, so a copy can be matched to its
                ' source.
                File.WriteAllText(strFile, Path.GetExtension(strFile))
            Next
            Dim lstCaptions As New List(Of String)
            Dim strPrefix As String = Path.Combine(strTarget, "TH")
            ' Copies are named prefix, "_TH-6A" and the extension, as the next lines read them.
            ' The export returns False here, with the STP absent from the source folder.
            Assert.False(Answering(Function() CFExportDXFFile.ExportFiles(CCommon.EFamilies.TopVent, "TH-6A", True, True, True), lstCaptions, strPrefix))

            Assert.Equal(".dxf", File.ReadAllText(strPrefix & "_TH-6A.dxf"))
            Assert.Equal(".pdf", File.ReadAllText(strPrefix & "_TH-6A.pdf"))
            Assert.False(File.Exists(strPrefix & "_TH-6A.stp"))
            Assert.Equal({"Invalid path!"}, lstCaptions)

            Dim dicMissing As New Dictionary(Of String, String)
            ' One line per expected file, in the order dxf, stp, pdf. "ok:" marks a present file,
            ' "??:" a missing one, and each missing path also goes into dicMissing as a key.
            Dim strReport As String = CFExportDXFFile.CheckExportFiles(CCommon.EFamilies.TopVent, "TH-6A", dicMissing)
            Assert.Equal({"ok:" & arstrMade(0), "??:" & Path.Combine(strFolder, "TH-6A.stp"), "ok:" & arstrMade(1)}, strReport.Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries))
            Assert.Equal({Path.Combine(strFolder, "TH-6A.stp")}, dicMissing.Keys)
            ' An unknown unit gives "!!:<empty>" as its first report line.
            Assert.Equal("!!:<empty>", CFExportDXFFile.CheckExportFiles(CCommon.EFamilies.TopVent, "XX-1", dicMissing).Split({vbCrLf}, StringSplitOptions.None)(0))
            ' Every unit's drawing is in the Dimensions resource, but for the size-10 DHV and NHV.
            Dim strAll As String = CFExportDXFFile.CheckAllExportFiles()
            ' Keeps the report from the summary heading on. Skip(1) then drops the heading, and
            ' the sort makes the comparison independent of report order.
            Dim arstrNoDrawing As String() = strAll.Substring(strAll.IndexOf("Missing Images summary:")).Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
            Assert.Equal({"DHV-10/A - ", "DHV-10/B - ", "DHV-10/C - ", "NHV-10/A - ", "NHV-10/B - ", "NHV-10/C - "}, arstrNoDrawing.Skip(1).OrderBy(Function(l) l))


            ' The PDF tab links the unit's data sheet.
            Assert.Equal(New Uri(arstrMade(1)).AbsolutePath, Fill(FirstResult("TH"))(7).Replace("file:///", ""))
        Finally
            ' Deleting in Finally keeps the created files from reaching other tests, such as the
            ' "file not found" check in EveryTabShowsTheResultOfEachFamily.
            For Each strFile As String In arstrMade
                File.Delete(strFile)
            Next
            ' A non-recursive delete succeeds here because both created files were removed just
            ' before.
            If bMadeFolder Then Directory.Delete(strFolder)
            ' This one is recursive because the export copied files into the target.
            Directory.Delete(strTarget, True)
        End Try
    End Sub
End Class
