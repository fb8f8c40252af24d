' Drives the eight result panes of the form as one group: the constructor builds one output object
' per pane, and the other methods loop over them to clear, fill or copy to the clipboard. The
' array order matters, since FillProjectData takes the first element as the project data pane.
' Each fill is bracketed by LockUpdates and UnlockUpdates, so a pane is unlocked again even when
' filling throws. The clipboard methods assemble pane contents in a hidden RichTextBox and copy
' that, replacing whatever the clipboard held.
Option Explicit On

Imports System.Windows.Forms
Imports System.Security.Permissions
Imports System.Threading
Imports System.Drawing
Imports System.IO

Public Class CFOutput

    ''' <summary>
    ''' Set once by the constructor; CopyToClipBoard matches panes to tabs through each element's
    ''' TabIndex, while FillProjectData relies on position 0.
    ''' </summary>
    Private m_oFacOutputs() As IOutput


    Public Sub New(ByVal i_nIndexProjectData As Integer, ByVal io_rtbProjectData As RichTextBox,
                  ByVal i_nIndexInputData As Integer, ByVal io_rtbInputData As RichTextBox,
                   ByVal i_nIndexTechnicalData As Integer, ByVal io_rtbTechnicalData As RichTextBox,
                   ByVal i_nIndexSpecification As Integer, ByVal io_rtbSpecification As RichTextBox,
                   ByVal i_nIndexOptions As Integer, ByVal io_rtbOptions As RichTextBox,
                   ByVal i_nIndexControl As Integer, ByVal io_rtbControl As RichTextBox,
                   ByVal i_nIndexDimensions As Integer, ByVal io_rtbDimensions As RichTextBox,
                   ByVal i_nIndexPDF As Integer, ByVal io_rtbPDF As RichTextBox, ByVal io_bnShowPDF As Button,
                   ByVal io_wbPDF As WebBrowser)

        m_oFacOutputs = {New CFOutputProjectData(i_nIndexProjectData, io_rtbProjectData),
                        New CFOutputInputData(i_nIndexInputData, io_rtbInputData),
                        New CFOutputTechnicalData(i_nIndexTechnicalData, io_rtbTechnicalData),
                        New CFOutputSpecification(i_nIndexSpecification, io_rtbSpecification),
                        New CFOutputOptions(i_nIndexOptions, io_rtbOptions),
                        New CFOutputControl(i_nIndexControl, io_rtbControl),
                        New CFOutputDimensions(i_nIndexDimensions, io_rtbDimensions),
                        New CFOutputPDF(i_nIndexPDF, io_rtbPDF, io_bnShowPDF, io_wbPDF)}


    End Sub

    Public Sub Clear()
        For Each oOutput As IOutput In m_oFacOutputs
            oOutput.ClearData()
        Next
    End Sub

    ''' <summary>
    ''' Fills every pane even after one returns False, because And does not short-circuit; the
    ''' result is True only if all panes report success. An exception unlocks the failing pane and
    ''' stops the loop, leaving later panes unfilled.
    ''' </summary>
    Public Function FillData(ByVal i_oResult As CFCalculate.TResult,
                                ByVal i_eSubLanguage As CFRessourcenmanager.ESubLanguage) As Boolean
        Dim bResult As Boolean = True
        For Each oOutput As IOutput In m_oFacOutputs
            Try
                oOutput.LockUpdates()
                bResult = bResult And oOutput.FillData(i_oResult, i_eSubLanguage)
                oOutput.UnLockUpdates()

            Catch ex As Exception
                oOutput.UnLockUpdates()
                Throw ex
            End Try
        Next

        Return bResult
    End Function


    Public Function FillProjectData(ByVal i_oProjectData As CFProjectData,
                ByVal i_eSubLanguage As CFRessourcenmanager.ESubLanguage) As Boolean
        Dim bResult As Boolean = True

        Dim oProjectData As CFOutputProjectData
        ' Relies on the constructor placing the project data pane first; changing the array order
        ' breaks this cast.
        oProjectData = CType(m_oFacOutputs(0), CFOutputProjectData)

        Try
            oProjectData.LockUpdates()
            oProjectData.ClearData()
            bResult = bResult And oProjectData.FillData(i_oProjectData, i_eSubLanguage)
            oProjectData.UnlockUpdates()
        Catch ex As Exception
            oProjectData.UnlockUpdates()
            Throw ex
        End Try
        Return bResult
    End Function

    ''' <summary>
    ''' Kopieren eines Outputbereiches in die Winodows Zwischenablage
    ''' </summary>
    ''' <param name="i_nIndex">TabIndex des RichTextBox-Controls</param>
    ''' <returns>Erfolg</returns>
    Public Function CopyToClipBoard(ByVal i_nIndex As Integer) As Boolean
        Try
            For Each oOutput As IOutput In m_oFacOutputs
                ' Only the first pane whose TabIndex matches is copied; with no match the method
                ' returns False and leaves the clipboard untouched.
                If oOutput.TabIndex = i_nIndex Then
                    Clipboard.Clear()
                    ' A matching pane without a text box still counts as success, even though the
                    ' clipboard has just been emptied.
                    If (IsNothing(oOutput.RtbTextBox)) Then
                        Return True
                    End If

                    ' Mono's SelectAll selects nothing right after text was appended.
                    oOutput.RtbTextBox.Select(0, oOutput.RtbTextBox.TextLength)

                    oOutput.RtbTextBox.Copy()

                    ' Deselect the RTB text.
                    oOutput.RtbTextBox.Select(0, 0)

                    Return True

                End If

            Next
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Kopiert den gesamten Ergebnis-Output in die Windows Zwischenablage
    ''' Nur einzelnen Section-based Outputs
    ''' </summary>
    <STAThread()> Public Function CopyToClipBoard2() As Boolean
        ' Hidden buffer that collects the panes' RTF; the Finally block disposes it whatever the
        ' outcome.
        Dim rtbBuffer As New RichTextBox

        Try
            Clipboard.Clear()
            rtbBuffer.Clear()


            For Each oOutput As IOutput In m_oFacOutputs
                If Not (IsNothing(oOutput.RtbTextBox)) Then
                    ' An empty selection at the end, before SelectedRtf is assigned, appends each
                    ' pane after the previous ones instead of replacing them.
                    rtbBuffer.Select(rtbBuffer.TextLength, 0)
                    Thread.Sleep(200)
                    rtbBuffer.SelectedRtf = oOutput.RtbTextBox.Rtf
                End If
            Next

            Clipboard.Clear()
            rtbBuffer.SelectAll()
            rtbBuffer.Copy()

            Return True
        Catch ex As Exception
            Return False
        Finally
            rtbBuffer.Dispose()
            rtbBuffer = Nothing
        End Try

    End Function


    ''' <summary>
    ''' Kopiert den gesamten Ergebnis-Output in die Windows Zwischenablage
    ''' inkl. PNG-Graphics
    ''' </summary>
    ''' <remarks>Siehe auch http://bytes.com/topic/net/insights/908882-how-put-png-transparency-into-clipboard-using-manageddirectx-without-interop</remarks>
    <STAThread()> Public Function CopyToClipBoard() As Boolean

        Try
            Using rtbBuffer As New RichTextBox

                rtbBuffer.ReadOnly = False
                rtbBuffer.Clear()


                For Each oOutput As IOutput In m_oFacOutputs
                    If Not (IsNothing(oOutput.RtbTextBox)) Then

                        ' Text panes are appended as RTF. Image panes have no RTF to copy, so
                        ' their picture goes through the clipboard and is pasted into the buffer.
                        Select Case oOutput.RtbType

                            Case CFRichTextBoxBase.ERtbType.Text

                                rtbBuffer.Select(rtbBuffer.TextLength + 1, 0)
                                Thread.Sleep(200)
                                rtbBuffer.SelectedRtf = oOutput.RtbTextBox.Rtf
                                rtbBuffer.Refresh()

                            Case CFRichTextBoxBase.ERtbType.Image

                                If (Not oOutput.RtbImage Is Nothing) Then

                                    Using stream As New MemoryStream()
                                        ' The image is encoded as PNG in memory and put on the
                                        ' clipboard under the format name PNG just before the
                                        ' buffer's Paste, so these calls must keep this order. The
                                        ' second argument keeps the data on the clipboard after
                                        ' the application exits.
                                        oOutput.RtbImage.Save(stream, System.Drawing.Imaging.ImageFormat.Png)

                                        Dim myDataObject = New DataObject()
                                        myDataObject.SetData("PNG", True, stream)
                                        Clipboard.SetDataObject(myDataObject, True)

                                        rtbBuffer.Select(rtbBuffer.TextLength + 1, 0)
                                        Thread.Sleep(200)
                                        rtbBuffer.Paste()
                                        Thread.Sleep(5000)
                                        rtbBuffer.Refresh()
                                        ' A line break after each picture keeps the next pane from
                                        ' starting on the same line.
                                        rtbBuffer.AppendText(vbNewLine)
                                        rtbBuffer.Refresh()
                                    End Using
                                End If


                        End Select


                    End If
                Next

                ' The last pasted image is still on the clipboard, so the clipboard is cleared
                ' before the whole buffer is copied as its final content.
                Clipboard.Clear()
                rtbBuffer.SelectAll()


                Thread.Sleep(200)
                rtbBuffer.Copy()

            End Using

        Catch ex As Exception
            ' Any failure gives False, and Using still disposes the buffer.
            Return False
        End Try

        Return True
    End Function

End Class
