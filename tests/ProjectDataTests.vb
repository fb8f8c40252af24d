Imports System.IO
Imports System.Windows.Forms

Public Class ProjectDataTests

    Private Shared Function TempFile() As String
        ' A GUID name gives each call its own path, so tests never share a file.
        Return Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".hov")
    End Function

    <Fact>
    Public Sub LoadOfAFileThatIsNoProjectFileFailsAndKeepsTheData()
        Dim oInOut As New CFInOut
        ' The data object is kept before any load, and the final Assert.Same shows that failed
        ' loads do not replace it.
        Dim oData As CFProjectData = oInOut.FacProjectData
        Dim strFile As String = TempFile()
        Try
            ' A plain text line, not XML at all.
            File.WriteAllText(strFile, "T_Aussenluft_Heizen;-12")
            Assert.False(oInOut.Load(strFile))
            ' Well-formed XML, but with a root that is not a project.
            File.WriteAllText(strFile, "<?xml version=""1.0""?><CDictObject><Item/></CDictObject>")
            Assert.False(oInOut.Load(strFile))
            ' A Project root with an empty Input element is still refused.
            File.WriteAllText(strFile, "<?xml version=""1.0""?><Project><Input/></Project>")
            Assert.False(oInOut.Load(strFile))
        Finally
            File.Delete(strFile)
        End Try
        ' The file is deleted by now, so a path that does not exist also returns False.
        Assert.False(oInOut.Load(strFile))
        Assert.Same(oData, oInOut.FacProjectData)
    End Sub

    Private Shared Function Find(ByVal i_oForm As Form, ByVal i_strName As String) As Control
        ' The search covers nested controls. Index 0 throws if the name is absent, which fails the
        ' test.
        Return i_oForm.Controls.Find(i_strName, True)(0)
    End Function

    Private Shared Function Text(ByVal i_strId As String) As String
        ' The text is read in the current language, so the expectations follow whatever language
        ' is set.
        Return CFRessourcenmanager.GetInstance.GetText(i_strId, CFRessourcenmanager.EResourceTypes.ResText)
    End Function

    <Fact>
    Public Sub ProjectDataDialogReturnsWhatWasEnteredAndLeavesTheOldData()
        Dim oOld As New CFProjectData
        oOld.Kunde.Firma = "Alt GmbH"
        oOld.ProjektInfo.Datum = "1.2.2024"
        Using oDlg As New FProjectData
            oDlg.SetProjectData(oOld)
            ' Shown fires inside ShowDialog's modal loop, so the edits and the click happen while
            ' the dialog is open instead of blocking the test.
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
            ' The result mixes the entered fields with the untouched old date, and a field never
            ' set comes back empty.
            Dim oNew As CFProjectData = oDlg.GetProjectData()
            Assert.Equal("Neu AG", oNew.Kunde.Firma)
            Assert.Equal("Linz", oNew.Planer.Ort)
            Assert.Equal("1.2.2024", oNew.ProjektInfo.Datum)
            Assert.Equal("", oNew.Bauherr.Ort)
        End Using
        ' The object passed to SetProjectData is unchanged, so the dialog edited a copy.
        Assert.Equal("Alt GmbH", oOld.Kunde.Firma)
    End Sub

End Class
