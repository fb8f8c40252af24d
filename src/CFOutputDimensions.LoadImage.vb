Option Explicit On
Option Strict On

Partial Public Class CFOutputDimensions

    Public Sub New(ByVal i_nTabIndex As Integer, ByVal io_rtbText As RichTextBox)
        MyBase.New(i_nTabIndex, io_rtbText, CFRessourcenmanager.EResourceTypes.ResOutputDimensions)
    End Sub

    ''' <summary>
    ''' Shows the unit's drawing from the Dimensions resource, scaled to the box width, and keeps
    ''' it as RtbImage for the clipboard copy. Without that picture the "NA" picture is shown, or
    ''' the not-implemented text when there is none either; both return False.
    ''' </summary>
    Private Function LoadImageToRtb(ByVal i_strImage As String) As Boolean
        Dim bFound As Boolean = True
        Dim oImage As Image = CFRessourcenmanager.GetInstance().Image(i_strImage)
        If IsNothing(oImage) Then
            bFound = False
            oImage = CFRessourcenmanager.GetInstance().Image("NA")
            If IsNothing(oImage) Then
                AddNotImplemented()
                Return False
            End If
        End If

        Dim nWidth As Integer = m_rtbText.ClientSize.Width - SystemInformation.VerticalScrollBarWidth
        If nWidth > 0 Then
            oImage = CFRessourcenmanager.ResizeBild(oImage, nWidth)
        End If
        m_oRtbImage = oImage

        ' The box is ReadOnly, and Paste needs it writable for a moment (as bnPaint_Click does).
        Clipboard.SetImage(oImage)
        Dim bReadOnly As Boolean = m_rtbText.ReadOnly
        m_rtbText.ReadOnly = False
        m_rtbText.Select(m_rtbText.TextLength, 0)
        Dim nLength As Integer = m_rtbText.TextLength
        m_rtbText.Paste()
        ' A box that takes no bitmap from the clipboard (Mono's) gets the picture as PNG in RTF.
        If m_rtbText.TextLength = nLength Then
            Using oStream As New IO.MemoryStream()
                oImage.Save(oStream, Imaging.ImageFormat.Png)
                m_rtbText.SelectedRtf = String.Format("{{\rtf1{{\pict\pngblip\picw{0}\pich{1} {2}}}}}", oImage.Width, oImage.Height, BitConverter.ToString(oStream.ToArray()).Replace("-", ""))
            End Using
        End If
        m_rtbText.ReadOnly = bReadOnly
        Return bFound
    End Function

End Class
