' Shows the PDF sheet of the calculated device on an output tab. FillData takes the family and
' type from the calculation result and resolves the PDF file in the DXF-STP-PDF folder. It stores
' the file as a URL in m_strPDFUrl and writes either that URL or a not-found message into the text
' box. The embedded browser loads the stored URL only when Navigate runs, which happens through
' the show button or ClearData.
Imports System.IO

Partial Public Class CFOutputPDF
    Inherits CFRichTextBoxBase
    Implements IOutput

    Private WithEvents m_bnShowButton As System.Windows.Forms.Button
    Private m_wbPDF As System.Windows.Forms.WebBrowser
    Private m_strPDFUrl As String

    Public Sub New(ByVal i_nTabIndex As Integer, _
                   ByVal io_rtbPDF As System.Windows.Forms.RichTextBox, _
                   ByVal io_bnShowPDF As Button, _
                   ByVal io_wbPDF As WebBrowser)
        MyBase.New(i_nTabIndex, io_rtbPDF, CFRessourcenmanager.EResourceTypes.ResText)
        m_bnShowButton = io_bnShowPDF
        m_wbPDF = io_wbPDF
        m_strPDFUrl = ""
    End Sub

    Public Overrides ReadOnly Property TabIndex() As Integer Implements IOutput.TabIndex
        Get
            Return MyBase.TabIndex
        End Get
    End Property

    Public ReadOnly Property RtbType() As ERtbType Implements IOutput.RtbType
        Get
            Return ERtbType.Text
        End Get
    End Property

    Public Overrides ReadOnly Property RtbTextBox() As System.Windows.Forms.RichTextBox Implements IOutput.RtbTextBox
        Get
            Return MyBase.RtbTextBox
        End Get
    End Property
    Public Overrides ReadOnly Property RtbImage() As System.Drawing.Image Implements IOutput.RtbImage
        Get
            Return MyBase.RtbImage
        End Get
    End Property

    Public Sub ClearData() Implements IOutput.ClearData
        Me.Clear()
        m_strPDFUrl = ""
        ' Runs after the URL is reset, so the browser is emptied with about:blank instead of
        ' keeping the previous PDF.
        Me.Navigate()
    End Sub

    Public Function FillData(ByVal i_oResult As CFCalculate.TResult, ByVal i_eSubLanguage As CFRessourcenmanager.ESubLanguage) As Boolean Implements IOutput.FillData
        Dim oDeviceDescription As CCommon.TDeviceDescription = CType(i_oResult.oInput.Input.Value("Device"), CCommon.TDeviceDescription)
        Dim eFamily As CCommon.EFamilies = oDeviceDescription.Family
        Dim strGtyp As String = CStr(i_oResult.oResults.Value("Gtyp"))
        Dim bIsPdfFileAvailable As Boolean = True
        Dim strPdfFolder As String = Path.Combine(Application.StartupPath, CFExportDXFFile.FILE_DIRECTORY)
        Dim strPdfFile As String = CFDataCommon.GetExportFile(eFamily, strGtyp, CCommon.EExportFileTypes.PDF)
        Dim astrPdfFiles As String() = CFDataCommon.GetExportFileOptionen(eFamily, strGtyp, CCommon.EExportFileTypes.PDF)
        ' If no PDF name is configured, the path is just the folder, and File.Exists returns False
        ' for a directory, so the not-found branch is taken.
        Dim strPdfFilePath As String = Path.Combine(strPdfFolder, strPdfFile)

        If IO.File.Exists(strPdfFilePath) Then
            m_strPDFUrl = Me.GetURL(strPdfFilePath)
            m_rtbText.Text = m_strPDFUrl
        Else
            ' The URL is cleared on failure so that a later Navigate shows a blank page rather
            ' than the previous device's PDF.
            m_strPDFUrl = ""
            m_rtbText.Text = String.Format("file not found - {0}", strPdfFilePath)
            Return False
        End If
        Return True
    End Function

    Private Function GetURL(ByVal i_strFileName As String) As String
        Dim url As New Uri(i_strFileName)
        Return String.Format("file:///{0}", url.AbsolutePath)
    End Function

    Public Overrides Sub LockUpdates() Implements IOutput.LockUpdates
        MyBase.LockUpdates()
    End Sub

    Public Overrides Sub UnlockUpdates() Implements IOutput.UnlockUpdates
        MyBase.UnlockUpdates()
    End Sub

    ''' <summary>
    ''' Hides the browser while the new address is set and shows it again afterwards. An empty URL
    ''' maps to about:blank.
    ''' </summary>
    Public Sub Navigate()
        m_wbPDF.Hide()
        If m_strPDFUrl.Length = 0 Then
            m_wbPDF.Navigate("about:blank")
        Else
            m_wbPDF.Navigate(m_strPDFUrl)
        End If
        m_wbPDF.Show()
    End Sub

    Private Sub m_bnShowButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_bnShowButton.Click
        Navigate()
    End Sub

End Class
