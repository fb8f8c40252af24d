<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class UInputUnitTopVentGas
    Inherits UInputUnitBase

    'UserControl overrides dispose to clean up the component list.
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
        Me.tblCommon = New Milazo.RenteRa.UTableLayoutPanelNoFlicker()
        Me.uNiedrigerKomfortanspruch = New Milazo.RenteRa.UInputCheckBox()
        Me.uSchalldaempfer = New Milazo.RenteRa.UInputCheckBox()
        Me.uFilter = New Milazo.RenteRa.UInputCombo()
        Me.uEffVolumenStrom = New Milazo.RenteRa.UInputNumeric()
        Me.uNominalVolumenstrom = New Milazo.RenteRa.UInputCheckBox()
        Me.uMindestAussenluftMenge = New Milazo.RenteRa.UInputNumeric()
        Me.uZusDruckverlust = New Milazo.RenteRa.UInputNumeric()
        Me.uMontage = New Milazo.RenteRa.UInputCombo()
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
        Me.tblCommon.Controls.Add(Me.uNiedrigerKomfortanspruch, 0, 9)
        Me.tblCommon.Controls.Add(Me.uSchalldaempfer, 0, 4)
        Me.tblCommon.Controls.Add(Me.uFilter, 0, 3)
        Me.tblCommon.Controls.Add(Me.uEffVolumenStrom, 0, 8)
        Me.tblCommon.Controls.Add(Me.uNominalVolumenstrom, 0, 7)
        Me.tblCommon.Controls.Add(Me.uMindestAussenluftMenge, 0, 0)
        Me.tblCommon.Controls.Add(Me.uZusDruckverlust, 0, 1)
        Me.tblCommon.Controls.Add(Me.uMontage, 0, 11)
        Me.tblCommon.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblCommon.Location = New System.Drawing.Point(0, 0)
        Me.tblCommon.Name = "tblCommon"
        Me.tblCommon.RowCount = 15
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
        Me.tblCommon.Size = New System.Drawing.Size(359, 466)
        Me.tblCommon.TabIndex = 0
        '
        'uNiedrigerKomfortanspruch
        '
        Me.tblCommon.SetColumnSpan(Me.uNiedrigerKomfortanspruch, 4)
        Me.uNiedrigerKomfortanspruch.Def1 = True
        Me.uNiedrigerKomfortanspruch.Def2 = True
        Me.uNiedrigerKomfortanspruch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uNiedrigerKomfortanspruch.Enable1 = True
        Me.uNiedrigerKomfortanspruch.Enable2 = True
        Me.uNiedrigerKomfortanspruch.Location = New System.Drawing.Point(3, 273)
        Me.uNiedrigerKomfortanspruch.Name = "uNiedrigerKonfortanspruch"
        Me.uNiedrigerKomfortanspruch.Size = New System.Drawing.Size(353, 24)
        Me.uNiedrigerKomfortanspruch.TabIndex = 7
        Me.uNiedrigerKomfortanspruch.TextDef = "Niedriger Konfortanspruch"
        Me.uNiedrigerKomfortanspruch.TextId = "LblNiedrigerKomfortanspruch"
        Me.uNiedrigerKomfortanspruch.Unit = ""
        '
        'uSchalldaempfer
        '
        Me.tblCommon.SetColumnSpan(Me.uSchalldaempfer, 4)
        Me.uSchalldaempfer.Def1 = False
        Me.uSchalldaempfer.Def2 = False
        Me.uSchalldaempfer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uSchalldaempfer.Enable1 = True
        Me.uSchalldaempfer.Enable2 = True
        Me.uSchalldaempfer.Location = New System.Drawing.Point(3, 123)
        Me.uSchalldaempfer.Name = "uSchalldaempfer"
        Me.uSchalldaempfer.Size = New System.Drawing.Size(353, 24)
        Me.uSchalldaempfer.TabIndex = 9
        Me.uSchalldaempfer.TextDef = "Schalldämpfer"
        Me.uSchalldaempfer.TextId = "LblSchalldaempfer"
        Me.uSchalldaempfer.Unit = ""
        '
        'uFilter
        '
        Me.tblCommon.SetColumnSpan(Me.uFilter, 4)
        Me.uFilter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uFilter.Location = New System.Drawing.Point(3, 93)
        Me.uFilter.Name = "uFilter"
        Me.uFilter.Size = New System.Drawing.Size(353, 24)
        Me.uFilter.TabIndex = 8
        Me.uFilter.TextDef = "Filterung"
        Me.uFilter.TextId = "LblFilter"
        '
        'uEffVolumenStrom
        '
        Me.uEffVolumenStrom.BaseType = GetType(Integer)
        Me.tblCommon.SetColumnSpan(Me.uEffVolumenStrom, 4)
        Me.uEffVolumenStrom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uEffVolumenStrom.Enable1 = True
        Me.uEffVolumenStrom.Enable2 = True
        Me.uEffVolumenStrom.Location = New System.Drawing.Point(3, 243)
        Me.uEffVolumenStrom.Name = "uEffVolumenStrom"
        Me.uEffVolumenStrom.Size = New System.Drawing.Size(353, 24)
        Me.uEffVolumenStrom.TabIndex = 6
        Me.uEffVolumenStrom.TextDef = "Eff. Volumenstrom"
        Me.uEffVolumenStrom.TextId = "LblEffVolumenstrom"
        Me.uEffVolumenStrom.UnitDef = "m³/h"
        Me.uEffVolumenStrom.UnitId = "E_Volumenstrom"
        '
        'uNominalVolumenstrom
        '
        Me.tblCommon.SetColumnSpan(Me.uNominalVolumenstrom, 4)
        Me.uNominalVolumenstrom.Def1 = True
        Me.uNominalVolumenstrom.Def2 = True
        Me.uNominalVolumenstrom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uNominalVolumenstrom.Enable1 = True
        Me.uNominalVolumenstrom.Enable2 = True
        Me.uNominalVolumenstrom.Location = New System.Drawing.Point(3, 213)
        Me.uNominalVolumenstrom.Name = "uNominalVolumenstrom"
        Me.uNominalVolumenstrom.Size = New System.Drawing.Size(353, 24)
        Me.uNominalVolumenstrom.TabIndex = 5
        Me.uNominalVolumenstrom.TextDef = "Nominaler Volumenstrom benutzen"
        Me.uNominalVolumenstrom.TextId = "LblNominalVolumenstromBenutzen"
        Me.uNominalVolumenstrom.Unit = ""
        '
        'uMindestAussenluftMenge
        '
        Me.uMindestAussenluftMenge.BaseType = GetType(Double)
        Me.tblCommon.SetColumnSpan(Me.uMindestAussenluftMenge, 4)
        Me.uMindestAussenluftMenge.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uMindestAussenluftMenge.Enable1 = True
        Me.uMindestAussenluftMenge.Enable2 = True
        Me.uMindestAussenluftMenge.Location = New System.Drawing.Point(3, 3)
        Me.uMindestAussenluftMenge.Name = "uMindestAussenluftMenge"
        Me.uMindestAussenluftMenge.Size = New System.Drawing.Size(353, 24)
        Me.uMindestAussenluftMenge.TabIndex = 0
        Me.uMindestAussenluftMenge.TextDef = "Mindestaussenluftmenge"
        Me.uMindestAussenluftMenge.TextId = "LblMindestAussenluftMenge"
        Me.uMindestAussenluftMenge.UnitDef = "%"
        Me.uMindestAussenluftMenge.UnitId = "E_Prozent"
        '
        'uZusDruckverlust
        '
        Me.uZusDruckverlust.BaseType = GetType(Double)
        Me.tblCommon.SetColumnSpan(Me.uZusDruckverlust, 4)
        Me.uZusDruckverlust.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uZusDruckverlust.Enable1 = True
        Me.uZusDruckverlust.Enable2 = True
        Me.uZusDruckverlust.Location = New System.Drawing.Point(3, 33)
        Me.uZusDruckverlust.Name = "uZusDruckverlust"
        Me.uZusDruckverlust.Size = New System.Drawing.Size(353, 24)
        Me.uZusDruckverlust.TabIndex = 1
        Me.uZusDruckverlust.TextDef = "Zusätzlicher Druckverlust"
        Me.uZusDruckverlust.TextId = "LblZusDruckverlustZuluft"
        Me.uZusDruckverlust.UnitDef = "Pa"
        Me.uZusDruckverlust.UnitId = "E_Druck"
        '
        'uMontage
        '
        Me.tblCommon.SetColumnSpan(Me.uMontage, 4)
        Me.uMontage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uMontage.Location = New System.Drawing.Point(3, 333)
        Me.uMontage.Name = "uMontage"
        Me.uMontage.Size = New System.Drawing.Size(353, 24)
        Me.uMontage.TabIndex = 8
        Me.uMontage.TextDef = "Montage"
        Me.uMontage.TextId = "LblMontage"
        '
        'UInputUnitTopVentGas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.tblCommon)
        Me.Name = "UInputUnitTopVentGas"
        Me.Size = New System.Drawing.Size(359, 466)
        Me.tblCommon.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tblCommon As UTableLayoutPanelNoFlicker
    Friend WithEvents uMindestAussenluftMenge As UInputNumeric
    Friend WithEvents uZusDruckverlust As UInputNumeric
    Friend WithEvents uMontage As UInputCombo
    Friend WithEvents uNominalVolumenstrom As UInputCheckBox
    Friend WithEvents uEffVolumenStrom As UInputNumeric
    Friend WithEvents uFilter As UInputCombo
    Friend WithEvents uSchalldaempfer As UInputCheckBox
    Friend WithEvents uNiedrigerKomfortanspruch As UInputCheckBox
End Class
