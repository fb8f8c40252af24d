<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FProjectData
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
        Me.grbProjekt = New System.Windows.Forms.GroupBox
        Me.pnlProjekt = New System.Windows.Forms.TableLayoutPanel
        Me.lblProjektName = New Milazo.RenteRa.ULabel(Me.components)
        Me.txtProjektName = New System.Windows.Forms.TextBox
        Me.lblProjektNummer = New Milazo.RenteRa.ULabel(Me.components)
        Me.txtProjektNummer = New System.Windows.Forms.TextBox
        Me.lblProjektDatum = New Milazo.RenteRa.ULabel(Me.components)
        Me.txtProjektDatum = New System.Windows.Forms.TextBox
        Me.lblProjektInformation = New Milazo.RenteRa.ULabel(Me.components)
        Me.txtProjektInformation = New System.Windows.Forms.TextBox
        Me.grbKunde = New System.Windows.Forms.GroupBox
        Me.pnlKunde = New System.Windows.Forms.TableLayoutPanel
        Me.lblKundeFirma = New Milazo.RenteRa.ULabel(Me.components)
        Me.txtKundeFirma = New System.Windows.Forms.TextBox
        Me.lblKundeAnsprechpartner = New Milazo.RenteRa.ULabel(Me.components)
        Me.txtKundeAnsprechpartner = New System.Windows.Forms.TextBox
        Me.lblKundeStrasse = New Milazo.RenteRa.ULabel(Me.components)
        Me.txtKundeStrasse = New System.Windows.Forms.TextBox
        Me.lblKundePLZ = New Milazo.RenteRa.ULabel(Me.components)
        Me.txtKundePLZ = New System.Windows.Forms.TextBox
        Me.lblKundeOrt = New Milazo.RenteRa.ULabel(Me.components)
        Me.txtKundeOrt = New System.Windows.Forms.TextBox
        Me.lblKundeLand = New Milazo.RenteRa.ULabel(Me.components)
        Me.txtKundeLand = New System.Windows.Forms.TextBox
        Me.lblKundeTelefon = New Milazo.RenteRa.ULabel(Me.components)
        Me.txtKundeTelefon = New System.Windows.Forms.TextBox
        Me.lblKundeFax = New Milazo.RenteRa.ULabel(Me.components)
        Me.txtKundeFax = New System.Windows.Forms.TextBox
        Me.lblKundeEmail = New Milazo.RenteRa.ULabel(Me.components)
        Me.txtKundeEmail = New System.Windows.Forms.TextBox
        Me.grbBauherr = New System.Windows.Forms.GroupBox
        Me.pnlBauherr = New System.Windows.Forms.TableLayoutPanel
        Me.lblBauherrFirma = New Milazo.RenteRa.ULabel(Me.components)
        Me.txtBauherrFirma = New System.Windows.Forms.TextBox
        Me.lblBauherrAnsprechpartner = New Milazo.RenteRa.ULabel(Me.components)
        Me.txtBauherrAnsprechpartner = New System.Windows.Forms.TextBox
        Me.lblBauherrStrasse = New Milazo.RenteRa.ULabel(Me.components)
        Me.txtBauherrStrasse = New System.Windows.Forms.TextBox
        Me.lblBauherrPLZ = New Milazo.RenteRa.ULabel(Me.components)
        Me.txtBauherrPLZ = New System.Windows.Forms.TextBox
        Me.lblBauherrOrt = New Milazo.RenteRa.ULabel(Me.components)
        Me.txtBauherrOrt = New System.Windows.Forms.TextBox
        Me.lblBauherrLand = New Milazo.RenteRa.ULabel(Me.components)
        Me.txtBauherrLand = New System.Windows.Forms.TextBox
        Me.lblBauherrTelefon = New Milazo.RenteRa.ULabel(Me.components)
        Me.txtBauherrTelefon = New System.Windows.Forms.TextBox
        Me.lblBauherrFax = New Milazo.RenteRa.ULabel(Me.components)
        Me.txtBauherrFax = New System.Windows.Forms.TextBox
        Me.lblBauherrEmail = New Milazo.RenteRa.ULabel(Me.components)
        Me.txtBauherrEmail = New System.Windows.Forms.TextBox
        Me.grbPlaner = New System.Windows.Forms.GroupBox
        Me.pnlPlaner = New System.Windows.Forms.TableLayoutPanel
        Me.lblPlanerFirma = New Milazo.RenteRa.ULabel(Me.components)
        Me.txtPlanerFirma = New System.Windows.Forms.TextBox
        Me.lblPlanerAnsprechpartner = New Milazo.RenteRa.ULabel(Me.components)
        Me.txtPlanerAnsprechpartner = New System.Windows.Forms.TextBox
        Me.lblPlanerStrasse = New Milazo.RenteRa.ULabel(Me.components)
        Me.txtPlanerStrasse = New System.Windows.Forms.TextBox
        Me.lblPlanerPLZ = New Milazo.RenteRa.ULabel(Me.components)
        Me.txtPlanerPLZ = New System.Windows.Forms.TextBox
        Me.lblPlanerOrt = New Milazo.RenteRa.ULabel(Me.components)
        Me.txtPlanerOrt = New System.Windows.Forms.TextBox
        Me.lblPlanerLand = New Milazo.RenteRa.ULabel(Me.components)
        Me.txtPlanerLand = New System.Windows.Forms.TextBox
        Me.lblPlanerTelefon = New Milazo.RenteRa.ULabel(Me.components)
        Me.txtPlanerTelefon = New System.Windows.Forms.TextBox
        Me.lblPlanerFax = New Milazo.RenteRa.ULabel(Me.components)
        Me.txtPlanerFax = New System.Windows.Forms.TextBox
        Me.lblPlanerEmail = New Milazo.RenteRa.ULabel(Me.components)
        Me.txtPlanerEmail = New System.Windows.Forms.TextBox
        Me.pnlButtons = New System.Windows.Forms.FlowLayoutPanel
        Me.bnOK = New Milazo.RenteRa.UButton(Me.components)
        Me.bnCancel = New Milazo.RenteRa.UButton(Me.components)
        Me.pnlMain.SuspendLayout()
        Me.grbProjekt.SuspendLayout()
        Me.pnlProjekt.SuspendLayout()
        Me.grbKunde.SuspendLayout()
        Me.pnlKunde.SuspendLayout()
        Me.grbBauherr.SuspendLayout()
        Me.pnlBauherr.SuspendLayout()
        Me.grbPlaner.SuspendLayout()
        Me.pnlPlaner.SuspendLayout()
        Me.pnlButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.ColumnCount = 2
        Me.pnlMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.pnlMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.pnlMain.Controls.Add(Me.grbProjekt, 0, 0)
        Me.pnlMain.Controls.Add(Me.grbKunde, 1, 0)
        Me.pnlMain.Controls.Add(Me.grbBauherr, 0, 1)
        Me.pnlMain.Controls.Add(Me.grbPlaner, 1, 1)
        Me.pnlMain.Controls.Add(Me.pnlButtons, 0, 2)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.RowCount = 3
        Me.pnlMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 270.0!))
        Me.pnlMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 270.0!))
        Me.pnlMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.pnlMain.Size = New System.Drawing.Size(760, 584)
        Me.pnlMain.TabIndex = 1
        '
        'grbProjekt
        '
        Me.grbProjekt.Controls.Add(Me.pnlProjekt)
        Me.grbProjekt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grbProjekt.Location = New System.Drawing.Point(3, 3)
        Me.grbProjekt.Name = "grbProjekt"
        Me.grbProjekt.Size = New System.Drawing.Size(374, 264)
        Me.grbProjekt.TabIndex = 2
        Me.grbProjekt.TabStop = False
        Me.grbProjekt.Text = "Projekt"
        '
        'pnlProjekt
        '
        Me.pnlProjekt.ColumnCount = 2
        Me.pnlProjekt.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
        Me.pnlProjekt.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.pnlProjekt.Controls.Add(Me.lblProjektName, 0, 0)
        Me.pnlProjekt.Controls.Add(Me.txtProjektName, 1, 0)
        Me.pnlProjekt.Controls.Add(Me.lblProjektNummer, 0, 1)
        Me.pnlProjekt.Controls.Add(Me.txtProjektNummer, 1, 1)
        Me.pnlProjekt.Controls.Add(Me.lblProjektDatum, 0, 2)
        Me.pnlProjekt.Controls.Add(Me.txtProjektDatum, 1, 2)
        Me.pnlProjekt.Controls.Add(Me.lblProjektInformation, 0, 3)
        Me.pnlProjekt.Controls.Add(Me.txtProjektInformation, 1, 3)
        Me.pnlProjekt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlProjekt.Location = New System.Drawing.Point(3, 16)
        Me.pnlProjekt.Name = "pnlProjekt"
        Me.pnlProjekt.RowCount = 4
        Me.pnlProjekt.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.pnlProjekt.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.pnlProjekt.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.pnlProjekt.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.pnlProjekt.Size = New System.Drawing.Size(368, 245)
        Me.pnlProjekt.TabIndex = 3
        '
        'lblProjektName
        '
        Me.lblProjektName.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblProjektName.AutoSize = True
        Me.lblProjektName.Location = New System.Drawing.Point(3, 6)
        Me.lblProjektName.Name = "lblProjektName"
        Me.lblProjektName.Size = New System.Drawing.Size(100, 13)
        Me.lblProjektName.TabIndex = 4
        Me.lblProjektName.Text = "Projektname:"
        Me.lblProjektName.TextDef = "Projektname:"
        Me.lblProjektName.TextId = "LblProjektname"
        '
        'txtProjektName
        '
        Me.txtProjektName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtProjektName.Location = New System.Drawing.Point(113, 3)
        Me.txtProjektName.Name = "txtProjektName"
        Me.txtProjektName.Size = New System.Drawing.Size(252, 20)
        Me.txtProjektName.TabIndex = 5
        '
        'lblProjektNummer
        '
        Me.lblProjektNummer.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblProjektNummer.AutoSize = True
        Me.lblProjektNummer.Location = New System.Drawing.Point(3, 32)
        Me.lblProjektNummer.Name = "lblProjektNummer"
        Me.lblProjektNummer.Size = New System.Drawing.Size(100, 13)
        Me.lblProjektNummer.TabIndex = 6
        Me.lblProjektNummer.Text = "Projektnummer:"
        Me.lblProjektNummer.TextDef = "Projektnummer:"
        Me.lblProjektNummer.TextId = "LblProjektnummer"
        '
        'txtProjektNummer
        '
        Me.txtProjektNummer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtProjektNummer.Location = New System.Drawing.Point(113, 29)
        Me.txtProjektNummer.Name = "txtProjektNummer"
        Me.txtProjektNummer.Size = New System.Drawing.Size(252, 20)
        Me.txtProjektNummer.TabIndex = 7
        '
        'lblProjektDatum
        '
        Me.lblProjektDatum.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblProjektDatum.AutoSize = True
        Me.lblProjektDatum.Location = New System.Drawing.Point(3, 58)
        Me.lblProjektDatum.Name = "lblProjektDatum"
        Me.lblProjektDatum.Size = New System.Drawing.Size(100, 13)
        Me.lblProjektDatum.TabIndex = 8
        Me.lblProjektDatum.Text = "Datum:"
        Me.lblProjektDatum.TextDef = "Datum:"
        Me.lblProjektDatum.TextId = "LblDatum"
        '
        'txtProjektDatum
        '
        Me.txtProjektDatum.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtProjektDatum.Location = New System.Drawing.Point(113, 55)
        Me.txtProjektDatum.Name = "txtProjektDatum"
        Me.txtProjektDatum.Size = New System.Drawing.Size(252, 20)
        Me.txtProjektDatum.TabIndex = 9
        '
        'lblProjektInformation
        '
        Me.lblProjektInformation.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblProjektInformation.AutoSize = True
        Me.lblProjektInformation.Location = New System.Drawing.Point(3, 81)
        Me.lblProjektInformation.Margin = New System.Windows.Forms.Padding(3, 6, 3, 0)
        Me.lblProjektInformation.Name = "lblProjektInformation"
        Me.lblProjektInformation.Size = New System.Drawing.Size(100, 13)
        Me.lblProjektInformation.TabIndex = 10
        Me.lblProjektInformation.Text = "Information"
        Me.lblProjektInformation.TextDef = "Information"
        Me.lblProjektInformation.TextId = "LblInformation"
        '
        'txtProjektInformation
        '
        Me.txtProjektInformation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtProjektInformation.Location = New System.Drawing.Point(113, 81)
        Me.txtProjektInformation.Multiline = True
        Me.txtProjektInformation.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtProjektInformation.Name = "txtProjektInformation"
        Me.txtProjektInformation.Size = New System.Drawing.Size(252, 165)
        Me.txtProjektInformation.TabIndex = 11
        '
        'grbKunde
        '
        Me.grbKunde.Controls.Add(Me.pnlKunde)
        Me.grbKunde.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grbKunde.Location = New System.Drawing.Point(383, 3)
        Me.grbKunde.Name = "grbKunde"
        Me.grbKunde.Size = New System.Drawing.Size(374, 264)
        Me.grbKunde.TabIndex = 12
        Me.grbKunde.TabStop = False
        Me.grbKunde.Text = "Adresse:"
        '
        'pnlKunde
        '
        Me.pnlKunde.ColumnCount = 2
        Me.pnlKunde.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
        Me.pnlKunde.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.pnlKunde.Controls.Add(Me.lblKundeFirma, 0, 0)
        Me.pnlKunde.Controls.Add(Me.txtKundeFirma, 1, 0)
        Me.pnlKunde.Controls.Add(Me.lblKundeAnsprechpartner, 0, 1)
        Me.pnlKunde.Controls.Add(Me.txtKundeAnsprechpartner, 1, 1)
        Me.pnlKunde.Controls.Add(Me.lblKundeStrasse, 0, 2)
        Me.pnlKunde.Controls.Add(Me.txtKundeStrasse, 1, 2)
        Me.pnlKunde.Controls.Add(Me.lblKundePLZ, 0, 3)
        Me.pnlKunde.Controls.Add(Me.txtKundePLZ, 1, 3)
        Me.pnlKunde.Controls.Add(Me.lblKundeOrt, 0, 4)
        Me.pnlKunde.Controls.Add(Me.txtKundeOrt, 1, 4)
        Me.pnlKunde.Controls.Add(Me.lblKundeLand, 0, 5)
        Me.pnlKunde.Controls.Add(Me.txtKundeLand, 1, 5)
        Me.pnlKunde.Controls.Add(Me.lblKundeTelefon, 0, 6)
        Me.pnlKunde.Controls.Add(Me.txtKundeTelefon, 1, 6)
        Me.pnlKunde.Controls.Add(Me.lblKundeFax, 0, 7)
        Me.pnlKunde.Controls.Add(Me.txtKundeFax, 1, 7)
        Me.pnlKunde.Controls.Add(Me.lblKundeEmail, 0, 8)
        Me.pnlKunde.Controls.Add(Me.txtKundeEmail, 1, 8)
        Me.pnlKunde.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlKunde.Location = New System.Drawing.Point(3, 16)
        Me.pnlKunde.Name = "pnlKunde"
        Me.pnlKunde.RowCount = 10
        Me.pnlKunde.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.pnlKunde.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.pnlKunde.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.pnlKunde.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.pnlKunde.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.pnlKunde.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.pnlKunde.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.pnlKunde.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.pnlKunde.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.pnlKunde.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.pnlKunde.Size = New System.Drawing.Size(368, 245)
        Me.pnlKunde.TabIndex = 13
        '
        'lblKundeFirma
        '
        Me.lblKundeFirma.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblKundeFirma.AutoSize = True
        Me.lblKundeFirma.Location = New System.Drawing.Point(3, 6)
        Me.lblKundeFirma.Name = "lblKundeFirma"
        Me.lblKundeFirma.Size = New System.Drawing.Size(100, 13)
        Me.lblKundeFirma.TabIndex = 14
        Me.lblKundeFirma.Text = "Firma:"
        Me.lblKundeFirma.TextDef = "Firma:"
        Me.lblKundeFirma.TextId = "LblFirma"
        '
        'txtKundeFirma
        '
        Me.txtKundeFirma.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtKundeFirma.Location = New System.Drawing.Point(113, 3)
        Me.txtKundeFirma.Name = "txtKundeFirma"
        Me.txtKundeFirma.Size = New System.Drawing.Size(252, 20)
        Me.txtKundeFirma.TabIndex = 15
        '
        'lblKundeAnsprechpartner
        '
        Me.lblKundeAnsprechpartner.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblKundeAnsprechpartner.AutoSize = True
        Me.lblKundeAnsprechpartner.Location = New System.Drawing.Point(3, 32)
        Me.lblKundeAnsprechpartner.Name = "lblKundeAnsprechpartner"
        Me.lblKundeAnsprechpartner.Size = New System.Drawing.Size(100, 13)
        Me.lblKundeAnsprechpartner.TabIndex = 16
        Me.lblKundeAnsprechpartner.Text = "Ansprechpartner"
        Me.lblKundeAnsprechpartner.TextDef = "Ansprechpartner"
        Me.lblKundeAnsprechpartner.TextId = "LblAnsprechpartner"
        '
        'txtKundeAnsprechpartner
        '
        Me.txtKundeAnsprechpartner.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtKundeAnsprechpartner.Location = New System.Drawing.Point(113, 29)
        Me.txtKundeAnsprechpartner.Name = "txtKundeAnsprechpartner"
        Me.txtKundeAnsprechpartner.Size = New System.Drawing.Size(252, 20)
        Me.txtKundeAnsprechpartner.TabIndex = 17
        '
        'lblKundeStrasse
        '
        Me.lblKundeStrasse.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblKundeStrasse.AutoSize = True
        Me.lblKundeStrasse.Location = New System.Drawing.Point(3, 58)
        Me.lblKundeStrasse.Name = "lblKundeStrasse"
        Me.lblKundeStrasse.Size = New System.Drawing.Size(100, 13)
        Me.lblKundeStrasse.TabIndex = 18
        Me.lblKundeStrasse.Text = "Strasse:"
        Me.lblKundeStrasse.TextDef = "Strasse:"
        Me.lblKundeStrasse.TextId = "LblStrasse"
        '
        'txtKundeStrasse
        '
        Me.txtKundeStrasse.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtKundeStrasse.Location = New System.Drawing.Point(113, 55)
        Me.txtKundeStrasse.Name = "txtKundeStrasse"
        Me.txtKundeStrasse.Size = New System.Drawing.Size(252, 20)
        Me.txtKundeStrasse.TabIndex = 19
        '
        'lblKundePLZ
        '
        Me.lblKundePLZ.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblKundePLZ.AutoSize = True
        Me.lblKundePLZ.Location = New System.Drawing.Point(3, 84)
        Me.lblKundePLZ.Name = "lblKundePLZ"
        Me.lblKundePLZ.Size = New System.Drawing.Size(100, 13)
        Me.lblKundePLZ.TabIndex = 20
        Me.lblKundePLZ.Text = "PLZ:"
        Me.lblKundePLZ.TextDef = "PLZ:"
        Me.lblKundePLZ.TextId = "LblPLZ"
        '
        'txtKundePLZ
        '
        Me.txtKundePLZ.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtKundePLZ.Location = New System.Drawing.Point(113, 81)
        Me.txtKundePLZ.Name = "txtKundePLZ"
        Me.txtKundePLZ.Size = New System.Drawing.Size(252, 20)
        Me.txtKundePLZ.TabIndex = 21
        '
        'lblKundeOrt
        '
        Me.lblKundeOrt.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblKundeOrt.AutoSize = True
        Me.lblKundeOrt.Location = New System.Drawing.Point(3, 110)
        Me.lblKundeOrt.Name = "lblKundeOrt"
        Me.lblKundeOrt.Size = New System.Drawing.Size(100, 13)
        Me.lblKundeOrt.TabIndex = 22
        Me.lblKundeOrt.Text = "Ort:"
        Me.lblKundeOrt.TextDef = "Ort:"
        Me.lblKundeOrt.TextId = "LblOrt"
        '
        'txtKundeOrt
        '
        Me.txtKundeOrt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtKundeOrt.Location = New System.Drawing.Point(113, 107)
        Me.txtKundeOrt.Name = "txtKundeOrt"
        Me.txtKundeOrt.Size = New System.Drawing.Size(252, 20)
        Me.txtKundeOrt.TabIndex = 23
        '
        'lblKundeLand
        '
        Me.lblKundeLand.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblKundeLand.AutoSize = True
        Me.lblKundeLand.Location = New System.Drawing.Point(3, 136)
        Me.lblKundeLand.Name = "lblKundeLand"
        Me.lblKundeLand.Size = New System.Drawing.Size(100, 13)
        Me.lblKundeLand.TabIndex = 24
        Me.lblKundeLand.Text = "Land:"
        Me.lblKundeLand.TextDef = "Land:"
        Me.lblKundeLand.TextId = "LblLand"
        '
        'txtKundeLand
        '
        Me.txtKundeLand.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtKundeLand.Location = New System.Drawing.Point(113, 133)
        Me.txtKundeLand.Name = "txtKundeLand"
        Me.txtKundeLand.Size = New System.Drawing.Size(252, 20)
        Me.txtKundeLand.TabIndex = 25
        '
        'lblKundeTelefon
        '
        Me.lblKundeTelefon.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblKundeTelefon.AutoSize = True
        Me.lblKundeTelefon.Location = New System.Drawing.Point(3, 162)
        Me.lblKundeTelefon.Name = "lblKundeTelefon"
        Me.lblKundeTelefon.Size = New System.Drawing.Size(100, 13)
        Me.lblKundeTelefon.TabIndex = 26
        Me.lblKundeTelefon.Text = "Telefon:"
        Me.lblKundeTelefon.TextDef = "Telefon:"
        Me.lblKundeTelefon.TextId = "LblTelefon"
        '
        'txtKundeTelefon
        '
        Me.txtKundeTelefon.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtKundeTelefon.Location = New System.Drawing.Point(113, 159)
        Me.txtKundeTelefon.Name = "txtKundeTelefon"
        Me.txtKundeTelefon.Size = New System.Drawing.Size(252, 20)
        Me.txtKundeTelefon.TabIndex = 27
        '
        'lblKundeFax
        '
        Me.lblKundeFax.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblKundeFax.AutoSize = True
        Me.lblKundeFax.Location = New System.Drawing.Point(3, 188)
        Me.lblKundeFax.Name = "lblKundeFax"
        Me.lblKundeFax.Size = New System.Drawing.Size(100, 13)
        Me.lblKundeFax.TabIndex = 28
        Me.lblKundeFax.Text = "Fax:"
        Me.lblKundeFax.TextDef = "Fax:"
        Me.lblKundeFax.TextId = "LblFax"
        '
        'txtKundeFax
        '
        Me.txtKundeFax.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtKundeFax.Location = New System.Drawing.Point(113, 185)
        Me.txtKundeFax.Name = "txtKundeFax"
        Me.txtKundeFax.Size = New System.Drawing.Size(252, 20)
        Me.txtKundeFax.TabIndex = 29
        '
        'lblKundeEmail
        '
        Me.lblKundeEmail.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblKundeEmail.AutoSize = True
        Me.lblKundeEmail.Location = New System.Drawing.Point(3, 214)
        Me.lblKundeEmail.Name = "lblKundeEmail"
        Me.lblKundeEmail.Size = New System.Drawing.Size(100, 13)
        Me.lblKundeEmail.TabIndex = 30
        Me.lblKundeEmail.Text = "EMail:"
        Me.lblKundeEmail.TextDef = "EMail:"
        Me.lblKundeEmail.TextId = "LblEMail"
        '
        'txtKundeEmail
        '
        Me.txtKundeEmail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtKundeEmail.Location = New System.Drawing.Point(113, 211)
        Me.txtKundeEmail.Name = "txtKundeEmail"
        Me.txtKundeEmail.Size = New System.Drawing.Size(252, 20)
        Me.txtKundeEmail.TabIndex = 31
        '
        'grbBauherr
        '
        Me.grbBauherr.Controls.Add(Me.pnlBauherr)
        Me.grbBauherr.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grbBauherr.Location = New System.Drawing.Point(3, 273)
        Me.grbBauherr.Name = "grbBauherr"
        Me.grbBauherr.Size = New System.Drawing.Size(374, 264)
        Me.grbBauherr.TabIndex = 32
        Me.grbBauherr.TabStop = False
        Me.grbBauherr.Text = "Bauherr:"
        '
        'pnlBauherr
        '
        Me.pnlBauherr.ColumnCount = 2
        Me.pnlBauherr.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
        Me.pnlBauherr.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.pnlBauherr.Controls.Add(Me.lblBauherrFirma, 0, 0)
        Me.pnlBauherr.Controls.Add(Me.txtBauherrFirma, 1, 0)
        Me.pnlBauherr.Controls.Add(Me.lblBauherrAnsprechpartner, 0, 1)
        Me.pnlBauherr.Controls.Add(Me.txtBauherrAnsprechpartner, 1, 1)
        Me.pnlBauherr.Controls.Add(Me.lblBauherrStrasse, 0, 2)
        Me.pnlBauherr.Controls.Add(Me.txtBauherrStrasse, 1, 2)
        Me.pnlBauherr.Controls.Add(Me.lblBauherrPLZ, 0, 3)
        Me.pnlBauherr.Controls.Add(Me.txtBauherrPLZ, 1, 3)
        Me.pnlBauherr.Controls.Add(Me.lblBauherrOrt, 0, 4)
        Me.pnlBauherr.Controls.Add(Me.txtBauherrOrt, 1, 4)
        Me.pnlBauherr.Controls.Add(Me.lblBauherrLand, 0, 5)
        Me.pnlBauherr.Controls.Add(Me.txtBauherrLand, 1, 5)
        Me.pnlBauherr.Controls.Add(Me.lblBauherrTelefon, 0, 6)
        Me.pnlBauherr.Controls.Add(Me.txtBauherrTelefon, 1, 6)
        Me.pnlBauherr.Controls.Add(Me.lblBauherrFax, 0, 7)
        Me.pnlBauherr.Controls.Add(Me.txtBauherrFax, 1, 7)
        Me.pnlBauherr.Controls.Add(Me.lblBauherrEmail, 0, 8)
        Me.pnlBauherr.Controls.Add(Me.txtBauherrEmail, 1, 8)
        Me.pnlBauherr.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBauherr.Location = New System.Drawing.Point(3, 16)
        Me.pnlBauherr.Name = "pnlBauherr"
        Me.pnlBauherr.RowCount = 10
        Me.pnlBauherr.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.pnlBauherr.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.pnlBauherr.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.pnlBauherr.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.pnlBauherr.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.pnlBauherr.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.pnlBauherr.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.pnlBauherr.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.pnlBauherr.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.pnlBauherr.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.pnlBauherr.Size = New System.Drawing.Size(368, 245)
        Me.pnlBauherr.TabIndex = 33
        '
        'lblBauherrFirma
        '
        Me.lblBauherrFirma.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblBauherrFirma.AutoSize = True
        Me.lblBauherrFirma.Location = New System.Drawing.Point(3, 6)
        Me.lblBauherrFirma.Name = "lblBauherrFirma"
        Me.lblBauherrFirma.Size = New System.Drawing.Size(100, 13)
        Me.lblBauherrFirma.TabIndex = 34
        Me.lblBauherrFirma.Text = "Firma:"
        Me.lblBauherrFirma.TextDef = "Firma:"
        Me.lblBauherrFirma.TextId = "LblFirma"
        '
        'txtBauherrFirma
        '
        Me.txtBauherrFirma.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtBauherrFirma.Location = New System.Drawing.Point(113, 3)
        Me.txtBauherrFirma.Name = "txtBauherrFirma"
        Me.txtBauherrFirma.Size = New System.Drawing.Size(252, 20)
        Me.txtBauherrFirma.TabIndex = 35
        '
        'lblBauherrAnsprechpartner
        '
        Me.lblBauherrAnsprechpartner.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblBauherrAnsprechpartner.AutoSize = True
        Me.lblBauherrAnsprechpartner.Location = New System.Drawing.Point(3, 32)
        Me.lblBauherrAnsprechpartner.Name = "lblBauherrAnsprechpartner"
        Me.lblBauherrAnsprechpartner.Size = New System.Drawing.Size(100, 13)
        Me.lblBauherrAnsprechpartner.TabIndex = 36
        Me.lblBauherrAnsprechpartner.Text = "Ansprechpartner"
        Me.lblBauherrAnsprechpartner.TextDef = "Ansprechpartner"
        Me.lblBauherrAnsprechpartner.TextId = "LblAnsprechpartner"
        '
        'txtBauherrAnsprechpartner
        '
        Me.txtBauherrAnsprechpartner.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtBauherrAnsprechpartner.Location = New System.Drawing.Point(113, 29)
        Me.txtBauherrAnsprechpartner.Name = "txtBauherrAnsprechpartner"
        Me.txtBauherrAnsprechpartner.Size = New System.Drawing.Size(252, 20)
        Me.txtBauherrAnsprechpartner.TabIndex = 37
        '
        'lblBauherrStrasse
        '
        Me.lblBauherrStrasse.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblBauherrStrasse.AutoSize = True
        Me.lblBauherrStrasse.Location = New System.Drawing.Point(3, 58)
        Me.lblBauherrStrasse.Name = "lblBauherrStrasse"
        Me.lblBauherrStrasse.Size = New System.Drawing.Size(100, 13)
        Me.lblBauherrStrasse.TabIndex = 38
        Me.lblBauherrStrasse.Text = "Strasse:"
        Me.lblBauherrStrasse.TextDef = "Strasse:"
        Me.lblBauherrStrasse.TextId = "LblStrasse"
        '
        'txtBauherrStrasse
        '
        Me.txtBauherrStrasse.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtBauherrStrasse.Location = New System.Drawing.Point(113, 55)
        Me.txtBauherrStrasse.Name = "txtBauherrStrasse"
        Me.txtBauherrStrasse.Size = New System.Drawing.Size(252, 20)
        Me.txtBauherrStrasse.TabIndex = 39
        '
        'lblBauherrPLZ
        '
        Me.lblBauherrPLZ.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblBauherrPLZ.AutoSize = True
        Me.lblBauherrPLZ.Location = New System.Drawing.Point(3, 84)
        Me.lblBauherrPLZ.Name = "lblBauherrPLZ"
        Me.lblBauherrPLZ.Size = New System.Drawing.Size(100, 13)
        Me.lblBauherrPLZ.TabIndex = 40
        Me.lblBauherrPLZ.Text = "PLZ:"
        Me.lblBauherrPLZ.TextDef = "PLZ:"
        Me.lblBauherrPLZ.TextId = "LblPLZ"
        '
        'txtBauherrPLZ
        '
        Me.txtBauherrPLZ.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtBauherrPLZ.Location = New System.Drawing.Point(113, 81)
        Me.txtBauherrPLZ.Name = "txtBauherrPLZ"
        Me.txtBauherrPLZ.Size = New System.Drawing.Size(252, 20)
        Me.txtBauherrPLZ.TabIndex = 41
        '
        'lblBauherrOrt
        '
        Me.lblBauherrOrt.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblBauherrOrt.AutoSize = True
        Me.lblBauherrOrt.Location = New System.Drawing.Point(3, 110)
        Me.lblBauherrOrt.Name = "lblBauherrOrt"
        Me.lblBauherrOrt.Size = New System.Drawing.Size(100, 13)
        Me.lblBauherrOrt.TabIndex = 42
        Me.lblBauherrOrt.Text = "Ort:"
        Me.lblBauherrOrt.TextDef = "Ort:"
        Me.lblBauherrOrt.TextId = "LblOrt"
        '
        'txtBauherrOrt
        '
        Me.txtBauherrOrt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtBauherrOrt.Location = New System.Drawing.Point(113, 107)
        Me.txtBauherrOrt.Name = "txtBauherrOrt"
        Me.txtBauherrOrt.Size = New System.Drawing.Size(252, 20)
        Me.txtBauherrOrt.TabIndex = 43
        '
        'lblBauherrLand
        '
        Me.lblBauherrLand.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblBauherrLand.AutoSize = True
        Me.lblBauherrLand.Location = New System.Drawing.Point(3, 136)
        Me.lblBauherrLand.Name = "lblBauherrLand"
        Me.lblBauherrLand.Size = New System.Drawing.Size(100, 13)
        Me.lblBauherrLand.TabIndex = 44
        Me.lblBauherrLand.Text = "Land:"
        Me.lblBauherrLand.TextDef = "Land:"
        Me.lblBauherrLand.TextId = "LblLand"
        '
        'txtBauherrLand
        '
        Me.txtBauherrLand.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtBauherrLand.Location = New System.Drawing.Point(113, 133)
        Me.txtBauherrLand.Name = "txtBauherrLand"
        Me.txtBauherrLand.Size = New System.Drawing.Size(252, 20)
        Me.txtBauherrLand.TabIndex = 45
        '
        'lblBauherrTelefon
        '
        Me.lblBauherrTelefon.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblBauherrTelefon.AutoSize = True
        Me.lblBauherrTelefon.Location = New System.Drawing.Point(3, 162)
        Me.lblBauherrTelefon.Name = "lblBauherrTelefon"
        Me.lblBauherrTelefon.Size = New System.Drawing.Size(100, 13)
        Me.lblBauherrTelefon.TabIndex = 46
        Me.lblBauherrTelefon.Text = "Telefon:"
        Me.lblBauherrTelefon.TextDef = "Telefon:"
        Me.lblBauherrTelefon.TextId = "LblTelefon"
        '
        'txtBauherrTelefon
        '
        Me.txtBauherrTelefon.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtBauherrTelefon.Location = New System.Drawing.Point(113, 159)
        Me.txtBauherrTelefon.Name = "txtBauherrTelefon"
        Me.txtBauherrTelefon.Size = New System.Drawing.Size(252, 20)
        Me.txtBauherrTelefon.TabIndex = 47
        '
        'lblBauherrFax
        '
        Me.lblBauherrFax.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblBauherrFax.AutoSize = True
        Me.lblBauherrFax.Location = New System.Drawing.Point(3, 188)
        Me.lblBauherrFax.Name = "lblBauherrFax"
        Me.lblBauherrFax.Size = New System.Drawing.Size(100, 13)
        Me.lblBauherrFax.TabIndex = 48
        Me.lblBauherrFax.Text = "Fax:"
        Me.lblBauherrFax.TextDef = "Fax:"
        Me.lblBauherrFax.TextId = "LblFax"
        '
        'txtBauherrFax
        '
        Me.txtBauherrFax.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtBauherrFax.Location = New System.Drawing.Point(113, 185)
        Me.txtBauherrFax.Name = "txtBauherrFax"
        Me.txtBauherrFax.Size = New System.Drawing.Size(252, 20)
        Me.txtBauherrFax.TabIndex = 49
        '
        'lblBauherrEmail
        '
        Me.lblBauherrEmail.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblBauherrEmail.AutoSize = True
        Me.lblBauherrEmail.Location = New System.Drawing.Point(3, 214)
        Me.lblBauherrEmail.Name = "lblBauherrEmail"
        Me.lblBauherrEmail.Size = New System.Drawing.Size(100, 13)
        Me.lblBauherrEmail.TabIndex = 50
        Me.lblBauherrEmail.Text = "EMail:"
        Me.lblBauherrEmail.TextDef = "EMail:"
        Me.lblBauherrEmail.TextId = "LblEMail"
        '
        'txtBauherrEmail
        '
        Me.txtBauherrEmail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtBauherrEmail.Location = New System.Drawing.Point(113, 211)
        Me.txtBauherrEmail.Name = "txtBauherrEmail"
        Me.txtBauherrEmail.Size = New System.Drawing.Size(252, 20)
        Me.txtBauherrEmail.TabIndex = 51
        '
        'grbPlaner
        '
        Me.grbPlaner.Controls.Add(Me.pnlPlaner)
        Me.grbPlaner.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grbPlaner.Location = New System.Drawing.Point(383, 273)
        Me.grbPlaner.Name = "grbPlaner"
        Me.grbPlaner.Size = New System.Drawing.Size(374, 264)
        Me.grbPlaner.TabIndex = 52
        Me.grbPlaner.TabStop = False
        Me.grbPlaner.Text = "Planer"
        '
        'pnlPlaner
        '
        Me.pnlPlaner.ColumnCount = 2
        Me.pnlPlaner.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
        Me.pnlPlaner.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.pnlPlaner.Controls.Add(Me.lblPlanerFirma, 0, 0)
        Me.pnlPlaner.Controls.Add(Me.txtPlanerFirma, 1, 0)
        Me.pnlPlaner.Controls.Add(Me.lblPlanerAnsprechpartner, 0, 1)
        Me.pnlPlaner.Controls.Add(Me.txtPlanerAnsprechpartner, 1, 1)
        Me.pnlPlaner.Controls.Add(Me.lblPlanerStrasse, 0, 2)
        Me.pnlPlaner.Controls.Add(Me.txtPlanerStrasse, 1, 2)
        Me.pnlPlaner.Controls.Add(Me.lblPlanerPLZ, 0, 3)
        Me.pnlPlaner.Controls.Add(Me.txtPlanerPLZ, 1, 3)
        Me.pnlPlaner.Controls.Add(Me.lblPlanerOrt, 0, 4)
        Me.pnlPlaner.Controls.Add(Me.txtPlanerOrt, 1, 4)
        Me.pnlPlaner.Controls.Add(Me.lblPlanerLand, 0, 5)
        Me.pnlPlaner.Controls.Add(Me.txtPlanerLand, 1, 5)
        Me.pnlPlaner.Controls.Add(Me.lblPlanerTelefon, 0, 6)
        Me.pnlPlaner.Controls.Add(Me.txtPlanerTelefon, 1, 6)
        Me.pnlPlaner.Controls.Add(Me.lblPlanerFax, 0, 7)
        Me.pnlPlaner.Controls.Add(Me.txtPlanerFax, 1, 7)
        Me.pnlPlaner.Controls.Add(Me.lblPlanerEmail, 0, 8)
        Me.pnlPlaner.Controls.Add(Me.txtPlanerEmail, 1, 8)
        Me.pnlPlaner.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlPlaner.Location = New System.Drawing.Point(3, 16)
        Me.pnlPlaner.Name = "pnlPlaner"
        Me.pnlPlaner.RowCount = 10
        Me.pnlPlaner.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.pnlPlaner.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.pnlPlaner.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.pnlPlaner.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.pnlPlaner.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.pnlPlaner.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.pnlPlaner.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.pnlPlaner.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.pnlPlaner.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.pnlPlaner.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.pnlPlaner.Size = New System.Drawing.Size(368, 245)
        Me.pnlPlaner.TabIndex = 53
        '
        'lblPlanerFirma
        '
        Me.lblPlanerFirma.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblPlanerFirma.AutoSize = True
        Me.lblPlanerFirma.Location = New System.Drawing.Point(3, 6)
        Me.lblPlanerFirma.Name = "lblPlanerFirma"
        Me.lblPlanerFirma.Size = New System.Drawing.Size(100, 13)
        Me.lblPlanerFirma.TabIndex = 54
        Me.lblPlanerFirma.Text = "Firma:"
        Me.lblPlanerFirma.TextDef = "Firma:"
        Me.lblPlanerFirma.TextId = "LblFirma"
        '
        'txtPlanerFirma
        '
        Me.txtPlanerFirma.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPlanerFirma.Location = New System.Drawing.Point(113, 3)
        Me.txtPlanerFirma.Name = "txtPlanerFirma"
        Me.txtPlanerFirma.Size = New System.Drawing.Size(252, 20)
        Me.txtPlanerFirma.TabIndex = 55
        '
        'lblPlanerAnsprechpartner
        '
        Me.lblPlanerAnsprechpartner.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblPlanerAnsprechpartner.AutoSize = True
        Me.lblPlanerAnsprechpartner.Location = New System.Drawing.Point(3, 32)
        Me.lblPlanerAnsprechpartner.Name = "lblPlanerAnsprechpartner"
        Me.lblPlanerAnsprechpartner.Size = New System.Drawing.Size(100, 13)
        Me.lblPlanerAnsprechpartner.TabIndex = 56
        Me.lblPlanerAnsprechpartner.Text = "Ansprechpartner"
        Me.lblPlanerAnsprechpartner.TextDef = "Ansprechpartner"
        Me.lblPlanerAnsprechpartner.TextId = "LblAnsprechpartner"
        '
        'txtPlanerAnsprechpartner
        '
        Me.txtPlanerAnsprechpartner.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPlanerAnsprechpartner.Location = New System.Drawing.Point(113, 29)
        Me.txtPlanerAnsprechpartner.Name = "txtPlanerAnsprechpartner"
        Me.txtPlanerAnsprechpartner.Size = New System.Drawing.Size(252, 20)
        Me.txtPlanerAnsprechpartner.TabIndex = 57
        '
        'lblPlanerStrasse
        '
        Me.lblPlanerStrasse.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblPlanerStrasse.AutoSize = True
        Me.lblPlanerStrasse.Location = New System.Drawing.Point(3, 58)
        Me.lblPlanerStrasse.Name = "lblPlanerStrasse"
        Me.lblPlanerStrasse.Size = New System.Drawing.Size(100, 13)
        Me.lblPlanerStrasse.TabIndex = 58
        Me.lblPlanerStrasse.Text = "Strasse:"
        Me.lblPlanerStrasse.TextDef = "Strasse:"
        Me.lblPlanerStrasse.TextId = "LblStrasse"
        '
        'txtPlanerStrasse
        '
        Me.txtPlanerStrasse.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPlanerStrasse.Location = New System.Drawing.Point(113, 55)
        Me.txtPlanerStrasse.Name = "txtPlanerStrasse"
        Me.txtPlanerStrasse.Size = New System.Drawing.Size(252, 20)
        Me.txtPlanerStrasse.TabIndex = 59
        '
        'lblPlanerPLZ
        '
        Me.lblPlanerPLZ.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblPlanerPLZ.AutoSize = True
        Me.lblPlanerPLZ.Location = New System.Drawing.Point(3, 84)
        Me.lblPlanerPLZ.Name = "lblPlanerPLZ"
        Me.lblPlanerPLZ.Size = New System.Drawing.Size(100, 13)
        Me.lblPlanerPLZ.TabIndex = 60
        Me.lblPlanerPLZ.Text = "PLZ:"
        Me.lblPlanerPLZ.TextDef = "PLZ:"
        Me.lblPlanerPLZ.TextId = "LblPLZ"
        '
        'txtPlanerPLZ
        '
        Me.txtPlanerPLZ.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPlanerPLZ.Location = New System.Drawing.Point(113, 81)
        Me.txtPlanerPLZ.Name = "txtPlanerPLZ"
        Me.txtPlanerPLZ.Size = New System.Drawing.Size(252, 20)
        Me.txtPlanerPLZ.TabIndex = 61
        '
        'lblPlanerOrt
        '
        Me.lblPlanerOrt.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblPlanerOrt.AutoSize = True
        Me.lblPlanerOrt.Location = New System.Drawing.Point(3, 110)
        Me.lblPlanerOrt.Name = "lblPlanerOrt"
        Me.lblPlanerOrt.Size = New System.Drawing.Size(100, 13)
        Me.lblPlanerOrt.TabIndex = 62
        Me.lblPlanerOrt.Text = "Ort:"
        Me.lblPlanerOrt.TextDef = "Ort:"
        Me.lblPlanerOrt.TextId = "LblOrt"
        '
        'txtPlanerOrt
        '
        Me.txtPlanerOrt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPlanerOrt.Location = New System.Drawing.Point(113, 107)
        Me.txtPlanerOrt.Name = "txtPlanerOrt"
        Me.txtPlanerOrt.Size = New System.Drawing.Size(252, 20)
        Me.txtPlanerOrt.TabIndex = 63
        '
        'lblPlanerLand
        '
        Me.lblPlanerLand.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblPlanerLand.AutoSize = True
        Me.lblPlanerLand.Location = New System.Drawing.Point(3, 136)
        Me.lblPlanerLand.Name = "lblPlanerLand"
        Me.lblPlanerLand.Size = New System.Drawing.Size(100, 13)
        Me.lblPlanerLand.TabIndex = 64
        Me.lblPlanerLand.Text = "Land:"
        Me.lblPlanerLand.TextDef = "Land:"
        Me.lblPlanerLand.TextId = "LblLand"
        '
        'txtPlanerLand
        '
        Me.txtPlanerLand.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPlanerLand.Location = New System.Drawing.Point(113, 133)
        Me.txtPlanerLand.Name = "txtPlanerLand"
        Me.txtPlanerLand.Size = New System.Drawing.Size(252, 20)
        Me.txtPlanerLand.TabIndex = 65
        '
        'lblPlanerTelefon
        '
        Me.lblPlanerTelefon.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblPlanerTelefon.AutoSize = True
        Me.lblPlanerTelefon.Location = New System.Drawing.Point(3, 162)
        Me.lblPlanerTelefon.Name = "lblPlanerTelefon"
        Me.lblPlanerTelefon.Size = New System.Drawing.Size(100, 13)
        Me.lblPlanerTelefon.TabIndex = 66
        Me.lblPlanerTelefon.Text = "Telefon:"
        Me.lblPlanerTelefon.TextDef = "Telefon:"
        Me.lblPlanerTelefon.TextId = "LblTelefon"
        '
        'txtPlanerTelefon
        '
        Me.txtPlanerTelefon.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPlanerTelefon.Location = New System.Drawing.Point(113, 159)
        Me.txtPlanerTelefon.Name = "txtPlanerTelefon"
        Me.txtPlanerTelefon.Size = New System.Drawing.Size(252, 20)
        Me.txtPlanerTelefon.TabIndex = 67
        '
        'lblPlanerFax
        '
        Me.lblPlanerFax.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblPlanerFax.AutoSize = True
        Me.lblPlanerFax.Location = New System.Drawing.Point(3, 188)
        Me.lblPlanerFax.Name = "lblPlanerFax"
        Me.lblPlanerFax.Size = New System.Drawing.Size(100, 13)
        Me.lblPlanerFax.TabIndex = 68
        Me.lblPlanerFax.Text = "Fax:"
        Me.lblPlanerFax.TextDef = "Fax:"
        Me.lblPlanerFax.TextId = "LblFax"
        '
        'txtPlanerFax
        '
        Me.txtPlanerFax.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPlanerFax.Location = New System.Drawing.Point(113, 185)
        Me.txtPlanerFax.Name = "txtPlanerFax"
        Me.txtPlanerFax.Size = New System.Drawing.Size(252, 20)
        Me.txtPlanerFax.TabIndex = 69
        '
        'lblPlanerEmail
        '
        Me.lblPlanerEmail.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblPlanerEmail.AutoSize = True
        Me.lblPlanerEmail.Location = New System.Drawing.Point(3, 214)
        Me.lblPlanerEmail.Name = "lblPlanerEmail"
        Me.lblPlanerEmail.Size = New System.Drawing.Size(100, 13)
        Me.lblPlanerEmail.TabIndex = 70
        Me.lblPlanerEmail.Text = "EMail:"
        Me.lblPlanerEmail.TextDef = "EMail:"
        Me.lblPlanerEmail.TextId = "LblEMail"
        '
        'txtPlanerEmail
        '
        Me.txtPlanerEmail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPlanerEmail.Location = New System.Drawing.Point(113, 211)
        Me.txtPlanerEmail.Name = "txtPlanerEmail"
        Me.txtPlanerEmail.Size = New System.Drawing.Size(252, 20)
        Me.txtPlanerEmail.TabIndex = 71
        '
        'pnlButtons
        '
        Me.pnlMain.SetColumnSpan(Me.pnlButtons, 2)
        Me.pnlButtons.Controls.Add(Me.bnOK)
        Me.pnlButtons.Controls.Add(Me.bnCancel)
        Me.pnlButtons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlButtons.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.pnlButtons.Location = New System.Drawing.Point(3, 543)
        Me.pnlButtons.Name = "pnlButtons"
        Me.pnlButtons.Size = New System.Drawing.Size(754, 38)
        Me.pnlButtons.TabIndex = 72
        '
        'bnOK
        '
        Me.bnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.bnOK.Location = New System.Drawing.Point(642, 3)
        Me.bnOK.Name = "bnOK"
        Me.bnOK.Size = New System.Drawing.Size(109, 26)
        Me.bnOK.TabIndex = 73
        Me.bnOK.Text = "Ok"
        Me.bnOK.TextDef = "Ok"
        Me.bnOK.TextId = "BnOK"
        Me.bnOK.UseVisualStyleBackColor = True
        '
        'bnCancel
        '
        Me.bnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bnCancel.Location = New System.Drawing.Point(527, 3)
        Me.bnCancel.Name = "bnCancel"
        Me.bnCancel.Size = New System.Drawing.Size(109, 26)
        Me.bnCancel.TabIndex = 74
        Me.bnCancel.Text = "Abbrechen"
        Me.bnCancel.TextDef = "Abbrechen"
        Me.bnCancel.TextId = "BnAbbrechen"
        Me.bnCancel.UseVisualStyleBackColor = True
        '
        'FProjectData
        '
        Me.AcceptButton = Me.bnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.bnCancel
        Me.ClientSize = New System.Drawing.Size(760, 584)
        Me.Controls.Add(Me.pnlMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FProjectData"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Projektdaten"
        Me.TextDef = "Projektdaten"
        Me.TextId = "FrmProjectData"
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMain.PerformLayout()
        Me.grbProjekt.ResumeLayout(False)
        Me.pnlProjekt.ResumeLayout(False)
        Me.pnlProjekt.PerformLayout()
        Me.grbKunde.ResumeLayout(False)
        Me.pnlKunde.ResumeLayout(False)
        Me.pnlKunde.PerformLayout()
        Me.grbBauherr.ResumeLayout(False)
        Me.pnlBauherr.ResumeLayout(False)
        Me.pnlBauherr.PerformLayout()
        Me.grbPlaner.ResumeLayout(False)
        Me.pnlPlaner.ResumeLayout(False)
        Me.pnlPlaner.PerformLayout()
        Me.pnlButtons.ResumeLayout(False)
        Me.pnlButtons.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlMain As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents grbProjekt As System.Windows.Forms.GroupBox
    Friend WithEvents pnlProjekt As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblProjektName As Milazo.RenteRa.ULabel
    Friend WithEvents txtProjektName As System.Windows.Forms.TextBox
    Friend WithEvents lblProjektNummer As Milazo.RenteRa.ULabel
    Friend WithEvents txtProjektNummer As System.Windows.Forms.TextBox
    Friend WithEvents lblProjektDatum As Milazo.RenteRa.ULabel
    Friend WithEvents txtProjektDatum As System.Windows.Forms.TextBox
    Friend WithEvents lblProjektInformation As Milazo.RenteRa.ULabel
    Friend WithEvents txtProjektInformation As System.Windows.Forms.TextBox
    Friend WithEvents grbKunde As System.Windows.Forms.GroupBox
    Friend WithEvents pnlKunde As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblKundeFirma As Milazo.RenteRa.ULabel
    Friend WithEvents txtKundeFirma As System.Windows.Forms.TextBox
    Friend WithEvents lblKundeAnsprechpartner As Milazo.RenteRa.ULabel
    Friend WithEvents txtKundeAnsprechpartner As System.Windows.Forms.TextBox
    Friend WithEvents lblKundeStrasse As Milazo.RenteRa.ULabel
    Friend WithEvents txtKundeStrasse As System.Windows.Forms.TextBox
    Friend WithEvents lblKundePLZ As Milazo.RenteRa.ULabel
    Friend WithEvents txtKundePLZ As System.Windows.Forms.TextBox
    Friend WithEvents lblKundeOrt As Milazo.RenteRa.ULabel
    Friend WithEvents txtKundeOrt As System.Windows.Forms.TextBox
    Friend WithEvents lblKundeLand As Milazo.RenteRa.ULabel
    Friend WithEvents txtKundeLand As System.Windows.Forms.TextBox
    Friend WithEvents lblKundeTelefon As Milazo.RenteRa.ULabel
    Friend WithEvents txtKundeTelefon As System.Windows.Forms.TextBox
    Friend WithEvents lblKundeFax As Milazo.RenteRa.ULabel
    Friend WithEvents txtKundeFax As System.Windows.Forms.TextBox
    Friend WithEvents lblKundeEmail As Milazo.RenteRa.ULabel
    Friend WithEvents txtKundeEmail As System.Windows.Forms.TextBox
    Friend WithEvents grbBauherr As System.Windows.Forms.GroupBox
    Friend WithEvents pnlBauherr As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblBauherrFirma As Milazo.RenteRa.ULabel
    Friend WithEvents txtBauherrFirma As System.Windows.Forms.TextBox
    Friend WithEvents lblBauherrAnsprechpartner As Milazo.RenteRa.ULabel
    Friend WithEvents txtBauherrAnsprechpartner As System.Windows.Forms.TextBox
    Friend WithEvents lblBauherrStrasse As Milazo.RenteRa.ULabel
    Friend WithEvents txtBauherrStrasse As System.Windows.Forms.TextBox
    Friend WithEvents lblBauherrPLZ As Milazo.RenteRa.ULabel
    Friend WithEvents txtBauherrPLZ As System.Windows.Forms.TextBox
    Friend WithEvents lblBauherrOrt As Milazo.RenteRa.ULabel
    Friend WithEvents txtBauherrOrt As System.Windows.Forms.TextBox
    Friend WithEvents lblBauherrLand As Milazo.RenteRa.ULabel
    Friend WithEvents txtBauherrLand As System.Windows.Forms.TextBox
    Friend WithEvents lblBauherrTelefon As Milazo.RenteRa.ULabel
    Friend WithEvents txtBauherrTelefon As System.Windows.Forms.TextBox
    Friend WithEvents lblBauherrFax As Milazo.RenteRa.ULabel
    Friend WithEvents txtBauherrFax As System.Windows.Forms.TextBox
    Friend WithEvents lblBauherrEmail As Milazo.RenteRa.ULabel
    Friend WithEvents txtBauherrEmail As System.Windows.Forms.TextBox
    Friend WithEvents grbPlaner As System.Windows.Forms.GroupBox
    Friend WithEvents pnlPlaner As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblPlanerFirma As Milazo.RenteRa.ULabel
    Friend WithEvents txtPlanerFirma As System.Windows.Forms.TextBox
    Friend WithEvents lblPlanerAnsprechpartner As Milazo.RenteRa.ULabel
    Friend WithEvents txtPlanerAnsprechpartner As System.Windows.Forms.TextBox
    Friend WithEvents lblPlanerStrasse As Milazo.RenteRa.ULabel
    Friend WithEvents txtPlanerStrasse As System.Windows.Forms.TextBox
    Friend WithEvents lblPlanerPLZ As Milazo.RenteRa.ULabel
    Friend WithEvents txtPlanerPLZ As System.Windows.Forms.TextBox
    Friend WithEvents lblPlanerOrt As Milazo.RenteRa.ULabel
    Friend WithEvents txtPlanerOrt As System.Windows.Forms.TextBox
    Friend WithEvents lblPlanerLand As Milazo.RenteRa.ULabel
    Friend WithEvents txtPlanerLand As System.Windows.Forms.TextBox
    Friend WithEvents lblPlanerTelefon As Milazo.RenteRa.ULabel
    Friend WithEvents txtPlanerTelefon As System.Windows.Forms.TextBox
    Friend WithEvents lblPlanerFax As Milazo.RenteRa.ULabel
    Friend WithEvents txtPlanerFax As System.Windows.Forms.TextBox
    Friend WithEvents lblPlanerEmail As Milazo.RenteRa.ULabel
    Friend WithEvents txtPlanerEmail As System.Windows.Forms.TextBox
    Friend WithEvents pnlButtons As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents bnOK As Milazo.RenteRa.UButton
    Friend WithEvents bnCancel As Milazo.RenteRa.UButton
End Class
