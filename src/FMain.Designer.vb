Partial Class FMain
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FMain))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.mnuMain = New System.Windows.Forms.MenuStrip()
        Me.miFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.miFileNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.miFileOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.miFileSaveAs = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.miFileExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.miProjekt = New System.Windows.Forms.ToolStripMenuItem()
        Me.miProjektDaten = New System.Windows.Forms.ToolStripMenuItem()
        Me.miSprachen = New System.Windows.Forms.ToolStripMenuItem()
        Me.miSprachenDE = New System.Windows.Forms.ToolStripMenuItem()
        Me.miSprachenEN = New System.Windows.Forms.ToolStripMenuItem()
        Me.miSprachenIT = New System.Windows.Forms.ToolStripMenuItem()
        Me.miSprachenFR = New System.Windows.Forms.ToolStripMenuItem()
        Me.miSprachenPL = New System.Windows.Forms.ToolStripMenuItem()
        Me.miSprachenCS = New System.Windows.Forms.ToolStripMenuItem()
        Me.miSprachenSR = New System.Windows.Forms.ToolStripMenuItem()
        Me.miSprachenBG = New System.Windows.Forms.ToolStripMenuItem()
        Me.miSprachenUA = New System.Windows.Forms.ToolStripMenuItem()
        Me.miSprachenRU = New System.Windows.Forms.ToolStripMenuItem()
        Me.miSprachenHR = New System.Windows.Forms.ToolStripMenuItem()
        Me.miSprachenRO = New System.Windows.Forms.ToolStripMenuItem()
        Me.miSprachenHU = New System.Windows.Forms.ToolStripMenuItem()
        Me.miSprachenNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.miSprachenLT = New System.Windows.Forms.ToolStripMenuItem()
        Me.miSprachenSI = New System.Windows.Forms.ToolStripMenuItem()
        Me.miHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.miHelpManual = New System.Windows.Forms.ToolStripMenuItem()
        Me.miInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsMain = New System.Windows.Forms.ToolStrip()
        Me.tsBnNew = New System.Windows.Forms.ToolStripButton()
        Me.tsBnOpen = New System.Windows.Forms.ToolStripButton()
        Me.tsBnSaveAs = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsBnHelp = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.spRight = New System.Windows.Forms.SplitContainer()
        Me.pnlInput = New System.Windows.Forms.Panel()
        Me.pnlSubInput = New Milazo.RenteRa.UTableLayoutPanelNoFlicker()
        Me.tabInput = New Milazo.RenteRa.UTabControl()
        Me.tpCommon = New Milazo.RenteRa.UTabPage(Me.components)
        Me.tblCommon = New Milazo.RenteRa.UTableLayoutPanelNoFlicker()
        Me.uRFInnen = New Milazo.RenteRa.UInputNumeric()
        Me.uMediumCooling = New Milazo.RenteRa.UInputCombo()
        Me.uTAussen = New Milazo.RenteRa.UInputNumeric()
        Me.uRFAussen = New Milazo.RenteRa.UInputNumeric()
        Me.uTRaum = New Milazo.RenteRa.UInputNumeric()
        Me.uTAbluft = New Milazo.RenteRa.UInputNumeric()
        Me.uTVorlauf = New Milazo.RenteRa.UInputNumeric()
        Me.uTRuecklauf = New Milazo.RenteRa.UInputNumeric()
        Me.uInputCaption = New Milazo.RenteRa.UInputCaption()
        Me.uMedium = New Milazo.RenteRa.UInputCombo()
        Me.tpCommon2 = New Milazo.RenteRa.UTabPage(Me.components)
        Me.tblCommon2 = New Milazo.RenteRa.UTableLayoutPanelNoFlicker()
        Me.uTRaum2 = New Milazo.RenteRa.UInputComboWithUnit()
        Me.uMedium2 = New Milazo.RenteRa.UInputCombo()
        Me.uTVorRuecklauf = New Milazo.RenteRa.UInputComboWithUnit()
        Me.tpSpecific = New Milazo.RenteRa.UTabPage(Me.components)
        Me.uInputUnitMask = New Milazo.RenteRa.UInputUnitBase()
        Me.bnCalculate = New Milazo.RenteRa.UButton(Me.components)
        Me.bnSetDefaults = New Milazo.RenteRa.UButton(Me.components)
        Me.lblDevice = New Milazo.RenteRa.ULabel(Me.components)
        Me.spSubRight = New System.Windows.Forms.SplitContainer()
        Me.grdOverview = New System.Windows.Forms.DataGridView()
        Me.colIndex = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDevice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAnzGeraete = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDrehzahlText = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDrehzahl = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colQHeizen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colQKuehlen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMaxAusblasHoehe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMaxWurfweite = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colHinweisText = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colHinweisIds = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlOutput = New System.Windows.Forms.TableLayoutPanel()
        Me.bnCopyAll = New Milazo.RenteRa.UButton(Me.components)
        Me.bnCopyCurrent = New Milazo.RenteRa.UButton(Me.components)
        Me.tabResult = New Milazo.RenteRa.UTabControl()
        Me.tpOutProjectData = New Milazo.RenteRa.UTabPage(Me.components)
        Me.pnlOutProject = New System.Windows.Forms.TableLayoutPanel()
        Me.rtbOutProjectData = New System.Windows.Forms.RichTextBox()
        Me.tpOutInputData = New Milazo.RenteRa.UTabPage(Me.components)
        Me.pnlOutInput = New System.Windows.Forms.TableLayoutPanel()
        Me.rtbOutInputData = New System.Windows.Forms.RichTextBox()
        Me.tpOutTechnicalData = New Milazo.RenteRa.UTabPage(Me.components)
        Me.pnlOutTechnicalData = New System.Windows.Forms.TableLayoutPanel()
        Me.rtbOutTechnicalData = New System.Windows.Forms.RichTextBox()
        Me.tpOutSpecification = New Milazo.RenteRa.UTabPage(Me.components)
        Me.pnlOutText = New System.Windows.Forms.TableLayoutPanel()
        Me.rtbOutSpecification = New System.Windows.Forms.RichTextBox()
        Me.tpOutOptions = New Milazo.RenteRa.UTabPage(Me.components)
        Me.pnlOutOptions = New System.Windows.Forms.TableLayoutPanel()
        Me.rtbOutOptions = New System.Windows.Forms.RichTextBox()
        Me.tpOutControl = New Milazo.RenteRa.UTabPage(Me.components)
        Me.pnlOutControl = New System.Windows.Forms.TableLayoutPanel()
        Me.rtbOutControl = New System.Windows.Forms.RichTextBox()
        Me.tpOutDimensions = New Milazo.RenteRa.UTabPage(Me.components)
        Me.rtbOutDimensions = New System.Windows.Forms.RichTextBox()
        Me.tpOutPDF = New Milazo.RenteRa.UTabPage(Me.components)
        Me.tplPDF = New System.Windows.Forms.TableLayoutPanel()
        Me.rtbOutPDF = New System.Windows.Forms.RichTextBox()
        Me.wbOutPDF = New System.Windows.Forms.WebBrowser()
        Me.bnShowPDF = New Milazo.RenteRa.UButton(Me.components)
        Me.tpHXDiagram = New Milazo.RenteRa.UTabPage(Me.components)
        Me.pnlHXDiagram = New System.Windows.Forms.TableLayoutPanel()
        Me.rtbHXDiagram = New System.Windows.Forms.RichTextBox()
        Me.bnPaint = New Milazo.RenteRa.UButton(Me.components)
        Me.tpDebug = New Milazo.RenteRa.UTabPage(Me.components)
        Me.pnlDebug = New System.Windows.Forms.TableLayoutPanel()
        Me.rtbDebug = New System.Windows.Forms.RichTextBox()
        Me.tpDebug2 = New Milazo.RenteRa.UTabPage(Me.components)
        Me.pnlDebug2 = New System.Windows.Forms.TableLayoutPanel()
        Me.bnDecrypt = New System.Windows.Forms.Button()
        Me.rtbDebug2 = New System.Windows.Forms.RichTextBox()
        Me.bnCheckExportForAll = New System.Windows.Forms.Button()
        Me.bnEncrypt = New System.Windows.Forms.Button()
        Me.txtEncyptPlain = New System.Windows.Forms.TextBox()
        Me.txtDecryptDecrypted = New System.Windows.Forms.TextBox()
        Me.txtEncyptEncypted = New System.Windows.Forms.TextBox()
        Me.txtDecryptPlain = New System.Windows.Forms.TextBox()
        Me.chkActiveSecurity = New System.Windows.Forms.CheckBox()
        Me.bnExportFiles = New Milazo.RenteRa.UButton(Me.components)
        Me.cbSubLanguage = New System.Windows.Forms.ComboBox()
        Me.pnlDevices = New System.Windows.Forms.Panel()
        Me.pnlSubDevices = New Milazo.RenteRa.UTableLayoutPanelNoFlicker()
        Me.tvDevices = New Milazo.RenteRa.UTree(Me.components)
        Me.lblDeviceTree = New Milazo.RenteRa.ULabel(Me.components)
        Me.spMain = New System.Windows.Forms.SplitContainer()
        Me.mnuMain.SuspendLayout()
        Me.tsMain.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        CType(Me.spRight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spRight.Panel1.SuspendLayout()
        Me.spRight.Panel2.SuspendLayout()
        Me.spRight.SuspendLayout()
        Me.pnlInput.SuspendLayout()
        Me.pnlSubInput.SuspendLayout()
        Me.tabInput.SuspendLayout()
        Me.tpCommon.SuspendLayout()
        Me.tblCommon.SuspendLayout()
        Me.tpCommon2.SuspendLayout()
        Me.tblCommon2.SuspendLayout()
        Me.tpSpecific.SuspendLayout()
        CType(Me.spSubRight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spSubRight.Panel1.SuspendLayout()
        Me.spSubRight.Panel2.SuspendLayout()
        Me.spSubRight.SuspendLayout()
        CType(Me.grdOverview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlOutput.SuspendLayout()
        Me.tabResult.SuspendLayout()
        Me.tpOutProjectData.SuspendLayout()
        Me.pnlOutProject.SuspendLayout()
        Me.tpOutInputData.SuspendLayout()
        Me.pnlOutInput.SuspendLayout()
        Me.tpOutTechnicalData.SuspendLayout()
        Me.pnlOutTechnicalData.SuspendLayout()
        Me.tpOutSpecification.SuspendLayout()
        Me.pnlOutText.SuspendLayout()
        Me.tpOutOptions.SuspendLayout()
        Me.pnlOutOptions.SuspendLayout()
        Me.tpOutControl.SuspendLayout()
        Me.pnlOutControl.SuspendLayout()
        Me.tpOutDimensions.SuspendLayout()
        Me.tpOutPDF.SuspendLayout()
        Me.tplPDF.SuspendLayout()
        Me.tpHXDiagram.SuspendLayout()
        Me.pnlHXDiagram.SuspendLayout()
        Me.tpDebug.SuspendLayout()
        Me.pnlDebug.SuspendLayout()
        Me.tpDebug2.SuspendLayout()
        Me.pnlDebug2.SuspendLayout()
        Me.pnlDevices.SuspendLayout()
        Me.pnlSubDevices.SuspendLayout()
        CType(Me.spMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spMain.Panel1.SuspendLayout()
        Me.spMain.Panel2.SuspendLayout()
        Me.spMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuMain
        '
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miFile, Me.miProjekt, Me.miSprachen, Me.miHelp, Me.miInfo})
        Me.mnuMain.Location = New System.Drawing.Point(0, 0)
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.Size = New System.Drawing.Size(1154, 24)
        Me.mnuMain.TabIndex = 0
        Me.mnuMain.Text = "MenuStrip"
        '
        'miFile
        '
        Me.miFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miFileNew, Me.miFileOpen, Me.miFileSaveAs, Me.ToolStripSeparator5, Me.miFileExit})
        Me.miFile.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.miFile.Name = "miFile"
        Me.miFile.Size = New System.Drawing.Size(37, 20)
        Me.miFile.Text = "File"
        '
        'miFileNew
        '
        Me.miFileNew.Image = CType(resources.GetObject("miFileNew.Image"), System.Drawing.Image)
        Me.miFileNew.ImageTransparentColor = System.Drawing.Color.Black
        Me.miFileNew.Name = "miFileNew"
        Me.miFileNew.Size = New System.Drawing.Size(157, 22)
        Me.miFileNew.Text = "Neu"
        '
        'miFileOpen
        '
        Me.miFileOpen.Image = CType(resources.GetObject("miFileOpen.Image"), System.Drawing.Image)
        Me.miFileOpen.ImageTransparentColor = System.Drawing.Color.Black
        Me.miFileOpen.Name = "miFileOpen"
        Me.miFileOpen.Size = New System.Drawing.Size(157, 22)
        Me.miFileOpen.Text = "Öffnen"
        '
        'miFileSaveAs
        '
        Me.miFileSaveAs.Image = CType(resources.GetObject("miFileSaveAs.Image"), System.Drawing.Image)
        Me.miFileSaveAs.Name = "miFileSaveAs"
        Me.miFileSaveAs.Size = New System.Drawing.Size(157, 22)
        Me.miFileSaveAs.Text = "Speichern unter"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(154, 6)
        '
        'miFileExit
        '
        Me.miFileExit.Name = "miFileExit"
        Me.miFileExit.Size = New System.Drawing.Size(157, 22)
        Me.miFileExit.Text = "Beenden"
        '
        'miProjekt
        '
        Me.miProjekt.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miProjektDaten})
        Me.miProjekt.Name = "miProjekt"
        Me.miProjekt.Size = New System.Drawing.Size(56, 20)
        Me.miProjekt.Text = "Projekt"
        '
        'miProjektDaten
        '
        Me.miProjektDaten.Name = "miProjektDaten"
        Me.miProjektDaten.Size = New System.Drawing.Size(141, 22)
        Me.miProjektDaten.Text = "Projektdaten"
        '
        'miSprachen
        '
        Me.miSprachen.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miSprachenDE, Me.miSprachenEN, Me.miSprachenIT, Me.miSprachenFR, Me.miSprachenPL, Me.miSprachenCS, Me.miSprachenSR, Me.miSprachenBG, Me.miSprachenUA, Me.miSprachenRU, Me.miSprachenHR, Me.miSprachenRO, Me.miSprachenHU, Me.miSprachenNL, Me.miSprachenLT, Me.miSprachenSI})
        Me.miSprachen.Name = "miSprachen"
        Me.miSprachen.Size = New System.Drawing.Size(61, 20)
        Me.miSprachen.Text = "Sprache"
        '
        'miSprachenDE
        '
        Me.miSprachenDE.Name = "miSprachenDE"
        Me.miSprachenDE.Size = New System.Drawing.Size(180, 22)
        Me.miSprachenDE.Text = "Deutsch DE"
        '
        'miSprachenEN
        '
        Me.miSprachenEN.Name = "miSprachenEN"
        Me.miSprachenEN.Size = New System.Drawing.Size(180, 22)
        Me.miSprachenEN.Text = "English EN"
        '
        'miSprachenIT
        '
        Me.miSprachenIT.Name = "miSprachenIT"
        Me.miSprachenIT.Size = New System.Drawing.Size(180, 22)
        Me.miSprachenIT.Text = "Italiano IT"
        '
        'miSprachenFR
        '
        Me.miSprachenFR.Name = "miSprachenFR"
        Me.miSprachenFR.Size = New System.Drawing.Size(180, 22)
        Me.miSprachenFR.Text = "Français FR"
        '
        'miSprachenPL
        '
        Me.miSprachenPL.Name = "miSprachenPL"
        Me.miSprachenPL.Size = New System.Drawing.Size(180, 22)
        Me.miSprachenPL.Text = "Polski PL"
        '
        'miSprachenCS
        '
        Me.miSprachenCS.Name = "miSprachenCS"
        Me.miSprachenCS.Size = New System.Drawing.Size(180, 22)
        Me.miSprachenCS.Text = "Cesky CS"
        '
        'miSprachenSR
        '
        Me.miSprachenSR.Name = "miSprachenSR"
        Me.miSprachenSR.Size = New System.Drawing.Size(180, 22)
        Me.miSprachenSR.Text = "Srpski SR"
        '
        'miSprachenBG
        '
        Me.miSprachenBG.Name = "miSprachenBG"
        Me.miSprachenBG.Size = New System.Drawing.Size(180, 22)
        Me.miSprachenBG.Text = "български език BG"
        '
        'miSprachenUA
        '
        Me.miSprachenUA.Name = "miSprachenUA"
        Me.miSprachenUA.Size = New System.Drawing.Size(180, 22)
        Me.miSprachenUA.Text = "українська UA"
        '
        'miSprachenRU
        '
        Me.miSprachenRU.Name = "miSprachenRU"
        Me.miSprachenRU.Size = New System.Drawing.Size(180, 22)
        Me.miSprachenRU.Text = "Русский RU"
        Me.miSprachenRU.Visible = False
        '
        'miSprachenHR
        '
        Me.miSprachenHR.Name = "miSprachenHR"
        Me.miSprachenHR.Size = New System.Drawing.Size(180, 22)
        Me.miSprachenHR.Text = "Hrvatski HR"
        '
        'miSprachenRO
        '
        Me.miSprachenRO.Name = "miSprachenRO"
        Me.miSprachenRO.Size = New System.Drawing.Size(180, 22)
        Me.miSprachenRO.Text = "Română RO"
        '
        'miSprachenHU
        '
        Me.miSprachenHU.Name = "miSprachenHU"
        Me.miSprachenHU.Size = New System.Drawing.Size(180, 22)
        Me.miSprachenHU.Text = "Magyar HU"
        '
        'miSprachenNL
        '
        Me.miSprachenNL.Name = "miSprachenNL"
        Me.miSprachenNL.Size = New System.Drawing.Size(180, 22)
        Me.miSprachenNL.Text = "Nederlands NL"
        '
        'miSprachenLT
        '
        Me.miSprachenLT.Name = "miSprachenLT"
        Me.miSprachenLT.Size = New System.Drawing.Size(180, 22)
        Me.miSprachenLT.Text = "Lietuvių LT"
        '
        'miSprachenSI
        '
        Me.miSprachenSI.Enabled = False
        Me.miSprachenSI.Name = "miSprachenSI"
        Me.miSprachenSI.Size = New System.Drawing.Size(180, 22)
        Me.miSprachenSI.Text = "Slovenščina SI"
        Me.miSprachenSI.Visible = False
        '
        'miHelp
        '
        Me.miHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miHelpManual})
        Me.miHelp.Enabled = False
        Me.miHelp.Name = "miHelp"
        Me.miHelp.Size = New System.Drawing.Size(44, 20)
        Me.miHelp.Text = "Hilfe"
        Me.miHelp.Visible = False
        '
        'miHelpManual
        '
        Me.miHelpManual.Image = CType(resources.GetObject("miHelpManual.Image"), System.Drawing.Image)
        Me.miHelpManual.ImageTransparentColor = System.Drawing.Color.Black
        Me.miHelpManual.Name = "miHelpManual"
        Me.miHelpManual.Size = New System.Drawing.Size(186, 22)
        Me.miHelpManual.Text = "Bedienungsanleitung"
        Me.miHelpManual.Visible = False
        '
        'miInfo
        '
        Me.miInfo.Name = "miInfo"
        Me.miInfo.Size = New System.Drawing.Size(24, 20)
        Me.miInfo.Text = "?"
        '
        'tsMain
        '
        Me.tsMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsBnNew, Me.tsBnOpen, Me.tsBnSaveAs, Me.ToolStripSeparator1, Me.tsBnHelp})
        Me.tsMain.Location = New System.Drawing.Point(0, 24)
        Me.tsMain.Name = "tsMain"
        Me.tsMain.Size = New System.Drawing.Size(1154, 25)
        Me.tsMain.TabIndex = 1
        Me.tsMain.Text = "ToolStrip"
        '
        'tsBnNew
        '
        Me.tsBnNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsBnNew.Image = CType(resources.GetObject("tsBnNew.Image"), System.Drawing.Image)
        Me.tsBnNew.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsBnNew.Name = "tsBnNew"
        Me.tsBnNew.Size = New System.Drawing.Size(23, 22)
        '
        'tsBnOpen
        '
        Me.tsBnOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsBnOpen.Image = CType(resources.GetObject("tsBnOpen.Image"), System.Drawing.Image)
        Me.tsBnOpen.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsBnOpen.Name = "tsBnOpen"
        Me.tsBnOpen.Size = New System.Drawing.Size(23, 22)
        '
        'tsBnSaveAs
        '
        Me.tsBnSaveAs.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsBnSaveAs.Image = CType(resources.GetObject("tsBnSaveAs.Image"), System.Drawing.Image)
        Me.tsBnSaveAs.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsBnSaveAs.Name = "tsBnSaveAs"
        Me.tsBnSaveAs.Size = New System.Drawing.Size(23, 22)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsBnHelp
        '
        Me.tsBnHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsBnHelp.Enabled = False
        Me.tsBnHelp.Image = CType(resources.GetObject("tsBnHelp.Image"), System.Drawing.Image)
        Me.tsBnHelp.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsBnHelp.Name = "tsBnHelp"
        Me.tsBnHelp.Size = New System.Drawing.Size(23, 22)
        Me.tsBnHelp.Visible = False
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 662)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(1154, 22)
        Me.StatusStrip.TabIndex = 2
        Me.StatusStrip.Text = "StatusStrip"
        '
        'ToolStripStatusLabel
        '
        Me.ToolStripStatusLabel.Name = "ToolStripStatusLabel"
        Me.ToolStripStatusLabel.Size = New System.Drawing.Size(0, 17)
        '
        'spRight
        '
        Me.spRight.BackColor = System.Drawing.Color.DarkGray
        Me.spRight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spRight.Location = New System.Drawing.Point(0, 0)
        Me.spRight.Name = "spRight"
        '
        'spRight.Panel1
        '
        Me.spRight.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.spRight.Panel1.Controls.Add(Me.pnlInput)
        Me.spRight.Panel1MinSize = 240
        '
        'spRight.Panel2
        '
        Me.spRight.Panel2.Controls.Add(Me.spSubRight)
        Me.spRight.Panel2MinSize = 100
        Me.spRight.Size = New System.Drawing.Size(1000, 613)
        Me.spRight.SplitterDistance = 294
        Me.spRight.TabIndex = 9
        '
        'pnlInput
        '
        Me.pnlInput.Controls.Add(Me.pnlSubInput)
        Me.pnlInput.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlInput.Location = New System.Drawing.Point(0, 0)
        Me.pnlInput.Name = "pnlInput"
        Me.pnlInput.Size = New System.Drawing.Size(294, 613)
        Me.pnlInput.TabIndex = 1
        '
        'pnlSubInput
        '
        Me.pnlSubInput.ColumnCount = 2
        Me.pnlSubInput.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.pnlSubInput.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.pnlSubInput.Controls.Add(Me.tabInput, 0, 1)
        Me.pnlSubInput.Controls.Add(Me.bnCalculate, 1, 2)
        Me.pnlSubInput.Controls.Add(Me.bnSetDefaults, 0, 2)
        Me.pnlSubInput.Controls.Add(Me.lblDevice, 0, 0)
        Me.pnlSubInput.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlSubInput.Location = New System.Drawing.Point(0, 0)
        Me.pnlSubInput.Name = "pnlSubInput"
        Me.pnlSubInput.RowCount = 3
        Me.pnlSubInput.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.pnlSubInput.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.pnlSubInput.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.pnlSubInput.Size = New System.Drawing.Size(294, 613)
        Me.pnlSubInput.TabIndex = 0
        '
        'tabInput
        '
        Me.pnlSubInput.SetColumnSpan(Me.tabInput, 2)
        Me.tabInput.Controls.Add(Me.tpCommon)
        Me.tabInput.Controls.Add(Me.tpCommon2)
        Me.tabInput.Controls.Add(Me.tpSpecific)
        Me.tabInput.Cursor = System.Windows.Forms.Cursors.Default
        Me.tabInput.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabInput.Location = New System.Drawing.Point(6, 28)
        Me.tabInput.Margin = New System.Windows.Forms.Padding(6, 3, 6, 3)
        Me.tabInput.Name = "tabInput"
        Me.tabInput.SelectedIndex = 0
        Me.tabInput.Size = New System.Drawing.Size(282, 542)
        Me.tabInput.TabIndex = 0
        '
        'tpCommon
        '
        Me.tpCommon.Controls.Add(Me.tblCommon)
        Me.tpCommon.Location = New System.Drawing.Point(4, 22)
        Me.tpCommon.Name = "tpCommon"
        Me.tpCommon.Size = New System.Drawing.Size(274, 516)
        Me.tpCommon.TabIndex = 0
        Me.tpCommon.Text = "Allgemein"
        Me.tpCommon.TextDef = "Allgemein"
        Me.tpCommon.TextId = "TpCommon"
        Me.tpCommon.UseVisualStyleBackColor = True
        '
        'tblCommon
        '
        Me.tblCommon.AutoScroll = True
        Me.tblCommon.ColumnCount = 4
        Me.tblCommon.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblCommon.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.tblCommon.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.tblCommon.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tblCommon.Controls.Add(Me.uRFInnen, 0, 4)
        Me.tblCommon.Controls.Add(Me.uMediumCooling, 0, 10)
        Me.tblCommon.Controls.Add(Me.uTAussen, 0, 1)
        Me.tblCommon.Controls.Add(Me.uRFAussen, 0, 2)
        Me.tblCommon.Controls.Add(Me.uTRaum, 0, 3)
        Me.tblCommon.Controls.Add(Me.uTAbluft, 0, 5)
        Me.tblCommon.Controls.Add(Me.uTVorlauf, 0, 6)
        Me.tblCommon.Controls.Add(Me.uTRuecklauf, 0, 7)
        Me.tblCommon.Controls.Add(Me.uInputCaption, 0, 0)
        Me.tblCommon.Controls.Add(Me.uMedium, 0, 9)
        Me.tblCommon.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblCommon.Location = New System.Drawing.Point(0, 0)
        Me.tblCommon.Name = "tblCommon"
        Me.tblCommon.RowCount = 13
        Me.tblCommon.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tblCommon.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tblCommon.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tblCommon.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tblCommon.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tblCommon.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tblCommon.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tblCommon.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tblCommon.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tblCommon.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tblCommon.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tblCommon.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tblCommon.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tblCommon.Size = New System.Drawing.Size(274, 516)
        Me.tblCommon.TabIndex = 0
        '
        'uRFInnen
        '
        Me.uRFInnen.BaseType = GetType(Double)
        Me.tblCommon.SetColumnSpan(Me.uRFInnen, 4)
        Me.uRFInnen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uRFInnen.Enable1 = True
        Me.uRFInnen.Enable2 = True
        Me.uRFInnen.Location = New System.Drawing.Point(3, 123)
        Me.uRFInnen.Name = "uRFInnen"
        Me.uRFInnen.Size = New System.Drawing.Size(268, 24)
        Me.uRFInnen.TabIndex = 4
        Me.uRFInnen.TextDef = "Relative Raumfeuchte"
        Me.uRFInnen.TextId = "LblRelativeRaumfeuchte"
        Me.uRFInnen.UnitDef = "% rF"
        Me.uRFInnen.UnitId = "E_RFeuchte"
        '
        'uMediumCooling
        '
        Me.tblCommon.SetColumnSpan(Me.uMediumCooling, 4)
        Me.uMediumCooling.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uMediumCooling.Location = New System.Drawing.Point(3, 293)
        Me.uMediumCooling.Name = "uMediumCooling"
        Me.uMediumCooling.Size = New System.Drawing.Size(268, 24)
        Me.uMediumCooling.TabIndex = 9
        Me.uMediumCooling.TextDef = "Medium"
        Me.uMediumCooling.TextId = "LblMediumKuehlen"
        '
        'uTAussen
        '
        Me.uTAussen.BaseType = GetType(Double)
        Me.tblCommon.SetColumnSpan(Me.uTAussen, 4)
        Me.uTAussen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uTAussen.Enable1 = True
        Me.uTAussen.Enable2 = True
        Me.uTAussen.Location = New System.Drawing.Point(3, 33)
        Me.uTAussen.Name = "uTAussen"
        Me.uTAussen.Size = New System.Drawing.Size(268, 24)
        Me.uTAussen.TabIndex = 1
        Me.uTAussen.TextDef = "Aussenlufttemperatur"
        Me.uTAussen.TextId = "LblAussenlufttemperatur"
        Me.uTAussen.UnitDef = "°C"
        Me.uTAussen.UnitId = "E_Temperatur"
        '
        'uRFAussen
        '
        Me.uRFAussen.BaseType = GetType(Double)
        Me.tblCommon.SetColumnSpan(Me.uRFAussen, 4)
        Me.uRFAussen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uRFAussen.Enable1 = True
        Me.uRFAussen.Enable2 = True
        Me.uRFAussen.Location = New System.Drawing.Point(3, 63)
        Me.uRFAussen.Name = "uRFAussen"
        Me.uRFAussen.Size = New System.Drawing.Size(268, 24)
        Me.uRFAussen.TabIndex = 2
        Me.uRFAussen.TextDef = "Relative Aussenfeuchte"
        Me.uRFAussen.TextId = "LblRelativeAussenfeuchte"
        Me.uRFAussen.UnitDef = "% rF"
        Me.uRFAussen.UnitId = "E_RFeuchte"
        '
        'uTRaum
        '
        Me.uTRaum.BaseType = GetType(Double)
        Me.tblCommon.SetColumnSpan(Me.uTRaum, 4)
        Me.uTRaum.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uTRaum.Enable1 = True
        Me.uTRaum.Enable2 = True
        Me.uTRaum.Location = New System.Drawing.Point(3, 93)
        Me.uTRaum.Name = "uTRaum"
        Me.uTRaum.Size = New System.Drawing.Size(268, 24)
        Me.uTRaum.TabIndex = 3
        Me.uTRaum.TextDef = "Raumlufttemperatur"
        Me.uTRaum.TextId = "LblRaumlufttemperatur"
        Me.uTRaum.UnitDef = "°C"
        Me.uTRaum.UnitId = "E_Temperatur"
        '
        'uTAbluft
        '
        Me.uTAbluft.BaseType = GetType(Double)
        Me.tblCommon.SetColumnSpan(Me.uTAbluft, 4)
        Me.uTAbluft.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uTAbluft.Enable1 = True
        Me.uTAbluft.Enable2 = True
        Me.uTAbluft.Location = New System.Drawing.Point(3, 153)
        Me.uTAbluft.Name = "uTAbluft"
        Me.uTAbluft.Size = New System.Drawing.Size(268, 24)
        Me.uTAbluft.TabIndex = 5
        Me.uTAbluft.TextDef = "Ablufttemperatur"
        Me.uTAbluft.TextId = "LblAblufttemperatur"
        Me.uTAbluft.UnitDef = "°C"
        Me.uTAbluft.UnitId = "E_Temperatur"
        '
        'uTVorlauf
        '
        Me.uTVorlauf.BaseType = GetType(Double)
        Me.tblCommon.SetColumnSpan(Me.uTVorlauf, 4)
        Me.uTVorlauf.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uTVorlauf.Enable1 = True
        Me.uTVorlauf.Enable2 = True
        Me.uTVorlauf.Location = New System.Drawing.Point(3, 183)
        Me.uTVorlauf.Name = "uTVorlauf"
        Me.uTVorlauf.Size = New System.Drawing.Size(268, 24)
        Me.uTVorlauf.TabIndex = 6
        Me.uTVorlauf.TextDef = "Vorlauf"
        Me.uTVorlauf.TextId = "LblVorlauf"
        Me.uTVorlauf.UnitDef = "°C"
        Me.uTVorlauf.UnitId = "E_Temperatur"
        '
        'uTRuecklauf
        '
        Me.uTRuecklauf.BaseType = GetType(Double)
        Me.tblCommon.SetColumnSpan(Me.uTRuecklauf, 4)
        Me.uTRuecklauf.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uTRuecklauf.Enable1 = True
        Me.uTRuecklauf.Enable2 = True
        Me.uTRuecklauf.Location = New System.Drawing.Point(3, 213)
        Me.uTRuecklauf.Name = "uTRuecklauf"
        Me.uTRuecklauf.Size = New System.Drawing.Size(268, 24)
        Me.uTRuecklauf.TabIndex = 7
        Me.uTRuecklauf.TextDef = "Rücklauf"
        Me.uTRuecklauf.TextId = "LblRuecklauf"
        Me.uTRuecklauf.UnitDef = "°C"
        Me.uTRuecklauf.UnitId = "E_Temperatur"
        '
        'uInputCaption
        '
        Me.tblCommon.SetColumnSpan(Me.uInputCaption, 4)
        Me.uInputCaption.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uInputCaption.Location = New System.Drawing.Point(4, 5)
        Me.uInputCaption.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.uInputCaption.Name = "uInputCaption"
        Me.uInputCaption.Size = New System.Drawing.Size(266, 20)
        Me.uInputCaption.TabIndex = 0
        Me.uInputCaption.TextDef = "Heizen"
        Me.uInputCaption.TextDef1 = "Heizen"
        Me.uInputCaption.TextDef2 = "Kühlen"
        Me.uInputCaption.TextId = "LblHeizen"
        Me.uInputCaption.TextId1 = "LblHeizen"
        Me.uInputCaption.TextId2 = "LblKuehlen"
        '
        'uMedium
        '
        Me.tblCommon.SetColumnSpan(Me.uMedium, 4)
        Me.uMedium.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uMedium.Location = New System.Drawing.Point(3, 263)
        Me.uMedium.Name = "uMedium"
        Me.uMedium.Size = New System.Drawing.Size(268, 24)
        Me.uMedium.TabIndex = 8
        Me.uMedium.TextDef = "Medium"
        Me.uMedium.TextId = "LblMedium"
        '
        'tpCommon2
        '
        Me.tpCommon2.AutoScroll = True
        Me.tpCommon2.Controls.Add(Me.tblCommon2)
        Me.tpCommon2.Location = New System.Drawing.Point(4, 22)
        Me.tpCommon2.Name = "tpCommon2"
        Me.tpCommon2.Size = New System.Drawing.Size(274, 516)
        Me.tpCommon2.TabIndex = 2
        Me.tpCommon2.Text = "Allgemein"
        Me.tpCommon2.TextDef = "Allgemein"
        Me.tpCommon2.TextId = "TpCommon"
        Me.tpCommon2.UseVisualStyleBackColor = True
        '
        'tblCommon2
        '
        Me.tblCommon2.AutoScroll = True
        Me.tblCommon2.ColumnCount = 4
        Me.tblCommon2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblCommon2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.tblCommon2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.tblCommon2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tblCommon2.Controls.Add(Me.uTRaum2, 0, 1)
        Me.tblCommon2.Controls.Add(Me.uMedium2, 0, 3)
        Me.tblCommon2.Controls.Add(Me.uTVorRuecklauf, 0, 2)
        Me.tblCommon2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblCommon2.Location = New System.Drawing.Point(0, 0)
        Me.tblCommon2.Name = "tblCommon2"
        Me.tblCommon2.RowCount = 13
        Me.tblCommon2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tblCommon2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tblCommon2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tblCommon2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tblCommon2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tblCommon2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tblCommon2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tblCommon2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tblCommon2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tblCommon2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tblCommon2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tblCommon2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tblCommon2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tblCommon2.Size = New System.Drawing.Size(274, 516)
        Me.tblCommon2.TabIndex = 1
        '
        'uTRaum2
        '
        Me.tblCommon2.SetColumnSpan(Me.uTRaum2, 4)
        Me.uTRaum2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uTRaum2.Location = New System.Drawing.Point(3, 33)
        Me.uTRaum2.Name = "uTRaum2"
        Me.uTRaum2.Size = New System.Drawing.Size(268, 24)
        Me.uTRaum2.TabIndex = 10
        Me.uTRaum2.TextDef = "Raumlufttemperatur"
        Me.uTRaum2.TextId = "LblRaumlufttemperatur"
        Me.uTRaum2.UnitDef = "°C"
        Me.uTRaum2.UnitId = "E_Temperatur"
        '
        'uMedium2
        '
        Me.tblCommon2.SetColumnSpan(Me.uMedium2, 4)
        Me.uMedium2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uMedium2.Location = New System.Drawing.Point(3, 93)
        Me.uMedium2.Name = "uMedium2"
        Me.uMedium2.Size = New System.Drawing.Size(268, 24)
        Me.uMedium2.TabIndex = 9
        Me.uMedium2.TextDef = "Medium"
        Me.uMedium2.TextId = "LblMedium"
        '
        'uTVorRuecklauf
        '
        Me.tblCommon2.SetColumnSpan(Me.uTVorRuecklauf, 4)
        Me.uTVorRuecklauf.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uTVorRuecklauf.Location = New System.Drawing.Point(3, 63)
        Me.uTVorRuecklauf.Name = "uTVorRuecklauf"
        Me.uTVorRuecklauf.Size = New System.Drawing.Size(268, 24)
        Me.uTVorRuecklauf.TabIndex = 8
        Me.uTVorRuecklauf.TextDef = "Vorlauf/Rücklauf"
        Me.uTVorRuecklauf.TextId = "LblVorRuecklauf"
        Me.uTVorRuecklauf.UnitDef = "°C"
        Me.uTVorRuecklauf.UnitId = "E_Temperatur"
        '
        'tpSpecific
        '
        Me.tpSpecific.Controls.Add(Me.uInputUnitMask)
        Me.tpSpecific.Location = New System.Drawing.Point(4, 22)
        Me.tpSpecific.Name = "tpSpecific"
        Me.tpSpecific.Size = New System.Drawing.Size(274, 516)
        Me.tpSpecific.TabIndex = 1
        Me.tpSpecific.Text = "Geräte spezifisch"
        Me.tpSpecific.TextDef = "Geräte spezifisch"
        Me.tpSpecific.TextId = "TpUnitSpecific"
        Me.tpSpecific.UseVisualStyleBackColor = True
        '
        'uInputUnitMask
        '
        Me.uInputUnitMask.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uInputUnitMask.Location = New System.Drawing.Point(0, 0)
        Me.uInputUnitMask.Name = "uInputUnitMask"
        Me.uInputUnitMask.Size = New System.Drawing.Size(274, 516)
        Me.uInputUnitMask.TabIndex = 0
        '
        'bnCalculate
        '
        Me.bnCalculate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.bnCalculate.Location = New System.Drawing.Point(150, 576)
        Me.bnCalculate.Margin = New System.Windows.Forms.Padding(3, 3, 6, 10)
        Me.bnCalculate.Name = "bnCalculate"
        Me.bnCalculate.Size = New System.Drawing.Size(138, 27)
        Me.bnCalculate.TabIndex = 2
        Me.bnCalculate.Text = "Berechnen"
        Me.bnCalculate.TextDef = "Berechnen"
        Me.bnCalculate.TextId = "BnBerechnen"
        Me.bnCalculate.UseVisualStyleBackColor = True
        '
        'bnSetDefaults
        '
        Me.bnSetDefaults.Dock = System.Windows.Forms.DockStyle.Fill
        Me.bnSetDefaults.Location = New System.Drawing.Point(6, 576)
        Me.bnSetDefaults.Margin = New System.Windows.Forms.Padding(6, 3, 3, 10)
        Me.bnSetDefaults.Name = "bnSetDefaults"
        Me.bnSetDefaults.Size = New System.Drawing.Size(138, 27)
        Me.bnSetDefaults.TabIndex = 1
        Me.bnSetDefaults.Text = "Standardwerte"
        Me.bnSetDefaults.TextDef = "Standardwerte"
        Me.bnSetDefaults.TextId = "BnStandardwerte"
        Me.bnSetDefaults.UseVisualStyleBackColor = True
        '
        'lblDevice
        '
        Me.lblDevice.AutoSize = True
        Me.pnlSubInput.SetColumnSpan(Me.lblDevice, 2)
        Me.lblDevice.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDevice.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDevice.Location = New System.Drawing.Point(9, 3)
        Me.lblDevice.Margin = New System.Windows.Forms.Padding(9, 3, 3, 0)
        Me.lblDevice.Name = "lblDevice"
        Me.lblDevice.Size = New System.Drawing.Size(282, 22)
        Me.lblDevice.TabIndex = 3
        Me.lblDevice.Text = "bitte Gerät auswählen"
        Me.lblDevice.TextDef = "bitte Gerät auswählen"
        Me.lblDevice.TextId = "LblSelectDevice"
        '
        'spSubRight
        '
        Me.spSubRight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spSubRight.Location = New System.Drawing.Point(0, 0)
        Me.spSubRight.Name = "spSubRight"
        Me.spSubRight.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'spSubRight.Panel1
        '
        Me.spSubRight.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.spSubRight.Panel1.Controls.Add(Me.grdOverview)
        '
        'spSubRight.Panel2
        '
        Me.spSubRight.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.spSubRight.Panel2.Controls.Add(Me.pnlOutput)
        Me.spSubRight.Panel2.Margin = New System.Windows.Forms.Padding(3)
        Me.spSubRight.Size = New System.Drawing.Size(702, 613)
        Me.spSubRight.SplitterDistance = 153
        Me.spSubRight.TabIndex = 0
        '
        'grdOverview
        '
        Me.grdOverview.AllowUserToAddRows = False
        Me.grdOverview.AllowUserToDeleteRows = False
        Me.grdOverview.AllowUserToOrderColumns = True
        Me.grdOverview.AllowUserToResizeRows = False
        Me.grdOverview.BackgroundColor = System.Drawing.Color.White
        Me.grdOverview.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdOverview.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colIndex, Me.colDevice, Me.colAnzGeraete, Me.colDrehzahlText, Me.colDrehzahl, Me.colQHeizen, Me.colQKuehlen, Me.colMaxAusblasHoehe, Me.colMaxWurfweite, Me.colHinweisText, Me.colHinweisIds})
        Me.grdOverview.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdOverview.Location = New System.Drawing.Point(0, 0)
        Me.grdOverview.MultiSelect = False
        Me.grdOverview.Name = "grdOverview"
        Me.grdOverview.ReadOnly = True
        Me.grdOverview.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdOverview.Size = New System.Drawing.Size(702, 153)
        Me.grdOverview.TabIndex = 0
        '
        'colIndex
        '
        Me.colIndex.HeaderText = "Index"
        Me.colIndex.MinimumWidth = 50
        Me.colIndex.Name = "colIndex"
        Me.colIndex.ReadOnly = True
        Me.colIndex.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'colDevice
        '
        Me.colDevice.HeaderText = "Gerätetyp"
        Me.colDevice.MinimumWidth = 50
        Me.colDevice.Name = "colDevice"
        Me.colDevice.ReadOnly = True
        Me.colDevice.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'colAnzGeraete
        '
        DataGridViewCellStyle1.Format = "N0"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.colAnzGeraete.DefaultCellStyle = DataGridViewCellStyle1
        Me.colAnzGeraete.HeaderText = "Anzahl Geräte"
        Me.colAnzGeraete.MinimumWidth = 50
        Me.colAnzGeraete.Name = "colAnzGeraete"
        Me.colAnzGeraete.ReadOnly = True
        Me.colAnzGeraete.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'colDrehzahlText
        '
        Me.colDrehzahlText.HeaderText = "DrehzahlText"
        Me.colDrehzahlText.Name = "colDrehzahlText"
        Me.colDrehzahlText.ReadOnly = True
        Me.colDrehzahlText.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'colDrehzahl
        '
        Me.colDrehzahl.HeaderText = "Drehzahl"
        Me.colDrehzahl.Name = "colDrehzahl"
        Me.colDrehzahl.ReadOnly = True
        Me.colDrehzahl.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'colQHeizen
        '
        DataGridViewCellStyle2.Format = "N1"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.colQHeizen.DefaultCellStyle = DataGridViewCellStyle2
        Me.colQHeizen.HeaderText = "Heizleistung [kW]"
        Me.colQHeizen.MinimumWidth = 50
        Me.colQHeizen.Name = "colQHeizen"
        Me.colQHeizen.ReadOnly = True
        Me.colQHeizen.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'colQKuehlen
        '
        DataGridViewCellStyle3.Format = "N1"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.colQKuehlen.DefaultCellStyle = DataGridViewCellStyle3
        Me.colQKuehlen.HeaderText = "Sensible Kühlleistung [kW]"
        Me.colQKuehlen.MinimumWidth = 50
        Me.colQKuehlen.Name = "colQKuehlen"
        Me.colQKuehlen.ReadOnly = True
        Me.colQKuehlen.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'colMaxAusblasHoehe
        '
        DataGridViewCellStyle4.Format = "N1"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.colMaxAusblasHoehe.DefaultCellStyle = DataGridViewCellStyle4
        Me.colMaxAusblasHoehe.HeaderText = "Maximale Ausblashöhe [m]"
        Me.colMaxAusblasHoehe.MinimumWidth = 50
        Me.colMaxAusblasHoehe.Name = "colMaxAusblasHoehe"
        Me.colMaxAusblasHoehe.ReadOnly = True
        Me.colMaxAusblasHoehe.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'colMaxWurfweite
        '
        DataGridViewCellStyle5.Format = "N1"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.colMaxWurfweite.DefaultCellStyle = DataGridViewCellStyle5
        Me.colMaxWurfweite.HeaderText = "Maximale Wurfweite [m]"
        Me.colMaxWurfweite.MinimumWidth = 50
        Me.colMaxWurfweite.Name = "colMaxWurfweite"
        Me.colMaxWurfweite.ReadOnly = True
        Me.colMaxWurfweite.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'colHinweisText
        '
        Me.colHinweisText.HeaderText = "Hinweise"
        Me.colHinweisText.MinimumWidth = 100
        Me.colHinweisText.Name = "colHinweisText"
        Me.colHinweisText.ReadOnly = True
        Me.colHinweisText.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.colHinweisText.Width = 300
        '
        'colHinweisIds
        '
        Me.colHinweisIds.HeaderText = "HinweisIds"
        Me.colHinweisIds.Name = "colHinweisIds"
        Me.colHinweisIds.ReadOnly = True
        Me.colHinweisIds.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'pnlOutput
        '
        Me.pnlOutput.ColumnCount = 5
        Me.pnlOutput.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.pnlOutput.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.pnlOutput.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.pnlOutput.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.pnlOutput.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.pnlOutput.Controls.Add(Me.bnCopyAll, 4, 1)
        Me.pnlOutput.Controls.Add(Me.bnCopyCurrent, 3, 1)
        Me.pnlOutput.Controls.Add(Me.tabResult, 0, 0)
        Me.pnlOutput.Controls.Add(Me.bnExportFiles, 0, 1)
        Me.pnlOutput.Controls.Add(Me.cbSubLanguage, 2, 1)
        Me.pnlOutput.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlOutput.Location = New System.Drawing.Point(0, 0)
        Me.pnlOutput.Name = "pnlOutput"
        Me.pnlOutput.RowCount = 2
        Me.pnlOutput.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.pnlOutput.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.pnlOutput.Size = New System.Drawing.Size(702, 456)
        Me.pnlOutput.TabIndex = 0
        '
        'bnCopyAll
        '
        Me.bnCopyAll.Dock = System.Windows.Forms.DockStyle.Fill
        Me.bnCopyAll.Location = New System.Drawing.Point(505, 419)
        Me.bnCopyAll.Margin = New System.Windows.Forms.Padding(3, 3, 5, 10)
        Me.bnCopyAll.Name = "bnCopyAll"
        Me.bnCopyAll.Size = New System.Drawing.Size(192, 27)
        Me.bnCopyAll.TabIndex = 2
        Me.bnCopyAll.Text = "Alles in Zwischenablage kopieren"
        Me.bnCopyAll.TextDef = "Alles in Zwischenablage kopieren"
        Me.bnCopyAll.TextId = "BnExportAllToClipBoard"
        Me.bnCopyAll.UseVisualStyleBackColor = True
        '
        'bnCopyCurrent
        '
        Me.bnCopyCurrent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.bnCopyCurrent.Location = New System.Drawing.Point(305, 419)
        Me.bnCopyCurrent.Margin = New System.Windows.Forms.Padding(3, 3, 3, 10)
        Me.bnCopyCurrent.Name = "bnCopyCurrent"
        Me.bnCopyCurrent.Size = New System.Drawing.Size(194, 27)
        Me.bnCopyCurrent.TabIndex = 1
        Me.bnCopyCurrent.Text = "In Zwischenablage kopieren"
        Me.bnCopyCurrent.TextDef = "In Zwischenablage kopieren"
        Me.bnCopyCurrent.TextId = "BnExportToClipBoard"
        Me.bnCopyCurrent.UseVisualStyleBackColor = True
        '
        'tabResult
        '
        Me.pnlOutput.SetColumnSpan(Me.tabResult, 5)
        Me.tabResult.Controls.Add(Me.tpOutProjectData)
        Me.tabResult.Controls.Add(Me.tpOutInputData)
        Me.tabResult.Controls.Add(Me.tpOutTechnicalData)
        Me.tabResult.Controls.Add(Me.tpOutSpecification)
        Me.tabResult.Controls.Add(Me.tpOutOptions)
        Me.tabResult.Controls.Add(Me.tpOutControl)
        Me.tabResult.Controls.Add(Me.tpOutDimensions)
        Me.tabResult.Controls.Add(Me.tpOutPDF)
        Me.tabResult.Controls.Add(Me.tpHXDiagram)
        Me.tabResult.Controls.Add(Me.tpDebug)
        Me.tabResult.Controls.Add(Me.tpDebug2)
        Me.tabResult.Cursor = System.Windows.Forms.Cursors.Default
        Me.tabResult.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabResult.Location = New System.Drawing.Point(6, 3)
        Me.tabResult.Margin = New System.Windows.Forms.Padding(6, 3, 6, 3)
        Me.tabResult.Name = "tabResult"
        Me.tabResult.SelectedIndex = 0
        Me.tabResult.Size = New System.Drawing.Size(690, 410)
        Me.tabResult.TabIndex = 0
        '
        'tpOutProjectData
        '
        Me.tpOutProjectData.Controls.Add(Me.pnlOutProject)
        Me.tpOutProjectData.Location = New System.Drawing.Point(4, 22)
        Me.tpOutProjectData.Name = "tpOutProjectData"
        Me.tpOutProjectData.Size = New System.Drawing.Size(682, 384)
        Me.tpOutProjectData.TabIndex = 0
        Me.tpOutProjectData.Text = "Projektdaten"
        Me.tpOutProjectData.TextDef = "Projektdaten"
        Me.tpOutProjectData.TextId = "TpProjektdaten"
        Me.tpOutProjectData.UseVisualStyleBackColor = True
        '
        'pnlOutProject
        '
        Me.pnlOutProject.ColumnCount = 3
        Me.pnlOutProject.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.pnlOutProject.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.pnlOutProject.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.pnlOutProject.Controls.Add(Me.rtbOutProjectData, 0, 0)
        Me.pnlOutProject.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlOutProject.Location = New System.Drawing.Point(0, 0)
        Me.pnlOutProject.Name = "pnlOutProject"
        Me.pnlOutProject.RowCount = 2
        Me.pnlOutProject.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.pnlOutProject.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.pnlOutProject.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.pnlOutProject.Size = New System.Drawing.Size(682, 384)
        Me.pnlOutProject.TabIndex = 0
        '
        'rtbOutProjectData
        '
        Me.rtbOutProjectData.BackColor = System.Drawing.Color.White
        Me.rtbOutProjectData.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.pnlOutProject.SetColumnSpan(Me.rtbOutProjectData, 3)
        Me.rtbOutProjectData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbOutProjectData.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbOutProjectData.Location = New System.Drawing.Point(3, 3)
        Me.rtbOutProjectData.Name = "rtbOutProjectData"
        Me.rtbOutProjectData.ReadOnly = True
        Me.pnlOutProject.SetRowSpan(Me.rtbOutProjectData, 2)
        Me.rtbOutProjectData.Size = New System.Drawing.Size(676, 378)
        Me.rtbOutProjectData.TabIndex = 7
        Me.rtbOutProjectData.Text = ""
        '
        'tpOutInputData
        '
        Me.tpOutInputData.Controls.Add(Me.pnlOutInput)
        Me.tpOutInputData.Location = New System.Drawing.Point(4, 22)
        Me.tpOutInputData.Name = "tpOutInputData"
        Me.tpOutInputData.Size = New System.Drawing.Size(682, 384)
        Me.tpOutInputData.TabIndex = 1
        Me.tpOutInputData.Text = "Eingabe"
        Me.tpOutInputData.TextDef = "Eingabe"
        Me.tpOutInputData.TextId = "TpEingabe"
        Me.tpOutInputData.UseVisualStyleBackColor = True
        '
        'pnlOutInput
        '
        Me.pnlOutInput.ColumnCount = 3
        Me.pnlOutInput.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.pnlOutInput.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.pnlOutInput.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.pnlOutInput.Controls.Add(Me.rtbOutInputData, 0, 0)
        Me.pnlOutInput.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlOutInput.Location = New System.Drawing.Point(0, 0)
        Me.pnlOutInput.Name = "pnlOutInput"
        Me.pnlOutInput.RowCount = 2
        Me.pnlOutInput.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.pnlOutInput.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.pnlOutInput.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.pnlOutInput.Size = New System.Drawing.Size(682, 384)
        Me.pnlOutInput.TabIndex = 1
        '
        'rtbOutInputData
        '
        Me.rtbOutInputData.BackColor = System.Drawing.Color.White
        Me.rtbOutInputData.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.pnlOutInput.SetColumnSpan(Me.rtbOutInputData, 3)
        Me.rtbOutInputData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbOutInputData.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbOutInputData.Location = New System.Drawing.Point(3, 3)
        Me.rtbOutInputData.Name = "rtbOutInputData"
        Me.rtbOutInputData.ReadOnly = True
        Me.pnlOutInput.SetRowSpan(Me.rtbOutInputData, 2)
        Me.rtbOutInputData.Size = New System.Drawing.Size(676, 378)
        Me.rtbOutInputData.TabIndex = 8
        Me.rtbOutInputData.Text = ""
        '
        'tpOutTechnicalData
        '
        Me.tpOutTechnicalData.Controls.Add(Me.pnlOutTechnicalData)
        Me.tpOutTechnicalData.Location = New System.Drawing.Point(4, 22)
        Me.tpOutTechnicalData.Name = "tpOutTechnicalData"
        Me.tpOutTechnicalData.Size = New System.Drawing.Size(682, 384)
        Me.tpOutTechnicalData.TabIndex = 2
        Me.tpOutTechnicalData.Text = "Technische Daten"
        Me.tpOutTechnicalData.TextDef = "Technische Daten"
        Me.tpOutTechnicalData.TextId = "TpTechnischeDaten"
        Me.tpOutTechnicalData.UseVisualStyleBackColor = True
        '
        'pnlOutTechnicalData
        '
        Me.pnlOutTechnicalData.ColumnCount = 3
        Me.pnlOutTechnicalData.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.pnlOutTechnicalData.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.pnlOutTechnicalData.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.pnlOutTechnicalData.Controls.Add(Me.rtbOutTechnicalData, 0, 0)
        Me.pnlOutTechnicalData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlOutTechnicalData.Location = New System.Drawing.Point(0, 0)
        Me.pnlOutTechnicalData.Name = "pnlOutTechnicalData"
        Me.pnlOutTechnicalData.RowCount = 2
        Me.pnlOutTechnicalData.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.pnlOutTechnicalData.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.pnlOutTechnicalData.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.pnlOutTechnicalData.Size = New System.Drawing.Size(682, 384)
        Me.pnlOutTechnicalData.TabIndex = 1
        '
        'rtbOutTechnicalData
        '
        Me.rtbOutTechnicalData.BackColor = System.Drawing.Color.White
        Me.rtbOutTechnicalData.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.pnlOutTechnicalData.SetColumnSpan(Me.rtbOutTechnicalData, 3)
        Me.rtbOutTechnicalData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbOutTechnicalData.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbOutTechnicalData.Location = New System.Drawing.Point(3, 3)
        Me.rtbOutTechnicalData.Name = "rtbOutTechnicalData"
        Me.rtbOutTechnicalData.ReadOnly = True
        Me.pnlOutTechnicalData.SetRowSpan(Me.rtbOutTechnicalData, 2)
        Me.rtbOutTechnicalData.Size = New System.Drawing.Size(676, 378)
        Me.rtbOutTechnicalData.TabIndex = 9
        Me.rtbOutTechnicalData.Text = ""
        '
        'tpOutSpecification
        '
        Me.tpOutSpecification.Controls.Add(Me.pnlOutText)
        Me.tpOutSpecification.Location = New System.Drawing.Point(4, 22)
        Me.tpOutSpecification.Name = "tpOutSpecification"
        Me.tpOutSpecification.Size = New System.Drawing.Size(682, 384)
        Me.tpOutSpecification.TabIndex = 3
        Me.tpOutSpecification.Text = "Ausschreibungstext"
        Me.tpOutSpecification.TextDef = "Ausschreibungstext"
        Me.tpOutSpecification.TextId = "TpAusschreibungstext"
        Me.tpOutSpecification.UseVisualStyleBackColor = True
        '
        'pnlOutText
        '
        Me.pnlOutText.ColumnCount = 3
        Me.pnlOutText.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.pnlOutText.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.pnlOutText.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.pnlOutText.Controls.Add(Me.rtbOutSpecification, 0, 0)
        Me.pnlOutText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlOutText.Location = New System.Drawing.Point(0, 0)
        Me.pnlOutText.Name = "pnlOutText"
        Me.pnlOutText.RowCount = 2
        Me.pnlOutText.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.pnlOutText.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.pnlOutText.Size = New System.Drawing.Size(682, 384)
        Me.pnlOutText.TabIndex = 1
        '
        'rtbOutSpecification
        '
        Me.rtbOutSpecification.BackColor = System.Drawing.Color.White
        Me.rtbOutSpecification.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.pnlOutText.SetColumnSpan(Me.rtbOutSpecification, 3)
        Me.rtbOutSpecification.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbOutSpecification.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbOutSpecification.Location = New System.Drawing.Point(3, 3)
        Me.rtbOutSpecification.Name = "rtbOutSpecification"
        Me.rtbOutSpecification.ReadOnly = True
        Me.pnlOutText.SetRowSpan(Me.rtbOutSpecification, 2)
        Me.rtbOutSpecification.Size = New System.Drawing.Size(676, 378)
        Me.rtbOutSpecification.TabIndex = 6
        Me.rtbOutSpecification.Text = ""
        '
        'tpOutOptions
        '
        Me.tpOutOptions.Controls.Add(Me.pnlOutOptions)
        Me.tpOutOptions.Location = New System.Drawing.Point(4, 22)
        Me.tpOutOptions.Name = "tpOutOptions"
        Me.tpOutOptions.Size = New System.Drawing.Size(682, 384)
        Me.tpOutOptions.TabIndex = 4
        Me.tpOutOptions.Text = "Optionen"
        Me.tpOutOptions.TextDef = "Optionen"
        Me.tpOutOptions.TextId = "TpOptionen"
        Me.tpOutOptions.UseVisualStyleBackColor = True
        '
        'pnlOutOptions
        '
        Me.pnlOutOptions.ColumnCount = 3
        Me.pnlOutOptions.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.pnlOutOptions.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.pnlOutOptions.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.pnlOutOptions.Controls.Add(Me.rtbOutOptions, 0, 0)
        Me.pnlOutOptions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlOutOptions.Location = New System.Drawing.Point(0, 0)
        Me.pnlOutOptions.Name = "pnlOutOptions"
        Me.pnlOutOptions.RowCount = 2
        Me.pnlOutOptions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.pnlOutOptions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.pnlOutOptions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.pnlOutOptions.Size = New System.Drawing.Size(682, 384)
        Me.pnlOutOptions.TabIndex = 1
        '
        'rtbOutOptions
        '
        Me.rtbOutOptions.BackColor = System.Drawing.Color.White
        Me.rtbOutOptions.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.pnlOutOptions.SetColumnSpan(Me.rtbOutOptions, 3)
        Me.rtbOutOptions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbOutOptions.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbOutOptions.Location = New System.Drawing.Point(3, 3)
        Me.rtbOutOptions.Name = "rtbOutOptions"
        Me.rtbOutOptions.ReadOnly = True
        Me.pnlOutOptions.SetRowSpan(Me.rtbOutOptions, 2)
        Me.rtbOutOptions.Size = New System.Drawing.Size(676, 378)
        Me.rtbOutOptions.TabIndex = 9
        Me.rtbOutOptions.Text = ""
        '
        'tpOutControl
        '
        Me.tpOutControl.Controls.Add(Me.pnlOutControl)
        Me.tpOutControl.Location = New System.Drawing.Point(4, 22)
        Me.tpOutControl.Name = "tpOutControl"
        Me.tpOutControl.Size = New System.Drawing.Size(682, 384)
        Me.tpOutControl.TabIndex = 5
        Me.tpOutControl.Text = "Regelung/Steuerung"
        Me.tpOutControl.TextDef = "Regelung/Steuerung"
        Me.tpOutControl.TextId = "TpRegelungSteuerung"
        Me.tpOutControl.UseVisualStyleBackColor = True
        '
        'pnlOutControl
        '
        Me.pnlOutControl.ColumnCount = 3
        Me.pnlOutControl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.pnlOutControl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.pnlOutControl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.pnlOutControl.Controls.Add(Me.rtbOutControl, 0, 0)
        Me.pnlOutControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlOutControl.Location = New System.Drawing.Point(0, 0)
        Me.pnlOutControl.Name = "pnlOutControl"
        Me.pnlOutControl.RowCount = 2
        Me.pnlOutControl.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.pnlOutControl.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.pnlOutControl.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.pnlOutControl.Size = New System.Drawing.Size(682, 384)
        Me.pnlOutControl.TabIndex = 1
        '
        'rtbOutControl
        '
        Me.rtbOutControl.BackColor = System.Drawing.Color.White
        Me.rtbOutControl.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.pnlOutControl.SetColumnSpan(Me.rtbOutControl, 3)
        Me.rtbOutControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbOutControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbOutControl.Location = New System.Drawing.Point(3, 3)
        Me.rtbOutControl.Name = "rtbOutControl"
        Me.rtbOutControl.ReadOnly = True
        Me.pnlOutControl.SetRowSpan(Me.rtbOutControl, 2)
        Me.rtbOutControl.Size = New System.Drawing.Size(676, 378)
        Me.rtbOutControl.TabIndex = 9
        Me.rtbOutControl.Text = ""
        '
        'tpOutDimensions
        '
        Me.tpOutDimensions.Controls.Add(Me.rtbOutDimensions)
        Me.tpOutDimensions.Location = New System.Drawing.Point(4, 22)
        Me.tpOutDimensions.Name = "tpOutDimensions"
        Me.tpOutDimensions.Padding = New System.Windows.Forms.Padding(3)
        Me.tpOutDimensions.Size = New System.Drawing.Size(682, 384)
        Me.tpOutDimensions.TabIndex = 6
        Me.tpOutDimensions.Text = "Masse"
        Me.tpOutDimensions.TextDef = "Masse"
        Me.tpOutDimensions.TextId = "TpDimensionen"
        Me.tpOutDimensions.UseVisualStyleBackColor = True
        '
        'rtbOutDimensions
        '
        Me.rtbOutDimensions.BackColor = System.Drawing.Color.White
        Me.rtbOutDimensions.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbOutDimensions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbOutDimensions.Location = New System.Drawing.Point(3, 3)
        Me.rtbOutDimensions.Name = "rtbOutDimensions"
        Me.rtbOutDimensions.ReadOnly = True
        Me.rtbOutDimensions.Size = New System.Drawing.Size(676, 378)
        Me.rtbOutDimensions.TabIndex = 2
        Me.rtbOutDimensions.Text = ""
        Me.rtbOutDimensions.WordWrap = False
        '
        'tpOutPDF
        '
        Me.tpOutPDF.Controls.Add(Me.tplPDF)
        Me.tpOutPDF.Location = New System.Drawing.Point(4, 22)
        Me.tpOutPDF.Name = "tpOutPDF"
        Me.tpOutPDF.Size = New System.Drawing.Size(682, 384)
        Me.tpOutPDF.TabIndex = 7
        Me.tpOutPDF.Text = "PDF"
        Me.tpOutPDF.TextDef = "PDF"
        Me.tpOutPDF.TextId = "TpPDF"
        '
        'tplPDF
        '
        Me.tplPDF.ColumnCount = 2
        Me.tplPDF.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.tplPDF.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tplPDF.Controls.Add(Me.rtbOutPDF, 1, 0)
        Me.tplPDF.Controls.Add(Me.wbOutPDF, 0, 1)
        Me.tplPDF.Controls.Add(Me.bnShowPDF, 0, 0)
        Me.tplPDF.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tplPDF.Location = New System.Drawing.Point(0, 0)
        Me.tplPDF.Name = "tplPDF"
        Me.tplPDF.RowCount = 2
        Me.tplPDF.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tplPDF.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tplPDF.Size = New System.Drawing.Size(682, 384)
        Me.tplPDF.TabIndex = 2
        '
        'rtbOutPDF
        '
        Me.rtbOutPDF.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbOutPDF.Location = New System.Drawing.Point(203, 3)
        Me.rtbOutPDF.Name = "rtbOutPDF"
        Me.rtbOutPDF.Size = New System.Drawing.Size(476, 24)
        Me.rtbOutPDF.TabIndex = 0
        Me.rtbOutPDF.Text = ""
        '
        'wbOutPDF
        '
        Me.tplPDF.SetColumnSpan(Me.wbOutPDF, 2)
        Me.wbOutPDF.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wbOutPDF.Location = New System.Drawing.Point(3, 33)
        Me.wbOutPDF.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbOutPDF.Name = "wbOutPDF"
        Me.wbOutPDF.Size = New System.Drawing.Size(676, 348)
        Me.wbOutPDF.TabIndex = 1
        '
        'bnShowPDF
        '
        Me.bnShowPDF.Dock = System.Windows.Forms.DockStyle.Fill
        Me.bnShowPDF.Location = New System.Drawing.Point(3, 3)
        Me.bnShowPDF.Name = "bnShowPDF"
        Me.bnShowPDF.Size = New System.Drawing.Size(194, 24)
        Me.bnShowPDF.TabIndex = 1
        Me.bnShowPDF.Text = "PDF anzeigen"
        Me.bnShowPDF.TextDef = "PDF anzeigen"
        Me.bnShowPDF.TextId = "BnShowPDF"
        Me.bnShowPDF.UseVisualStyleBackColor = True
        '
        'tpHXDiagram
        '
        Me.tpHXDiagram.Controls.Add(Me.pnlHXDiagram)
        Me.tpHXDiagram.Location = New System.Drawing.Point(4, 22)
        Me.tpHXDiagram.Name = "tpHXDiagram"
        Me.tpHXDiagram.Padding = New System.Windows.Forms.Padding(3)
        Me.tpHXDiagram.Size = New System.Drawing.Size(682, 384)
        Me.tpHXDiagram.TabIndex = 9
        Me.tpHXDiagram.Text = "hx-Diagramm"
        Me.tpHXDiagram.TextDef = "hx-Diagramm"
        Me.tpHXDiagram.TextId = ""
        Me.tpHXDiagram.UseVisualStyleBackColor = True
        '
        'pnlHXDiagram
        '
        Me.pnlHXDiagram.ColumnCount = 2
        Me.pnlHXDiagram.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.pnlHXDiagram.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.pnlHXDiagram.Controls.Add(Me.rtbHXDiagram, 0, 1)
        Me.pnlHXDiagram.Controls.Add(Me.bnPaint, 0, 0)
        Me.pnlHXDiagram.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlHXDiagram.Location = New System.Drawing.Point(3, 3)
        Me.pnlHXDiagram.Name = "pnlHXDiagram"
        Me.pnlHXDiagram.RowCount = 2
        Me.pnlHXDiagram.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.pnlHXDiagram.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.pnlHXDiagram.Size = New System.Drawing.Size(676, 378)
        Me.pnlHXDiagram.TabIndex = 3
        '
        'rtbHXDiagram
        '
        Me.rtbHXDiagram.BackColor = System.Drawing.Color.White
        Me.rtbHXDiagram.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.pnlHXDiagram.SetColumnSpan(Me.rtbHXDiagram, 2)
        Me.rtbHXDiagram.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbHXDiagram.Location = New System.Drawing.Point(3, 33)
        Me.rtbHXDiagram.Name = "rtbHXDiagram"
        Me.rtbHXDiagram.ReadOnly = True
        Me.rtbHXDiagram.Size = New System.Drawing.Size(670, 342)
        Me.rtbHXDiagram.TabIndex = 3
        Me.rtbHXDiagram.Text = ""
        Me.rtbHXDiagram.WordWrap = False
        '
        'bnPaint
        '
        Me.bnPaint.Dock = System.Windows.Forms.DockStyle.Fill
        Me.bnPaint.Location = New System.Drawing.Point(3, 3)
        Me.bnPaint.Name = "bnPaint"
        Me.bnPaint.Size = New System.Drawing.Size(194, 24)
        Me.bnPaint.TabIndex = 1
        Me.bnPaint.Text = "Paint..."
        Me.bnPaint.TextDef = "HX-Diagramm.."
        Me.bnPaint.TextId = ""
        Me.bnPaint.UseVisualStyleBackColor = True
        '
        'tpDebug
        '
        Me.tpDebug.Controls.Add(Me.pnlDebug)
        Me.tpDebug.Location = New System.Drawing.Point(4, 22)
        Me.tpDebug.Name = "tpDebug"
        Me.tpDebug.Padding = New System.Windows.Forms.Padding(3)
        Me.tpDebug.Size = New System.Drawing.Size(682, 384)
        Me.tpDebug.TabIndex = 7
        Me.tpDebug.Text = "Debug"
        Me.tpDebug.TextDef = "Debug"
        Me.tpDebug.TextId = Nothing
        Me.tpDebug.UseVisualStyleBackColor = True
        '
        'pnlDebug
        '
        Me.pnlDebug.ColumnCount = 3
        Me.pnlDebug.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.pnlDebug.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.pnlDebug.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.pnlDebug.Controls.Add(Me.rtbDebug, 0, 0)
        Me.pnlDebug.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDebug.Location = New System.Drawing.Point(3, 3)
        Me.pnlDebug.Name = "pnlDebug"
        Me.pnlDebug.RowCount = 2
        Me.pnlDebug.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.pnlDebug.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.pnlDebug.Size = New System.Drawing.Size(676, 378)
        Me.pnlDebug.TabIndex = 0
        '
        'rtbDebug
        '
        Me.pnlDebug.SetColumnSpan(Me.rtbDebug, 2)
        Me.rtbDebug.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbDebug.Location = New System.Drawing.Point(3, 3)
        Me.rtbDebug.Name = "rtbDebug"
        Me.rtbDebug.Size = New System.Drawing.Size(650, 352)
        Me.rtbDebug.TabIndex = 0
        Me.rtbDebug.Text = ""
        '
        'tpDebug2
        '
        Me.tpDebug2.Controls.Add(Me.pnlDebug2)
        Me.tpDebug2.Location = New System.Drawing.Point(4, 22)
        Me.tpDebug2.Name = "tpDebug2"
        Me.tpDebug2.Size = New System.Drawing.Size(682, 384)
        Me.tpDebug2.TabIndex = 8
        Me.tpDebug2.Text = "Debug2"
        Me.tpDebug2.TextDef = "Debug2"
        Me.tpDebug2.TextId = ""
        Me.tpDebug2.UseVisualStyleBackColor = True
        '
        'pnlDebug2
        '
        Me.pnlDebug2.ColumnCount = 5
        Me.pnlDebug2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.pnlDebug2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.pnlDebug2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.pnlDebug2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.pnlDebug2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.pnlDebug2.Controls.Add(Me.bnDecrypt, 0, 3)
        Me.pnlDebug2.Controls.Add(Me.rtbDebug2, 0, 0)
        Me.pnlDebug2.Controls.Add(Me.bnCheckExportForAll, 0, 1)
        Me.pnlDebug2.Controls.Add(Me.bnEncrypt, 0, 2)
        Me.pnlDebug2.Controls.Add(Me.txtEncyptPlain, 2, 2)
        Me.pnlDebug2.Controls.Add(Me.txtDecryptDecrypted, 2, 3)
        Me.pnlDebug2.Controls.Add(Me.txtEncyptEncypted, 3, 2)
        Me.pnlDebug2.Controls.Add(Me.txtDecryptPlain, 3, 3)
        Me.pnlDebug2.Controls.Add(Me.chkActiveSecurity, 1, 2)
        Me.pnlDebug2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDebug2.Location = New System.Drawing.Point(0, 0)
        Me.pnlDebug2.Name = "pnlDebug2"
        Me.pnlDebug2.RowCount = 4
        Me.pnlDebug2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.pnlDebug2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.pnlDebug2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.pnlDebug2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.pnlDebug2.Size = New System.Drawing.Size(682, 384)
        Me.pnlDebug2.TabIndex = 0
        '
        'bnDecrypt
        '
        Me.bnDecrypt.Enabled = False
        Me.bnDecrypt.Location = New System.Drawing.Point(3, 354)
        Me.bnDecrypt.Name = "bnDecrypt"
        Me.bnDecrypt.Size = New System.Drawing.Size(150, 27)
        Me.bnDecrypt.TabIndex = 6
        Me.bnDecrypt.Text = "Decrypt"
        Me.bnDecrypt.UseVisualStyleBackColor = True
        '
        'rtbDebug2
        '
        Me.pnlDebug2.SetColumnSpan(Me.rtbDebug2, 4)
        Me.rtbDebug2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbDebug2.Location = New System.Drawing.Point(3, 3)
        Me.rtbDebug2.Name = "rtbDebug2"
        Me.rtbDebug2.Size = New System.Drawing.Size(654, 279)
        Me.rtbDebug2.TabIndex = 0
        Me.rtbDebug2.Text = ""
        '
        'bnCheckExportForAll
        '
        Me.bnCheckExportForAll.Location = New System.Drawing.Point(3, 288)
        Me.bnCheckExportForAll.Name = "bnCheckExportForAll"
        Me.bnCheckExportForAll.Size = New System.Drawing.Size(150, 27)
        Me.bnCheckExportForAll.TabIndex = 1
        Me.bnCheckExportForAll.Text = "Check Export for all"
        Me.bnCheckExportForAll.UseVisualStyleBackColor = True
        '
        'bnEncrypt
        '
        Me.bnEncrypt.Enabled = False
        Me.bnEncrypt.Location = New System.Drawing.Point(3, 321)
        Me.bnEncrypt.Name = "bnEncrypt"
        Me.bnEncrypt.Size = New System.Drawing.Size(150, 27)
        Me.bnEncrypt.TabIndex = 3
        Me.bnEncrypt.Text = "Encrypt"
        Me.bnEncrypt.UseVisualStyleBackColor = True
        '
        'txtEncyptPlain
        '
        Me.txtEncyptPlain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtEncyptPlain.Location = New System.Drawing.Point(267, 324)
        Me.txtEncyptPlain.Margin = New System.Windows.Forms.Padding(3, 6, 3, 3)
        Me.txtEncyptPlain.Name = "txtEncyptPlain"
        Me.txtEncyptPlain.Size = New System.Drawing.Size(192, 20)
        Me.txtEncyptPlain.TabIndex = 4
        '
        'txtDecryptDecrypted
        '
        Me.txtDecryptDecrypted.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDecryptDecrypted.Location = New System.Drawing.Point(267, 357)
        Me.txtDecryptDecrypted.Margin = New System.Windows.Forms.Padding(3, 6, 3, 3)
        Me.txtDecryptDecrypted.Name = "txtDecryptDecrypted"
        Me.txtDecryptDecrypted.Size = New System.Drawing.Size(192, 20)
        Me.txtDecryptDecrypted.TabIndex = 7
        '
        'txtEncyptEncypted
        '
        Me.txtEncyptEncypted.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtEncyptEncypted.Location = New System.Drawing.Point(465, 324)
        Me.txtEncyptEncypted.Margin = New System.Windows.Forms.Padding(3, 6, 3, 3)
        Me.txtEncyptEncypted.Name = "txtEncyptEncypted"
        Me.txtEncyptEncypted.Size = New System.Drawing.Size(192, 20)
        Me.txtEncyptEncypted.TabIndex = 5
        '
        'txtDecryptPlain
        '
        Me.txtDecryptPlain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDecryptPlain.Location = New System.Drawing.Point(465, 357)
        Me.txtDecryptPlain.Margin = New System.Windows.Forms.Padding(3, 6, 3, 3)
        Me.txtDecryptPlain.Name = "txtDecryptPlain"
        Me.txtDecryptPlain.Size = New System.Drawing.Size(192, 20)
        Me.txtDecryptPlain.TabIndex = 8
        '
        'chkActiveSecurity
        '
        Me.chkActiveSecurity.AutoSize = True
        Me.chkActiveSecurity.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkActiveSecurity.Location = New System.Drawing.Point(168, 321)
        Me.chkActiveSecurity.Name = "chkActiveSecurity"
        Me.chkActiveSecurity.Size = New System.Drawing.Size(93, 27)
        Me.chkActiveSecurity.TabIndex = 2
        Me.chkActiveSecurity.Text = "enable"
        Me.chkActiveSecurity.UseVisualStyleBackColor = True
        '
        'bnExportFiles
        '
        Me.bnExportFiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.bnExportFiles.Location = New System.Drawing.Point(6, 419)
        Me.bnExportFiles.Margin = New System.Windows.Forms.Padding(6, 3, 3, 10)
        Me.bnExportFiles.Name = "bnExportFiles"
        Me.bnExportFiles.Size = New System.Drawing.Size(191, 27)
        Me.bnExportFiles.TabIndex = 3
        Me.bnExportFiles.Text = "Export Files"
        Me.bnExportFiles.TextDef = "Export Files"
        Me.bnExportFiles.TextId = "BnExportFiles"
        Me.bnExportFiles.UseVisualStyleBackColor = True
        '
        'cbSubLanguage
        '
        Me.cbSubLanguage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbSubLanguage.FormattingEnabled = True
        Me.cbSubLanguage.Location = New System.Drawing.Point(205, 423)
        Me.cbSubLanguage.Margin = New System.Windows.Forms.Padding(3, 7, 3, 3)
        Me.cbSubLanguage.Name = "cbSubLanguage"
        Me.cbSubLanguage.Size = New System.Drawing.Size(94, 21)
        Me.cbSubLanguage.TabIndex = 4
        '
        'pnlDevices
        '
        Me.pnlDevices.Controls.Add(Me.pnlSubDevices)
        Me.pnlDevices.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDevices.Location = New System.Drawing.Point(0, 0)
        Me.pnlDevices.Name = "pnlDevices"
        Me.pnlDevices.Size = New System.Drawing.Size(150, 613)
        Me.pnlDevices.TabIndex = 0
        '
        'pnlSubDevices
        '
        Me.pnlSubDevices.ColumnCount = 1
        Me.pnlSubDevices.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.pnlSubDevices.Controls.Add(Me.tvDevices, 0, 1)
        Me.pnlSubDevices.Controls.Add(Me.lblDeviceTree, 0, 0)
        Me.pnlSubDevices.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlSubDevices.Location = New System.Drawing.Point(0, 0)
        Me.pnlSubDevices.Name = "pnlSubDevices"
        Me.pnlSubDevices.RowCount = 3
        Me.pnlSubDevices.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.pnlSubDevices.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.pnlSubDevices.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.pnlSubDevices.Size = New System.Drawing.Size(150, 613)
        Me.pnlSubDevices.TabIndex = 0
        '
        'tvDevices
        '
        Me.tvDevices.CheckBoxes = True
        Me.tvDevices.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvDevices.DrawMode = System.Windows.Forms.TreeViewDrawMode.OwnerDrawAll
        Me.tvDevices.Location = New System.Drawing.Point(6, 28)
        Me.tvDevices.Margin = New System.Windows.Forms.Padding(6, 3, 6, 3)
        Me.tvDevices.Name = "tvDevices"
        Me.tvDevices.Size = New System.Drawing.Size(138, 542)
        Me.tvDevices.TabIndex = 2
        '
        'lblDeviceTree
        '
        Me.lblDeviceTree.AutoSize = True
        Me.lblDeviceTree.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDeviceTree.Location = New System.Drawing.Point(3, 0)
        Me.lblDeviceTree.Name = "lblDeviceTree"
        Me.lblDeviceTree.Padding = New System.Windows.Forms.Padding(3, 6, 3, 0)
        Me.lblDeviceTree.Size = New System.Drawing.Size(144, 25)
        Me.lblDeviceTree.TabIndex = 0
        Me.lblDeviceTree.Text = "Geräteauswahl:"
        Me.lblDeviceTree.TextDef = "Geräteauswahl:"
        Me.lblDeviceTree.TextId = "LblGeraeteauswahl"
        '
        'spMain
        '
        Me.spMain.BackColor = System.Drawing.Color.DarkGray
        Me.spMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spMain.Location = New System.Drawing.Point(0, 49)
        Me.spMain.Name = "spMain"
        '
        'spMain.Panel1
        '
        Me.spMain.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.spMain.Panel1.Controls.Add(Me.pnlDevices)
        '
        'spMain.Panel2
        '
        Me.spMain.Panel2.Controls.Add(Me.spRight)
        Me.spMain.Size = New System.Drawing.Size(1154, 613)
        Me.spMain.SplitterDistance = 150
        Me.spMain.TabIndex = 10
        '
        'FMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1154, 684)
        Me.Controls.Add(Me.spMain)
        Me.Controls.Add(Me.tsMain)
        Me.Controls.Add(Me.mnuMain)
        Me.Controls.Add(Me.StatusStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.mnuMain
        Me.Name = "FMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        Me.tsMain.ResumeLayout(False)
        Me.tsMain.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.spRight.Panel1.ResumeLayout(False)
        Me.spRight.Panel2.ResumeLayout(False)
        CType(Me.spRight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spRight.ResumeLayout(False)
        Me.pnlInput.ResumeLayout(False)
        Me.pnlSubInput.ResumeLayout(False)
        Me.pnlSubInput.PerformLayout()
        Me.tabInput.ResumeLayout(False)
        Me.tpCommon.ResumeLayout(False)
        Me.tblCommon.ResumeLayout(False)
        Me.tpCommon2.ResumeLayout(False)
        Me.tblCommon2.ResumeLayout(False)
        Me.tpSpecific.ResumeLayout(False)
        Me.spSubRight.Panel1.ResumeLayout(False)
        Me.spSubRight.Panel2.ResumeLayout(False)
        CType(Me.spSubRight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spSubRight.ResumeLayout(False)
        CType(Me.grdOverview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlOutput.ResumeLayout(False)
        Me.tabResult.ResumeLayout(False)
        Me.tpOutProjectData.ResumeLayout(False)
        Me.pnlOutProject.ResumeLayout(False)
        Me.tpOutInputData.ResumeLayout(False)
        Me.pnlOutInput.ResumeLayout(False)
        Me.tpOutTechnicalData.ResumeLayout(False)
        Me.pnlOutTechnicalData.ResumeLayout(False)
        Me.tpOutSpecification.ResumeLayout(False)
        Me.pnlOutText.ResumeLayout(False)
        Me.tpOutOptions.ResumeLayout(False)
        Me.pnlOutOptions.ResumeLayout(False)
        Me.tpOutControl.ResumeLayout(False)
        Me.pnlOutControl.ResumeLayout(False)
        Me.tpOutDimensions.ResumeLayout(False)
        Me.tpOutPDF.ResumeLayout(False)
        Me.tplPDF.ResumeLayout(False)
        Me.tpHXDiagram.ResumeLayout(False)
        Me.pnlHXDiagram.ResumeLayout(False)
        Me.tpDebug.ResumeLayout(False)
        Me.pnlDebug.ResumeLayout(False)
        Me.tpDebug2.ResumeLayout(False)
        Me.pnlDebug2.ResumeLayout(False)
        Me.pnlDebug2.PerformLayout()
        Me.pnlDevices.ResumeLayout(False)
        Me.pnlSubDevices.ResumeLayout(False)
        Me.pnlSubDevices.PerformLayout()
        Me.spMain.Panel1.ResumeLayout(False)
        Me.spMain.Panel2.ResumeLayout(False)
        CType(Me.spMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spMain.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
