' Handles the main form's output side: it writes a loaded project's values back into the input
' controls, shows the overview-grid result that is selected in the output pages and debug panes,
' and runs the file, clipboard, export, sort and security actions. Both a grid selection change
' and a sub-language change go through FillOutput. FillOutput reads a 1-based number from the
' row's first cell, uses it to index m_oResults, and hands the result to m_oFacOutput. The New,
' Open and Save As handlers share m_oFacProjectData and m_bDirtyFlag, and New and Open refresh the
' project-data output after they run.
Imports Microsoft.VisualBasic.FileIO
Imports System.Windows.Forms.DataGridView
Imports System.Runtime.InteropServices

Partial Public Class FMain
    Inherits System.Windows.Forms.Form

    Private Sub SetInputValues(ByVal i_oFacInput As CFInput)
        Dim oDevice As CCommon.TDeviceDescription = CType(i_oFacInput.Input.Value("Device"), CCommon.TDeviceDescription)
        ' The tree node is found from a full path built from four parts of the device description,
        ' so the tree shows the stored device.
        tvDevices.CurrentNode = CCommon.GetFullPath(oDevice.Energy, oDevice.AirHandling, oDevice.Family, oDevice.UnitType)

        ' In each paired control, edValue1 gets the key that ends in _Heizen and edValue2 gets the
        ' key that ends in _Kuehlen.
        uTAussen.edValue1.Value = i_oFacInput.Input.ValueDbl("T_Aussenluft_Heizen")
        uTAussen.edValue2.Value = i_oFacInput.Input.ValueDbl("T_Aussenluft_Kuehlen")

        uRFAussen.edValue1.Value = i_oFacInput.Input.ValueDbl("Rh_Aussenluft_Heizen")
        uRFAussen.edValue2.Value = i_oFacInput.Input.ValueDbl("Rh_Aussenluft_Kuehlen")

        uTRaum.edValue1.Value = i_oFacInput.Input.ValueDbl("T_Raumluft_Heizen")
        uTRaum.edValue2.Value = i_oFacInput.Input.ValueDbl("T_Raumluft_Kuehlen")

        uRFInnen.edValue1.Value = i_oFacInput.Input.ValueDbl("Rh_Raumluft_Heizen")
        uRFInnen.edValue2.Value = i_oFacInput.Input.ValueDbl("Rh_Raumluft_Kuehlen")

        uTAbluft.edValue1.Value = i_oFacInput.Input.ValueDbl("T_Abluft_Heizen")
        uTAbluft.edValue2.Value = i_oFacInput.Input.ValueDbl("T_Abluft_Kuehlen")

        uTVorlauf.edValue1.Value = i_oFacInput.Input.ValueDbl("T_Vorlauf_Heizen")
        uTRuecklauf.edValue1.Value = i_oFacInput.Input.ValueDbl("T_Ruecklauf_Heizen")
        uTVorlauf.edValue2.Value = i_oFacInput.Input.ValueDbl("T_Vorlauf_Kuehlen")
        uTRuecklauf.edValue2.Value = i_oFacInput.Input.ValueDbl("T_Ruecklauf_Kuehlen")

        ' These stored values are converted to Integer because the combo boxes select by an
        ' integer SelectedValue.
        uMedium.Values.SelectedValue = CInt(i_oFacInput.Input.Value("Medium"))
        uMediumCooling.Values.SelectedValue = CInt(i_oFacInput.Input.Value("Medium_Kuehlen"))
        uTRaum2.Values.SelectedValue = CInt(i_oFacInput.Input.Value("T_Raumluft_2"))
        uTVorRuecklauf.Values.SelectedValue = CInt(i_oFacInput.Input.Value("T_VorRuecklauf"))
        uMedium2.Values.SelectedValue = CInt(i_oFacInput.Input.Value("Medium_2"))
        ' The whole input set is also handed to the device mask that is shown now, so its own
        ' fields fill from the same data.
        CType(uInputUnitMask.CurDevice, IInputUnit).Input = i_oFacInput.Input
    End Sub

    Private Sub grdOverview_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdOverview.SelectionChanged
        FillOutput()
    End Sub

    Private Sub FillOutput()
        If grdOverview.SelectedRows.Count > 0 Then
            ' The index comes from the row's first cell and not from the row's position, so it
            ' still points to the right result after the grid is sorted. For example, a cell
            ' holding 3 picks m_oResults(2).
            Dim nIndex As Integer = CInt(grdOverview.SelectedRows(0).Cells(0).Value) - 1
            Dim oResult As CFCalculate.TResult = CType(m_oResults(nIndex), CFCalculate.TResult)

            m_oFacOutput.Clear()
            ' The selected index of the sub-language combo is cast straight to the enum, so the
            ' order of the combo items must match the order of the enum values.
            m_oFacOutput.FillData(oResult, CType(cbSubLanguage.SelectedIndex, CFRessourcenmanager.ESubLanguage))

            ' The two debug panes are filled only in debug mode.
            If m_bDebugMode Then
                FillDebugData(oResult)
                FillDebug2Data(oResult)
            End If
        End If
        ' This runs even when no row is selected, so the project data is shown at all times.
        FillProjectData()
    End Sub

    Private Sub FillProjectData()
        m_oFacOutput.FillProjectData(m_oFacProjectData, CFRessourcenmanager.ESubLanguage.Default)
    End Sub

    Private Function FillDebugData(ByVal i_oResult As CFCalculate.TResult) As Boolean
        rtbDebug.Clear()
        Dim arrTabs(0) As Integer
        ' A single tab stop at 200 lines up every value in one column after its key.
        arrTabs(0) = 200
        rtbDebug.SelectionTabs = arrTabs

        For Each strKey As String In i_oResult.oResults.Keys
            ' The caret is moved to the end of the text before each append, so each line is added
            ' after the previous one.
            rtbDebug.Select(rtbDebug.TextLength, 0)
            Dim strOutput As String = String.Format("{0}:{1}{2}{3}", strKey, vbTab, i_oResult.oResults(strKey), vbCrLf)
            rtbDebug.AppendText(strOutput)
        Next
        Return True
    End Function

    Private Function FillDebug2Data(ByVal i_oResult As CFCalculate.TResult) As Boolean
        rtbDebug2.Clear()
        Dim arrTabs(0) As Integer
        arrTabs(0) = 200
        rtbDebug2.SelectionTabs = arrTabs


        ' Check export files
        Dim oDevice As CCommon.TDeviceDescription = CType(i_oResult.oInput.Input.Value("Device"), CCommon.TDeviceDescription)
        Dim eFamily As CCommon.EFamilies = oDevice.Family
        Dim strGtyp As String = i_oResult.oResults.Value("Gtyp").ToString
        Dim dctMissingFiles As New Dictionary(Of String, String)
        rtbDebug2.AppendText("Export files:" + vbCrLf)
        ' CheckExportFiles returns a text report and also puts an entry in dctMissingFiles for
        ' each file it finds missing. Those keys are listed again below as a summary.
        rtbDebug2.AppendText(CFExportDXFFile.CheckExportFiles(eFamily, strGtyp, dctMissingFiles))

        If dctMissingFiles.Count > 0 Then
            rtbDebug2.AppendText("Missing files summary:" + vbCrLf)
            For Each strKey As String In dctMissingFiles.Keys
                rtbDebug2.AppendText(strKey + vbCrLf)
            Next
        End If

        Return True
    End Function

    ''' <summary>
    ''' This overload takes no result and checks the export files of all devices. It is started from
    ''' bnCheckExportForAll.
    ''' </summary>
    Private Function FillDebug2Data() As Boolean
        rtbDebug2.Clear()
        Dim arrTabs(0) As Integer
        arrTabs(0) = 200
        rtbDebug2.SelectionTabs = arrTabs

        rtbDebug2.AppendText("Check Images and Export files of all devices:" + vbCrLf)
        rtbDebug2.AppendText(CFExportDXFFile.CheckAllExportFiles)

        Return True
    End Function

    <STAThreadAttribute()>
    Private Sub bnCopyAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnCopyAll.Click
        Me.Cursor = Cursors.WaitCursor
        ' Any exception from the copy is swallowed, and Finally puts the wait cursor back either
        ' way.
        Try
            m_oFacOutput.CopyToClipBoard()
        Catch ex As Exception
            'Keine Berechnungen vorhanden
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    <STAThreadAttribute()>
    Private Sub bnCopyCurrent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnCopyCurrent.Click
        ' Only the tab page that is open is copied. CopyToClipBoard with no argument is used to
        ' copy everything.
        m_oFacOutput.CopyToClipBoard(tabResult.SelectedIndex)
    End Sub

    Private Sub bnExportFiles_Click(sender As Object, e As EventArgs) Handles bnExportFiles.Click
        If grdOverview.SelectedRows.Count > 0 Then
            Dim nIndex As Integer = CInt(grdOverview.SelectedRows(0).Cells(0).Value) - 1
            Dim oDevice As CCommon.TDeviceDescription = CType(m_oResults(nIndex).oInput.Input.Value("Device"), CCommon.TDeviceDescription)
            Dim eFamily As CCommon.EFamilies = oDevice.Family
            Dim strGtyp As String = m_oResults(nIndex).oResults.Value("Gtyp").ToString
            ' Files are exported only when the dialog closes with OK. The dialog's three flags
            ' choose the DXF, STP and PDF formats.
            Using oExportFiles As New FExportFileSelection
                If oExportFiles.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    CFExportDXFFile.ExportFiles(eFamily, strGtyp, oExportFiles.ExportDXF, oExportFiles.ExportSTP, oExportFiles.ExportPDF)
                End If
            End Using
        End If
    End Sub

    Private Sub HandleNew(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsBnNew.Click, miFileNew.Click
        Using oDlg As New FProjectData
            Dim res As DialogResult = oDlg.ShowDialog()

            ' Cancelling keeps the current project data and the dirty flag as they are.
            If res <> Windows.Forms.DialogResult.OK Then
            Else
                m_oFacProjectData = oDlg.GetProjectData()
                ' The "*" caption together with m_bDirtyFlag marks a new project that has not been
                ' saved yet.
                SetCaption("*")
                m_bDirtyFlag = True
            End If
        End Using

        FillProjectData()
    End Sub

    Private Sub HandleOpen(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsBnOpen.Click, miFileOpen.Click
        Using flg As New OpenFileDialog
            flg.Filter = CCommon.FILE_FILTER
            If flg.ShowDialog = DialogResult.OK Then
                ' Daten einlesen
                Dim strFile As String = flg.FileName

                ' After a load succeeds, the caption, the project data and every input control are
                ' restored from m_oFacInOut, in that order.
                If (m_oFacInOut.Load(strFile)) Then
                    SetCaption(strFile)
                    m_oFacProjectData = m_oFacInOut.FacProjectData
                    SetInputValues(m_oFacInOut.FacInputData)
                Else
                    MsgBox(CFRessourcenmanager.GetInstance.GetText("MsgErrorLoadProject", CFRessourcenmanager.EResourceTypes.ResText), MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, CFRessourcenmanager.GetInstance.GetText("TitelProgramm", CFRessourcenmanager.EResourceTypes.ResText))
                End If
            End If
        End Using

        FillProjectData()
    End Sub

    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsBnSaveAs.Click, miFileSaveAs.Click
        Dim oFacInput As CFInput = GetInputValues()
        ' When GetInputValues returns Nothing, no dialog is shown and nothing is saved.
        If Not IsNothing(oFacInput) Then
            Using flg As New SaveFileDialog
                flg.Filter = CCommon.FILE_FILTER

                ' Daten einlesen
                m_oFacInOut.FacInputData = oFacInput
                m_oFacInOut.FacProjectData = m_oFacProjectData

                If flg.ShowDialog = DialogResult.OK Then
                    Dim strFile As String = flg.FileName
                    If (m_oFacInOut.Save(strFile)) Then
                        SetCaption(strFile)
                        ' The dirty flag is cleared only after Save reports success.
                        m_bDirtyFlag = False
                    Else
                        MsgBox(CFRessourcenmanager.GetInstance.GetText("MsgErrorSaveProject", CFRessourcenmanager.EResourceTypes.ResText), MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, CFRessourcenmanager.GetInstance.GetText("TitelProgramm", CFRessourcenmanager.EResourceTypes.ResText))
                    End If
                End If
            End Using
        End If
    End Sub

    Private Sub cbSubLanguage_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSubLanguage.SelectedIndexChanged
        FillOutput()
    End Sub

    Private Sub grdOverview_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdOverview.ColumnHeaderMouseClick
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Dim nColumnIndex As Integer = e.ColumnIndex
            ' The sort glyph is removed from every other column, so only one column shows a
            ' direction.
            For Each oColumn As DataGridViewColumn In grdOverview.Columns
                If grdOverview.Columns.IndexOf(oColumn) <> nColumnIndex Then
                    oColumn.HeaderCell.SortGlyphDirection = SortOrder.None
                End If
            Next

            Dim c As DataGridViewColumnHeaderCell = grdOverview.Columns(nColumnIndex).HeaderCell
            ' Each click flips the direction: first ascending, then descending, then ascending
            ' again.
            If c.SortGlyphDirection <> SortOrder.Ascending Then
                c.SortGlyphDirection = SortOrder.Ascending
            Else
                c.SortGlyphDirection = SortOrder.Descending
            End If

            Dim oSort As System.Windows.Forms.SortOrder = c.SortGlyphDirection
            grdOverview.Sort(New RowComparer(nColumnIndex, oSort))
        End If
    End Sub

    ''' <summary>
    ''' Orders grid rows by one column. When both cells parse as Double they compare as numbers,
    ''' otherwise as strings. Ties are broken by the first column.
    ''' </summary>
    Private Class RowComparer : Implements System.Collections.IComparer

        Private m_nSortOrder As Integer
        Private m_nSortColumn As Integer

        Public Sub New(ByVal nSortColumn As Integer, ByVal oSortOrder As SortOrder)
            m_nSortColumn = nSortColumn

            ' Descending is stored as -1 so it reverses the comparison result. Any other SortOrder
            ' sorts ascending.
            If oSortOrder = SortOrder.Descending Then
                m_nSortOrder = -1
            ElseIf oSortOrder = SortOrder.Ascending Then
                m_nSortOrder = 1
            Else
                m_nSortOrder = 1
            End If
        End Sub

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            Dim oRow1 As System.Windows.Forms.DataGridViewRow = CType(x, System.Windows.Forms.DataGridViewRow)
            Dim oRow2 As System.Windows.Forms.DataGridViewRow = CType(y, System.Windows.Forms.DataGridViewRow)
            Dim nComp As Integer
            Dim dbl1, dbl2 As Double

            ' When both cells parse, "10" sorts after "9" as numbers (1 > 0 → nComp = 1), although
            ' a string compare would place "10" first.
            If Double.TryParse(oRow1.Cells(m_nSortColumn).Value.ToString, dbl1) And Double.TryParse(oRow2.Cells(m_nSortColumn).Value.ToString, dbl2) Then
                ' Vergleichsprozedur für Zahlen
                If dbl1 = dbl2 Then
                    nComp = 0
                ElseIf dbl1 > dbl2 Then
                    nComp = 1
                Else
                    nComp = -1
                End If
            Else
                ' Vergleichsprozedur für Strings
                nComp = String.Compare(oRow1.Cells(m_nSortColumn).Value.ToString, oRow2.Cells(m_nSortColumn).Value.ToString)
            End If

            ' The tie-break on column 0 is not multiplied by m_nSortOrder, so equal rows keep the
            ' same first-column order in both directions.
            If nComp = 0 Then
                nComp = String.Compare(oRow1.Cells(0).Value.ToString, oRow2.Cells(0).Value.ToString)
                Return nComp * 1
            Else
                Return nComp * m_nSortOrder
            End If
        End Function
    End Class

    Private Sub bnCheckExportForAll_Click(sender As Object, e As EventArgs) Handles bnCheckExportForAll.Click
        FillDebug2Data()
    End Sub

    Private Sub bnPaint_Click(sender As Object, e As EventArgs) Handles bnPaint.Click
        ' Resource base name built from the form's namespace, e.g. Milazo.RenteRa.HXDiagram.
        Dim strProjectName As String = $"{Me.GetType().Namespace}.{"HXDiagram"}"
        ' The image is read from the assembly's resources under the name "hxdiagram", with the
        ' base name built above.
        Dim mgr As Resources.ResourceManager = New Resources.ResourceManager(strProjectName, Me.GetType().Assembly)
        Dim imgResource As Image = CType(mgr.GetObject("hxdiagram"), Image)

        Dim pen As Pen = New Pen(Brushes.Red, 10)
        Dim font As Font = New Font("Arial", 10)

        Using g As Graphics = Graphics.FromImage(imgResource)
            ' Two red vertical lines, 10 wide, are drawn from y 300 to 600 at x 300 and x 400,
            ' with the label placed at their top-left point.
            g.DrawLine(pen, 300, 300, 300, 600)
            g.DrawLine(pen, 400, 300, 400, 600)
            g.DrawString("T_AUL", font, SystemBrushes.WindowText, New Point(300, 300))
        End Using
        pen.Dispose()
        font.Dispose()

        ' The drawn image passes through the system clipboard and replaces whatever the user had
        ' copied there.
        Clipboard.Clear()
        Clipboard.SetImage(imgResource)

        rtbHXDiagram.Clear()
        ' The box is made editable only while pasting, so Paste can insert the image, and then
        ' goes back to read-only.
        rtbHXDiagram.ReadOnly = False
        If (Clipboard.ContainsImage()) Then
            rtbHXDiagram.Paste()
        End If
        rtbHXDiagram.ReadOnly = True
        imgResource.Dispose()
    End Sub

    Private Sub bnEncrypt_Click(sender As Object, e As EventArgs) Handles bnEncrypt.Click
        ' A new CSecurity is created on each click. The buttons that call these handlers are
        ' enabled only while chkActiveSecurity is checked.
        Dim oSecurity As New CSecurity
        txtEncyptEncypted.Text = oSecurity.Encrypt(txtEncyptPlain.Text)
    End Sub

    Private Sub bnDecrypt_Click(sender As Object, e As EventArgs) Handles bnDecrypt.Click
        Dim oSecurity As New CSecurity
        txtDecryptPlain.Text = oSecurity.Decrypt(txtDecryptDecrypted.Text)
    End Sub

    Private Sub chkActiveSecurity_CheckedChanged(sender As Object, e As EventArgs) Handles chkActiveSecurity.CheckedChanged
        bnEncrypt.Enabled = chkActiveSecurity.Checked
        bnDecrypt.Enabled = chkActiveSecurity.Checked
    End Sub

    Private Sub chkActiveSecurity_MouseClick(sender As Object, e As MouseEventArgs) Handles chkActiveSecurity.MouseClick
        ' The click has already toggled the box. Its new state is read, and the box is then forced
        ' off, so it can only be turned on through a password dialog that returns OK.
        Dim bIsChecked As Boolean = CType(sender, CheckBox).Checked
        CType(sender, CheckBox).Checked = False

        ' Wird die CheckBox aktiviert, so muss die Password-Abfrage durchgeführt werden.
        If bIsChecked Then
            Using oSecurityDlg As New FSecurity
                If oSecurityDlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    CType(sender, CheckBox).Checked = True
                End If
            End Using
        End If
    End Sub

End Class
