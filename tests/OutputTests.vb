Imports System.IO
Imports System.Windows.Forms

''' <summary>
''' The result tabs, the overview grid and the file export, joined as FMain joins them: one
''' CFOutput over eight boxes (tab index = position), CFGridOverview over the 11-column grid.
''' </summary>
Public Class OutputTests
    Implements IDisposable

    Private ReadOnly m_oRes As CFRessourcenmanager = CFRessourcenmanager.GetInstance()
    Private ReadOnly m_artbBoxes As RichTextBox() = Enumerable.Range(0, 8).Select(Function(i) New RichTextBox With {.Width = 600, .Height = 400, .ReadOnly = True}).ToArray()
    Private ReadOnly m_oOutput As New CFOutput(0, m_artbBoxes(0), 1, m_artbBoxes(1), 2, m_artbBoxes(2), 3, m_artbBoxes(3),
                                               4, m_artbBoxes(4), 5, m_artbBoxes(5), 6, m_artbBoxes(6), 7, m_artbBoxes(7), New Button, New WebBrowser)

    Public Sub New()
        m_oRes.SetLanguage("EN")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        m_oRes.SetLanguage(CFRessourcenmanager.ESprache.German)
    End Sub

    Private Shared Function FirstResult(ByVal i_strUnit As String, Optional ByVal i_strGtyp As String = Nothing) As CFCalculate.TResult
        Return CalculateTests.Calculate(CalculateTests.NewInput(i_strUnit)).First(Function(r) i_strGtyp Is Nothing OrElse r.oResults.ValueStr("Gtyp") = i_strGtyp)
    End Function

    ''' <summary>
    ''' FMain.FillOutput: Clear, FillData of the selected result, FillProjectData.
    ''' </summary>
    Private Function Fill(ByVal i_oResult As CFCalculate.TResult, Optional ByVal i_eSub As CFRessourcenmanager.ESubLanguage = CFRessourcenmanager.ESubLanguage.Default) As String()
        Dim oProject As New CFProjectData
        oProject.ProjektInfo.Name = "Hall 3"
        m_oOutput.Clear()
        m_oOutput.FillData(i_oResult, i_eSub)
        m_oOutput.FillProjectData(oProject, CFRessourcenmanager.ESubLanguage.Default)
        Return m_artbBoxes.Select(Function(b) b.Text).ToArray()
    End Function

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
        Assert.Contains(String.Format("Room air temperature{0}{1:f2}{0}°C", vbTab, oResult.oResults.ValueDbl("T_Raumluft_Heizen")), arstrTabs(1))
        Assert.Contains("Unit type" & vbTab & oResult.oResults.ValueStr("Gtyp"), arstrTabs(2))
        Assert.Contains(String.Format("Air flow{0}{1:f0}{0}m³/h", vbTab, oResult.oResults.ValueDbl("Volumenstrom")), arstrTabs(2))
        If i_strCode = "RH" Then Assert.Contains("Notes" & vbTab & "Risk of icing in the heat exchanger", arstrTabs(2))
        For Each oHinweis As CFCalculateResults.CHinweis In CType(oResult.oResults.Value("Hinweis"), List(Of CFCalculateResults.CHinweis))
            Assert.Contains(oHinweis.Hinweis, arstrTabs(2))
        Next
        Assert.Contains("Specification of unit type " & i_strCode, arstrTabs(3))
        Assert.Contains("Options of unit type " & i_strCode, arstrTabs(4))
        Assert.Contains("Control of unit type " & i_strCode, arstrTabs(5))
        Assert.True(m_artbBoxes(6).TextLength > 0) ' the drawing
        Assert.StartsWith("file not found - ", arstrTabs(7))
    End Sub

    <Fact>
    Public Sub DrawingTabShowsNotImplementedWithoutDrawingAndClearDropsIt()
        Assert.Equal("This function is not implemented yet!", Fill(FirstResult("DHV", "DHV-10/A"))(6).Trim())

        Dim oDimensions As New CFOutputDimensions(6, m_artbBoxes(6))
        oDimensions.ClearData()
        Assert.True(oDimensions.FillData(FirstResult("TH"), CFRessourcenmanager.ESubLanguage.Default))
        Assert.Equal(m_artbBoxes(6).ClientSize.Width - SystemInformation.VerticalScrollBarWidth, oDimensions.RtbImage.Width)
        oDimensions.ClearData()
        Assert.Null(oDimensions.RtbImage)
        Assert.Equal(0, m_artbBoxes(6).TextLength)
    End Sub

    <Fact>
    Public Sub GermanSpecificationTakesTheSubLanguage()
        m_oRes.SetLanguage("DE")
        Assert.Contains("Ausschreibungstext des Gerätetyps RP", Fill(FirstResult("RP"), CFRessourcenmanager.ESubLanguage.AT)(3))
    End Sub
End Class
