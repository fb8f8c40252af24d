Imports System.IO
Imports System.Windows.Forms

Public Class ProjectDataTests

    Private Shared Function TempFile() As String
        Return Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".hov")
    End Function

    <Fact>
    Public Sub SaveThenLoadGivesBackInputAndProjectData()
        ' The input as FMain.GetInputValues builds it: device, doubles, media as enums, list keys
        ' and the unit panel's values.
        Dim oInput As New CFInput(New CCommon.TDeviceDescription(CCommon.GetFullPath("MP")))
        oInput.Input.Add("T_Aussenluft_Heizen", -12.5)
        oInput.Input.Add("Medium", CCommon.EMedium.EthyleneGlycol30)
        oInput.Input.Add("T_Raumluft_2", 2)
        oInput.Input.Add("Filter", CCommon.EFilter.FlatFilter)
        oInput.Input.Add("Schalldaempfer", True)
        Dim oData As New CFProjectData
        oData.ProjektInfo.Name = "Halle 3"
        oData.Planer.Email = "plan@example.org"

        Dim strFile As String = TempFile()
        Try
            Dim oOut As New CFInOut
            oOut.FacInputData = oInput
            oOut.FacProjectData = oData
            Assert.True(oOut.Save(strFile))

            Dim oIn As New CFInOut
            Assert.True(oIn.Load(strFile))
            Dim oBack As CDictObject = oIn.FacInputData.Input
            Assert.Equal(oInput.Input.Keys, oBack.Keys)
            Assert.Equal(CInt(CCommon.ETopVentDeviceTypes.MP), CType(oBack.Value("Device"), CCommon.TDeviceDescription).UnitType)
            Assert.Equal(-12.5, oBack.Value("T_Aussenluft_Heizen"))
            Assert.Equal(CInt(CCommon.EMedium.EthyleneGlycol30), CInt(oBack.Value("Medium")))
            Assert.Equal(2, oBack.Value("T_Raumluft_2"))
            Assert.Equal(CInt(CCommon.EFilter.FlatFilter), CInt(oBack.Value("Filter")))
            Assert.Equal(True, oBack.Value("Schalldaempfer"))
            Assert.Equal("Halle 3", oIn.FacProjectData.ProjektInfo.Name)
            Assert.Equal("plan@example.org", oIn.FacProjectData.Planer.Email)
            Assert.Equal("", oIn.FacProjectData.Kunde.Firma)
        Finally
            File.Delete(strFile)
        End Try
    End Sub

    <Fact>
    Public Sub LoadOfAFileThatIsNoProjectFileFailsAndKeepsTheData()
        Dim oInOut As New CFInOut
        Dim oData As CFProjectData = oInOut.FacProjectData
        Dim strFile As String = TempFile()
        Try
            File.WriteAllText(strFile, "T_Aussenluft_Heizen;-12")
            Assert.False(oInOut.Load(strFile))
            File.WriteAllText(strFile, "<?xml version=""1.0""?><CDictObject><Item/></CDictObject>")
            Assert.False(oInOut.Load(strFile))
            File.WriteAllText(strFile, "<?xml version=""1.0""?><Project><Input/></Project>")
            Assert.False(oInOut.Load(strFile))
        Finally
            File.Delete(strFile)
        End Try
        Assert.False(oInOut.Load(strFile))
        Assert.Same(oData, oInOut.FacProjectData)
    End Sub

    Private Shared Function Find(ByVal i_oForm As Form, ByVal i_strName As String) As Control
        Return i_oForm.Controls.Find(i_strName, True)(0)
    End Function

    Private Shared Function Text(ByVal i_strId As String) As String
        Return CFRessourcenmanager.GetInstance.GetText(i_strId, CFRessourcenmanager.EResourceTypes.ResText)
    End Function

    <Fact>
    Public Sub ProjectDataDialogReturnsWhatWasEnteredAndLeavesTheOldData()
        Dim oOld As New CFProjectData
        oOld.Kunde.Firma = "Alt GmbH"
        oOld.ProjektInfo.Datum = "1.2.2024"
        Using oDlg As New FProjectData
            oDlg.SetProjectData(oOld)
            AddHandler oDlg.Shown, Sub()
                                       Find(oDlg, "txtKundeFirma").Text = "Neu AG"
                                       Find(oDlg, "txtPlanerOrt").Text = "Linz"
                                       CType(Find(oDlg, "bnOK"), Button).PerformClick()
                                       ' A broken OK button fails the test instead of leaving it open.
                                       If oDlg.DialogResult = DialogResult.None Then oDlg.Close()
                                   End Sub
            Assert.Equal(DialogResult.OK, oDlg.ShowDialog())
            Assert.Equal(Text("FrmProjectData"), oDlg.Text)
            Assert.Equal(Text("GrbAdresse"), Find(oDlg, "grbKunde").Text)
            Assert.Equal(Text("LblAnsprechpartner"), Find(oDlg, "lblBauherrAnsprechpartner").Text)
            Dim oNew As CFProjectData = oDlg.GetProjectData()
            Assert.Equal("Neu AG", oNew.Kunde.Firma)
            Assert.Equal("Linz", oNew.Planer.Ort)
            Assert.Equal("1.2.2024", oNew.ProjektInfo.Datum)
            Assert.Equal("", oNew.Bauherr.Ort)
        End Using
        Assert.Equal("Alt GmbH", oOld.Kunde.Firma)
    End Sub

    <Fact>
    Public Sub ExportDialogReturnsTheCheckedFileTypes()
        Using oDlg As New FExportFileSelection
            AddHandler oDlg.Shown, Sub()
                                       CType(Find(oDlg, "chkSTP"), CheckBox).Checked = True
                                       CType(Find(oDlg, "chkPDF"), CheckBox).Checked = True
                                       CType(Find(oDlg, "bnOK"), Button).PerformClick()
                                       ' A broken OK button fails the test instead of leaving it open.
                                       If oDlg.DialogResult = DialogResult.None Then oDlg.Close()
                                   End Sub
            Assert.Equal(DialogResult.OK, oDlg.ShowDialog())
            Assert.Equal(Text("ChkSTP"), Find(oDlg, "chkSTP").Text)
            Assert.False(oDlg.ExportDXF)
            Assert.True(oDlg.ExportSTP)
            Assert.True(oDlg.ExportPDF)
        End Using
    End Sub

End Class
