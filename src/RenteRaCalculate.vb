' Builds heating calculators for TopVent device families: each small subclass fixes a size, and
' for TW a register variant, and hands it to a base constructor that creates the matching data
' object. The TV and TW Calculate methods follow the same path. They resolve room and flow/return
' temperatures from index-selected lists into the shared m_dicResults dictionary and copy generic
' device data. They then look up a heating register entry keyed by air inlet temperature, airflow,
' water temperatures, antifreeze and register name. A hit records heating output, supply air
' temperature, water flow and pressure drop, then runs the heating-performance step on those
' results; TV derives airflow by calculation, while TW adds it from V_Nenn.
#Region "Imports"
Imports COMMON
Imports System
Imports System.Windows.Forms
Imports System.Xml
#End Region

'<summary>
'Summary of CFCalculateTP9N.
'</summary>
Public Class CFCalculateTP9N
    Inherits TopVent.CFCalculateTPBase
#Region " Constants "
    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
    Private Const WPTYPE As CFDataTopVent.EWPTyp = CFDataTopVent.EWPTyp.TYP_N
#End Region
#Region "Public Functions"

    Public Sub New()
        ' Size and WP type go straight to the base constructor.
        MyBase.New(CFDataTopVent.EGeraeteGroessen.GROESSE_9, CFDataTopVent.EWPTyp.TYP_N)
        ' ReDim with upper bound 0 leaves the portfolio array with exactly one element, at index
        ' 0.
        ReDim m_arDevicePortFolio(0)
    End Sub
#End Region

End Class




'<summary>
'Summary of CFCalculateTP6J.
'</summary>
Public Class CFCalculateTP6J
    Inherits TopVent.CFCalculateTPBase
#Region " Constants "
    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_6
    Private Const WPTYPE As CFDataTopVent.EWPTyp = CFDataTopVent.EWPTyp.TYP_J
#End Region
#Region "Public Functions"

    Public Sub New()
        MyBase.New(CFDataTopVent.EGeraeteGroessen.GROESSE_6, CFDataTopVent.EWPTyp.TYP_J)


        ' As in CFCalculateTP9N, the portfolio is resized to a single element after the base
        ' constructor has run.
        ReDim m_arDevicePortFolio(0)
    End Sub
#End Region

End Class




''' <summary>
''' Only fixes size TV_5; every calculation step comes from CFCalculateTVBase.
''' </summary>
Public Class CFCalculateTV5
    Inherits CFCalculateTVBase
#Region " Constants "
    Private Const GERAETE_GROESSE As CFDataTopVent.ETV_GeraeteGroessen = CFDataTopVent.ETV_GeraeteGroessen.TV_5
#End Region
#Region "Public Functions"

    Public Sub New()
        MyBase.New(CFDataTopVent.ETV_GeraeteGroessen.TV_5)
    End Sub
#End Region

End Class

Public Class CFCalculateTV4
    Inherits CFCalculateTVBase
#Region " Constants "
    Private Const GERAETE_GROESSE As CFDataTopVent.ETV_GeraeteGroessen = CFDataTopVent.ETV_GeraeteGroessen.TV_4
#End Region
#Region "Public Functions"
    Public Sub New()
        MyBase.New(CFDataTopVent.ETV_GeraeteGroessen.TV_4)
    End Sub
#End Region
End Class

Public Class CFCalculateTV2
    Inherits CFCalculateTVBase
#Region " Constants "
    Private Const GERAETE_GROESSE As CFDataTopVent.ETV_GeraeteGroessen = CFDataTopVent.ETV_GeraeteGroessen.TV_2
#End Region
#Region "Public Functions"
    Public Sub New()
        MyBase.New(CFDataTopVent.ETV_GeraeteGroessen.TV_2)
    End Sub
#End Region
End Class

Public Class CFCalculateTVBase
    Inherits CFCalculateTopVent
    Implements ICalculate

    ''' <summary>
    ''' Keeps the size passed to the constructor; the data object built in the constructor receives
    ''' the same size.
    ''' </summary>
    Protected m_eGeraeteGroesse As CFDataTopVent.ETV_GeraeteGroessen
#Region "Public Functions"

    Public Sub New(ByVal i_eGeraeteGroesse As CFDataTopVent.ETV_GeraeteGroessen)
        ' The base receives a fresh result dictionary and a CFDataTV built for this size, so no
        ' results are shared between calculator instances.
        MyBase.New(New CDictObject, New CFDataTV(i_eGeraeteGroesse))
        Me.m_eGeraeteGroesse = i_eGeraeteGroesse
    End Sub

    ''' <summary>
    ''' Delegates to the inherited check so the ICalculate interface is satisfied without changing
    ''' behavior.
    ''' </summary>
    Public Function ValidatePortfolio() As Boolean Implements ICalculate.ValidatePortfolio
        Return MyBase.ValidatePortfolio
    End Function

    Public Overridable Sub Calculate(ByVal i_oInput As CFInput) Implements ICalculate.Calculate
        ' Index2 on the data object is set from the Drehzahl input before any AddData call runs.
        m_oData.Index2 = CInt(i_oInput.Input.Value("Drehzahl"))

        ' Parse the incoming Device
        Dim oDevice As CCommon.TDeviceDescription = CType(i_oInput.Input.Value("Device"), CCommon.TDeviceDescription)
        Dim eDeviceType As CCommon.ETopVentDeviceTypes = CType(oDevice.UnitType, CCommon.ETopVentDeviceTypes)

        AddData("Gtyp")
        AddHinweis("")
        AddDelimiter("Input Data")

        Dim strTemp As String
        ' T_Raumluft_2 is an index into the TV room-temperature list, not a temperature; the
        ' selected entry must parse as an integer or Integer.Parse throws.
        strTemp = CCommon.GetTRaumList_TV()(CInt(i_oInput.Input("T_Raumluft_2")))
        m_dicResults.Add("T_Raumluft_Heizen", Integer.Parse(strTemp))

        strTemp = CCommon.GetFlowReturnList_TV()(CInt(i_oInput.Input("T_VorRuecklauf")))
        ' Flow/return entries hold two numbers separated by "/", e.g. "60 / 40" splits to "60 "
        ' and " 40", which trim and parse to 60 and 40; an entry without "/" has no arValues(1)
        ' and throws.
        Dim arValues() As String = strTemp.Split(New String() {"/"}, StringSplitOptions.None)
        m_dicResults.Add("T_Vorlauf_Heizen", Integer.Parse(arValues(0).Trim()))
        m_dicResults.Add("T_Ruecklauf_Heizen", Integer.Parse(arValues(1).Trim()))

        m_dicResults.Add("Medium", i_oInput.Input("Medium_2"))
        m_dicResults.Add("Drehzahl", i_oInput.Input("Drehzahl"))

        ' Calculate the Airflow
        AddDelimiter("Generic Data")
        AddData("V_Nenn")
        AddData("V_Input")
        AddData("Anschlussleistung")
        AddData("Stromaufnahme")
        AddData("Spannung")
        AddData("Frequenz")
        AddData("Max_Ausblashoehe")
        AddData("Max_Wurfweite_hor")
        AddData("Geraeteabstand_min")
        AddData("Geraeteabstand_max")
        AddData("Wandabstand_min")
        AddData("Wandabstand_max")
        AddData("Wasserinhalt_Register")
        AddData("Gewicht")

        AddDelimiter("Berechnung Volumenstrom")
        Dim oVolumenstrom As New CFVolumenstromBase(m_dicResults, m_oData)
        ' V_Input is the driver; the step is given "Volumenstrom" and "Luftvolumenfaktor" as
        ' result names, and the factor is read back by the electrical and sound steps below, so
        ' this call must come first.
        oVolumenstrom.Calculate(m_dicResults.ValueDbl("V_Input"), False, "Volumenstrom", "Luftvolumenfaktor")

        AddDelimiter("Berechnung Elektrische Leistung")
        Dim oElektrischeLeistung As New CFElektrischeLeistungBase(m_dicResults, m_oData)
        oElektrischeLeistung.Calculate(m_dicResults.ValueDbl("Luftvolumenfaktor"), "ElektrischeLeistung")

        AddDelimiter("Berechnung Schalldaten")
        Dim oSchall As New CFSchalldatenBase(m_dicResults, m_oData)
        oSchall.Calculate(m_dicResults.ValueDbl("Luftvolumenfaktor"), "Schalldruckpegel")


        AddDelimiter("Berechnung Register (Heizen)")
        Dim nCAirInlet As Integer
        Dim nCAirFlow As Integer
        Dim nCWaterFlow As Integer
        Dim nCWaterInlet As Integer
        Dim nCAntiFreez As Integer
        Dim strVR As String

        ' The four values are truncated to whole numbers by CInt because the table comparison
        ' below is exact integer equality; CInt rounds half to even, so 2450.5 becomes 2450 and
        ' 2451.5 becomes 2452.
        nCAirInlet = CInt(m_dicResults("T_Raumluft_Heizen"))
        nCAirFlow = CInt(m_dicResults("Volumenstrom"))
        nCWaterFlow = CInt(m_dicResults("T_Vorlauf_Heizen"))
        nCWaterInlet = CInt(m_dicResults("T_Ruecklauf_Heizen"))

        ' Medium maps to an antifreeze percentage (water 0, glycol 20/25/30); any other medium
        ' leaves nCAntiFreez at its default 0.
        Select Case CType(m_dicResults("Medium"), CCommon.EMedium)
            Case CCommon.EMedium.Water : nCAntiFreez = 0
            Case CCommon.EMedium.EthyleneGlycol20 : nCAntiFreez = 20
            Case CCommon.EMedium.EthyleneGlycol25 : nCAntiFreez = 25
            Case CCommon.EMedium.EthyleneGlycol30 : nCAntiFreez = 30
        End Select

        ' The register name used as the last table key depends on the device type text in Gtyp.
        Select Case CStr(m_dicResults("Gtyp"))
            Case "TV-2" : strVR = "VR MINI"
            Case "TV-4" : strVR = "VR2"
            Case "TV-5" : strVR = "VR3"
            Case Else : strVR = "???"
        End Select

        '---------------------------------------------------------------------------
        ' TV2/4/5 Daten interpolieren
        Dim bTab_OK As Boolean = False
        Dim nZeileInd As Integer = -1 ' getroffene Zeile in der Tabelle

        ' dicValuesRaw is a two-dimensional table with 12 columns, and Length counts every cell,
        ' so dividing by 12 gives the row count, e.g. 120 cells give rows 0 to 9.
        Dim nMaxI As Integer = CFDataTVraw.dicValuesRaw.Length \ 12  '12 = Anzahl Spalten in einer Zeile
        For ii As Integer = 0 To nMaxI - 1
            Dim tmpTableLineTemp As New CFDataTVraw.RawData(
                CFDataTVraw.dicValuesRaw(ii, 0), CFDataTVraw.dicValuesRaw(ii, 1), CFDataTVraw.dicValuesRaw(ii, 2), CFDataTVraw.dicValuesRaw(ii, 3), CFDataTVraw.dicValuesRaw(ii, 4), CFDataTVraw.dicValuesRaw(ii, 5),
                CFDataTVraw.dicValuesRaw(ii, 6), CFDataTVraw.dicValuesRaw(ii, 7), CFDataTVraw.dicValuesRaw(ii, 8), CFDataTVraw.dicValuesRaw(ii, 9), CFDataTVraw.dicValuesRaw(ii, 10), CFDataTVraw.dicValuesRaw(ii, 11)
            )
            ' A row matches only if all six keys are exactly equal; the loop stops at the first
            ' match, so later duplicate rows are never used.
            If tmpTableLineTemp.nAirTempIn <> nCAirInlet Then Continue For
            If tmpTableLineTemp.nAirFlow <> nCAirFlow Then Continue For
            If tmpTableLineTemp.nWaterTempIn <> nCWaterFlow Then Continue For
            If tmpTableLineTemp.nWaterTempOut <> nCWaterInlet Then Continue For
            If tmpTableLineTemp.nAntiFreez <> nCAntiFreez Then Continue For
            If tmpTableLineTemp.strVR <> strVR Then Continue For
            bTab_OK = True
            Add("Index", tmpTableLineTemp.nId)
            Add("Heizleistung", tmpTableLineTemp.dblCapacity)
            Add("T_Zuluft", tmpTableLineTemp.dblAirTempOut)
            Add("Wassermenge_Heizen", tmpTableLineTemp.dblFldMassFlow * 1000)
            Add("Druckverlust_Heizen", tmpTableLineTemp.dblFldPressureDrop)
            Exit For

        Next

        ' With no matching row only Heizleistung is written, as NaN, and the method returns early;
        ' T_Zuluft, the water values and the performance step are skipped.
        If Not bTab_OK Then
            Add("Heizleistung", Double.NaN)
            Exit Sub
        End If

        AddDelimiter("Berechnung Leistungsdaten (Heizen)")
        Dim oLeistungsdaten As New CFLeistungsdatenHeating(m_dicResults, m_oData)
        ' The performance step reads the Heizleistung just stored and writes under the two given
        ' result names.
        oLeistungsdaten.CalculateOhneAUL(m_dicResults.ValueDbl("Heizleistung"), "InstallierteHeizleistung", "DeckungTransmission_Heizen")
    End Sub
#End Region

End Class

Public Class CFCalculateTW150_0
    Inherits CFCalculateTWBase
#Region " Constants "
    Private Const GERAETE_GROESSE As CFDataTopVent.ETW_GeraeteGroessen = CFDataTopVent.ETW_GeraeteGroessen.TW_150
    Private Const REGISTER As CFDataTopVent.ETW_Register = CFDataTopVent.ETW_Register.TW_Register_0
#End Region
#Region "Public Functions"

    Public Sub New()
        MyBase.New(CFDataTopVent.ETW_GeraeteGroessen.TW_150, CFDataTopVent.ETW_Register.TW_Register_0)

    End Sub
#End Region

End Class

Public Class CFCalculateTW150_1
    Inherits CFCalculateTWBase
#Region " Constants "
    Private Const GERAETE_GROESSE As CFDataTopVent.ETW_GeraeteGroessen = CFDataTopVent.ETW_GeraeteGroessen.TW_150
    Private Const REGISTER As CFDataTopVent.ETW_Register = CFDataTopVent.ETW_Register.TW_Register_1
#End Region
#Region "Public Functions"

    Public Sub New()
        MyBase.New(CFDataTopVent.ETW_GeraeteGroessen.TW_150, CFDataTopVent.ETW_Register.TW_Register_1)

    End Sub
#End Region

End Class

Public Class CFCalculateTW150_2
    Inherits CFCalculateTWBase
#Region " Constants "
    Private Const GERAETE_GROESSE As CFDataTopVent.ETW_GeraeteGroessen = CFDataTopVent.ETW_GeraeteGroessen.TW_150
    Private Const REGISTER As CFDataTopVent.ETW_Register = CFDataTopVent.ETW_Register.TW_Register_2
#End Region
#Region "Public Functions"

    Public Sub New()
        MyBase.New(CFDataTopVent.ETW_GeraeteGroessen.TW_150, CFDataTopVent.ETW_Register.TW_Register_2)

    End Sub
#End Region

End Class

Public Class CFCalculateTW200_0
    Inherits CFCalculateTWBase
#Region " Constants "
    Private Const GERAETE_GROESSE As CFDataTopVent.ETW_GeraeteGroessen = CFDataTopVent.ETW_GeraeteGroessen.TW_200
    Private Const REGISTER As CFDataTopVent.ETW_Register = CFDataTopVent.ETW_Register.TW_Register_0
#End Region
#Region "Public Functions"

    Public Sub New()
        MyBase.New(CFDataTopVent.ETW_GeraeteGroessen.TW_200, CFDataTopVent.ETW_Register.TW_Register_0)

    End Sub
#End Region

End Class

Public Class CFCalculateTW200_1
    Inherits CFCalculateTWBase
#Region " Constants "
    Private Const GERAETE_GROESSE As CFDataTopVent.ETW_GeraeteGroessen = CFDataTopVent.ETW_GeraeteGroessen.TW_200
    Private Const REGISTER As CFDataTopVent.ETW_Register = CFDataTopVent.ETW_Register.TW_Register_1
#End Region
#Region "Public Functions"

    Public Sub New()
        MyBase.New(CFDataTopVent.ETW_GeraeteGroessen.TW_200, CFDataTopVent.ETW_Register.TW_Register_1)

    End Sub
#End Region

End Class

Public Class CFCalculateTW200_2
    Inherits CFCalculateTWBase
#Region " Constants "
    Private Const GERAETE_GROESSE As CFDataTopVent.ETW_GeraeteGroessen = CFDataTopVent.ETW_GeraeteGroessen.TW_200
    Private Const REGISTER As CFDataTopVent.ETW_Register = CFDataTopVent.ETW_Register.TW_Register_2
#End Region
#Region "Public Functions"

    Public Sub New()
        MyBase.New(CFDataTopVent.ETW_GeraeteGroessen.TW_200, CFDataTopVent.ETW_Register.TW_Register_2)

    End Sub
#End Region

End Class

Public Class CFCalculateTWBase
    Inherits CFCalculateTopVent
    Implements ICalculate

    ''' <summary>
    ''' Size and register variant are kept together; CFDataTW is built from the same pair in the
    ''' constructor.
    ''' </summary>
    Protected m_eGeraeteGroesse As CFDataTopVent.ETW_GeraeteGroessen
    Protected m_eRegister As CFDataTopVent.ETW_Register
#Region "Public Functions"

    Public Sub New(ByVal i_eGeraeteGroesse As CFDataTopVent.ETW_GeraeteGroessen, ByVal i_eRegister As CFDataTopVent.ETW_Register)
        MyBase.New(New CDictObject, New CFDataTW(i_eGeraeteGroesse, i_eRegister))
        Me.m_eGeraeteGroesse = i_eGeraeteGroesse
        Me.m_eRegister = i_eRegister
    End Sub

    Public Function ValidatePortfolio() As Boolean Implements ICalculate.ValidatePortfolio
        Return MyBase.ValidatePortfolio
    End Function

    ''' <summary>
    ''' Unlike the TV version, Index2 is not set here and airflow is not calculated.
    ''' </summary>
    Public Overridable Sub Calculate(ByVal i_oInput As CFInput) Implements ICalculate.Calculate
        ' Parse the incoming Device
        Dim oDevice As CCommon.TDeviceDescription = CType(i_oInput.Input.Value("Device"), CCommon.TDeviceDescription)
        Dim eDeviceType As CCommon.ETopVentDeviceTypes = CType(oDevice.UnitType, CCommon.ETopVentDeviceTypes)

        AddData("Gtyp")
        AddHinweis("")
        AddDelimiter("Input Data")

        Dim strTemp As String
        ' Same index-to-temperature lookup as in TV, but against the TW lists.
        strTemp = CCommon.GetTRaumList_TW()(CInt(i_oInput.Input("T_Raumluft_2")))
        m_dicResults.Add("T_Raumluft_Heizen", Integer.Parse(strTemp))

        strTemp = CCommon.GetFlowReturnList_TW()(CInt(i_oInput.Input("T_VorRuecklauf")))
        Dim arValues() As String = strTemp.Split(New String() {"/"}, StringSplitOptions.None)
        m_dicResults.Add("T_Vorlauf_Heizen", Integer.Parse(arValues(0).Trim()))
        m_dicResults.Add("T_Ruecklauf_Heizen", Integer.Parse(arValues(1).Trim()))

        m_dicResults.Add("Medium", i_oInput.Input("Medium_2"))
        m_dicResults.Add("Drehzahl", i_oInput.Input("Drehzahl"))

        AddDelimiter("Generic Data")
        AddData("V_Nenn")
        AddData("Anschlussleistung")
        AddData("Stromaufnahme")
        AddData("Spannung")
        AddData("Frequenz")
        ' Both Max_Ausblashoehe and Max_Wurfweite_hor are added with Max_Tuerhoehe as a second
        ' argument.
        AddData("Max_Ausblashoehe", "Max_Tuerhoehe")
        AddData("Max_Wurfweite_hor", "Max_Tuerhoehe")
        AddData("Max_Tuerhoehe")
        AddData("Max_Tuerbreite")
        AddData("Wasserinhalt_Register")
        AddData("Gewicht")

        AddDelimiter("Berechnung Volumenstrom")
        ' Volumenstrom must exist before it is read for the register lookup; here it is added with
        ' V_Nenn as the second argument instead of running a volume-flow step.
        AddData("Volumenstrom", "V_Nenn")

        AddDelimiter("Berechnung Elektrische Leistung")
        ' Cannot add Data with "IF"... is only defined in XML.


        AddDelimiter("Berechnung Schalldaten")
        ' The sound level is added with Lp_ZUL_Nom as the second argument, without a separate
        ' sound calculation.
        AddData("Schalldruckpegel", "Lp_ZUL_Nom")


        AddDelimiter("Berechnung Register (Heizen)")
        Dim nCAirInlet As Integer
        Dim nCAirFlow As Integer
        Dim nCWaterFlow As Integer
        Dim nCWaterInlet As Integer
        Dim nCAntiFreez As Integer
        Dim bHeizen As Boolean = True


        nCAirInlet = CInt(m_dicResults("T_Raumluft_Heizen"))
        nCAirFlow = CInt(m_dicResults("Volumenstrom"))
        nCWaterFlow = CInt(m_dicResults("T_Vorlauf_Heizen"))
        nCWaterInlet = CInt(m_dicResults("T_Ruecklauf_Heizen"))
        ' The Medium input goes to the lookup as its integer value, without the percentage mapping
        ' that the TV calculation applies.
        nCAntiFreez = CInt(m_dicResults("Medium"))


        ' Temp variable to store the deviceType string
        Dim strDeviceType As String = CStr(m_dicResults("Gtyp"))
        Dim strVR As String
        ' The "-0" variants set bHeizen to False, so no register lookup is made for them.
        Select Case strDeviceType
            Case "TW Pro-150-0" : strVR = "W150-0" : bHeizen = False
            Case "TW Pro-150-1" : strVR = "W150-1"
            Case "TW Pro-150-2" : strVR = "W150-2"
            Case "TW Pro-200-0" : strVR = "W200-0" : bHeizen = False
            Case "TW Pro-200-1" : strVR = "W200-1"
            Case "TW Pro-200-2" : strVR = "W200-2"
            Case Else : strVR = "????" ' Random string that doesn't equal anything.
        End Select


        If bHeizen Then
            Add("HeizenBerechnen", True)
            Dim tw150raw As New CFDataTWraw
            Dim rdTemp As CFDataTWraw.RawData
            ' A Nothing result means no matching entry; the check below then skips every heating
            ' result, and unlike the TV path not even a NaN Heizleistung is written.
            rdTemp = tw150raw.GetRawData(strVR, nCAirInlet, nCAntiFreez, nCWaterFlow, nCWaterInlet)
            If Not IsNothing(rdTemp) Then
                Add("Heizleistung", rdTemp.dblCapacity)
                Add("T_Zuluft", rdTemp.dblAirTempOut)
                Add("Wassermenge_Heizen", rdTemp.dblFldMassFlow * 1000)
                Add("Druckverlust_Heizen", rdTemp.dblFldPressureDrop)

                AddDelimiter("Berechnung Leistungsdaten (Heizen)")
                Dim oLeistungsdaten As New CFLeistungsdatenHeating(m_dicResults, m_oData)
                oLeistungsdaten.CalculateOhneAUL(m_dicResults.ValueDbl("Heizleistung"), "InstallierteHeizleistung", "DeckungTransmission_Heizen")


            End If

        Else
            ' For heaterless variants the flag and a NaN Heizleistung are written so that both
            ' keys exist.
            Add("HeizenBerechnen", False)
            Add("Heizleistung", Double.NaN)


        End If

    End Sub

#End Region

End Class
