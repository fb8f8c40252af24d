''' <summary>
''' Collects the input values for RoofVent units of types 10 and 11 and passes them on as a keyed
''' dictionary. EnableInput finds the mask row for the device's family and unit type. It walks the
''' mask strings position by position to enable or require each input control, applies the per-type
''' limits and resets the defaults. The Input property packs the control values under fixed keys,
''' and its setter restores them. The two nominal checkboxes switch the matching effective-value
''' controls on and off through their CheckedChanged handlers. SetDefaultValues and
''' ValidateInputValues combine the results of every visible IInput in tblCommon.
''' </summary>
Public Class UInputUnitRoofVentGas
    Inherits UInputUnitBase
    Implements IInputUnit
    Implements ILanguage


#Region "Members - Constants"


    ''' <summary>
    ''' Nine characters, one per control that EnableInput walks. It is used for the heat-must and
    ''' both cooling masks, so those masks have a zero in every position.
    ''' </summary>
    Public Const DISABLED As String = "000000000"

    ''' <summary>
    ''' Nennvolumenstrom darf max. 500 Pa sein
    ''' </summary>
    ''' <remarks></remarks>
    Public Const dp_ZUL_Max_Optionen As Double = 500.0

    ''' <summary>
    ''' Nennvolumenstrom darf max. 450 Pa sein
    ''' </summary>
    ''' <remarks>#6307</remarks>
    Public Const dp_FOL_Max_Optionen As Double = 450.0


    ''' <summary>
    ''' One row per supported unit type. The two heat-enable strings differ only at position 5,
    ''' which EnableInput feeds to uVereisungsschutz. A device matching no row leaves every mask
    ''' string empty in EnableInput.
    ''' </summary>
    Public Shared INPUTMASK_UNITTYPE() As TInputMask = _
         {New TInputMask(EEnergy.Central, EAirHandling.SupplyAndExtractingAirHandlingUnits, EFamilies.RoofVent, 10, "111111010", DISABLED, DISABLED, DISABLED), _
          New TInputMask(EEnergy.Central, EAirHandling.SupplyAndExtractingAirHandlingUnits, EFamilies.RoofVent, 11, "111101010", DISABLED, DISABLED, DISABLED)}


    ''' <summary>
    ''' Rows are matched on unit type and control name, so each name must equal the Name of the
    ''' control passed in EnableInput. Each array goes unchanged to that control's SetLimits. Type
    ''' 11 has smaller second values for both pressure drops (120 and 50 against 350 and 320) and a
    ''' larger one for the flow (11000 against 8000).
    ''' </summary>
    Private Shared LIMITS() As UInputUnitBase.TInputLimits = {New TInputLimits(10, "uZusDruckverlust", {0.0, 350.0, 0.0, 0.0, 0.0, 0.0}), _
                                                              New TInputLimits(10, "uZusDruckverlustAbluft", {0.0, 320.0, 0.0, 0.0, 0.0, 0.0}), _
                                                              New TInputLimits(10, "uEffVolumenstrom", {5000.0, 8000.0, 5000.0, 0.0, 0.0, 0.0}), _
                                                              New TInputLimits(11, "uZusDruckverlust", {0.0, 120.0, 0.0, 0.0, 0.0, 0.0}), _
                                                              New TInputLimits(11, "uZusDruckverlustAbluft", {0.0, 50.0, 0.0, 0.0, 0.0, 0.0}), _
                                                              New TInputLimits(11, "uEffVolumenstrom", {5000.0, 11000.0, 5000.0, 0.0, 0.0, 0.0})}

#End Region

#Region "Construction and Destruction"

    Public Sub New()
        InitializeComponent()
        ' EnableInput compares the device family against this value.
        m_eFamily = EFamilies.RoofVent
    End Sub

#End Region

#Region "Properties - Public"

    ''' <summary>
    ''' Getter and setter use the same key set. The setter reads every key, so a dictionary built by
    ''' the getter is the expected input.
    ''' </summary>
    Public Property Input() As CDictObject Implements IInputUnit.Input
        Get
            Dim obj As New CDictObject
            obj.Add("dp_Zul", CDbl(uZusDruckverlust.edValue1.Value))
            obj.Add("dp_Abl", CDbl(uZusDruckverlustAbluft.edValue1.Value))

            obj.Add("SchalldaempferAussen", uSchalldaempferAussen.chkValue1.Checked)
            obj.Add("SchalldaempferInnen", uSchalldaempferInnen.chkValue1.Checked)
            obj.Add("Vereisungsschutz", uVereisungsschutz.chkValue1.Checked)

            obj.Add("VolumenstromNominalBenutzen", uNominalVolumenstrom.chkValue1.Checked)
            ' With the nominal flow chosen, 0 is stored instead of the edit value, so a stored 0
            ' means "nominal" and not a real flow.
            If uNominalVolumenstrom.chkValue1.Checked Then
                obj.Add("EingabeVolumenstrom", 0)
            Else
                obj.Add("EingabeVolumenstrom", CInt(uEffVolumenStrom.edValue1.Value))
            End If

            obj.Add("GlykolAnteilNominalBenutzen", uNominalGlykolAnteil.chkValue1.Checked)
            If uNominalGlykolAnteil.chkValue1.Checked Then
                ' The nominal choice always stores EthyleneGlycol30, whatever the combo box shows.
                obj.Add("EingabeGlykolAnteil", EMedium.EthyleneGlycol30)
            Else
                ' The list items are KeyValuePair(Of Integer, String); the integer key is cast to
                ' EMedium.
                obj.Add("EingabeGlykolAnteil", CType(CType(uEffGlykolAnteil.Values.SelectedItem, KeyValuePair(Of Integer, String)).Key, EMedium))
            End If

            Return obj
        End Get
        Set(ByVal value As CDictObject)
            uZusDruckverlust.edValue1.Value = value.ValueDbl("dp_Zul")
            uZusDruckverlustAbluft.edValue1.Value = value.ValueDbl("dp_Abl")

            uSchalldaempferAussen.chkValue1.Checked = CBool(value.Value("SchalldaempferAussen"))
            uSchalldaempferInnen.chkValue1.Checked = CBool(value.Value("SchalldaempferInnen"))
            uVereisungsschutz.chkValue1.Checked = CBool(value.Value("Vereisungsschutz"))

            uNominalVolumenstrom.chkValue1.Checked = CBool(value.Value("VolumenstromNominalBenutzen"))
            ' For nominal values the effective controls are left as they are, which matches the 0
            ' or fixed medium the getter wrote.
            If CBool(value.Value("VolumenstromNominalBenutzen")) Then
                ''nothing...
            Else
                uEffVolumenStrom.edValue1.Value = value.ValueInt("EingabeVolumenstrom")
            End If

            uNominalGlykolAnteil.chkValue1.Checked = CBool(value.Value("GlykolAnteilNominalBenutzen"))
            If CBool(value.Value("GlykolAnteilNominalBenutzen")) Then
                ''nothing ...
            Else
                ' The stored medium is converted to its integer value and used directly as the
                ' list index.
                Dim iMedium As Int32 = CInt(value.Value("EingabeGlykolAnteil"))
                uEffGlykolAnteil.Values.SelectedIndex = iMedium
            End If
        End Set
    End Property

#End Region

#Region "Methods - Public"

    Private Sub UpdateLanguage() Implements ILanguage.UpdateLanguage
        ' Refreshes the language-dependent text of all child controls.
        CHelper.UpdateLanguage(Me.Controls)
    End Sub

#End Region

#Region "Methods - Protected"

    Protected Overrides Sub EnableInput(ByVal i_eDevice As CCommon.TDeviceDescription)
        If i_eDevice.Family <> m_eFamily Then
            ''??? Wenn hier ein Fehler aufgelaufen ist, dann laden wir das falsche User Control.
        End If

        ' These stay empty when no mask row matches the device.
        Dim strEnable As String = ""
        Dim strMust As String = ""
        Dim strEnableCool As String = ""
        Dim strMustCool As String = ""
        ' The first matching row wins.
        For Each mask As TInputMask In INPUTMASK_UNITTYPE
            If mask.Family = i_eDevice.Family And mask.UnitType = i_eDevice.UnitType Then
                strEnable = mask.MaskHeatEnable
                strMust = mask.MaskHeatMust
                strEnableCool = mask.MaskCoolEnable
                strMustCool = mask.MaskCoolMust
                Exit For '' found, do not search no more
            End If
        Next

        ' Every IInput in the table shows only its first value; the second is hidden for all of
        ' them.
        For Each ctrl As Control In tblCommon.Controls
            If TypeOf (ctrl) Is IInput Then
                CType(ctrl, IInput).Show1 = True
                CType(ctrl, IInput).Show2 = False ''For non fluid units the second value of an IInput object is never shown. Ex. Low/High or NoExist
            End If
        Next

        ' Each iBit += 1 moves to the next mask character, so the order of the calls below must
        ' match the character order of the mask strings. Inserting a control here shifts every
        ' later position. For example, uVereisungsschutz reads position 5.
        Dim iBit As Int32 = 1
        uZusDruckverlust.EnableEdit(IsBitEnabled(strEnable, iBit), IsBitEnabled(strMust, iBit), _
                                    IsBitEnabled(strEnableCool, iBit), IsBitEnabled(strMustCool, iBit), False) : iBit += 1
        uZusDruckverlustAbluft.EnableEdit(IsBitEnabled(strEnable, iBit), IsBitEnabled(strMust, iBit), _
                                          IsBitEnabled(strEnableCool, iBit), IsBitEnabled(strMustCool, iBit), False) : iBit += 1
        uSchalldaempferAussen.EnableEdit(IsBitEnabled(strEnable, iBit), IsBitEnabled(strMust, iBit), _
                                         IsBitEnabled(strEnableCool, iBit), IsBitEnabled(strMustCool, iBit), False) : iBit += 1
        uSchalldaempferInnen.EnableEdit(IsBitEnabled(strEnable, iBit), IsBitEnabled(strMust, iBit), _
                                        IsBitEnabled(strEnableCool, iBit), IsBitEnabled(strMustCool, iBit), False) : iBit += 1
        uVereisungsschutz.EnableEdit(IsBitEnabled(strEnable, iBit), IsBitEnabled(strMust, iBit), _
                                     IsBitEnabled(strEnableCool, iBit), IsBitEnabled(strMustCool, iBit), False) : iBit += 1
        uNominalVolumenstrom.EnableEdit(IsBitEnabled(strEnable, iBit), IsBitEnabled(strMust, iBit), _
                                        IsBitEnabled(strEnableCool, iBit), IsBitEnabled(strMustCool, iBit), False) : iBit += 1
        uEffVolumenStrom.EnableEdit(IsBitEnabled(strEnable, iBit), IsBitEnabled(strMust, iBit), _
                                    IsBitEnabled(strEnableCool, iBit), IsBitEnabled(strMustCool, iBit), False) : iBit += 1
        uNominalGlykolAnteil.EnableEdit(IsBitEnabled(strEnable, iBit), IsBitEnabled(strMust, iBit), _
                                     IsBitEnabled(strEnableCool, iBit), IsBitEnabled(strMustCool, iBit), False) : iBit += 1
        ' The combo box uses the three-flag overload of EnableEdit.
        uEffGlykolAnteil.EnableEdit(IsBitEnabled(strEnable, iBit), IsBitEnabled(strMust, iBit), IsBitEnabled(strEnableCool, iBit)) : iBit += 1

        ' The pressure-drop limits come from the LIMITS row for this unit type and control name.
        uZusDruckverlust.SetLimits(GetLimits(i_eDevice.UnitType, uZusDruckverlust.Name, LIMITS))
        uZusDruckverlustAbluft.SetLimits(GetLimits(i_eDevice.UnitType, uZusDruckverlustAbluft.Name, LIMITS))

        ' Def1 is the default value, and the checkbox is also reset to it, so an earlier device's
        ' choices don't carry over.
        uSchalldaempferAussen.Def1 = False
        uSchalldaempferAussen.chkValue1.Checked = False

        uSchalldaempferInnen.Def1 = False
        uSchalldaempferInnen.chkValue1.Checked = False

        uVereisungsschutz.Def1 = False
        uVereisungsschutz.chkValue1.Checked = False

        'Nommianler Volumestrom ist Default
        uNominalVolumenstrom.Def1 = True
        ' Nominal flow is the default, so the effective flow starts unused.
        uNominalVolumenstrom.chkValue1.Checked = True

        uEffVolumenStrom.SetLimits(GetLimits(i_eDevice.UnitType, uEffVolumenStrom.Name, LIMITS))

        'Nomianler Glykolanteil ist Default
        uNominalGlykolAnteil.Def1 = True
        uNominalGlykolAnteil.chkValue1.Checked = True

        'Abhängigkeit der Glykolmenge vom DeviceType feststellen
        Select Case CType(i_eDevice.UnitType, ERoofVentDeviceTypes)
            Case ERoofVentDeviceTypes.Type10, ERoofVentDeviceTypes.Type11 'alle Geräte mit Zentralentfeuchtung, ohne glykol
                uEffGlykolAnteil.GetListAsProperty = AddressOf GetMediumList_Gas
                uEffGlykolAnteil.EnableEdit(False, False, False)
                uEffGlykolAnteil.DefaultIndex = 4
                uEffGlykolAnteil.SetDefault()
        End Select
    End Sub

    ''' <summary>
    ''' The non-short-circuit And makes every visible control reset even after one fails. The result
    ''' is True only if all succeed: True, False, True gives False.
    ''' </summary>
    Protected Overrides Function SetDefaultValues() As Boolean
        Dim bCompleted As Boolean = True

        For Each ctrl As Control In tblCommon.Controls
            If ctrl.Visible Then
                If TypeOf (ctrl) Is IInput Then
                    bCompleted = bCompleted And CType(ctrl, IInput).SetDefault
                End If
            End If
        Next

        Return bCompleted
    End Function

    ''' <summary>
    ''' As in SetDefaultValues, every visible control is validated, not just those up to the first
    ''' failure. Hidden controls are skipped, so inputs hidden for a device never block it.
    ''' </summary>
    Protected Overrides Function ValidateInputValues() As Boolean
        Dim bValidated As Boolean = True

        For Each ctrl As Control In tblCommon.Controls
            If ctrl.Visible Then
                If TypeOf (ctrl) Is IInput Then
                    bValidated = bValidated And CType(ctrl, IInput).ValidateInput()
                End If
            End If
        Next

        Return bValidated
    End Function

#End Region

#Region "Added Events"

    ''' <summary>
    ''' Checked disables the effective flow entirely. Unchecked makes it editable and required for
    ''' heating, and resets it to its default so a stale value is not used.
    ''' </summary>
    Private Sub uNominalVolumenstrom_CheckedChanged(ByVal sender As System.Object, ByRef e As Milazo.RenteRa.UInputCheckBox.CheckedChangedEventArgs) Handles uNominalVolumenstrom.CheckedChanged
        If e.bChecked Then
            uEffVolumenStrom.EnableEdit(False, False, False, False, False)
        Else
            uEffVolumenStrom.EnableEdit(True, True, False, False, False)
            uEffVolumenStrom.SetDefault()
        End If
    End Sub

    ''' <summary>
    ''' Same switching for the medium combo box, using its three-flag EnableEdit.
    ''' </summary>
    Private Sub uNominalGlykolAnteil_CheckedChanged(ByVal sender As System.Object, ByRef e As Milazo.RenteRa.UInputCheckBox.CheckedChangedEventArgs) Handles uNominalGlykolAnteil.CheckedChanged
        If e.bChecked Then
            uEffGlykolAnteil.EnableEdit(False, False, False)
        Else
            uEffGlykolAnteil.EnableEdit(True, True, False)
            uEffGlykolAnteil.SetDefault()
        End If
    End Sub

#End Region

End Class
