''' <summary>
''' An input panel for the process-vent unit family: EnableInput looks up per-unit-type mask strings
''' and enables the four child inputs by their position in those masks, then binds the orientation
''' list and applies limits from LIMITS. The Input property packs the panel's values into a
''' CDictObject under fixed keys and writes them back from one. The nominal-flow checkbox switches
''' the effective volume-flow field on and off. SetDefaultValues and ValidateInputValues combine the
''' results over visible IInput children of tblCommon.
''' </summary>
Public Class UInputUnitProcessVent
    Inherits UInputUnitBase
    Implements IInputUnit, ILanguage

    Public Const DISABLED As String = "000000000000"

    ''' <summary>
    ''' One entry per unit type, all with identical mask strings, so MoveE, MoveO and MoveC enable
    ''' the same fields; only LIMITS distinguishes them.
    ''' </summary>
    Public Shared INPUTMASK_UNITTYPE As CCommon.TInputMask() = New CCommon.TInputMask() {New CCommon.TInputMask(CCommon.EEnergy.Central, CCommon.EAirHandling.SupplyAndExtractingAirHandlingUnits, CCommon.EFamilies.ProcessVent, CCommon.EUnitTypeProcessVent.MoveE, "11100000", "00000000", "000000000000", "000000000000"),
                                                                        New CCommon.TInputMask(CCommon.EEnergy.Central, CCommon.EAirHandling.SupplyAndExtractingAirHandlingUnits, CCommon.EFamilies.ProcessVent, CCommon.EUnitTypeProcessVent.MoveO, "11100000", "00000000", "000000000000", "000000000000"),
                                                                        New CCommon.TInputMask(CCommon.EEnergy.Central, CCommon.EAirHandling.SupplyAndExtractingAirHandlingUnits, CCommon.EFamilies.ProcessVent, CCommon.EUnitTypeProcessVent.MoveC, "11100000", "00000000", "000000000000", "000000000000")}

    Public Const dp_ZUL_Max_Optionen As Double = 810.0
    ''' <summary>
    ''' Each row is matched by unit type and by the control Name passed in EnableInput, so the name
    ''' strings must equal the designer Name of the target control. Per type, only the pressure-loss
    ''' upper value differs (810, 760, 580); the volume-flow rows are identical.
    ''' </summary>
    Private Shared LIMITS As UInputUnitBase.TInputLimits() = New UInputUnitBase.TInputLimits() {
    New UInputUnitBase.TInputLimits(CCommon.EUnitTypeProcessVent.MoveE, "uZusDruckverlust", New Double() {0.0#, dp_ZUL_Max_Optionen, 0.0#, 0.0#, 0.0#, 0.0#}),
    New UInputUnitBase.TInputLimits(CCommon.EUnitTypeProcessVent.MoveE, "uEffVolumenstrom", New Double() {4000.0#, 12000.0#, 9000.0#, 0.0#, 0.0#, 0.0#}),
    New UInputUnitBase.TInputLimits(CCommon.EUnitTypeProcessVent.MoveO, "uZusDruckverlust", New Double() {0.0#, 760.0#, 0.0#, 0.0#, 0.0#, 0.0#}),
    New UInputUnitBase.TInputLimits(CCommon.EUnitTypeProcessVent.MoveO, "uEffVolumenstrom", New Double() {4000.0#, 12000.0#, 9000.0#, 0.0#, 0.0#, 0.0#}),
    New UInputUnitBase.TInputLimits(CCommon.EUnitTypeProcessVent.MoveC, "uZusDruckverlust", New Double() {0.0#, 580.0#, 0.0#, 0.0#, 0.0#, 0.0#}),
    New UInputUnitBase.TInputLimits(CCommon.EUnitTypeProcessVent.MoveC, "uEffVolumenstrom", New Double() {4000.0#, 12000.0#, 9000.0#, 0.0#, 0.0#, 0.0#})}


    Public Sub New()
        MyBase.New()

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        m_eFamily = CCommon.EFamilies.ProcessVent
    End Sub

    Public Property Input() As Milazo.RenteRa.CDictObject Implements IInputUnit.Input
        Get
            Dim oDict As New CDictObject

            oDict.Add("dp_Zul", CDbl(Me.uZusDruckverlust.edValue1.Value))
            ' The combo binds a dictionary, so SelectedItem is a KeyValuePair whose Key is the
            ' orientation value stored here.
            oDict.Add("AussenluftModul", CType(CType(Me.uAussenluftModul.Values.SelectedItem, System.Collections.Generic.KeyValuePair(Of Integer, String)).Key, CCommon.EOrientation))

            oDict.Add("VolumenstromNominalBenutzen", Me.uNominalVolumenstrom.chkValue1.Checked)
            ' With nominal flow chosen, 0 is stored instead of the field's value.
            If (Me.uNominalVolumenstrom.chkValue1.Checked = True) Then
                oDict.Add("EingabeVolumenstrom", 0)
            Else
                oDict.Add("EingabeVolumenstrom", CInt(Me.uEffVolumenStrom.edValue1.Value))
            End If
            Return oDict
        End Get
        Set(ByVal value As Milazo.RenteRa.CDictObject)
            Me.uZusDruckverlust.edValue1.Value = value.ValueDbl("dp_Zul")

            Dim e_Ori As Integer = 0
            e_Ori = CInt(value.Value("AussenluftModul"))
            ' The stored key is used directly as the combo position, which is correct only while
            ' the bound list's keys run 0, 1, 2 in order.
            Me.uAussenluftModul.Values.SelectedIndex = e_Ori

            Me.uNominalVolumenstrom.chkValue1.Checked = CBool(value.Value("VolumenstromNominalBenutzen"))
            ' When nominal flow is set, the stored 0 is not written back, so the field keeps its
            ' current value.
            If (CBool(value.Value("VolumenstromNominalBenutzen")) = True) Then
                'do nothing
            Else
                Me.uEffVolumenStrom.edValue1.Value = value.ValueInt("EingabeVolumenstrom")
            End If
        End Set
    End Property


    Public Shadows Sub UpdateLanguage() Implements ILanguage.UpdateLanguage
        CHelper.UpdateLanguage(DirectCast(Me, Control).Controls)
    End Sub

    Protected Overrides Sub EnableInput(ByVal i_eDevice As CCommon.TDeviceDescription)
        If i_eDevice.Family = Me.m_eFamily Then

        End If
        ' These stay empty when no INPUTMASK_UNITTYPE entry matches the device's family and unit
        ' type.
        Dim strMaskMdf_ena As String = ""
        Dim strMaskMdf_must As String = ""
        Dim strMaskVen_ena As String = ""
        Dim strMaskVen_must As String = ""

        For Each oItem As CCommon.TInputMask In INPUTMASK_UNITTYPE
            ' The first match wins because of Exit For; And evaluates both comparisons.
            If oItem.Family = i_eDevice.Family And oItem.UnitType = i_eDevice.UnitType Then
                strMaskMdf_ena = oItem.MaskHeatEnable
                strMaskMdf_must = oItem.MaskHeatMust
                strMaskVen_ena = oItem.MaskCoolEnable
                strMaskVen_must = oItem.MaskCoolMust
                Exit For
            End If
        Next
        For Each oControl As Control In Me.tblCommon.Controls
            If TypeOf oControl Is IInput Then
                DirectCast(oControl, IInput).Show1 = True
                DirectCast(oControl, IInput).Show2 = False
            End If
        Next

        ' Field position in the masks follows the order of the EnableEdit calls below, so
        ' reordering them shifts which mask position each field reads.
        Dim i_Feld As Integer = 1


        Me.uZusDruckverlust.EnableEdit(CCommon.IsBitEnabled(strMaskMdf_ena, i_Feld), CCommon.IsBitEnabled(strMaskMdf_must, i_Feld), CCommon.IsBitEnabled(strMaskVen_ena, i_Feld), CCommon.IsBitEnabled(strMaskVen_must, i_Feld), False)
        i_Feld += 1 '2


        ' The combo's EnableEdit takes three arguments, so the bit read here from the third mask
        ' decides whether the combo hides when disabled.
        Me.uAussenluftModul.EnableEdit(CCommon.IsBitEnabled(strMaskMdf_ena, i_Feld), CCommon.IsBitEnabled(strMaskMdf_must, i_Feld), CCommon.IsBitEnabled(strMaskVen_ena, i_Feld))
        i_Feld += 1 '3


        Me.uNominalVolumenstrom.EnableEdit(CCommon.IsBitEnabled(strMaskMdf_ena, i_Feld), CCommon.IsBitEnabled(strMaskMdf_must, i_Feld), CCommon.IsBitEnabled(strMaskVen_ena, i_Feld), CCommon.IsBitEnabled(strMaskVen_must, i_Feld), False)
        i_Feld += 1 '4


        Me.uEffVolumenStrom.EnableEdit(CCommon.IsBitEnabled(strMaskMdf_ena, i_Feld), CCommon.IsBitEnabled(strMaskMdf_must, i_Feld), CCommon.IsBitEnabled(strMaskVen_ena, i_Feld), CCommon.IsBitEnabled(strMaskVen_must, i_Feld), False)
        i_Feld += 1

        'Sollwerte:
        If Me.uAussenluftModul.Enabled Then
            ' The assignment runs GetOrientationList at once and binds its entries, and this must
            ' happen before SelectedIndex is set below.
            Me.uAussenluftModul.GetListAsProperty = AddressOf CCommon.GetOrientationList
        End If
        Me.uZusDruckverlust.SetLimits(Me.GetLimits(i_eDevice.UnitType, Me.uZusDruckverlust.Name, LIMITS))
        Me.uAussenluftModul.Values.SelectedIndex = 0
        Me.uNominalVolumenstrom.Def1 = True
        ' Starting with nominal flow checked matches the state in which the effective volume-flow
        ' field is not used.
        Me.uNominalVolumenstrom.chkValue1.Checked = True
        Me.uEffVolumenStrom.SetLimits(Me.GetLimits(i_eDevice.UnitType, Me.uEffVolumenStrom.Name, LIMITS))
    End Sub

    Protected Overrides Function SetDefaultValues() As Boolean
        Dim bResult As Boolean = True

        For Each oControl As Control In Me.tblCommon.Controls
            If oControl.Visible = True Then
                If (TypeOf oControl Is IInput) Then
                    ' And is not short-circuiting, so every visible child's SetDefault still runs
                    ' after one returns False.
                    bResult = bResult And DirectCast(oControl, IInput).SetDefault
                End If
            End If
        Next

        Return bResult
    End Function

    Protected Overrides Function ValidateInputValues() As Boolean
        Dim bResult As Boolean = True
        For Each oControl As Control In Me.tblCommon.Controls
            ' Hidden inputs, such as a combo hidden by its EnableEdit flag, are left out of
            ' validation.
            If oControl.Visible = True Then
                If (TypeOf oControl Is IInput) Then
                    bResult = bResult And DirectCast(oControl, IInput).ValidateInput
                End If
            End If
        Next
        Return bResult
    End Function

    Private Sub uNominalVolumenstrom_CheckedChanged(ByVal sender As Object, ByRef e As UInputCheckBox.CheckedChangedEventArgs) Handles uNominalVolumenstrom.CheckedChanged
        ' Checked means nominal flow, so the manual field is disabled. Unchecked makes it
        ' mandatory and resets it to its default.
        If e.bChecked = True Then
            Me.uEffVolumenStrom.EnableEdit(False, False, False, False, False)
        Else
            Me.uEffVolumenStrom.EnableEdit(True, True, False, False, False)
            Me.uEffVolumenStrom.SetDefault()
        End If
    End Sub
End Class
