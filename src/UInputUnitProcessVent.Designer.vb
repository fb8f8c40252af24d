<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UInputUnitProcessVent
    Inherits Milazo.RenteRa.UInputUnitBase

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
        Me.tblCommon = New Milazo.RenteRa.UTableLayoutPanelNoFlicker
        Me.uEffVolumenStrom = New Milazo.RenteRa.UInputNumeric
        Me.uNominalVolumenstrom = New Milazo.RenteRa.UInputCheckBox
        Me.uAussenluftModul = New Milazo.RenteRa.UInputCombo
        Me.uZusDruckverlust = New Milazo.RenteRa.UInputNumeric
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
        Me.tblCommon.Controls.Add(Me.uEffVolumenStrom, 0, 5)
        Me.tblCommon.Controls.Add(Me.uNominalVolumenstrom, 0, 4)
        Me.tblCommon.Controls.Add(Me.uAussenluftModul, 0, 2)
        Me.tblCommon.Controls.Add(Me.uZusDruckverlust, 0, 0)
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
        Me.tblCommon.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tblCommon.Size = New System.Drawing.Size(359, 500)
        Me.tblCommon.TabIndex = 0
        '
        'uEffVolumenStrom
        '
        Me.uEffVolumenStrom.BaseType = GetType(Integer)
        Me.tblCommon.SetColumnSpan(Me.uEffVolumenStrom, 4)
        Me.uEffVolumenStrom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uEffVolumenStrom.Enable1 = True
        Me.uEffVolumenStrom.Enable2 = True
        Me.uEffVolumenStrom.Location = New System.Drawing.Point(3, 153)
        Me.uEffVolumenStrom.Name = "uEffVolumenStrom"
        Me.uEffVolumenStrom.Size = New System.Drawing.Size(353, 24)
        Me.uEffVolumenStrom.TabIndex = 14
        Me.uEffVolumenStrom.TextDef = "Eff. Volumenstrom"
        Me.uEffVolumenStrom.TextId = "LblEffVolumenstrom"
        Me.uEffVolumenStrom.UnitDef = "m³/h"
        Me.uEffVolumenStrom.UnitId = "E_Volumenstrom"
        '
        'uNominalVolumenstrom
        '
        Me.tblCommon.SetColumnSpan(Me.uNominalVolumenstrom, 4)
        Me.uNominalVolumenstrom.Def1 = False
        Me.uNominalVolumenstrom.Def2 = False
        Me.uNominalVolumenstrom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uNominalVolumenstrom.Enable1 = True
        Me.uNominalVolumenstrom.Enable2 = True
        Me.uNominalVolumenstrom.Location = New System.Drawing.Point(3, 123)
        Me.uNominalVolumenstrom.Name = "uNominalVolumenstrom"
        Me.uNominalVolumenstrom.Size = New System.Drawing.Size(353, 24)
        Me.uNominalVolumenstrom.TabIndex = 13
        Me.uNominalVolumenstrom.TextDef = "Nominaler Volumenstrom benutzen"
        Me.uNominalVolumenstrom.TextId = "LblNominalVolumenstromBenutzen"
        Me.uNominalVolumenstrom.Unit = ""
        '
        'uAussenluftModul
        '
        Me.tblCommon.SetColumnSpan(Me.uAussenluftModul, 4)
        Me.uAussenluftModul.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uAussenluftModul.Location = New System.Drawing.Point(3, 63)
        Me.uAussenluftModul.Name = "uAussenluftModul"
        Me.uAussenluftModul.Size = New System.Drawing.Size(353, 24)
        Me.uAussenluftModul.TabIndex = 12
        Me.uAussenluftModul.TextDef = "Aussenluftmodul"
        Me.uAussenluftModul.TextId = "LblAussenluftmodul"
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
        'UInputUnitProcessVent
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.tblCommon)
        Me.Name = "UInputUnitProcessVent"
        Me.Size = New System.Drawing.Size(359, 500)
        Me.tblCommon.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tblCommon As UTableLayoutPanelNoFlicker
    Friend WithEvents uZusDruckverlust As UInputNumeric
    Friend WithEvents uAussenluftModul As UInputCombo
    Friend WithEvents uNominalVolumenstrom As UInputCheckBox
    Friend WithEvents uEffVolumenStrom As UInputNumeric

End Class
