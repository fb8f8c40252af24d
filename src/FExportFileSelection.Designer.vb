<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FExportFileSelection
    Inherits Milazo.RenteRa.UForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.pnlMain = New System.Windows.Forms.TableLayoutPanel
        Me.grbFileTypes = New System.Windows.Forms.GroupBox
        Me.chkDXF = New System.Windows.Forms.CheckBox
        Me.chkSTP = New System.Windows.Forms.CheckBox
        Me.chkPDF = New System.Windows.Forms.CheckBox
        Me.bnOK = New Milazo.RenteRa.UButton(Me.components)
        Me.bnCancel = New Milazo.RenteRa.UButton(Me.components)
        Me.pnlMain.SuspendLayout()
        Me.grbFileTypes.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.ColumnCount = 3
        Me.pnlMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.pnlMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 115.0!))
        Me.pnlMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 115.0!))
        Me.pnlMain.Controls.Add(Me.grbFileTypes, 0, 0)
        Me.pnlMain.Controls.Add(Me.bnCancel, 1, 1)
        Me.pnlMain.Controls.Add(Me.bnOK, 2, 1)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.RowCount = 2
        Me.pnlMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.pnlMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 38.0!))
        Me.pnlMain.Size = New System.Drawing.Size(384, 156)
        Me.pnlMain.TabIndex = 0
        '
        'grbFileTypes
        '
        Me.pnlMain.SetColumnSpan(Me.grbFileTypes, 3)
        Me.grbFileTypes.Controls.Add(Me.chkDXF)
        Me.grbFileTypes.Controls.Add(Me.chkSTP)
        Me.grbFileTypes.Controls.Add(Me.chkPDF)
        Me.grbFileTypes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grbFileTypes.Location = New System.Drawing.Point(3, 3)
        Me.grbFileTypes.Name = "grbFileTypes"
        Me.grbFileTypes.Size = New System.Drawing.Size(378, 112)
        Me.grbFileTypes.TabIndex = 1
        Me.grbFileTypes.TabStop = False
        Me.grbFileTypes.Text = "Exportieren als"
        '
        'chkDXF
        '
        Me.chkDXF.AutoSize = True
        Me.chkDXF.Location = New System.Drawing.Point(15, 25)
        Me.chkDXF.Name = "chkDXF"
        Me.chkDXF.Size = New System.Drawing.Size(235, 17)
        Me.chkDXF.TabIndex = 2
        Me.chkDXF.Text = "DXF-Datei (nur bei den Dachventilatoren)"
        Me.chkDXF.UseVisualStyleBackColor = True
        '
        'chkSTP
        '
        Me.chkSTP.AutoSize = True
        Me.chkSTP.Location = New System.Drawing.Point(15, 52)
        Me.chkSTP.Name = "chkSTP"
        Me.chkSTP.Size = New System.Drawing.Size(66, 17)
        Me.chkSTP.TabIndex = 3
        Me.chkSTP.Text = "Step File"
        Me.chkSTP.UseVisualStyleBackColor = True
        '
        'chkPDF
        '
        Me.chkPDF.AutoSize = True
        Me.chkPDF.Location = New System.Drawing.Point(15, 79)
        Me.chkPDF.Name = "chkPDF"
        Me.chkPDF.Size = New System.Drawing.Size(65, 17)
        Me.chkPDF.TabIndex = 4
        Me.chkPDF.Text = "PDF-Datei"
        Me.chkPDF.UseVisualStyleBackColor = True
        '
        'bnOK
        '
        Me.bnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.bnOK.Dock = System.Windows.Forms.DockStyle.Fill
        Me.bnOK.Location = New System.Drawing.Point(272, 121)
        Me.bnOK.Name = "bnOK"
        Me.bnOK.Size = New System.Drawing.Size(109, 32)
        Me.bnOK.TabIndex = 6
        Me.bnOK.Text = "Ok"
        Me.bnOK.TextDef = "Ok"
        Me.bnOK.TextId = "BnOK"
        Me.bnOK.UseVisualStyleBackColor = True
        '
        'bnCancel
        '
        Me.bnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bnCancel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.bnCancel.Location = New System.Drawing.Point(157, 121)
        Me.bnCancel.Name = "bnCancel"
        Me.bnCancel.Size = New System.Drawing.Size(109, 32)
        Me.bnCancel.TabIndex = 5
        Me.bnCancel.Text = "Abbrechen"
        Me.bnCancel.TextDef = "Abbrechen"
        Me.bnCancel.TextId = "BnAbbrechen"
        Me.bnCancel.UseVisualStyleBackColor = True
        '
        'FExportFileSelection
        '
        Me.AcceptButton = Me.bnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.bnCancel
        Me.ClientSize = New System.Drawing.Size(384, 156)
        Me.Controls.Add(Me.pnlMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FExportFileSelection"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Exportieren der Dateien"
        Me.TextDef = "Exportieren der Dateien"
        Me.TextId = "FrmExportFiles"
        Me.pnlMain.ResumeLayout(False)
        Me.grbFileTypes.ResumeLayout(False)
        Me.grbFileTypes.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlMain As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents grbFileTypes As System.Windows.Forms.GroupBox
    Friend WithEvents chkDXF As System.Windows.Forms.CheckBox
    Friend WithEvents chkSTP As System.Windows.Forms.CheckBox
    Friend WithEvents chkPDF As System.Windows.Forms.CheckBox
    Friend WithEvents bnOK As Milazo.RenteRa.UButton
    Friend WithEvents bnCancel As Milazo.RenteRa.UButton
End Class
