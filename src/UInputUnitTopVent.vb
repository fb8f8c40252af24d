' Hosts the input panel for TopVent units: it turns a chosen device type into which inputs are
' shown, enabled or required, which ranges and defaults apply, and packs or restores the entered
' values as a CDictObject. EnableInput runs first for a device: it finds that type's masks in
' INPUTMASK_UNITTYPE, enables each control from them, loads ranges from LIMITS and sets defaults
' and visibility. SetDefaultValues and ValidateInputValues then act only on the controls that are
' visible at that point. The Input property reads and writes the same dictionary keys, and the
' CheckedChanged handlers keep dependent fields in step while the user edits.
Imports Milazo.RenteRa.CCommon

Public Class UInputUnitTopVent
    Inherits Milazo.RenteRa.UInputUnitBase
    Implements IInputUnit, ILanguage

    ''' <summary>
    ''' InitializeComponent must run first so the child controls exist. The family is then fixed to
    ''' TopVent, and EnableInput compares the requested device's Family against it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()

        m_eFamily = EFamilies.TopVent
    End Sub

#Region "Input Masks"


    'The Input masks for Topvent 

    Public Const DISABLED As String = "000000000000000000"
    Public Const dp_ZUL_Max_Optionen As Double = 700.0#
    Public Const dp_FOL_Max_Optionen As Double = 0.0#

    ''' <summary>
    ''' One row per TopVent device type, each holding four mask strings. EnableInput takes the first
    ''' row whose Family and UnitType match the device; the energy and air-handling fields take no
    ''' part in that lookup. The device type is the only field that differs between rows, so a type
    ''' listed twice would only ever use its first row. TV and TW carry DISABLED in all four slots.
    ''' </summary>
    Public Shared INPUTMASK_UNITTYPE() As TInputMask = { _
    New TInputMask(EEnergy.Central, EAirHandling.SupplyAirUnits, EFamilies.TopVent, ETopVentDeviceTypes.TH, "110000100000000000", "100000000000000000", DISABLED, DISABLED), _
    New TInputMask(EEnergy.Central, EAirHandling.SupplyAirUnits, EFamilies.TopVent, ETopVentDeviceTypes.TC, "110000100000000000", "100000000000000000", DISABLED, DISABLED), _
    New TInputMask(EEnergy.Central, EAirHandling.SupplyAirUnits, EFamilies.TopVent, ETopVentDeviceTypes.THC, "110000100000000000", "100000000000000000", DISABLED, DISABLED), _
    New TInputMask(EEnergy.Central, EAirHandling.SupplyAirUnits, EFamilies.TopVent, ETopVentDeviceTypes.MP, "110000100000000000", "100000000000000000", DISABLED, DISABLED), _
    New TInputMask(EEnergy.Central, EAirHandling.SupplyAirUnits, EFamilies.TopVent, ETopVentDeviceTypes.SH, "110110100111000000", "100000000000000000", DISABLED, DISABLED), _
    New TInputMask(EEnergy.Central, EAirHandling.SupplyAirUnits, EFamilies.TopVent, ETopVentDeviceTypes.SC, "110110100000000000", "100000000000000000", DISABLED, DISABLED), _
    New TInputMask(EEnergy.Central, EAirHandling.SupplyAirUnits, EFamilies.TopVent, ETopVentDeviceTypes.SHC, "110110100000000000", "100000000000000000", DISABLED, DISABLED), _
    New TInputMask(EEnergy.Central, EAirHandling.SupplyAirUnits, EFamilies.TopVent, ETopVentDeviceTypes.SP, "110110100000000000", "100000000000000000", DISABLED, DISABLED), _
    New TInputMask(EEnergy.Central, EAirHandling.RecirculationUnits, EFamilies.TopVent, ETopVentDeviceTypes.DHV, "011100101000000000", DISABLED, DISABLED, DISABLED), _
    New TInputMask(EEnergy.Central, EAirHandling.RecirculationUnits, EFamilies.TopVent, ETopVentDeviceTypes.DKV, "011100101000000000", DISABLED, DISABLED, DISABLED), _
    New TInputMask(EEnergy.Central, EAirHandling.RecirculationUnits, EFamilies.TopVent, ETopVentDeviceTypes.NHV, "011100101000000000", DISABLED, DISABLED, DISABLED), _
    New TInputMask(EEnergy.Central, EAirHandling.RecirculationUnits, EFamilies.TopVent, ETopVentDeviceTypes.TP, "011100101000000000", DISABLED, DISABLED, DISABLED), _
    New TInputMask(EEnergy.Central, EAirHandling.RecirculationUnits, EFamilies.TopVent, ETopVentDeviceTypes.CH, "010110101000000000", DISABLED, DISABLED, DISABLED), _
    New TInputMask(EEnergy.Central, EAirHandling.RecirculationUnits, EFamilies.TopVent, ETopVentDeviceTypes.CC, "010110101000000000", DISABLED, DISABLED, DISABLED), _
    New TInputMask(EEnergy.Central, EAirHandling.RecirculationUnits, EFamilies.TopVent, ETopVentDeviceTypes.CHC, "010110101000000000", DISABLED, DISABLED, DISABLED), _
    New TInputMask(EEnergy.Central, EAirHandling.RecirculationUnits, EFamilies.TopVent, ETopVentDeviceTypes.CP, "0101101010000000000", DISABLED, DISABLED, DISABLED), _
    New TInputMask(EEnergy.Central, EAirHandling.RecirculationUnits, EFamilies.TopVent, ETopVentDeviceTypes.TV, DISABLED, DISABLED, DISABLED, DISABLED), _
    New TInputMask(EEnergy.Central, EAirHandling.RecirculationUnits, EFamilies.TopVent, ETopVentDeviceTypes.TW, DISABLED, DISABLED, DISABLED, DISABLED), _
    New TInputMask(EEnergy.Central, EAirHandling.RecirculationUnits, EFamilies.TopVent, ETopVentDeviceTypes.MH, "000001000000000000", DISABLED, DISABLED, DISABLED), _
    New TInputMask(EEnergy.Central, EAirHandling.RecirculationUnits, EFamilies.TopVent, ETopVentDeviceTypes.MC, "000001000000000000", DISABLED, DISABLED, DISABLED), _
    New TInputMask(EEnergy.Central, EAirHandling.RecirculationUnits, EFamilies.TopVent, ETopVentDeviceTypes.MHC, "000001000000000000", DISABLED, DISABLED, DISABLED) _
    }


#End Region

    'Limits for unit type Common
    Private Shared LIMITS() As TInputLimits = { _
    New TInputLimits(ETopVentDeviceTypes.DHV, "uMindestAussenluftMenge", New Double() {0, 1000, 0, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.DHV, "uZusDruckverlust", New Double() {0, 100, 0, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.DHV, "uEffVolumenstrom", New Double() {3100, 9000, 5000, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.DKV, "uMindestAussenluftMenge", New Double() {0, 1000, 0, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.DKV, "uZusDruckverlust", New Double() {0, 651, 0, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.DKV, "uEffVolumenstrom", New Double() {3100, 9000, 5000, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.NHV, "uMindestAussenluftMenge", New Double() {0, 1000, 0, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.NHV, "uZusDruckverlust", New Double() {0, 625, 0, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.NHV, "uEffVolumenstrom", New Double() {3100, 9000, 5000, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.CH, "uMindestAussenluftMenge", New Double() {0, 1000, 0, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.CH, "uZusDruckverlust", New Double() {0, 360, 0, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.CH, "uEffVolumenstrom", New Double() {3100, 9000, 5000, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.CC, "uMindestAussenluftMenge", New Double() {0, 1000, 0, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.CC, "uZusDruckverlust", New Double() {0, 220, 0, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.CC, "uEffVolumenstrom", New Double() {3100, 9000, 5000, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.CHC, "uMindestAussenluftMenge", New Double() {0, 1000, 0, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.CHC, "uZusDruckverlust", New Double() {0, 190, 0, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.CHC, "uEffVolumenstrom", New Double() {3100, 9000, 5000, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.TH, "uMindestAussenluftMenge", New Double() {0, 1000, 0, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.TH, "uZusDruckverlust", New Double() {0, 27, 0, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.TH, "uEffVolumenstrom", New Double() {3100, 9000, 5000, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.TC, "uMindestAussenluftMenge", New Double() {0, 1000, 0, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.TC, "uZusDruckverlust", New Double() {0, 561, 0, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.TC, "uEffVolumenstrom", New Double() {3100, 9000, 5000, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.THC, "uMindestAussenluftMenge", New Double() {0, 1000, 0, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.THC, "uZusDruckverlust", New Double() {0, 1843, 0, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.THC, "uEffVolumenstrom", New Double() {3100, 9000, 5000, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.SH, "uMindestAussenluftMenge", New Double() {0, 1000, 0, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.SH, "uZusDruckverlust", New Double() {0, 360, 0, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.SH, "uEffVolumenstrom", New Double() {3100, 9000, 5000, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.SH, "uTMischluft", New Double() {10, 60, 30, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.SH, "uRFMischluft", New Double() {5, 85, 50, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.SC, "uMindestAussenluftMenge", New Double() {0, 1000, 0, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.SC, "uZusDruckverlust", New Double() {0, 220, 0, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.SC, "uEffVolumenstrom", New Double() {3100, 9000, 5000, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.SHC, "uMindestAussenluftMenge", New Double() {0, 1000, 0, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.SHC, "uZusDruckverlust", New Double() {0, 190, 0, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.SHC, "uEffVolumenstrom", New Double() {3100, 9000, 5000, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.TP, "uMindestAussenluftMenge", New Double() {0, 1000, 0, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.TP, "uZusDruckverlust", New Double() {0, 521, 0, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.TP, "uEffVolumenstrom", New Double() {3100, 9000, 5000, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.CP, "uMindestAussenluftMenge", New Double() {0, 1000, 0, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.CP, "uZusDruckverlust", New Double() {0, 240, 0, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.CP, "uEffVolumenstrom", New Double() {3100, 9000, 5000, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.MP, "uMindestAussenluftMenge", New Double() {0, 1000, 0, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.MP, "uZusDruckverlust", New Double() {0, 431, 0, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.MP, "uEffVolumenstrom", New Double() {3100, 9000, 5000, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.SP, "uMindestAussenluftMenge", New Double() {0, 1000, 0, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.SP, "uZusDruckverlust", New Double() {0, 240, 0, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.SP, "uEffVolumenstrom", New Double() {3100, 9000, 5000, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.TV, "uMindestAussenluftMenge", New Double() {0, 1000, 0, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.TV, "uZusDruckverlust", New Double() {0, 142, 0, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.TV, "uEffVolumenstrom", New Double() {3100, 9000, 5000, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.TW, "uMindestAussenluftMenge", New Double() {0, 1000, 0, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.TW, "uZusDruckverlust", New Double() {0, 142, 0, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.TW, "uEffVolumenstrom", New Double() {7300, 12800, 7300, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.MH, "uMindestAussenluftMenge", New Double() {0, 1000, 0, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.MH, "uZusDruckverlust", New Double() {0, 142, 0, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.MH, "uEffVolumenstrom", New Double() {3100, 9000, 5000, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.MC, "uMindestAussenluftMenge", New Double() {0, 1000, 0, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.MC, "uZusDruckverlust", New Double() {0, 670, 0, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.MC, "uEffVolumenstrom", New Double() {3100, 9000, 5000, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.MHC, "uMindestAussenluftMenge", New Double() {0, 1000, 0, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.MHC, "uZusDruckverlust", New Double() {0, 142, 0, 0, 0, 0}), _
    New TInputLimits(ETopVentDeviceTypes.MHC, "uEffVolumenstrom", New Double() {3100, 9000, 5000, 0, 0, 0})}

#Region " Input "

    ''' <summary>
    ''' Packs the panel's current entries into a new dictionary under fixed keys. The setter reads
    ''' the same keys back, so a key renamed here must also be renamed there.
    ''' </summary>
    Public Property Input() As CDictObject Implements IInputUnit.Input
        Get
            Dim oDic As CDictObject
            Dim nTemp As Integer

            ' A new dictionary is built on every read, so a caller that changes it does not change
            ' the panel.
            oDic = New CDictObject

            'unit type common
            oDic.Add("MindestAussenluftMenge", CDbl(Me.uMindestAussenluftMenge.edValue1.Value))
            oDic.Add("AbfrageMindestAussenluftMenge", Me.uMindestAussenluftMenge.Enable1)
            oDic.Add("dp_Zul", CDbl(Me.uZusDruckverlust.edValue1.Value))
            oDic.Add("Schalldaempfer", Me.uSchalldaempfer.chkValue1.Checked)
            oDic.Add("Hydraulikbaugruppe", Me.uHydraulikbaugruppe.chkValue1.Checked)
            nTemp = CInt(CType(Me.uFilter.Values.SelectedItem, System.Collections.Generic.KeyValuePair(Of Integer, String)).Key)
            oDic.Add("Filter", CType(nTemp, EFilter))

            nTemp = CInt(CType(Me.uDrehzahl.Values.SelectedItem, System.Collections.Generic.KeyValuePair(Of Integer, String)).Key)
            oDic.Add("Drehzahl", CType(nTemp, EFanSpeed))
            oDic.Add("VolumenstromNominalBenutzen", Me.uNominalVolumenstrom.chkValue1.Checked)
            ' When the nominal flow box is ticked, 0 is stored in place of the edited flow. The
            ' edit value is then not read at all, because the change handler has disabled that
            ' field.
            If Me.uNominalVolumenstrom.chkValue1.Checked Then
                oDic.Add("EingabeVolumenstrom", 0)
            Else
                oDic.Add("EingabeVolumenstrom", CInt(Me.uEffVolumenStrom.edValue1.Value))
            End If
            oDic.Add("NiedrigerKomfortanspruch", Me.uNiedrigerKomfortanspruch.chkValue1.Checked)

            oDic.Add("AdiabateKuehlung", Me.uAdidabateKuehlungS9.chkValue1.Checked)

            ' The mixed-air temperature and humidity are only meaningful with adiabatic cooling
            ' on; otherwise both are stored as 0.0, whatever the disabled fields still show.
            If Me.uAdidabateKuehlungS9.chkValue1.Checked Then
                oDic.Add("T_Mischluft", CDbl(Me.uTMischluft.edValue1.Value))
                oDic.Add("Rh_Mischluft", CDbl(Me.uRFMischluft.edValue1.Value))
            Else
                oDic.Add("T_Mischluft", 0.0)
                oDic.Add("Rh_Mischluft", 0.0)
            End If
            ' The two extra register flags are always written as False on this panel, even though
            ' the register controls exist on the form.
            oDic.Add("ZusRegisterEL", False)
            oDic.Add("ZusRegister", False)
            Return oDic
        End Get

        Set(ByVal Value As CDictObject)

            'unit type common
            Me.uMindestAussenluftMenge.edValue1.Value = Value.ValueDbl("MindestAussenluftMenge")
            ' Keys are read by name, so the dictionary must hold every key the getter writes. The
            ' numeric ones go through ValueDbl or ValueInt, and the rest through Value with CBool
            ' or CInt.
            Me.uMindestAussenluftMenge.Enable1 = CBool(Value.Value("AbfrageMindestAussenluftMenge"))
            Me.uZusDruckverlust.edValue1.Value = Value.ValueDbl("dp_Zul")
            Me.uSchalldaempfer.chkValue1.Checked = CBool(Value.Value("Schalldaempfer"))
            Me.uHydraulikbaugruppe.chkValue1.Checked = CBool(Value.Value("Hydraulikbaugruppe"))
            ' The stored enum value is used directly as the list index, whereas the getter reads
            ' the item's key. A round trip only gives back the same choice when each item's key
            ' equals its position, for example key 2 at index 2.
            Me.uFilter.Values.SelectedIndex = CInt(Value.Value("Filter"))
            Me.uDrehzahl.Values.SelectedIndex = CInt(Value.Value("Drehzahl"))
            Me.uNominalVolumenstrom.chkValue1.Checked = CBool(Value.Value("VolumenstromNominalBenutzen"))
            ' With nominal flow on, the stored EingabeVolumenstrom, which the getter wrote as 0,
            ' is skipped so that it does not overwrite the field.
            If CBool(Value.Value("VolumenstromNominalBenutzen")) Then
            Else
                Me.uEffVolumenStrom.edValue1.Value = CInt(Value.ValueInt("EingabeVolumenstrom"))
            End If
            Me.uNiedrigerKomfortanspruch.chkValue1.Checked = CBool(Value.Value("NiedrigerKomfortanspruch"))
            Me.uAdidabateKuehlungS9.chkValue1.Checked = CBool(Value.Value("AdiabateKuehlung"))
            ' As with the flow, the mixed-air values are only restored when adiabatic cooling is
            ' on, so the 0.0 written by the getter never reaches the fields.
            If CBool(Value.Value("AdiabateKuehlung")) Then
                Me.uTMischluft.edValue1.Value = Value.ValueDbl("T_Mischluft")
                Me.uRFMischluft.edValue1.Value = Value.ValueDbl("Rh_Mischluft")
            Else
            End If
            ' The extra register boxes are always cleared, matching the False the getter always
            ' stores for them.
            Me.uZusRegisterEL.chkValue1.Checked = False
            Me.uZusRegister.chkValue1.Checked = False


        End Set
    End Property

#End Region

#Region " Language "

    ''' <summary>
    ''' Hands every child control to CHelper so that its captions follow the current language.
    ''' </summary>
    Private Sub UpdateLanguage() Implements ILanguage.UpdateLanguage
        CHelper.UpdateLanguage(Me.Controls)
    End Sub

#End Region

#Region " Enable Input "

    Protected Overloads Overrides Sub EnableInput(ByVal i_eDevice As CCommon.TDeviceDescription)
        Dim bOK As Boolean
        Dim sEnable As String = ""
        Dim sMust As String = ""
        Dim COOLsEnable As String = ""
        Dim COOLsMust As String = ""
        Dim theInputmask As CCommon.TInputMask


        If i_eDevice.Family <> Me.m_eFamily Then

        Else

        End If
        'strings must be initalized
        sEnable = ""
        sMust = ""
        COOLsEnable = ""
        COOLsMust = ""

        ' If no row matches, all four mask strings stay empty and each IsBitEnabled call receives
        ' an empty string.
        For Each theInputmask In INPUTMASK_UNITTYPE
            If (theInputmask.Family = i_eDevice.Family) And (theInputmask.UnitType = i_eDevice.UnitType) Then
                sEnable = theInputmask.MaskHeatEnable
                sMust = theInputmask.MaskHeatMust
                COOLsEnable = theInputmask.MaskCoolEnable
                COOLsMust = theInputmask.MaskCoolMust
                Exit For
            End If
        Next

        ' Every IInput control in the common table shows its first value column and hides its
        ' second, before any per-type visibility is applied further down.
        For Each ctrl As Control In Me.tblCommon.Controls
            If TypeOf ctrl Is IInput Then
                CType(ctrl, IInput).Show1 = True
                CType(ctrl, IInput).Show2 = False
            End If
        Next

        ' Each control's EnableEdit call is followed by an increment, so the n-th control in this
        ' sequence reads position n of every mask. The order runs from minimum outside air (1) to
        ' mixed-air humidity (12). Reordering these calls, or inserting a control without moving
        ' its character in every mask row, shifts the meaning of all the positions after it. Only
        ' positions 1 to 12 are ever passed here.
        Dim nBitPosition As Integer = 1

        'common inputs
        Me.uMindestAussenluftMenge.EnableEdit(IsBitEnabled(sEnable, nBitPosition), IsBitEnabled(sMust, nBitPosition), IsBitEnabled(COOLsEnable, nBitPosition), IsBitEnabled(COOLsMust, nBitPosition), False)
        nBitPosition = nBitPosition + 1
        Me.uZusDruckverlust.EnableEdit(IsBitEnabled(sEnable, nBitPosition), IsBitEnabled(sMust, nBitPosition), IsBitEnabled(COOLsEnable, nBitPosition), IsBitEnabled(COOLsMust, nBitPosition), False)
        nBitPosition = nBitPosition + 1

        Me.uFilter.EnableEdit(IsBitEnabled(sEnable, nBitPosition), IsBitEnabled(sMust, nBitPosition), False)
        nBitPosition = nBitPosition + 1
        Me.uSchalldaempfer.EnableEdit(IsBitEnabled(sEnable, nBitPosition), IsBitEnabled(sMust, nBitPosition), IsBitEnabled(COOLsEnable, nBitPosition), IsBitEnabled(COOLsMust, nBitPosition), False)
        nBitPosition = nBitPosition + 1
        Me.uHydraulikbaugruppe.EnableEdit(IsBitEnabled(sEnable, nBitPosition), IsBitEnabled(sMust, nBitPosition), IsBitEnabled(COOLsEnable, nBitPosition), IsBitEnabled(COOLsMust, nBitPosition), False)
        nBitPosition = nBitPosition + 1
        Me.uDrehzahl.EnableEdit(IsBitEnabled(sEnable, nBitPosition), IsBitEnabled(sMust, nBitPosition), False)
        nBitPosition = nBitPosition + 1
        Me.uNominalVolumenstrom.EnableEdit(IsBitEnabled(sEnable, nBitPosition), IsBitEnabled(sMust, nBitPosition), IsBitEnabled(COOLsEnable, nBitPosition), IsBitEnabled(COOLsMust, nBitPosition), False)
        nBitPosition = nBitPosition + 1
        Me.uEffVolumenStrom.EnableEdit(IsBitEnabled(sEnable, nBitPosition), IsBitEnabled(sMust, nBitPosition), IsBitEnabled(COOLsEnable, nBitPosition), IsBitEnabled(COOLsMust, nBitPosition), False)
        nBitPosition = nBitPosition + 1

        Me.uNiedrigerKomfortanspruch.EnableEdit(IsBitEnabled(sEnable, nBitPosition), IsBitEnabled(sMust, nBitPosition), IsBitEnabled(COOLsEnable, nBitPosition), IsBitEnabled(COOLsMust, nBitPosition), True)
        nBitPosition = nBitPosition + 1
        Me.uAdidabateKuehlungS9.EnableEdit(IsBitEnabled(sEnable, nBitPosition), IsBitEnabled(sMust, nBitPosition), IsBitEnabled(COOLsEnable, nBitPosition), IsBitEnabled(COOLsMust, nBitPosition), True)
        nBitPosition = nBitPosition + 1
        Me.uTMischluft.EnableEdit(IsBitEnabled(sEnable, nBitPosition), IsBitEnabled(sMust, nBitPosition), IsBitEnabled(COOLsEnable, nBitPosition), IsBitEnabled(COOLsMust, nBitPosition), True)
        nBitPosition = nBitPosition + 1
        Me.uRFMischluft.EnableEdit(IsBitEnabled(sEnable, nBitPosition), IsBitEnabled(sMust, nBitPosition), IsBitEnabled(COOLsEnable, nBitPosition), IsBitEnabled(COOLsMust, nBitPosition), True)
        nBitPosition = nBitPosition + 1

        ' This has to come after uFilter's EnableEdit, because the list source depends on whether
        ' the mask has just enabled the filter.
        If uFilter.IsEnabled Then
            uFilter.GetListAsProperty = AddressOf CCommon.GetFilterList
        Else
            uFilter.GetListAsProperty = AddressOf CCommon.GetFilterListStandard
        End If
        uDrehzahl.GetListAsProperty = AddressOf CCommon.GetFanSpeedList

        ' Ranges are looked up in LIMITS by device type and the control's Name, so a row only
        ' applies when its name matches the control. Every type in LIMITS has rows for minimum
        ' outside air, extra pressure drop and effective flow. Only TW has a flow row that does
        ' not start at 3100 (7300, 12800, 7300).
        Me.uMindestAussenluftMenge.SetLimits(Me.GetLimits(i_eDevice.UnitType, Me.uMindestAussenluftMenge.Name, LIMITS))
        Me.uZusDruckverlust.SetLimits(Me.GetLimits(i_eDevice.UnitType, Me.uZusDruckverlust.Name, LIMITS))

        Me.uSchalldaempfer.Def1 = False
        Me.uSchalldaempfer.chkValue1.Checked = False
        Me.uHydraulikbaugruppe.Def1 = False
        Me.uHydraulikbaugruppe.chkValue1.Checked = False

        ' Every type ends up with nominal flow ticked and that as its default. For THC, MHC and
        ' SHC the box is also locked, so the effective flow field stays disabled through the
        ' CheckedChanged handler.
        Select Case CType(i_eDevice.UnitType, ETopVentDeviceTypes)
            Case ETopVentDeviceTypes.THC, ETopVentDeviceTypes.MHC, _
                 ETopVentDeviceTypes.SHC
                Me.uNominalVolumenstrom.chkValue1.Enabled = False
                Me.uNominalVolumenstrom.Def1 = True
                Me.uNominalVolumenstrom.chkValue1.Checked = True
            Case Else
                Me.uNominalVolumenstrom.chkValue1.Enabled = True
                Me.uNominalVolumenstrom.Def1 = True
                Me.uNominalVolumenstrom.chkValue1.Checked = True
        End Select
        Me.uEffVolumenStrom.SetLimits(Me.GetLimits(i_eDevice.UnitType, Me.uEffVolumenStrom.Name, LIMITS))

        Me.uNiedrigerKomfortanspruch.Def1 = False
        Me.uNiedrigerKomfortanspruch.chkValue1.Checked = False
        Me.uAdidabateKuehlungS9.Def1 = False
        Me.uAdidabateKuehlungS9.chkValue1.Checked = False
        ' Mixed-air limits are loaded only when the unit type's numeric value is 11. In LIMITS,
        ' only the SH rows name uTMischluft and uRFMischluft.
        If i_eDevice.UnitType = 11 Then '11
            Me.uTMischluft.SetLimits(Me.GetLimits(i_eDevice.UnitType, Me.uTMischluft.Name, LIMITS))
            Me.uRFMischluft.SetLimits(Me.GetLimits(i_eDevice.UnitType, Me.uRFMischluft.Name, LIMITS))
        End If
        Me.uTMischluft.EnableEdit(False, False, False, False, False)
        Me.uRFMischluft.EnableEdit(False, False, False, False, False)

        ' All three groups set the same choices: fan speed index 1 and filter index 0, both as
        ' default and as current selection. TV and TW match no assignment, so they keep whatever
        ' indexes the lists already held.
        Select Case CType(i_eDevice.UnitType, ETopVentDeviceTypes)
            Case ETopVentDeviceTypes.TH, ETopVentDeviceTypes.TC, _
             ETopVentDeviceTypes.THC, ETopVentDeviceTypes.DHV, ETopVentDeviceTypes.DKV, ETopVentDeviceTypes.NHV, _
             ETopVentDeviceTypes.TP

                Me.uDrehzahl.DefaultIndex = 1
                Me.uFilter.DefaultIndex = 0
                Me.uDrehzahl.Values.SelectedIndex = 1
                Me.uFilter.Values.SelectedIndex = 0

            Case ETopVentDeviceTypes.CH, ETopVentDeviceTypes.CC, _
                 ETopVentDeviceTypes.CHC, ETopVentDeviceTypes.CP

                Me.uDrehzahl.DefaultIndex = 1
                Me.uFilter.DefaultIndex = 0
                Me.uDrehzahl.Values.SelectedIndex = 1
                Me.uFilter.Values.SelectedIndex = 0

            Case ETopVentDeviceTypes.MH, ETopVentDeviceTypes.MC, _
                 ETopVentDeviceTypes.MHC, ETopVentDeviceTypes.SH, _
                 ETopVentDeviceTypes.SC, ETopVentDeviceTypes.SHC, _
                 ETopVentDeviceTypes.SP, ETopVentDeviceTypes.MP

                Me.uDrehzahl.Values.SelectedIndex = 1
                Me.uFilter.Values.SelectedIndex = 0
                Me.uDrehzahl.DefaultIndex = 1
                Me.uFilter.DefaultIndex = 0

            Case ETopVentDeviceTypes.TV, ETopVentDeviceTypes.TW
        End Select

        'not in Top Vent Panel
        Select Case CType(i_eDevice.UnitType, ETopVentDeviceTypes)
            Case ETopVentDeviceTypes.MH To ETopVentDeviceTypes.CC
                Me.uZusRegister.Visible = False
                Me.uZusRegisterEL.Visible = False
                Me.uTVorlauf.Visible = False
                Me.uTRuecklauf.Visible = False
                Me.uMedium.Visible = False

                Me.uZusRegister.Show1 = False
                Me.uZusRegisterEL.Show1 = False

        End Select

        ' Fan speed stays visible only for TH, TC and THC. For every other type, the default and
        ' validation passes skip it.
        Select Case CType(i_eDevice.UnitType, ETopVentDeviceTypes)
            Case ETopVentDeviceTypes.TH, _
                 ETopVentDeviceTypes.TC, _
                 ETopVentDeviceTypes.THC
                Me.uDrehzahl.Visible = True
            Case Else
                Me.uDrehzahl.Visible = False
        End Select

        'not in Central Panel
        Select Case CType(i_eDevice.UnitType, ETopVentDeviceTypes)
            ' The hydraulic assembly is shown only for types numbered from MH to MP. Here too the
            ' range is decided by the enum's numeric values.
            Case ETopVentDeviceTypes.MH To ETopVentDeviceTypes.MP
                Me.uHydraulikbaugruppe.Visible = True
            Case Else
                Me.uHydraulikbaugruppe.Visible = False
        End Select


    End Sub

    ''' <summary>
    ''' Resets every visible IInput in the common table and returns False if any reset failed.
    ''' Hidden controls keep their values.
    ''' </summary>
    Protected Overloads Overrides Function SetDefaultValues() As Boolean
        Dim bOK As Boolean = True
        For Each ctrl As Control In Me.tblCommon.Controls
            If ctrl.Visible Then
                If TypeOf ctrl Is IInput Then
                    ' This uses And, not AndAlso, so SetDefault still runs on each later control
                    ' after an earlier one has returned False.
                    bOK = bOK And DirectCast(ctrl, IInput).SetDefault
                End If
            End If
        Next
        Return bOK
    End Function

    ''' <summary>
    ''' Checks every visible IInput in the common table and returns True only when all of them pass.
    ''' Controls hidden by EnableInput are never validated.
    ''' </summary>
    Protected Overloads Overrides Function ValidateInputValues() As Boolean
        Dim bOK As Boolean = True
        For Each ctrl As Control In Me.tblCommon.Controls
            If ctrl.Visible Then
                If TypeOf ctrl Is IInput Then
                    ' With And, each visible control's ValidateInput is called even after a
                    ' failure, so every invalid field gets its own check rather than only the
                    ' first one.
                    bOK = bOK And DirectCast(ctrl, IInput).ValidateInput
                End If
            End If
        Next
        Return bOK
    End Function

#End Region

#Region " Event Handler "

    ''' <summary>
    ''' Ticking nominal flow disables the manual flow entry. Unticking it makes the entry enabled
    ''' and required, then resets it to the default from its limits.
    ''' </summary>
    Private Sub uNominalVolumenstrom_CheckedChanged(ByVal sender As Object, ByRef e As UInputCheckBox.CheckedChangedEventArgs) Handles uNominalVolumenstrom.CheckedChanged
        If e.bChecked Then
            Me.uEffVolumenStrom.EnableEdit(False, False, False, False, False)
        Else
            ' This sets only the first pair of flags (enable and must) and clears the cooling
            ' pair, whatever the mask had given this field in EnableInput.
            Me.uEffVolumenStrom.EnableEdit(True, True, False, False, False)
            Me.uEffVolumenStrom.SetDefault()
        End If
    End Sub


    ''' <summary>
    ''' Ticking the extra register enables the supply and return temperatures and the medium as
    ''' required inputs, each reset to its default. Unticking disables them again without clearing
    ''' their values.
    ''' </summary>
    Private Sub uZusRegister_CheckedChanged(ByVal sender As Object, ByRef e As UInputCheckBox.CheckedChangedEventArgs) Handles uZusRegister.CheckedChanged
        If e.bChecked Then
            Me.uTVorlauf.EnableEdit(True, True, False, False, False)
            Me.uTVorlauf.SetDefault()
            Me.uTRuecklauf.EnableEdit(True, True, False, False, False)
            Me.uTRuecklauf.SetDefault()
            Me.uMedium.EnableEdit(True, True, False)
            Me.uMedium.SetDefault()
            ' The electric register is reset whenever the water register is ticked, and
            ' uZusRegisterEL_CheckedChanged resets this one in turn. Ticking either box therefore
            ' returns the other to its default.
            Me.uZusRegisterEL.SetDefault()
        Else
            Me.uTVorlauf.EnableEdit(False, False, False, False, False)
            Me.uTRuecklauf.EnableEdit(False, False, False, False, False)
            Me.uMedium.EnableEdit(False, False, False)
        End If
    End Sub

    ''' <summary>
    ''' The reverse half of the pairing in uZusRegister_CheckedChanged: ticking the electric
    ''' register resets the water register, and unticking it changes nothing.
    ''' </summary>
    Private Sub uZusRegisterEL_CheckedChanged(ByVal sender As Object, ByRef e As UInputCheckBox.CheckedChangedEventArgs) Handles uZusRegisterEL.CheckedChanged
        If e.bChecked Then
            Me.uZusRegister.SetDefault()
        Else
        End If
    End Sub

    ''' <summary>
    ''' Acts only on changes to the first checkbox (nCheck = 1). Ticking it forces nominal flow on
    ''' and locks that box, which also disables the manual flow entry through its own handler.
    ''' Unticking it only unlocks the box and leaves it ticked.
    ''' </summary>
    Private Sub uNiedrigerKomfortanspruch_CheckedChanged(ByVal sender As Object, ByRef e As UInputCheckBox.CheckedChangedEventArgs) Handles uNiedrigerKomfortanspruch.CheckedChanged
        If e.nCheck = 1 Then
            If e.bChecked Then
                Me.uNominalVolumenstrom.chkValue1.Checked = True
                Me.uNominalVolumenstrom.chkValue1.Enabled = False
            Else
                Me.uNominalVolumenstrom.chkValue1.Enabled = True
            End If
        End If
    End Sub


    ''' <summary>
    ''' Also gated on the first checkbox. Ticking adiabatic cooling makes mixed-air temperature and
    ''' humidity required inputs and resets both to their defaults. Unticking disables them, and the
    ''' Input getter then stores 0.0 for both.
    ''' </summary>
    Private Sub uAdidabateKuehlungS9_CheckedChanged(ByVal sender As Object, ByRef e As UInputCheckBox.CheckedChangedEventArgs) Handles uAdidabateKuehlungS9.CheckedChanged
        If e.nCheck = 1 Then
            If e.bChecked Then
                Me.uTMischluft.EnableEdit(True, True, False, False, False)
                Me.uTMischluft.SetDefault()
                Me.uRFMischluft.EnableEdit(True, True, False, False, False)
                Me.uRFMischluft.SetDefault()
            Else
                Me.uTMischluft.EnableEdit(False, False, False, False, False)
                Me.uRFMischluft.EnableEdit(False, False, False, False, False)
            End If
        End If
    End Sub

#End Region

End Class
