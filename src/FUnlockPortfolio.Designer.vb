<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FUnlockPortfolio
    Inherits Milazo.RenteRa.UForm

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.pnlMain = New System.Windows.Forms.TableLayoutPanel
        Me.lblFillPortfolioKey = New Milazo.RenteRa.ULabel(Me.components)
        Me.txtKey = New System.Windows.Forms.TextBox
        Me.bnValidateKey = New Milazo.RenteRa.UButton(Me.components)
        Me.bnOK = New Milazo.RenteRa.UButton(Me.components)
        Me.bnCancel = New Milazo.RenteRa.UButton(Me.components)
        Me.lblResult = New System.Windows.Forms.Label
        Me.pnlMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.ColumnCount = 6
        Me.pnlMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.pnlMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.pnlMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.pnlMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 115.0!))
        Me.pnlMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 115.0!))
        Me.pnlMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.pnlMain.Controls.Add(Me.lblFillPortfolioKey, 1, 0)
        Me.pnlMain.Controls.Add(Me.txtKey, 1, 1)
        Me.pnlMain.Controls.Add(Me.bnValidateKey, 4, 1)
        Me.pnlMain.Controls.Add(Me.bnOK, 4, 3)
        Me.pnlMain.Controls.Add(Me.bnCancel, 3, 3)
        Me.pnlMain.Controls.Add(Me.lblResult, 1, 2)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.RowCount = 5
        Me.pnlMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.pnlMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.pnlMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.pnlMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.pnlMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.pnlMain.Size = New System.Drawing.Size(437, 132)
        Me.pnlMain.TabIndex = 0
        '
        'lblFillPortfolioKey
        '
        Me.lblFillPortfolioKey.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblFillPortfolioKey.AutoSize = True
        Me.pnlMain.SetColumnSpan(Me.lblFillPortfolioKey, 3)
        Me.lblFillPortfolioKey.Location = New System.Drawing.Point(23, 17)
        Me.lblFillPortfolioKey.Name = "lblFillPortfolioKey"
        Me.lblFillPortfolioKey.Size = New System.Drawing.Size(143, 13)
        Me.lblFillPortfolioKey.TabIndex = 1
        Me.lblFillPortfolioKey.Text = "Portfolio Schlüssel eingeben:"
        Me.lblFillPortfolioKey.TextDef = "Portfolio Schlüssel eingeben:"
        Me.lblFillPortfolioKey.TextId = "LblPortfolioKeyEingeben"
        '
        'txtKey
        '
        Me.pnlMain.SetColumnSpan(Me.txtKey, 3)
        Me.txtKey.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtKey.Location = New System.Drawing.Point(23, 33)
        Me.txtKey.Name = "txtKey"
        Me.txtKey.Size = New System.Drawing.Size(275, 20)
        Me.txtKey.TabIndex = 2
        '
        'bnValidateKey
        '
        Me.bnValidateKey.Dock = System.Windows.Forms.DockStyle.Fill
        Me.bnValidateKey.Location = New System.Drawing.Point(304, 33)
        Me.bnValidateKey.Name = "bnValidateKey"
        Me.bnValidateKey.Size = New System.Drawing.Size(109, 26)
        Me.bnValidateKey.TabIndex = 3
        Me.bnValidateKey.Text = "Überprüfen..."
        Me.bnValidateKey.TextDef = "Überprüfen..."
        Me.bnValidateKey.TextId = "BnValidateKey"
        Me.bnValidateKey.UseVisualStyleBackColor = True
        '
        'bnOK
        '
        Me.bnOK.Dock = System.Windows.Forms.DockStyle.Fill
        Me.bnOK.Location = New System.Drawing.Point(304, 89)
        Me.bnOK.Name = "bnOK"
        Me.bnOK.Size = New System.Drawing.Size(109, 26)
        Me.bnOK.TabIndex = 4
        Me.bnOK.Text = "Ok"
        Me.bnOK.TextDef = "Ok"
        Me.bnOK.TextId = "BnOK"
        Me.bnOK.UseVisualStyleBackColor = True
        '
        'bnCancel
        '
        Me.bnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bnCancel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.bnCancel.Location = New System.Drawing.Point(189, 89)
        Me.bnCancel.Name = "bnCancel"
        Me.bnCancel.Size = New System.Drawing.Size(109, 26)
        Me.bnCancel.TabIndex = 5
        Me.bnCancel.Text = "Abbrechen"
        Me.bnCancel.TextDef = "Abbrechen"
        Me.bnCancel.TextId = "BnAbbrechen"
        Me.bnCancel.UseVisualStyleBackColor = True
        '
        'lblResult
        '
        Me.lblResult.AutoSize = True
        Me.pnlMain.SetColumnSpan(Me.lblResult, 2)
        Me.lblResult.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblResult.Location = New System.Drawing.Point(23, 62)
        Me.lblResult.Name = "lblResult"
        Me.lblResult.Size = New System.Drawing.Size(160, 24)
        Me.lblResult.TabIndex = 6
        Me.lblResult.Text = "?"
        '
        'FUnlockPortfolio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.bnCancel
        Me.ClientSize = New System.Drawing.Size(437, 132)
        Me.Controls.Add(Me.pnlMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FUnlockPortfolio"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Portfolio freischalten"
        Me.TextDef = "Portfolio freischalten"
        Me.TextId = "FrmUnlockPortfolio"
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlMain As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblFillPortfolioKey As Milazo.RenteRa.ULabel
    Friend WithEvents txtKey As System.Windows.Forms.TextBox
    Friend WithEvents bnValidateKey As Milazo.RenteRa.UButton
    Friend WithEvents bnOK As Milazo.RenteRa.UButton
    Friend WithEvents bnCancel As Milazo.RenteRa.UButton
    Friend WithEvents lblResult As System.Windows.Forms.Label
End Class
