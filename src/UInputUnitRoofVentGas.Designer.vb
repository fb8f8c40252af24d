<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UInputUnitRoofVentGas
    Inherits UInputUnitBase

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
        Me.tblCommon = New Milazo.RenteRa.UTableLayoutPanelNoFlicker()
        Me.uVereisungsschutz = New Milazo.RenteRa.UInputCheckBox()
        Me.uEffGlykolAnteil = New Milazo.RenteRa.UInputCombo()
        Me.uNominalGlykolAnteil = New Milazo.RenteRa.UInputCheckBox()
        Me.uNominalVolumenstrom = New Milazo.RenteRa.UInputCheckBox()
        Me.uEffVolumenStrom = New Milazo.RenteRa.UInputNumeric()
        Me.uSchalldaempferInnen = New Milazo.RenteRa.UInputCheckBox()
        Me.uSchalldaempferAussen = New Milazo.RenteRa.UInputCheckBox()
        Me.uZusDruckverlust = New Milazo.RenteRa.UInputNumeric()
        Me.uZusDruckverlustAbluft = New Milazo.RenteRa.UInputNumeric()
        Me.tblCommon.SuspendLayout()
        Me.SuspendLayout()
        '
        'tblCommon
        '
        Me.tblCommon.AutoScroll = True
        Me.tblCommon.ColumnCount = 4
        Me.tblCommon.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblCommon.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.tblCommon.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.tblCommon.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tblCommon.Controls.Add(Me.uVereisungsschutz, 0, 6)
        Me.tblCommon.Controls.Add(Me.uEffGlykolAnteil, 0, 12)
        Me.tblCommon.Controls.Add(Me.uNominalGlykolAnteil, 0, 11)
        Me.tblCommon.Controls.Add(Me.uNominalVolumenstrom, 0, 8)
        Me.tblCommon.Controls.Add(Me.uEffVolumenStrom, 0, 9)
        Me.tblCommon.Controls.Add(Me.uSchalldaempferInnen, 0, 4)
        Me.tblCommon.Controls.Add(Me.uSchalldaempferAussen, 0, 3)
        Me.tblCommon.Controls.Add(Me.uZusDruckverlust, 0, 0)
        Me.tblCommon.Controls.Add(Me.uZusDruckverlustAbluft, 0, 1)
        Me.tblCommon.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblCommon.Location = New System.Drawing.Point(0, 0)
        Me.tblCommon.Name = "tblCommon"
        Me.tblCommon.RowCount = 17
        Me.tblCommon.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tblCommon.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tblCommon.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tblCommon.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tblCommon.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tblCommon.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tblCommon.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tblCommon.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tblCommon.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tblCommon.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tblCommon.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tblCommon.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tblCommon.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tblCommon.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tblCommon.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tblCommon.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tblCommon.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tblCommon.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tblCommon.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tblCommon.Size = New System.Drawing.Size(359, 500)
        Me.tblCommon.TabIndex = 0
        '
        'uVereisungsschutz
        '
        Me.tblCommon.SetColumnSpan(Me.uVereisungsschutz, 4)
        Me.uVereisungsschutz.Def1 = True
        Me.uVereisungsschutz.Def2 = True
        Me.uVereisungsschutz.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uVereisungsschutz.Enable1 = True
        Me.uVereisungsschutz.Enable2 = True
        Me.uVereisungsschutz.Location = New System.Drawing.Point(3, 183)
        Me.uVereisungsschutz.Name = "uVereisungsschutz"
        Me.uVereisungsschutz.Size = New System.Drawing.Size(353, 24)
        Me.uVereisungsschutz.TabIndex = 4
        Me.uVereisungsschutz.TextDef = "Vereisungsschutz"
        Me.uVereisungsschutz.TextId = "LblVereisungsschutz"
        Me.uVereisungsschutz.Unit = ""
        '
        'uEffGlykolAnteil
        '
        Me.tblCommon.SetColumnSpan(Me.uEffGlykolAnteil, 4)
        Me.uEffGlykolAnteil.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uEffGlykolAnteil.Location = New System.Drawing.Point(3, 363)
        Me.uEffGlykolAnteil.Name = "uEffGlykolAnteil"
        Me.uEffGlykolAnteil.Size = New System.Drawing.Size(353, 24)
        Me.uEffGlykolAnteil.TabIndex = 12
        Me.uEffGlykolAnteil.TextDef = "Medium"
        Me.uEffGlykolAnteil.TextId = "LblMedium"
        '
        'uNominalGlykolAnteil
        '
        Me.tblCommon.SetColumnSpan(Me.uNominalGlykolAnteil, 4)
        Me.uNominalGlykolAnteil.Def1 = False
        Me.uNominalGlykolAnteil.Def2 = False
        Me.uNominalGlykolAnteil.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uNominalGlykolAnteil.Enable1 = True
        Me.uNominalGlykolAnteil.Enable2 = True
        Me.uNominalGlykolAnteil.Location = New System.Drawing.Point(3, 333)
        Me.uNominalGlykolAnteil.Name = "uNominalGlykolAnteil"
        Me.uNominalGlykolAnteil.Size = New System.Drawing.Size(353, 24)
        Me.uNominalGlykolAnteil.TabIndex = 8
        Me.uNominalGlykolAnteil.TextDef = "Nom. %-Glykol-Anteil benutzen"
        Me.uNominalGlykolAnteil.TextId = "LblNominalGlykolAnteil"
        Me.uNominalGlykolAnteil.Unit = ""
        '
        'uNominalVolumenstrom
        '
        Me.tblCommon.SetColumnSpan(Me.uNominalVolumenstrom, 4)
        Me.uNominalVolumenstrom.Def1 = True
        Me.uNominalVolumenstrom.Def2 = True
        Me.uNominalVolumenstrom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uNominalVolumenstrom.Enable1 = True
        Me.uNominalVolumenstrom.Enable2 = True
        Me.uNominalVolumenstrom.Location = New System.Drawing.Point(3, 243)
        Me.uNominalVolumenstrom.Name = "uNominalVolumenstrom"
        Me.uNominalVolumenstrom.Size = New System.Drawing.Size(353, 24)
        Me.uNominalVolumenstrom.TabIndex = 5
        Me.uNominalVolumenstrom.TextDef = "Nominaler Volumenstrom benutzen"
        Me.uNominalVolumenstrom.TextId = "LblNominalVolumenstromBenutzen"
        Me.uNominalVolumenstrom.Unit = ""
        '
        'uEffVolumenStrom
        '
        Me.uEffVolumenStrom.BaseType = GetType(Integer)
        Me.tblCommon.SetColumnSpan(Me.uEffVolumenStrom, 4)
        Me.uEffVolumenStrom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uEffVolumenStrom.Enable1 = True
        Me.uEffVolumenStrom.Enable2 = True
        Me.uEffVolumenStrom.Location = New System.Drawing.Point(3, 273)
        Me.uEffVolumenStrom.Name = "uEffVolumenStrom"
        Me.uEffVolumenStrom.Size = New System.Drawing.Size(353, 24)
        Me.uEffVolumenStrom.TabIndex = 6
        Me.uEffVolumenStrom.TextDef = "Eff. Volumenstrom"
        Me.uEffVolumenStrom.TextId = "LblEffVolumenstrom"
        Me.uEffVolumenStrom.UnitDef = "m³/h"
        Me.uEffVolumenStrom.UnitId = "E_Volumenstrom"
        '
        'uSchalldaempferInnen
        '
        Me.tblCommon.SetColumnSpan(Me.uSchalldaempferInnen, 4)
        Me.uSchalldaempferInnen.Def1 = False
        Me.uSchalldaempferInnen.Def2 = False
        Me.uSchalldaempferInnen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uSchalldaempferInnen.Enable1 = True
        Me.uSchalldaempferInnen.Enable2 = True
        Me.uSchalldaempferInnen.Location = New System.Drawing.Point(3, 123)
        Me.uSchalldaempferInnen.Name = "uSchalldaempferInnen"
        Me.uSchalldaempferInnen.Size = New System.Drawing.Size(353, 24)
        Me.uSchalldaempferInnen.TabIndex = 3
        Me.uSchalldaempferInnen.TextDef = "Schalldämpfer"
        Me.uSchalldaempferInnen.TextId = "LblSchalldaempferInnen"
        Me.uSchalldaempferInnen.Unit = ""
        '
        'uSchalldaempferAussen
        '
        Me.tblCommon.SetColumnSpan(Me.uSchalldaempferAussen, 4)
        Me.uSchalldaempferAussen.Def1 = False
        Me.uSchalldaempferAussen.Def2 = False
        Me.uSchalldaempferAussen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uSchalldaempferAussen.Enable1 = True
        Me.uSchalldaempferAussen.Enable2 = True
        Me.uSchalldaempferAussen.Location = New System.Drawing.Point(3, 93)
        Me.uSchalldaempferAussen.Name = "uSchalldaempferAussen"
        Me.uSchalldaempferAussen.Size = New System.Drawing.Size(353, 24)
        Me.uSchalldaempferAussen.TabIndex = 2
        Me.uSchalldaempferAussen.TextDef = "Schalldämpfer"
        Me.uSchalldaempferAussen.TextId = "LblSchalldaempferAussen"
        Me.uSchalldaempferAussen.Unit = ""
        '
        'uZusDruckverlust
        '
        Me.uZusDruckverlust.BaseType = GetType(Double)
        Me.tblCommon.SetColumnSpan(Me.uZusDruckverlust, 4)
        Me.uZusDruckverlust.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uZusDruckverlust.Enable1 = True
        Me.uZusDruckverlust.Enable2 = True
        Me.uZusDruckverlust.Location = New System.Drawing.Point(3, 3)
        Me.uZusDruckverlust.Name = "uZusDruckverlust"
        Me.uZusDruckverlust.Size = New System.Drawing.Size(353, 24)
        Me.uZusDruckverlust.TabIndex = 0
        Me.uZusDruckverlust.TextDef = "Zusätzlicher Druckverlust"
        Me.uZusDruckverlust.TextId = "LblZusDruckverlustZuluft"
        Me.uZusDruckverlust.UnitDef = "Pa"
        Me.uZusDruckverlust.UnitId = "E_Druck"
        '
        'uZusDruckverlustAbluft
        '
        Me.uZusDruckverlustAbluft.BaseType = GetType(Double)
        Me.tblCommon.SetColumnSpan(Me.uZusDruckverlustAbluft, 4)
        Me.uZusDruckverlustAbluft.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uZusDruckverlustAbluft.Enable1 = True
        Me.uZusDruckverlustAbluft.Enable2 = True
        Me.uZusDruckverlustAbluft.Location = New System.Drawing.Point(3, 33)
        Me.uZusDruckverlustAbluft.Name = "uZusDruckverlustAbluft"
        Me.uZusDruckverlustAbluft.Size = New System.Drawing.Size(353, 24)
        Me.uZusDruckverlustAbluft.TabIndex = 1
        Me.uZusDruckverlustAbluft.TextDef = "Zusätzlicher Druckverlust abluftseitig"
        Me.uZusDruckverlustAbluft.TextId = "LblZusDruckverlustAbluft"
        Me.uZusDruckverlustAbluft.UnitDef = "Pa"
        Me.uZusDruckverlustAbluft.UnitId = "E_Druck"
        '
        'UInputUnitRoofVentGas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.tblCommon)
        Me.Name = "UInputUnitRoofVentGas"
        Me.Size = New System.Drawing.Size(359, 500)
        Me.tblCommon.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tblCommon As Milazo.RenteRa.UTableLayoutPanelNoFlicker
    Friend WithEvents uZusDruckverlust As Milazo.RenteRa.UInputNumeric
    Friend WithEvents uZusDruckverlustAbluft As Milazo.RenteRa.UInputNumeric
    Friend WithEvents uSchalldaempferInnen As Milazo.RenteRa.UInputCheckBox
    Friend WithEvents uSchalldaempferAussen As Milazo.RenteRa.UInputCheckBox
    Friend WithEvents uEffVolumenStrom As Milazo.RenteRa.UInputNumeric
    Friend WithEvents uNominalVolumenstrom As Milazo.RenteRa.UInputCheckBox
    Friend WithEvents uNominalGlykolAnteil As Milazo.RenteRa.UInputCheckBox
    Friend WithEvents uEffGlykolAnteil As Milazo.RenteRa.UInputCombo
    Friend WithEvents uVereisungsschutz As Milazo.RenteRa.UInputCheckBox
End Class
