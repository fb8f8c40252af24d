<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UInputUnitTopVent
    Inherits Milazo.RenteRa.UInputUnitBase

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
        Me.tblCommon = New Milazo.RenteRa.UTableLayoutPanelNoFlicker
        Me.uNiedrigerKomfortanspruch = New Milazo.RenteRa.UInputCheckBox
        Me.uHydraulikbaugruppe = New Milazo.RenteRa.UInputCheckBox
        Me.uMedium = New Milazo.RenteRa.UInputCombo
        Me.uTRuecklauf = New Milazo.RenteRa.UInputNumeric
        Me.uTVorlauf = New Milazo.RenteRa.UInputNumeric
        Me.uZusRegister = New Milazo.RenteRa.UInputCheckBox
        Me.uZusRegisterEL = New Milazo.RenteRa.UInputCheckBox
        Me.uNominalVolumenstrom = New Milazo.RenteRa.UInputCheckBox
        Me.uEffVolumenStrom = New Milazo.RenteRa.UInputNumeric
        Me.uMindestAussenluftMenge = New Milazo.RenteRa.UInputNumeric
        Me.uZusDruckverlust = New Milazo.RenteRa.UInputNumeric
        Me.uDrehzahl = New Milazo.RenteRa.UInputCombo
        Me.uSchalldaempfer = New Milazo.RenteRa.UInputCheckBox
        Me.uFilter = New Milazo.RenteRa.UInputCombo
        Me.uAdidabateKuehlungS9 = New Milazo.RenteRa.UInputCheckBox
        Me.uTMischluft = New Milazo.RenteRa.UInputNumeric
        Me.uRFMischluft = New Milazo.RenteRa.UInputNumeric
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
        Me.tblCommon.Controls.Add(Me.uRFMischluft, 0, 13)
        Me.tblCommon.Controls.Add(Me.uTMischluft, 0, 12)
        Me.tblCommon.Controls.Add(Me.uAdidabateKuehlungS9, 0, 11)
        Me.tblCommon.Controls.Add(Me.uNiedrigerKomfortanspruch, 0, 10)
        Me.tblCommon.Controls.Add(Me.uHydraulikbaugruppe, 0, 5)
        Me.tblCommon.Controls.Add(Me.uMedium, 0, 18)
        Me.tblCommon.Controls.Add(Me.uTRuecklauf, 0, 17)
        Me.tblCommon.Controls.Add(Me.uTVorlauf, 0, 16)
        Me.tblCommon.Controls.Add(Me.uZusRegister, 0, 15)
        Me.tblCommon.Controls.Add(Me.uZusRegisterEL, 0, 14)
        Me.tblCommon.Controls.Add(Me.uNominalVolumenstrom, 0, 8)
        Me.tblCommon.Controls.Add(Me.uEffVolumenStrom, 0, 9)
        Me.tblCommon.Controls.Add(Me.uMindestAussenluftMenge, 0, 0)
        Me.tblCommon.Controls.Add(Me.uZusDruckverlust, 0, 1)
        Me.tblCommon.Controls.Add(Me.uDrehzahl, 0, 6)
        Me.tblCommon.Controls.Add(Me.uSchalldaempfer, 0, 4)
        Me.tblCommon.Controls.Add(Me.uFilter, 0, 3)
        Me.tblCommon.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblCommon.Location = New System.Drawing.Point(0, 0)
        Me.tblCommon.Name = "tblCommon"
        Me.tblCommon.RowCount = 20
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
        Me.tblCommon.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tblCommon.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tblCommon.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tblCommon.Size = New System.Drawing.Size(359, 590)
        Me.tblCommon.TabIndex = 0
        '
        'uNiedrigerKomfortanspruch
        '
        Me.tblCommon.SetColumnSpan(Me.uNiedrigerKomfortanspruch, 4)
        Me.uNiedrigerKomfortanspruch.Def1 = False
        Me.uNiedrigerKomfortanspruch.Def2 = False
        Me.uNiedrigerKomfortanspruch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uNiedrigerKomfortanspruch.Enable1 = True
        Me.uNiedrigerKomfortanspruch.Enable2 = True
        Me.uNiedrigerKomfortanspruch.Location = New System.Drawing.Point(3, 303)
        Me.uNiedrigerKomfortanspruch.Name = "uNiedrigerKomfortanspruch"
        Me.uNiedrigerKomfortanspruch.Size = New System.Drawing.Size(353, 24)
        Me.uNiedrigerKomfortanspruch.TabIndex = 8
        Me.uNiedrigerKomfortanspruch.TextDef = "Nidriger Komfortanspruch"
        Me.uNiedrigerKomfortanspruch.TextId = "LblNiedrigerKomfortanspruch"
        Me.uNiedrigerKomfortanspruch.Unit = ""
        '
        'uHydraulikbaugruppe
        '
        Me.tblCommon.SetColumnSpan(Me.uHydraulikbaugruppe, 4)
        Me.uHydraulikbaugruppe.Def1 = False
        Me.uHydraulikbaugruppe.Def2 = False
        Me.uHydraulikbaugruppe.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uHydraulikbaugruppe.Enable1 = True
        Me.uHydraulikbaugruppe.Enable2 = True
        Me.uHydraulikbaugruppe.Location = New System.Drawing.Point(3, 153)
        Me.uHydraulikbaugruppe.Name = "uHydraulikbaugruppe"
        Me.uHydraulikbaugruppe.Size = New System.Drawing.Size(353, 24)
        Me.uHydraulikbaugruppe.TabIndex = 4
        Me.uHydraulikbaugruppe.TextDef = "Hydraulikbaugruppe"
        Me.uHydraulikbaugruppe.TextId = "LblHydraulikbaugruppe"
        Me.uHydraulikbaugruppe.Unit = ""
        '
        'uMedium
        '
        Me.tblCommon.SetColumnSpan(Me.uMedium, 4)
        Me.uMedium.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uMedium.Location = New System.Drawing.Point(3, 543)
        Me.uMedium.Name = "uMedium"
        Me.uMedium.Size = New System.Drawing.Size(353, 24)
        Me.uMedium.TabIndex = 16
        Me.uMedium.TextDef = "Medium"
        Me.uMedium.TextId = "LblMedium"
        '
        'uTRuecklauf
        '
        Me.uTRuecklauf.BaseType = GetType(Double)
        Me.tblCommon.SetColumnSpan(Me.uTRuecklauf, 4)
        Me.uTRuecklauf.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uTRuecklauf.Enable1 = True
        Me.uTRuecklauf.Enable2 = True
        Me.uTRuecklauf.Location = New System.Drawing.Point(3, 513)
        Me.uTRuecklauf.Name = "uTRuecklauf"
        Me.uTRuecklauf.Size = New System.Drawing.Size(353, 24)
        Me.uTRuecklauf.TabIndex = 15
        Me.uTRuecklauf.TextDef = "Rücklauf"
        Me.uTRuecklauf.TextId = "LblRuecklauf"
        Me.uTRuecklauf.UnitDef = "°C"
        Me.uTRuecklauf.UnitId = "E_Temperatur"
        '
        'uTVorlauf
        '
        Me.uTVorlauf.BaseType = GetType(Double)
        Me.tblCommon.SetColumnSpan(Me.uTVorlauf, 4)
        Me.uTVorlauf.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uTVorlauf.Enable1 = True
        Me.uTVorlauf.Enable2 = True
        Me.uTVorlauf.Location = New System.Drawing.Point(3, 483)
        Me.uTVorlauf.Name = "uTVorlauf"
        Me.uTVorlauf.Size = New System.Drawing.Size(353, 24)
        Me.uTVorlauf.TabIndex = 14
        Me.uTVorlauf.TextDef = "Vorlauf"
        Me.uTVorlauf.TextId = "LblVorlauf"
        Me.uTVorlauf.UnitDef = "°C"
        Me.uTVorlauf.UnitId = "E_Temperatur"
        '
        'uZusRegister
        '
        Me.tblCommon.SetColumnSpan(Me.uZusRegister, 4)
        Me.uZusRegister.Def1 = False
        Me.uZusRegister.Def2 = False
        Me.uZusRegister.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uZusRegister.Enable1 = True
        Me.uZusRegister.Enable2 = True
        Me.uZusRegister.Location = New System.Drawing.Point(3, 453)
        Me.uZusRegister.Name = "uZusRegister"
        Me.uZusRegister.Size = New System.Drawing.Size(353, 24)
        Me.uZusRegister.TabIndex = 13
        Me.uZusRegister.TextDef = "Zus. Heizregister"
        Me.uZusRegister.TextId = "LblZusRegister"
        Me.uZusRegister.Unit = ""
        '
        'uZusRegisterEL
        '
        Me.tblCommon.SetColumnSpan(Me.uZusRegisterEL, 4)
        Me.uZusRegisterEL.Def1 = False
        Me.uZusRegisterEL.Def2 = False
        Me.uZusRegisterEL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uZusRegisterEL.Enable1 = True
        Me.uZusRegisterEL.Enable2 = True
        Me.uZusRegisterEL.Location = New System.Drawing.Point(3, 423)
        Me.uZusRegisterEL.Name = "uZusRegisterEL"
        Me.uZusRegisterEL.Size = New System.Drawing.Size(353, 24)
        Me.uZusRegisterEL.TabIndex = 12
        Me.uZusRegisterEL.TextDef = "Zus. elektrisches Heizregister"
        Me.uZusRegisterEL.TextId = "LblZusRegisterEL"
        Me.uZusRegisterEL.Unit = ""
        '
        'uNominalVolumenstrom
        '
        Me.tblCommon.SetColumnSpan(Me.uNominalVolumenstrom, 4)
        Me.uNominalVolumenstrom.Def1 = False
        Me.uNominalVolumenstrom.Def2 = False
        Me.uNominalVolumenstrom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uNominalVolumenstrom.Enable1 = True
        Me.uNominalVolumenstrom.Enable2 = True
        Me.uNominalVolumenstrom.Location = New System.Drawing.Point(3, 243)
        Me.uNominalVolumenstrom.Name = "uNominalVolumenstrom"
        Me.uNominalVolumenstrom.Size = New System.Drawing.Size(353, 24)
        Me.uNominalVolumenstrom.TabIndex = 6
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
        Me.uEffVolumenStrom.TabIndex = 7
        Me.uEffVolumenStrom.TextDef = "Eff. Volumenstrom"
        Me.uEffVolumenStrom.TextId = "LblEffVolumenstrom"
        Me.uEffVolumenStrom.UnitDef = "m³/h"
        Me.uEffVolumenStrom.UnitId = "E_Volumenstrom"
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
        'uDrehzahl
        '
        Me.tblCommon.SetColumnSpan(Me.uDrehzahl, 4)
        Me.uDrehzahl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uDrehzahl.Location = New System.Drawing.Point(3, 183)
        Me.uDrehzahl.Name = "uDrehzahl"
        Me.uDrehzahl.Size = New System.Drawing.Size(353, 24)
        Me.uDrehzahl.TabIndex = 5
        Me.uDrehzahl.TextDef = "Drehzahl"
        Me.uDrehzahl.TextId = "LblDrehzahl"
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
        Me.uSchalldaempfer.TabIndex = 3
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
        Me.uFilter.TabIndex = 2
        Me.uFilter.TextDef = "Filterung"
        Me.uFilter.TextId = "LblFilter"
        '
        'uAdidabateKuehlungS9
        '
        Me.tblCommon.SetColumnSpan(Me.uAdidabateKuehlungS9, 4)
        Me.uAdidabateKuehlungS9.Def1 = False
        Me.uAdidabateKuehlungS9.Def2 = False
        Me.uAdidabateKuehlungS9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uAdidabateKuehlungS9.Enable1 = True
        Me.uAdidabateKuehlungS9.Enable2 = True
        Me.uAdidabateKuehlungS9.Location = New System.Drawing.Point(3, 333)
        Me.uAdidabateKuehlungS9.Name = "uAdidabateKuehlungS9"
        Me.uAdidabateKuehlungS9.Size = New System.Drawing.Size(353, 24)
        Me.uAdidabateKuehlungS9.TabIndex = 9
        Me.uAdidabateKuehlungS9.TextDef = "Adiabate Kühlung (NUR SH9)"
        Me.uAdidabateKuehlungS9.TextId = "LblAdiabateKuehlungSH9"
        Me.uAdidabateKuehlungS9.Unit = ""
        '
        'uTMischluft
        '
        Me.uTMischluft.BaseType = GetType(Double)
        Me.tblCommon.SetColumnSpan(Me.uTMischluft, 4)
        Me.uTMischluft.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uTMischluft.Enable1 = True
        Me.uTMischluft.Enable2 = True
        Me.uTMischluft.Location = New System.Drawing.Point(3, 363)
        Me.uTMischluft.Name = "uTMischluft"
        Me.uTMischluft.Size = New System.Drawing.Size(353, 24)
        Me.uTMischluft.TabIndex = 10
        Me.uTMischluft.TextDef = "Mischlufttemperatur"
        Me.uTMischluft.TextId = "LblMischlufttemperatur"
        Me.uTMischluft.UnitDef = "°C"
        Me.uTMischluft.UnitId = "E_Temperatur"
        '
        'uRFMischluft
        '
        Me.uRFMischluft.BaseType = GetType(Double)
        Me.tblCommon.SetColumnSpan(Me.uRFMischluft, 4)
        Me.uRFMischluft.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uRFMischluft.Enable1 = True
        Me.uRFMischluft.Enable2 = True
        Me.uRFMischluft.Location = New System.Drawing.Point(3, 393)
        Me.uRFMischluft.Name = "uRFMischluft"
        Me.uRFMischluft.Size = New System.Drawing.Size(353, 24)
        Me.uRFMischluft.TabIndex = 11
        Me.uRFMischluft.TextDef = "Relative Mischluftfeuchte"
        Me.uRFMischluft.TextId = "LblRelativeMischluftfeuchte"
        Me.uRFMischluft.UnitDef = "% rF"
        Me.uRFMischluft.UnitId = "E_RFeuchte"
        '
        'UInputUnitTopVent
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.tblCommon)
        Me.Name = "UInputUnitTopVent"
        Me.Size = New System.Drawing.Size(359, 590)
        Me.tblCommon.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tblCommon As Milazo.RenteRa.UTableLayoutPanelNoFlicker
    Friend WithEvents uMindestAussenluftMenge As Milazo.RenteRa.UInputNumeric
    Friend WithEvents uZusDruckverlust As Milazo.RenteRa.UInputNumeric
    Friend WithEvents uDrehzahl As Milazo.RenteRa.UInputCombo
    Friend WithEvents uSchalldaempfer As Milazo.RenteRa.UInputCheckBox
    Friend WithEvents uFilter As Milazo.RenteRa.UInputCombo
    Friend WithEvents uNominalVolumenstrom As Milazo.RenteRa.UInputCheckBox
    Friend WithEvents uEffVolumenStrom As Milazo.RenteRa.UInputNumeric
    Friend WithEvents uZusRegisterEL As Milazo.RenteRa.UInputCheckBox
    Friend WithEvents uZusRegister As Milazo.RenteRa.UInputCheckBox
    Friend WithEvents uTVorlauf As Milazo.RenteRa.UInputNumeric
    Friend WithEvents uTRuecklauf As Milazo.RenteRa.UInputNumeric
    Friend WithEvents uMedium As Milazo.RenteRa.UInputCombo
    Friend WithEvents uHydraulikbaugruppe As Milazo.RenteRa.UInputCheckBox
    Friend WithEvents uNiedrigerKomfortanspruch As Milazo.RenteRa.UInputCheckBox
    Friend WithEvents uRFMischluft As Milazo.RenteRa.UInputNumeric
    Friend WithEvents uTMischluft As Milazo.RenteRa.UInputNumeric
    Friend WithEvents uAdidabateKuehlungS9 As Milazo.RenteRa.UInputCheckBox

End Class
