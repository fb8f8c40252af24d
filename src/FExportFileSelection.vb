''' <summary>
''' Dialog that chooses the file types to export for the selected unit. The caller reads the
''' choice after OK.
''' </summary>
Public Class FExportFileSelection

    Public ReadOnly Property ExportDXF() As Boolean
        Get
            Return chkDXF.Checked
        End Get
    End Property

    Public ReadOnly Property ExportSTP() As Boolean
        Get
            Return chkSTP.Checked
        End Get
    End Property

    Public ReadOnly Property ExportPDF() As Boolean
        Get
            Return chkPDF.Checked
        End Get
    End Property

    Private Sub FExportFileSelection_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CHelper.UpdateLanguage(Me)
        ' Group box and check boxes are no ILanguage controls, so their texts are set here.
        grbFileTypes.Text = CFRessourcenmanager.GetInstance.GetText("GrbFileTypes", CFRessourcenmanager.EResourceTypes.ResText)
        chkDXF.Text = CFRessourcenmanager.GetInstance.GetText("ChkDXF", CFRessourcenmanager.EResourceTypes.ResText)
        chkSTP.Text = CFRessourcenmanager.GetInstance.GetText("ChkSTP", CFRessourcenmanager.EResourceTypes.ResText)
        chkPDF.Text = CFRessourcenmanager.GetInstance.GetText("ChkPDF", CFRessourcenmanager.EResourceTypes.ResText)
    End Sub

End Class
