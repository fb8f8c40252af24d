''' <summary>
''' Input panel for TopVentGas units. The control list in tblCommon drives defaulting and
''' validation, and the mask bit order below drives which fields are enabled.
''' </summary>
Public Class UInputUnitTopVentGas
    Inherits UInputUnitBase
    Implements IInputUnit
    Implements ILanguage

    ' Aufbereitungsbereich
    '
    ' # Eingabedatensätze (Benutzereingaben)
    '
    ' 1. Mindestaussenluftmenge m_vdAussenluftMin:											    > double
    ' 2. Zusätzlicher Druckverlust Zuluft du_dpZusaetzlicherDruckverlustZuluft:			> double
    '
    ' 3. Montage du_eMontage:																> int
    '
    ' # Zwischenergebnisse ****
    '
    ' Ausgaberangtabellen:
    ' 1. Montage du_eMontageZulufteinheit.m_lstMontageZulufteinheitAusgaberangtabelle:		> Implizit wird Montage bestimmt
    '
    ' # Ausgabedatensätze ****

#Region "scopes"

    ''' <summary>enables input, if all bits are 0 </summary>
    ''' <remarks>see scopes for how to use disable</remarks>
    Public Const DISABLED As String = "00000000"

    ''' <summary>
    ''' Each entry holds four bit strings: heat enable, heat must, cool enable and cool must. A
    ''' bit's position is the nBit counter in EnableInput: minimum outdoor air, extra pressure loss,
    ''' filter, silencer, nominal airflow, effective airflow, low comfort, mounting. Reordering
    ''' those EnableEdit calls shifts the meaning of every mask.
    ''' </summary>
    Public Shared INPUTMASK_UNITTYPE() As CCommon.TInputMask = { _
        New CCommon.TInputMask(CCommon.EEnergy.GasFired, CCommon.EAirHandling.SupplyAirUnits, CCommon.EFamilies.TopVentGas, CCommon.ETopVentGasDeviceTypes.MG, "11001100", "10000000", DISABLED, DISABLED), _
        New CCommon.TInputMask(CCommon.EEnergy.GasFired, CCommon.EAirHandling.RecirculationUnits, CCommon.EFamilies.TopVentGas, CCommon.ETopVentGasDeviceTypes.TG, "01111110", DISABLED, DISABLED, DISABLED), _
        New CCommon.TInputMask(CCommon.EEnergy.GasFired, CCommon.EAirHandling.RecirculationUnits, CCommon.EFamilies.TopVentGas, CCommon.ETopVentGasDeviceTypes.GV, "00001101", DISABLED, DISABLED, DISABLED) _
        }

#End Region

#Region "limits"
    ''' <summary>topvent default limits</summary>
    ''' <remarks>see scopes for how to use disable</remarks>
    Private Shared LIMITS() As TInputLimits = { _
        New TInputLimits(CCommon.ETopVentGasDeviceTypes.TG, "uMindestAussenluftMenge", _
            New Double() {0, 1000, 0, 0, 0, 0}), _
        New TInputLimits(CCommon.ETopVentGasDeviceTypes.TG, "uZusDruckverlust", _
            New Double() {0, 142, 0, 0, 0, 0}), _
        New TInputLimits(CCommon.ETopVentGasDeviceTypes.TG, "uEffVolumenstrom", _
            New Double() {4500, 9000, 7000, 0, 0, 0}), _
        New TInputLimits(CCommon.ETopVentGasDeviceTypes.MG, "uMindestAussenluftMenge", _
            New Double() {0, 1000, 0, 0, 0, 0}), _
        New TInputLimits(CCommon.ETopVentGasDeviceTypes.MG, "uZusDruckverlust", _
            New Double() {0, 124, 0, 0, 0, 0}), _
        New TInputLimits(CCommon.ETopVentGasDeviceTypes.MG, "uEffVolumenstrom", _
            New Double() {4500, 9000, 7000, 0, 0, 0}), _
        New TInputLimits(CCommon.ETopVentGasDeviceTypes.GV, "uMindestAussenluftMenge", _
            New Double() {0, 1000, 0, 0, 0, 0}), _
        New TInputLimits(CCommon.ETopVentGasDeviceTypes.GV, "uZusDruckverlust", _
            New Double() {0, 142, 0, 0, 0, 0}), _
        New TInputLimits(CCommon.ETopVentGasDeviceTypes.GV, "uEffVolumenstrom", _
            New Double() {2900, 8500, 6000, 0, 0, 0}) _
        }
#End Region

#Region "construction"
    ''' <summary>Init the ctrl</summary>
    Public Sub New()
        InitializeComponent()

        m_eFamily = CCommon.EFamilies.TopVentGas
    End Sub
#End Region

#Region "properties"
    ''' <summary>Proxy property to map from and to TopVent objects</summary>
    Public Property Input() As CDictObject Implements IInputUnit.Input
        Get
            ' The keys written here must match the ones the setter reads. The setter writes Filter
            ' and Montage back as a SelectedIndex, so the round trip holds only while each list's
            ' keys equal their positions.
            Dim objInput As New CDictObject

            ' 1. Mindestaussenluftmenge:					> double
            objInput.Add("MindestAussenluftMenge", CDbl(uMindestAussenluftMenge.edValue1.Value))
            ' The enable state is stored with the value so that the setter can restore whether the
            ' field was active.
            objInput.Add("AbfrageMindestAussenluftMenge", uMindestAussenluftMenge.Enable1)

            ' 2. Zusätzlicher Druckverlust Zuluft:									> double
            objInput.Add("dp_Zul", CDbl(uZusDruckverlust.edValue1.Value))

            ' Filterung:									This value is important
            Dim nKey As Integer = CType(Me.uFilter.Values.SelectedItem, KeyValuePair(Of Integer, String)).Key
            objInput.Add("Filter", CType(nKey, CCommon.EFilter))

            ' Schalldämpfer:								This value is important
            objInput.Add("Schalldaempfer", uSchalldaempfer.chkValue1.Checked)

            ' Eingabe Volumenstrom
            objInput.Add("VolumenstromNominalBenutzen", uNominalVolumenstrom.chkValue1.Checked)
            ' With nominal airflow chosen, 0 is passed instead of the edit's content.
            If uNominalVolumenstrom.chkValue1.Checked = True Then
                objInput.Add("EingabeVolumenstrom", 0I)

            Else
                ' CInt rounds half to even, so 4500.5 becomes 4500 and 4501.5 becomes 4502.
                objInput.Add("EingabeVolumenstrom", CInt(uEffVolumenStrom.edValue1.Value))
            End If

            ' Niedriger Komfortanspruch:									This value is important
            objInput.Add("NiedrigerKomfortanspruch", uNiedrigerKomfortanspruch.chkValue1.Checked)

            ' 4. Montage:																				> enum int
            Dim nKey2 As Integer = CType(Me.uMontage.Values.SelectedItem, KeyValuePair(Of Integer, String)).Key
            objInput.Add("Montage", CType(nKey2, CCommon.EMounting))

            ' Return
            Return objInput
        End Get
        Set(ByVal objInput As CDictObject)
            ' 1. Mindestaussenluftmenge:					> double
            uMindestAussenluftMenge.edValue1.Value = objInput.ValueDbl("MindestAussenluftMenge")
            ' This restores the enable state saved by the getter, overriding what the mask
            ' applied.
            uMindestAussenluftMenge.Enable1 = CBool(objInput.Value("AbfrageMindestAussenluftMenge"))

            ' 2. Zusätzlicher Druckverlust Zuluft:									> double
            uZusDruckverlust.edValue1.Value = objInput.ValueDbl("dp_Zul")

            ' Filterung:									This value is important
            uFilter.Values.SelectedIndex = objInput.Value("Filter")

            ' Schalldämpfer:								This value is important
            uSchalldaempfer.chkValue1.Checked = objInput.Value("Schalldaempfer")

            ' Eingabe Volumenstrom
            uNominalVolumenstrom.chkValue1.Checked = objInput.Value("VolumenstromNominalBenutzen")
            ' When nominal airflow is stored, the stored 0 is not written back, and the edit keeps
            ' its current value.
            If CBool(objInput.Value("VolumenstromNominalBenutzen")) Then

            Else
                uEffVolumenStrom.edValue1.Value = objInput.ValueInt("EingabeVolumenstrom")
            End If
            ' Niedriger Komfortanspruch:									This value is important
            uNiedrigerKomfortanspruch.chkValue1.Checked = objInput.Value("NiedrigerKomfortanspruch")

            ' 4. Montage:																				> enum int
            uMontage.Values.SelectedIndex = objInput.Value("Montage")
        End Set
    End Property
#End Region

#Region "methods"
    ''' <summary>Handle all language 'UpdateText' stuff for all controls</summary>
    Private Sub UpdateLanguage() Implements ILanguage.UpdateLanguage
        ' update texts
        CHelper.UpdateLanguage(Me.Controls)
    End Sub

    ''' <summary>Enable the input</summary>
    Protected Overrides Sub EnableInput(ByVal i_eDevice As CCommon.TDeviceDescription)

        ' control the right parameter
        If (i_eDevice.Family <> m_eFamily) And (i_eDevice.Family <> CCommon.EFamilies.TopVentGas) Then
        End If

        Dim szHeatEnable As String = ""
        Dim szHeatMust As String = ""
        Dim szCoolEnable As String = ""
        Dim szCoolMust As String = ""
        Dim nBit As Integer

        ' find out the right scope to show/enable/disable inputs
        For Each mask As CCommon.TInputMask In INPUTMASK_UNITTYPE
            ' Only family and unit type are compared, so energy and air handling in a mask play no
            ' part here. The first matching entry wins.
            If (mask.Family = i_eDevice.Family) And (mask.UnitType = i_eDevice.UnitType) Then
                szHeatEnable = mask.MaskHeatEnable
                szHeatMust = mask.MaskHeatMust
                szCoolEnable = mask.MaskCoolEnable
                szCoolMust = mask.MaskCoolMust
                Exit For
            End If
        Next

        ' show all
        For Each ctrl As Control In Me.tblCommon.Controls
            ' Only the first value column is used on this panel, so the second is hidden for every
            ' input.
            If TypeOf ctrl Is IInput Then
                CType(ctrl, IInput).Show1 = True
                CType(ctrl, IInput).Show2 = False
            End If
        Next

        ' 1. Mindestaussenluftmenge:					                > double
        nBit = 1
        uMindestAussenluftMenge.EnableEdit(CCommon.IsBitEnabled(szHeatEnable, nBit), _
                                            CCommon.IsBitEnabled(szHeatMust, nBit), _
                                            CCommon.IsBitEnabled(szCoolEnable, nBit), _
                                            CCommon.IsBitEnabled(szCoolMust, nBit), False)

        ' 2. Zusätzlicher Druckverlust Zuluft:									> double
        nBit += 1
        uZusDruckverlust.EnableEdit(CCommon.IsBitEnabled(szHeatEnable, nBit), _
                                            CCommon.IsBitEnabled(szHeatMust, nBit), _
                                            CCommon.IsBitEnabled(szCoolEnable, nBit), _
                                            CCommon.IsBitEnabled(szCoolMust, nBit), False)


        ' 3. Filterung:																				> enum int
        nBit += 1
        ' Filter and mounting take only the heat bits. The cool strings are never read for them.
        uFilter.EnableEdit(CCommon.IsBitEnabled(szHeatEnable, nBit), _
                            CCommon.IsBitEnabled(szHeatMust, nBit), False)

        ' 4. Schalldämpfer:																		> boolean
        nBit += 1
        uSchalldaempfer.EnableEdit(CCommon.IsBitEnabled(szHeatEnable, nBit), _
                            CCommon.IsBitEnabled(szHeatMust, nBit), _
                             CCommon.IsBitEnabled(szCoolEnable, nBit), _
                            CCommon.IsBitEnabled(szCoolMust, nBit), False)

        ' Nominaler Volumenstrom benutzten
        nBit += 1
        uNominalVolumenstrom.EnableEdit(CCommon.IsBitEnabled(szHeatEnable, nBit), _
                            CCommon.IsBitEnabled(szHeatMust, nBit), _
                             CCommon.IsBitEnabled(szCoolEnable, nBit), _
                            CCommon.IsBitEnabled(szCoolMust, nBit), False)

        nBit += 1
        ' effektiven Volumenstrom
        uEffVolumenStrom.EnableEdit(CCommon.IsBitEnabled(szHeatEnable, nBit), _
                                           CCommon.IsBitEnabled(szHeatMust, nBit), _
                                           CCommon.IsBitEnabled(szCoolEnable, nBit), _
                                           CCommon.IsBitEnabled(szCoolMust, nBit), False)

        nBit += 1
        ' Komfortanspruch niedrig?
        uNiedrigerKomfortanspruch.EnableEdit(CCommon.IsBitEnabled(szHeatEnable, nBit), _
                                            CCommon.IsBitEnabled(szHeatMust, nBit), _
                                            CCommon.IsBitEnabled(szCoolEnable, nBit), _
                                            CCommon.IsBitEnabled(szCoolMust, nBit), True)

        ' 5. Montage:																				> enum int
        nBit += 1
        uMontage.EnableEdit(CCommon.IsBitEnabled(szHeatEnable, nBit), _
                            CCommon.IsBitEnabled(szHeatMust, nBit), True)

        nBit += 1

        ' ListNames bitte nicht ändern, sonst SmartGT-Com fehler (zum Vergleich: siehe Topvent.vb)
        ' Filterliste init
        If Me.uFilter.IsEnabled = True Then
            ' This must stay after the EnableEdit calls, because IsEnabled reflects the filter bit
            ' just applied.
            uFilter.GetListAsProperty = New UInputCombo.GetList(AddressOf CCommon.GetFilterList)
        Else
            uFilter.GetListAsProperty = New UInputCombo.GetList(AddressOf CCommon.GetFilterListStandard)
        End If

        ' Montageliste init
        uMontage.GetListAsProperty = New UInputCombo.GetList(AddressOf CCommon.GetMountingList)

        ' 1. Mindestaussenluftmenge - MinMax Werte init
        ' inherit values for each inputcontrol
        Me.uMindestAussenluftMenge.SetLimits(GetLimits(i_eDevice.UnitType, uMindestAussenluftMenge.Name, LIMITS))

        ' 2. Zusaetzlicher Druckverlust - MinMax Werte init
        Me.uZusDruckverlust.SetLimits(GetLimits(i_eDevice.UnitType, uZusDruckverlust.Name, LIMITS))

        ' - Schalldämpfer Defaultfunktion initialisieren
        uSchalldaempfer.Def1 = False                                ' No preconfiguration as default value
        uSchalldaempfer.chkValue1.Checked = False

        'Nominaler Volumenstrom defaultfunktion initialisieren
        'Die Checkbox "Nominaler Volumenstrom Benutzen wird im Ausgangszustand als aktiviert angezeigt. Dementsprechend
        'wird automatisch das textfeld deaktiviert.
        'Wird die Checkbox deaktiviert, so wechselt der Default des Textfelds zum Optimalen Volumenstrom, der globalden
        'weise als defaultwert in der anlagenwahl gezeigt wird.
        uNominalVolumenstrom.chkValue1.Enabled = True
        uNominalVolumenstrom.Def1 = True
        ' This runs after the mask's EnableEdit calls, so the checked default replaces whatever
        ' state the mask left.
        uNominalVolumenstrom.chkValue1.Checked = True

        ' Effektiver Volumenstrom
        Me.uEffVolumenStrom.SetLimits(GetLimits(i_eDevice.UnitType, uEffVolumenStrom.Name, LIMITS))

        ' Niedriger Komfortanpruch - Defaultfunktion - Niedriger Komfort nicht eingehalten
        uNiedrigerKomfortanspruch.Def1 = False
        ' This overrides the True given to Def1 in the designer.
        uNiedrigerKomfortanspruch.chkValue1.Checked = False

        '- Montage Defaultwert Nein <-> DefaultIndex = 1
        uMontage.DefaultIndex = 1
        uMontage.Values.SelectedIndex = 1

        ' set default
        Select Case CType(i_eDevice.UnitType, CCommon.ETopVentGasDeviceTypes)
            ' All three types select index 0. Any other unit type leaves the filter selection as
            ' it was.
            Case CCommon.ETopVentGasDeviceTypes.TG
                ' Filter:
                uFilter.DefaultIndex = 0 ' G
                uFilter.Values.SelectedIndex = 0

            Case CCommon.ETopVentGasDeviceTypes.MG
                ' Filter:
                uFilter.Values.SelectedIndex = 0
                uFilter.DefaultIndex = 0 ' G

            Case CCommon.ETopVentGasDeviceTypes.GV
                ' Filter:
                uFilter.DefaultIndex = 0 ' G
                uFilter.Values.SelectedIndex = 0
        End Select
    End Sub

    ''' <summary>Sets the input values to predefined input default values</summary>
    Protected Overrides Function SetDefaultValues() As Boolean
        Dim bInputOk As Boolean = True

        For Each ctrl As Control In Me.tblCommon.Controls
            If TypeOf ctrl Is IInput Then
                ' And, not AndAlso, so every control's SetDefault runs even after one returns
                ' False. The result is False if any of them failed.
                bInputOk = bInputOk And CType(ctrl, IInput).SetDefault
            End If
        Next

        Return bInputOk
    End Function

    ''' <summary>Validates the input values of all input controls</summary>
    Protected Overrides Function ValidateInputValues() As Boolean

        Dim bRet As Boolean = True

        For Each ctrl As Control In Me.tblCommon.Controls
            If TypeOf ctrl Is IInput Then
                ' And, not AndAlso, so ValidateInput is called on every control even after a
                ' failure.
                bRet = bRet And CType(ctrl, IInput).ValidateInput()
            End If
        Next


        Return bRet
    End Function

#End Region

#Region "events"

    ' Nominaler Volumenstrom benutzten to PST
    Private Sub uNominalVolumenstrom_CheckedChanged(ByVal sender As Object, ByRef e As Milazo.RenteRa.UInputCheckBox.CheckedChangedEventArgs) Handles uNominalVolumenstrom.CheckedChanged

        If (e.bChecked) Then
            ' A checked nominal airflow disables the effective airflow field for both heat and
            ' cool.
            uEffVolumenStrom.EnableEdit(False, False, False, False, False)
        Else
            uEffVolumenStrom.EnableEdit(True, True, False, False, False)
            ' Every uncheck resets the field to its default, so a previously typed effective
            ' airflow is lost.
            uEffVolumenStrom.SetDefault()
        End If

    End Sub

    ' Niedriger Komfortanspruch 1.topvent + 2. MGV + 3. GV
    Private Sub uNiedrigerKomfortanspruch_CheckedChanged(ByVal sender As Object, ByRef e As Milazo.RenteRa.UInputCheckBox.CheckedChangedEventArgs) Handles uNiedrigerKomfortanspruch.CheckedChanged
        ' Only the first checkbox of the pair is handled.
        If (e.nCheck = 1) Then
            If (e.bChecked) Then
                ' Low comfort forces nominal airflow and locks the checkbox. The value is set
                ' before the checkbox is disabled.
                uNominalVolumenstrom.chkValue1.Checked = True
                uNominalVolumenstrom.chkValue1.Enabled = False
            Else
                ' Unchecking only unlocks the checkbox, and nominal airflow stays checked.
                uNominalVolumenstrom.chkValue1.Enabled = True
            End If
        End If
    End Sub

#End Region

End Class
