Imports System.IO
Imports System.Windows.Forms

''' <summary>
''' The main window as the program starts it: New, then Load when it is shown.
''' </summary>
Public Class FMainTests

    Private Shared Function Text(ByVal i_strId As String) As String
        Return CFRessourcenmanager.GetInstance().GetText(i_strId, CFRessourcenmanager.EResourceTypes.ResText)
    End Function

    ''' <summary>
    ''' Starts the window with English and the given last device in the settings.
    ''' </summary>
    Private Shared Function Start(ByVal i_strDevice As String, Optional ByVal o_lstCaptions As List(Of String) = Nothing) As FMain
        CCommon.SetInteger(CCommon.APPLICATION_NAME, CCommon.SEC_USER, CCommon.KEY_LANGUAGE, CFRessourcenmanager.ESprache.English)
        CCommon.SetString(CCommon.APPLICATION_NAME, CCommon.SEC_USER, CCommon.KEY_DEVICE, i_strDevice)
        Dim oMain As New FMain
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
        Using oMain As FMain = Start("")
            oMain.tvDevices.CurrentNode = CCommon.GetFullPath("RH")
            Assert.True(oMain.tblCommon.Visible)
            Assert.IsType(Of UInputUnitRoofVentGas)(oMain.uInputUnitMask.CurDevice)
            Dim lstCaptions As New List(Of String)
            Answering(Function() Click(oMain.bnCalculate), lstCaptions)
            Assert.Empty(lstCaptions)
            Assert.True(oMain.grdOverview.Rows.Count > 1)
            Assert.Same(oMain.tpOutTechnicalData, oMain.tabResult.SelectedTab)
            oMain.grdOverview.Rows(1).Selected = True
            Dim strGtyp As String = CStr(oMain.grdOverview.Rows(1).Cells(2).Value)
            Assert.Contains(strGtyp, oMain.rtbOutTechnicalData.Text)
            Assert.Contains(CStr(oMain.grdOverview.Rows(1).Cells(6).Value), oMain.rtbOutTechnicalData.Text)
            Assert.DoesNotContain("(?", oMain.rtbOutTechnicalData.Text)
            oMain.bnCopyCurrent.PerformClick()
            Assert.Equal(oMain.rtbOutTechnicalData.Text, Clipboard.GetText())
        End Using
    End Sub

    <Fact>
    Public Sub AValueOutOfRangeIsRefusedWithTheProgramsMessage()
        Using oMain As FMain = Start("RH")
            oMain.uTAussen.edValue1.Value = 99
            Dim lstCaptions As New List(Of String)
            Answering(Function() Click(oMain.bnCalculate), lstCaptions)
            Assert.Equal({Text("TitelProgramm")}, lstCaptions)
            Assert.Equal(0, oMain.grdOverview.Rows.Count)
        End Using
    End Sub

    Private Shared Function Click(ByVal i_oItem As Object) As Boolean
        i_oItem.PerformClick()
        Return True
    End Function

    <Fact>
    Public Sub SaveThenOpenGivesTheSameInputsBack()
        Dim strFile As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() & ".xml")
        Try
            Using oMain As FMain = Start("TH")
                oMain.uTAussen.edValue1.Value = -7
                Answering(Function() Click(oMain.miFileSaveAs), New List(Of String), strFile)
                Assert.True(File.Exists(strFile))
                Assert.Contains(strFile, oMain.Text)
                oMain.tvDevices.CurrentNode = CCommon.GetFullPath("RH")
                oMain.uTAussen.edValue1.Value = -3
                Answering(Function() Click(oMain.miFileOpen), New List(Of String), strFile)
                Assert.Equal(CCommon.GetFullPath("TH"), oMain.tvDevices.CurrentNode)
                Assert.Equal(-7.0, oMain.uTAussen.edValue1.Value)
            End Using
        Finally
            File.Delete(strFile)
        End Try
    End Sub

    <Fact>
    Public Sub LanguageMenuChangesMenusAndOutputs()
        Using oMain As FMain = Start("")
            Dim strProjectData As String = oMain.rtbOutProjectData.Text
            oMain.miSprachenDE.PerformClick()
            Try
                Assert.Equal(Text("MnuDatei"), oMain.miFile.Text)
                Assert.Equal("Datei", oMain.miFile.Text)
                Assert.NotEqual(strProjectData, oMain.rtbOutProjectData.Text)
                Assert.True(oMain.miSprachenDE.Checked)
            Finally
                oMain.miSprachenEN.PerformClick()
            End Try
            Assert.Equal(strProjectData, oMain.rtbOutProjectData.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ClosingKeepsLanguageAndDeviceForTheNextStart()
        Dim oMain As FMain = Start("")
        oMain.tvDevices.CurrentNode = CCommon.GetFullPath("TC")
        oMain.Close()
        Using oNext As FMain = Start(CCommon.GetString(CCommon.APPLICATION_NAME, CCommon.SEC_USER, CCommon.KEY_DEVICE, ""))
            Assert.Equal(CCommon.GetFullPath("TC"), oNext.tvDevices.CurrentNode)
        End Using
    End Sub

    <Fact>
    Public Sub TheTreeHoldsTheDevicesOfThePortfolioAndTheExpiryCheckWarns()
        Dim datExpired As Date = CCommon.DATE_EXPIRED
        Try
            CCommon.DATE_EXPIRED = Now.AddDays(10)
            Dim lstCaptions As New List(Of String)
            Using oMain As FMain = Start("", lstCaptions)
                Assert.Equal({Text("TitelAblaufdatum")}, lstCaptions)
                Assert.True(oMain.Visible)
                oMain.tvDevices.CurrentNode = CCommon.GetFullPath("RH")
                Assert.Equal(CCommon.GetFullPath("RH"), oMain.tvDevices.CurrentNode)
                oMain.tvDevices.CurrentNode = CCommon.GetFullPath("DHV")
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
