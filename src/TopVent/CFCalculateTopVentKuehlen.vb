' Builds the full result set for a TopVent unit, covering cooling and also heating. Calculate
' copies the caller's input into the shared result dictionary m_dicResults and adds catalog values
' from m_oData. It then runs a fixed chain of helper calculators: volume flow, covered area,
' weight, electrical power, sound, heating register, discharge height, heating performance,
' cooling register and cooling performance. Each helper reads earlier results from that dictionary
' and writes its own named results back, so the order of steps matters. The device type taken from
' the input chooses which overload of each helper is called, and the mixed-air flag set at
' construction switches between calculations with and without minimum outdoor air.
Imports Milazo.RenteRa.TopVent
Imports Milazo.RenteRa.TopVent.CCommon

Namespace TopVent
''' <summary>
''' Cooling-capable TopVent calculation that fills the results dictionary created in its
''' constructors. The dictionary is filled through the inherited AddData, AddHinweis and
''' AddDelimiter helpers and through direct m_dicResults.Add calls.
''' </summary>
Public Class CFCalculateTopVentKuehlen
  Inherits CFCalculateTopVent
  Implements ICalculate

#Region " Constructor "

  ''' <summary>
  ''' Each constructor hands a fresh CDictObject and the device data object to the base class. The
  ''' constructors differ only in the data type they accept and in which selector they store: one
  ''' register type, two register types, or a heat-pump type.
  ''' </summary>
  Public Sub New(ByVal i_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen, ByVal i_eRegisterTyp As CFDataTopVent.ERegisterTyp, ByVal i_oData As CFDataTC, ByVal i_bMischluftBerechnung As Boolean)
    MyBase.New(New CDictObject, i_oData)
    m_eGeraeteGroesse = i_eGeraeteGroesse
    m_eRegisterTyp = i_eRegisterTyp
    m_bMischluftBerechnung = i_bMischluftBerechnung
  End Sub

  Public Sub New(ByVal i_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen, ByVal i_eRegisterTyp As CFDataTopVent.ERegisterTyp, ByVal i_oData As CFDataCC, ByVal i_bMischluftBerechnung As Boolean)
    MyBase.New(New CDictObject, i_oData)
    m_eGeraeteGroesse = i_eGeraeteGroesse
    m_eRegisterTyp = i_eRegisterTyp
    m_bMischluftBerechnung = i_bMischluftBerechnung
  End Sub

  Public Sub New(ByVal i_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen, ByVal i_eRegisterTyp As CFDataTopVent.ERegisterTyp, ByVal i_oData As CFDataDKV, ByVal i_bMischluftBerechnung As Boolean)
    MyBase.New(New CDictObject, i_oData)
    m_eGeraeteGroesse = i_eGeraeteGroesse
    m_eRegisterTyp = i_eRegisterTyp
    m_bMischluftBerechnung = i_bMischluftBerechnung
  End Sub

  ''' <summary>
  ''' The two-register overloads for THC, CHC, MHC and SHC data are the only ones that assign
  ''' m_eRegisterTyp2. Calculate passes m_eRegisterTyp2 to the cooling register for MHC, THC, SHC
  ''' and CHC units, so those units need one of these overloads.
  ''' </summary>
  Public Sub New(ByVal i_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen, ByVal i_eRegisterTyp As CFDataTopVent.ERegisterTyp, ByVal i_eRegisterTyp2 As CFDataTopVent.ERegisterTyp, ByVal i_oData As CFDataTHC, ByVal i_bMischluftBerechnung As Boolean)
    MyBase.New(New CDictObject, i_oData)
    m_eGeraeteGroesse = i_eGeraeteGroesse
    m_eRegisterTyp = i_eRegisterTyp
    m_eRegisterTyp2 = i_eRegisterTyp2
    m_bMischluftBerechnung = i_bMischluftBerechnung
  End Sub

  Public Sub New(ByVal i_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen, ByVal i_eRegisterTyp As CFDataTopVent.ERegisterTyp, ByVal i_eRegisterTyp2 As CFDataTopVent.ERegisterTyp, ByVal i_oData As CFDataCHC, ByVal i_bMischluftBerechnung As Boolean)
    MyBase.New(New CDictObject, i_oData)
    m_eGeraeteGroesse = i_eGeraeteGroesse
    m_eRegisterTyp = i_eRegisterTyp
    m_eRegisterTyp2 = i_eRegisterTyp2
    m_bMischluftBerechnung = i_bMischluftBerechnung
  End Sub

  Public Sub New(ByVal i_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen, ByVal i_eRegisterTyp As CFDataTopVent.ERegisterTyp, ByVal i_oData As CFDataMC, ByVal i_bMischluftBerechnung As Boolean)
    MyBase.New(New CDictObject, i_oData)
    m_eGeraeteGroesse = i_eGeraeteGroesse
    m_eRegisterTyp = i_eRegisterTyp
    m_bMischluftBerechnung = i_bMischluftBerechnung
  End Sub

  Public Sub New(ByVal i_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen, ByVal i_eRegisterTyp As CFDataTopVent.ERegisterTyp, ByVal i_oData As CFDataSC, ByVal i_bMischluftBerechnung As Boolean)
    MyBase.New(New CDictObject, i_oData)
    m_eGeraeteGroesse = i_eGeraeteGroesse
    m_eRegisterTyp = i_eRegisterTyp
    m_bMischluftBerechnung = i_bMischluftBerechnung
  End Sub

  Public Sub New(ByVal i_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen, ByVal i_eRegisterTyp As CFDataTopVent.ERegisterTyp, ByVal i_eRegisterTyp2 As CFDataTopVent.ERegisterTyp, ByVal i_oData As CFDataMHC, ByVal i_bMischluftBerechnung As Boolean)
    MyBase.New(New CDictObject, i_oData)
    m_eGeraeteGroesse = i_eGeraeteGroesse
    m_eRegisterTyp = i_eRegisterTyp
    m_eRegisterTyp2 = i_eRegisterTyp2
    m_bMischluftBerechnung = i_bMischluftBerechnung
  End Sub

  Public Sub New(ByVal i_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen, ByVal i_eRegisterTyp As CFDataTopVent.ERegisterTyp, ByVal i_eRegisterTyp2 As CFDataTopVent.ERegisterTyp, ByVal i_oData As CFDataSHC, ByVal i_bMischluftBerechnung As Boolean)
    MyBase.New(New CDictObject, i_oData)
    m_eGeraeteGroesse = i_eGeraeteGroesse
    m_eRegisterTyp = i_eRegisterTyp
    m_eRegisterTyp2 = i_eRegisterTyp2
    m_bMischluftBerechnung = i_bMischluftBerechnung
  End Sub

  ''' <summary>
  ''' The heat-pump overloads store m_eWPTyp instead of a register type, so m_eRegisterTyp keeps its
  ''' default value when the register steps in Calculate run.
  ''' </summary>
  Public Sub New(ByVal i_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen, ByVal i_eWPTyp As CFDataTopVent.EWPTyp, ByVal i_oData As CFDataTP, ByVal i_bMischluftBerechnung As Boolean)
    MyBase.New(New CDictObject, i_oData)
    m_eGeraeteGroesse = i_eGeraeteGroesse
    m_eWPTyp = i_eWPTyp
    m_bMischluftBerechnung = i_bMischluftBerechnung
  End Sub

  Public Sub New(ByVal i_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen, ByVal i_eWPTyp As CFDataTopVent.EWPTyp, ByVal i_oData As CFDataCP, ByVal i_bMischluftBerechnung As Boolean)
    MyBase.New(New CDictObject, i_oData)
    m_eGeraeteGroesse = i_eGeraeteGroesse
    m_eWPTyp = i_eWPTyp
    m_bMischluftBerechnung = i_bMischluftBerechnung
  End Sub

  Public Sub New(ByVal i_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen, ByVal i_eWPTyp As CFDataTopVent.EWPTyp, ByVal i_oData As CFDataMP, ByVal i_bMischluftBerechnung As Boolean)
    MyBase.New(New CDictObject, i_oData)
    m_eGeraeteGroesse = i_eGeraeteGroesse
    m_eWPTyp = i_eWPTyp
    m_bMischluftBerechnung = i_bMischluftBerechnung
  End Sub

  Public Sub New(ByVal i_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen, ByVal i_eWPTyp As CFDataTopVent.EWPTyp, ByVal i_oData As CFDataSP, ByVal i_bMischluftBerechnung As Boolean)
    MyBase.New(New CDictObject, i_oData)
    m_eGeraeteGroesse = i_eGeraeteGroesse
    m_eWPTyp = i_eWPTyp
    m_bMischluftBerechnung = i_bMischluftBerechnung
  End Sub

#End Region

#Region " ICalculate "

  ''' <summary>
  ''' Delegates the portfolio check unchanged to the base class; it is exposed here only so that it
  ''' satisfies ICalculate.
  ''' </summary>
  Public Overloads Function ValidatePortfolio() As Boolean Implements ICalculate.ValidatePortfolio
    Return MyBase.ValidatePortfolio()
  End Function

  ''' <summary>
  ''' The input must contain "Drehzahl" and "Device". The fan speed is written to m_oData.Index2
  ''' before any catalog value is read, so the data lookups below see the selected speed.
  ''' </summary>
  Public Overridable Overloads Sub Calculate(ByVal i_oInput As CFInput) Implements ICalculate.Calculate
    Dim eDrehzahl As EFanSpeed = CType(i_oInput.Input.Value("Drehzahl"), EFanSpeed)
    m_oData.Index2 = eDrehzahl

    Dim oDevice = CType(i_oInput.Input.Value("Device"), TDeviceDescription)
    ' The unit type from the device description drives every Select Case below. Types not listed
    ' in a branch fall into that branch's Case Else.
    Dim eUnitType = CType(oDevice.UnitType, ETopVentDeviceTypes)

    ' Records the mixed-air flag with the results so it is reported together with the computed
    ' values.
    Add("MischluftBerechnung", m_bMischluftBerechnung)

    AddData("Gtyp")
    AddHinweis("")

    AddDelimiter("Input Data")
    ' Copies every input entry into the results. Later steps read input values such as
    ' "EingabeVolumenstrom", "Medium", "Filter" and the temperatures through m_dicResults, not
    ' through i_oInput.
    For Each sName As String In i_oInput.Input.Keys
      m_dicResults.Add(sName, i_oInput.Input.Item(sName))
    Next

    AddDelimiter("Generic Data")

    AddData("V_Nenn")
    ' "NiedrigerKomfortanspruch" comes from the input copied above. When it is set, the _NK
    ' catalog entries are stored under the same result names, so later steps read identical keys
    ' in both cases.
    If Not m_dicResults.ValueBool("NiedrigerKomfortanspruch") Then
      AddData("BeaufschlagteFlaeche_Nom")
      AddData("Geraeteabstand_min")
      AddData("Geraeteabstand_max")
      AddData("Wandabstand_min")
      AddData("Wandabstand_max")
    Else
      AddData("BeaufschlagteFlaeche_Nom", "BeaufschlagteFlaeche_Nom_NK")
      AddData("Geraeteabstand_min", "Geraeteabstand_min_NK")
      AddData("Geraeteabstand_max", "Geraeteabstand_max_NK")
      AddData("Wandabstand_min", "Wandabstand_min_NK")
      AddData("Wandabstand_max", "Wandabstand_max_NK")
    End If
    AddData("Anschlussleistung")
    AddData("Stromaufnahme_max")
    AddData("Spannung")
    AddData("Frequenz")
    AddData("Wasserinhalt_Register")
    ' Only the two-register types (MHC, THC, SHC, CHC) report separate water contents for the
    ' heating and cooling registers, in addition to the general value.
    Select Case eUnitType
      Case ETopVentDeviceTypes.MHC, ETopVentDeviceTypes.THC, ETopVentDeviceTypes.SHC, ETopVentDeviceTypes.CHC
        AddData("Wasserinhalt_Register_Heizen")
        AddData("Wasserinhalt_Register_Kuehlen")
    End Select

    AddDelimiter("Berechnung Volumenstrom")
    ' Writes "Volumenstrom" and "Luftvolumenfaktor". Almost every later step reads these two keys,
    ' so this step must stay first among the calculations.
    Dim oVolumenstrom As New CFVolumenstromBase(m_dicResults, m_oData)
    oVolumenstrom.Calculate(m_dicResults.ValueDbl("EingabeVolumenstrom"), m_dicResults.ValueBool("VolumenstromNominalBenutzen"), "Volumenstrom", "Luftvolumenfaktor")

    AddDelimiter("Berechnung Beaufschlagte Flaeche")
    ' With low comfort demand the covered area is not computed from the volume flow; the nominal
    ' _NK catalog value is copied instead.
    If Not m_dicResults.ValueBool("NiedrigerKomfortanspruch") Then
      Dim oGrundflaeche As New CFBeaufschlagteFlaecheBase(m_dicResults, m_oData)
      oGrundflaeche.Calculate(m_dicResults.ValueDbl("Volumenstrom"), "BeaufschlagteFlaeche")
    Else
      AddData("BeaufschlagteFlaeche", "BeaufschlagteFlaeche_Nom_NK")
    End If

    AddDelimiter("Berechnung Gewicht")
    Dim oGewicht As New CFGewichtBase(m_dicResults, m_oData)
    ' MC, TC and DKV weights need no options. SC, SHC, CC and CHC weights depend on the silencer
    ' and the hydraulic group and also write "HydraulikGruppeFlag". All other types pass the
    ' filter choice and the silencer.
    Select Case eUnitType
      Case ETopVentDeviceTypes.MC, ETopVentDeviceTypes.TC, ETopVentDeviceTypes.DKV
        oGewicht.Calculate("G_Gesamt")
      Case ETopVentDeviceTypes.SC, ETopVentDeviceTypes.SHC, ETopVentDeviceTypes.CC, ETopVentDeviceTypes.CHC
        oGewicht.Calculate(m_dicResults.ValueBool("Schalldaempfer"), m_dicResults.ValueBool("Hydraulikbaugruppe"), "G_Gesamt", "HydraulikGruppeFlag")
      Case Else
        oGewicht.Calculate(CType(m_dicResults.Value("Filter"), EFilter), m_dicResults.ValueBool("Schalldaempfer"), "G_Gesamt")

    End Select

    AddDelimiter("Berechnung Elektrische Leistung")
    Dim oElektrischeLeistung As New CFElektrischeLeistungBase(m_dicResults, m_oData)
    ' The M, S and C families use the supply pressure drop and the air volume factor. DKV uses
    ' catalog data only. Every remaining type, such as TC, also passes the filter and the
    ' silencer.
    Select Case eUnitType
      Case ETopVentDeviceTypes.MH, ETopVentDeviceTypes.MC, ETopVentDeviceTypes.MHC, _
           ETopVentDeviceTypes.SH, ETopVentDeviceTypes.SC, ETopVentDeviceTypes.SHC, _
           ETopVentDeviceTypes.CH, ETopVentDeviceTypes.CC, ETopVentDeviceTypes.CHC
        oElektrischeLeistung.Calculate(m_dicResults.ValueDbl("dp_Zul"), m_dicResults.ValueDbl("Luftvolumenfaktor"), "ElektrischeLeistung")
      Case ETopVentDeviceTypes.DKV
        oElektrischeLeistung.Calculate("ElektrischeLeistung")
      Case Else
        oElektrischeLeistung.Calculate(m_dicResults.ValueDbl("dp_Zul"), CType(m_dicResults.Value("Filter"), EFilter), m_dicResults.ValueBool("Schalldaempfer"), m_dicResults.ValueDbl("Luftvolumenfaktor"), "ElektrischeLeistung")

    End Select

    AddDelimiter("Berechnung Schalldaten")
    Dim oSchalldaten As New CFSchalldatenBase(m_dicResults, m_oData)
    ' The M family gets supply-air sound only. The S and C families also get outdoor-air sound,
    ' which depends on the silencer. DKV uses catalog data only, and the remaining types pass the
    ' filter as well.
    Select Case eUnitType
      Case ETopVentDeviceTypes.MH, ETopVentDeviceTypes.MC, ETopVentDeviceTypes.MHC
        oSchalldaten.Calculate(m_dicResults.ValueDbl("dp_Zul"), m_dicResults.ValueDbl("Luftvolumenfaktor"), "Schalldruck_Zuluft")
      Case ETopVentDeviceTypes.SH, ETopVentDeviceTypes.SC, ETopVentDeviceTypes.SHC, _
           ETopVentDeviceTypes.CH, ETopVentDeviceTypes.CC, ETopVentDeviceTypes.CHC
        oSchalldaten.Calculate(m_dicResults.ValueDbl("dp_Zul"), m_dicResults.ValueBool("Schalldaempfer"), m_dicResults.ValueDbl("Luftvolumenfaktor"), "Schalldruck_Aussenluft", "Schalldruck_Zuluft")
      Case ETopVentDeviceTypes.DKV
        oSchalldaten.Calculate("Schalldruck_Zuluft")
      Case Else
        oSchalldaten.Calculate(m_dicResults.ValueDbl("dp_Zul"), CType(m_dicResults.Value("Filter"), EFilter), m_dicResults.ValueBool("Schalldaempfer"), m_dicResults.ValueDbl("Luftvolumenfaktor"), "Schalldruck_Zuluft")
    End Select

    ' The heating register is computed even in this cooling calculation, because the discharge
    ' height and heating performance steps below read its outputs "T_Zuluft" and "Heizleistung".
    AddDelimiter("Berechnung Register (Heizen)")
    Dim oRegisterHeizen As New CFRegisterTopVentHeizen(m_dicResults, m_oData, m_eGeraeteGroesse, m_eRegisterTyp)
    ' With mixed air, the minimum outdoor air amount and the outdoor heating temperature are
    ' passed as well. Among these, only MHC, THC and SHC also pass the hydraulic group flag.
    If m_bMischluftBerechnung Then
      Select Case eUnitType
        Case ETopVentDeviceTypes.MHC, ETopVentDeviceTypes.THC, ETopVentDeviceTypes.SHC
          oRegisterHeizen.Calculate(True, m_dicResults.ValueDbl("V_Nenn"), m_dicResults.ValueDbl("T_Vorlauf_Heizen"), m_dicResults.ValueDbl("T_Ruecklauf_Heizen"), CType(m_dicResults.Value("Medium"), EMedium), _
          m_dicResults.ValueDbl("T_Abluft_Heizen"), m_dicResults.ValueDbl("MindestAussenluftMenge"), m_dicResults.ValueDbl("T_Aussenluft_Heizen"), _
          m_dicResults.ValueDbl("Volumenstrom"), m_dicResults.ValueDbl("Luftvolumenfaktor"), m_dicResults.ValueBool("Hydraulikbaugruppe"), _
          "T_Zuluft", "Heizleistung", "Wassermenge_Heizen", "Druckverlust_Heizen")
        Case Else
          oRegisterHeizen.Calculate(True, m_dicResults.ValueDbl("V_Nenn"), m_dicResults.ValueDbl("T_Vorlauf_Heizen"), m_dicResults.ValueDbl("T_Ruecklauf_Heizen"), CType(m_dicResults.Value("Medium"), EMedium), _
          m_dicResults.ValueDbl("T_Abluft_Heizen"), m_dicResults.ValueDbl("MindestAussenluftMenge"), m_dicResults.ValueDbl("T_Aussenluft_Heizen"), _
          m_dicResults.ValueDbl("Volumenstrom"), m_dicResults.ValueDbl("Luftvolumenfaktor"), _
          "T_Zuluft", "Heizleistung", "Wassermenge_Heizen", "Druckverlust_Heizen")
      End Select
    Else
      Select Case eUnitType
        ' DKV uses the separate CFRegisterTopVentHeizenAlt class, which also receives the unit
        ' type and fan speed. It is the only call here whose first argument is False.
        Case ETopVentDeviceTypes.DKV
          Dim oRegisterHeizenAlt As New CFRegisterTopVentHeizenAlt(m_dicResults, m_oData, eUnitType, m_eGeraeteGroesse, m_eRegisterTyp, eDrehzahl)
          oRegisterHeizenAlt.Calculate(False, m_dicResults.ValueDbl("V_Nenn"), m_dicResults.ValueDbl("T_Vorlauf_Heizen"), m_dicResults.ValueDbl("T_Ruecklauf_Heizen"), CType(m_dicResults.Value("Medium"), EMedium), _
          m_dicResults.ValueDbl("T_Abluft_Heizen"), m_dicResults.ValueDbl("Volumenstrom"), _
          "T_Zuluft", "Heizleistung", "Wassermenge_Heizen", "Druckverlust_Heizen")
        ' CHC, MH and SH pass the hydraulic group flag; every other non-mixed type except DKV uses
        ' the overload without it.
        Case ETopVentDeviceTypes.CHC, ETopVentDeviceTypes.MH, ETopVentDeviceTypes.SH
          oRegisterHeizen.Calculate(True, m_dicResults.ValueDbl("V_Nenn"), m_dicResults.ValueDbl("T_Vorlauf_Heizen"), m_dicResults.ValueDbl("T_Ruecklauf_Heizen"), CType(m_dicResults.Value("Medium"), EMedium), _
          m_dicResults.ValueDbl("T_Abluft_Heizen"), m_dicResults.ValueDbl("Volumenstrom"), m_dicResults.ValueDbl("Luftvolumenfaktor"), m_dicResults.ValueBool("Hydraulikbaugruppe"), _
          "T_Zuluft", "Heizleistung", "Wassermenge_Heizen", "Druckverlust_Heizen")
        Case Else
          oRegisterHeizen.Calculate(True, m_dicResults.ValueDbl("V_Nenn"), m_dicResults.ValueDbl("T_Vorlauf_Heizen"), m_dicResults.ValueDbl("T_Ruecklauf_Heizen"), CType(m_dicResults.Value("Medium"), EMedium), _
          m_dicResults.ValueDbl("T_Abluft_Heizen"), m_dicResults.ValueDbl("Volumenstrom"), m_dicResults.ValueDbl("Luftvolumenfaktor"), _
          "T_Zuluft", "Heizleistung", "Wassermenge_Heizen", "Druckverlust_Heizen")
      End Select
    End If

    AddDelimiter("Berechnung Ausblashoehe (Heizen)")
    Dim oAusblashoehe As New CFAusblashoeheBase(m_dicResults, m_oData)
    ' Depends on "T_Zuluft" from the heating register step, so it must run after that step.
    oAusblashoehe.Calculate(m_dicResults.ValueDbl("Volumenstrom"), m_dicResults.ValueDbl("T_Raumluft_Heizen"), m_dicResults.ValueDbl("T_Zuluft"), "Ausblashoehe")

    AddDelimiter("Berechnung Leistungsdaten (Heizen)")
    Dim oLeistungsdaten As New CFLeistungsdatenHeating(m_dicResults, m_oData)
    ' With mixed air, the ventilation heat demand is computed as well from the outdoor temperature
    ' and the minimum outdoor air amount. Without mixed air, only the installed power and the
    ' transmission coverage are derived from "Heizleistung".
    If m_bMischluftBerechnung Then
      oLeistungsdaten.CalculateMitAUL(m_dicResults.ValueDbl("Volumenstrom"), m_dicResults.ValueDbl("T_Aussenluft_Heizen"), m_dicResults.ValueDbl("T_Raumluft_Heizen"), m_dicResults.ValueDbl("MindestAussenluftMenge"), _
      m_dicResults.ValueDbl("Heizleistung"), "InstallierteHeizleistung", "LueftungsWaermebedarf", "DeckungTransmission_Heizen")
    Else
      oLeistungsdaten.CalculateOhneAUL(m_dicResults.ValueDbl("Heizleistung"), "InstallierteHeizleistung", "DeckungTransmission_Heizen")
    End If

    ' Before the cooling register runs, these three keys are written: the register temperature and
    ' relative humidity are set to the room-air cooling values, and "x_Register_Kuehlen" is set to
    ' 1.
    m_dicResults.Add("T_Register_Kuehlen", m_dicResults.ValueDbl("T_Raumluft_Kuehlen"))
    m_dicResults.Add("x_Register_Kuehlen", 1)
    m_dicResults.Add("Rh_Register_Kuehlen", m_dicResults.ValueDbl("Rh_Raumluft_Kuehlen"))

    AddDelimiter("Berechnung Register (Kuehlen)")

    Dim oRegisterKuehlen As CFRegisterTopVentKuehlen
    ' Two-register units cool with their second register type; every other unit uses the single
    ' register type for both heating and cooling.
    Select Case eUnitType
      Case ETopVentDeviceTypes.MHC, ETopVentDeviceTypes.THC, ETopVentDeviceTypes.SHC, ETopVentDeviceTypes.CHC
        oRegisterKuehlen = New CFRegisterTopVentKuehlen(m_dicResults, m_oData, m_eGeraeteGroesse, m_eRegisterTyp2)
      Case Else
        oRegisterKuehlen = New CFRegisterTopVentKuehlen(m_dicResults, m_oData, m_eGeraeteGroesse, m_eRegisterTyp)
    End Select

    ' In the mixed-air cooling call, SC and SHC pass the hydraulic group flag, and SC and MC read
    ' the medium from "Medium". For example, an SHC unit with mixed air uses m_eRegisterTyp2,
    ' takes its medium from "Medium_Kuehlen" and passes "Hydraulikbaugruppe".
    If m_bMischluftBerechnung Then
      Select Case eUnitType
        Case ETopVentDeviceTypes.SC
          oRegisterKuehlen.Calculate(True, m_dicResults.ValueDbl("V_Nenn"), m_dicResults.ValueDbl("T_Vorlauf_Kuehlen"), m_dicResults.ValueDbl("T_Ruecklauf_Kuehlen"), CType(m_dicResults.Value("Medium"), EMedium), _
          m_dicResults.ValueDbl("T_Raumluft_Kuehlen"), m_dicResults.ValueDbl("Rh_Raumluft_Kuehlen"), m_dicResults.ValueDbl("T_Abluft_Kuehlen"), m_dicResults.ValueDbl("MindestAussenluftMenge"), m_dicResults.ValueDbl("T_Aussenluft_Kuehlen"), m_dicResults.ValueDbl("Rh_Aussenluft_Kuehlen"), _
          m_dicResults.ValueDbl("Volumenstrom"), m_dicResults.ValueDbl("Luftvolumenfaktor"), m_dicResults.ValueBool("Hydraulikbaugruppe"), _
          "T_Zuluft_Kuehlen", "Rh_Zuluft_Kuehlen_Nom", "Kuehlleistung", "Kuehlleistung_sensibel", "Kuehlleistung_latent", "Kondensatmenge", "Wassermenge_Kuehlen", "Druckverlust_Kuehlen")
        Case ETopVentDeviceTypes.SHC
          oRegisterKuehlen.Calculate(True, m_dicResults.ValueDbl("V_Nenn"), m_dicResults.ValueDbl("T_Vorlauf_Kuehlen"), m_dicResults.ValueDbl("T_Ruecklauf_Kuehlen"), CType(m_dicResults.Value("Medium_Kuehlen"), EMedium), _
          m_dicResults.ValueDbl("T_Raumluft_Kuehlen"), m_dicResults.ValueDbl("Rh_Raumluft_Kuehlen"), m_dicResults.ValueDbl("T_Abluft_Kuehlen"), m_dicResults.ValueDbl("MindestAussenluftMenge"), m_dicResults.ValueDbl("T_Aussenluft_Kuehlen"), m_dicResults.ValueDbl("Rh_Aussenluft_Kuehlen"), _
          m_dicResults.ValueDbl("Volumenstrom"), m_dicResults.ValueDbl("Luftvolumenfaktor"), m_dicResults.ValueBool("Hydraulikbaugruppe"), _
          "T_Zuluft_Kuehlen", "Rh_Zuluft_Kuehlen_Nom", "Kuehlleistung", "Kuehlleistung_sensibel", "Kuehlleistung_latent", "Kondensatmenge", "Wassermenge_Kuehlen", "Druckverlust_Kuehlen")
        Case ETopVentDeviceTypes.MC
          oRegisterKuehlen.Calculate(True, m_dicResults.ValueDbl("V_Nenn"), m_dicResults.ValueDbl("T_Vorlauf_Kuehlen"), m_dicResults.ValueDbl("T_Ruecklauf_Kuehlen"), CType(m_dicResults.Value("Medium"), EMedium), _
          m_dicResults.ValueDbl("T_Raumluft_Kuehlen"), m_dicResults.ValueDbl("Rh_Raumluft_Kuehlen"), m_dicResults.ValueDbl("T_Abluft_Kuehlen"), m_dicResults.ValueDbl("MindestAussenluftMenge"), m_dicResults.ValueDbl("T_Aussenluft_Kuehlen"), m_dicResults.ValueDbl("Rh_Aussenluft_Kuehlen"), _
          m_dicResults.ValueDbl("Volumenstrom"), m_dicResults.ValueDbl("Luftvolumenfaktor"), _
          "T_Zuluft_Kuehlen", "Rh_Zuluft_Kuehlen_Nom", "Kuehlleistung", "Kuehlleistung_sensibel", "Kuehlleistung_latent", "Kondensatmenge", "Wassermenge_Kuehlen", "Druckverlust_Kuehlen")


        ' Every other mixed-air type reads "Medium_Kuehlen" and passes no hydraulic group flag.
        Case Else
          oRegisterKuehlen.Calculate(True, m_dicResults.ValueDbl("V_Nenn"), m_dicResults.ValueDbl("T_Vorlauf_Kuehlen"), m_dicResults.ValueDbl("T_Ruecklauf_Kuehlen"), CType(m_dicResults.Value("Medium_Kuehlen"), EMedium), _
          m_dicResults.ValueDbl("T_Raumluft_Kuehlen"), m_dicResults.ValueDbl("Rh_Raumluft_Kuehlen"), m_dicResults.ValueDbl("T_Abluft_Kuehlen"), m_dicResults.ValueDbl("MindestAussenluftMenge"), m_dicResults.ValueDbl("T_Aussenluft_Kuehlen"), m_dicResults.ValueDbl("Rh_Aussenluft_Kuehlen"), _
          m_dicResults.ValueDbl("Volumenstrom"), m_dicResults.ValueDbl("Luftvolumenfaktor"), _
          "T_Zuluft_Kuehlen", "Rh_Zuluft_Kuehlen_Nom", "Kuehlleistung", "Kuehlleistung_sensibel", "Kuehlleistung_latent", "Kondensatmenge", "Wassermenge_Kuehlen", "Druckverlust_Kuehlen")

      End Select

    Else
      ' Without mixed air, no minimum outdoor air amount and no outdoor temperature or humidity
      ' are passed to the cooling register.
      Select Case eUnitType
        ' As in heating, DKV uses the separate Alt register class, which is given the unit type
        ' and fan speed, and passes False as the first argument.
        Case ETopVentDeviceTypes.DKV
          Dim oRegisterKuehlenAlt As New CFRegisterTopVentKuehlenAlt(m_dicResults, m_oData, eUnitType, m_eGeraeteGroesse, m_eRegisterTyp, eDrehzahl)
          oRegisterKuehlenAlt.Calculate(False, m_dicResults.ValueDbl("V_Nenn"), m_dicResults.ValueDbl("T_Vorlauf_Kuehlen"), m_dicResults.ValueDbl("T_Ruecklauf_Kuehlen"), CType(m_dicResults.Value("Medium"), EMedium), _
          m_dicResults.ValueDbl("T_Raumluft_Kuehlen"), m_dicResults.ValueDbl("Rh_Raumluft_Kuehlen"), m_dicResults.ValueDbl("T_Abluft_Kuehlen"), m_dicResults.ValueDbl("Volumenstrom"), _
          "T_Zuluft_Kuehlen", "Rh_Zuluft_Kuehlen_Nom", "Kuehlleistung", "Kuehlleistung_sensibel", "Kuehlleistung_latent", "Kondensatmenge", "Wassermenge_Kuehlen", "Druckverlust_Kuehlen")

        ' CC reads "Medium" and passes the hydraulic group flag.
        Case ETopVentDeviceTypes.CC
          oRegisterKuehlen.Calculate(True, m_dicResults.ValueDbl("V_Nenn"), m_dicResults.ValueDbl("T_Vorlauf_Kuehlen"), m_dicResults.ValueDbl("T_Ruecklauf_Kuehlen"), CType(m_dicResults.Value("Medium"), EMedium), _
          m_dicResults.ValueDbl("T_Raumluft_Kuehlen"), m_dicResults.ValueDbl("Rh_Raumluft_Kuehlen"), m_dicResults.ValueDbl("T_Abluft_Kuehlen"), m_dicResults.ValueDbl("Volumenstrom"), m_dicResults.ValueDbl("Luftvolumenfaktor"), m_dicResults.ValueBool("Hydraulikbaugruppe"), _
          "T_Zuluft_Kuehlen", "Rh_Zuluft_Kuehlen_Nom", "Kuehlleistung", "Kuehlleistung_sensibel", "Kuehlleistung_latent", "Kondensatmenge", "Wassermenge_Kuehlen", "Druckverlust_Kuehlen")
        ' CHC reads "Medium_Kuehlen" for its second register and passes the hydraulic group flag.
        Case ETopVentDeviceTypes.CHC
          oRegisterKuehlen.Calculate(True, m_dicResults.ValueDbl("V_Nenn"), m_dicResults.ValueDbl("T_Vorlauf_Kuehlen"), m_dicResults.ValueDbl("T_Ruecklauf_Kuehlen"), CType(m_dicResults.Value("Medium_Kuehlen"), EMedium), _
          m_dicResults.ValueDbl("T_Raumluft_Kuehlen"), m_dicResults.ValueDbl("Rh_Raumluft_Kuehlen"), m_dicResults.ValueDbl("T_Abluft_Kuehlen"), m_dicResults.ValueDbl("Volumenstrom"), m_dicResults.ValueDbl("Luftvolumenfaktor"), m_dicResults.ValueBool("Hydraulikbaugruppe"), _
          "T_Zuluft_Kuehlen", "Rh_Zuluft_Kuehlen_Nom", "Kuehlleistung", "Kuehlleistung_sensibel", "Kuehlleistung_latent", "Kondensatmenge", "Wassermenge_Kuehlen", "Druckverlust_Kuehlen")
        ' TC reads "Medium" and passes no hydraulic group flag.
        Case ETopVentDeviceTypes.TC
          oRegisterKuehlen.Calculate(True, m_dicResults.ValueDbl("V_Nenn"), m_dicResults.ValueDbl("T_Vorlauf_Kuehlen"), m_dicResults.ValueDbl("T_Ruecklauf_Kuehlen"), CType(m_dicResults.Value("Medium"), EMedium), _
          m_dicResults.ValueDbl("T_Raumluft_Kuehlen"), m_dicResults.ValueDbl("Rh_Raumluft_Kuehlen"), m_dicResults.ValueDbl("T_Abluft_Kuehlen"), m_dicResults.ValueDbl("Volumenstrom"), m_dicResults.ValueDbl("Luftvolumenfaktor"), _
          "T_Zuluft_Kuehlen", "Rh_Zuluft_Kuehlen_Nom", "Kuehlleistung", "Kuehlleistung_sensibel", "Kuehlleistung_latent", "Kondensatmenge", "Wassermenge_Kuehlen", "Druckverlust_Kuehlen")

        ' Every remaining type reads "Medium_Kuehlen" and passes no hydraulic group flag.
        Case Else
          oRegisterKuehlen.Calculate(True, m_dicResults.ValueDbl("V_Nenn"), m_dicResults.ValueDbl("T_Vorlauf_Kuehlen"), m_dicResults.ValueDbl("T_Ruecklauf_Kuehlen"), CType(m_dicResults.Value("Medium_Kuehlen"), EMedium), _
          m_dicResults.ValueDbl("T_Raumluft_Kuehlen"), m_dicResults.ValueDbl("Rh_Raumluft_Kuehlen"), m_dicResults.ValueDbl("T_Abluft_Kuehlen"), m_dicResults.ValueDbl("Volumenstrom"), m_dicResults.ValueDbl("Luftvolumenfaktor"), _
          "T_Zuluft_Kuehlen", "Rh_Zuluft_Kuehlen_Nom", "Kuehlleistung", "Kuehlleistung_sensibel", "Kuehlleistung_latent", "Kondensatmenge", "Wassermenge_Kuehlen", "Druckverlust_Kuehlen")

      End Select

    End If

    ' Reads the sensible and latent cooling power written by the register step, so it must run
    ' last.
    AddDelimiter("Berechnung Leistungsdaten (Kuehlen)")
    Dim oLeistungsdatenKuehl As New CFLeistungsdatenCooling(m_dicResults, m_oData)
    ' With mixed air, the sensible ventilation cooling demand is computed as well, using the
    ' minimum outdoor air amount. Without mixed air, only the installed cooling power and the
    ' transmission coverage are written.
    If m_bMischluftBerechnung Then
      oLeistungsdatenKuehl.Calculate(m_dicResults.ValueDbl("Volumenstrom"), m_dicResults.ValueDbl("T_Aussenluft_Kuehlen"), m_dicResults.ValueDbl("T_Raumluft_Kuehlen"), m_dicResults.ValueDbl("MindestAussenluftMenge"), _
      m_dicResults.ValueDbl("Kuehlleistung_sensibel"), m_dicResults.ValueDbl("Kuehlleistung_latent"), _
      "InstallierteKaelteleistung", "LueftungsKaeltebedarf_sensibel", "DeckungTransmission_Kuehlen")
    Else
      oLeistungsdatenKuehl.Calculate(m_dicResults.ValueDbl("Volumenstrom"), m_dicResults.ValueDbl("T_Aussenluft_Kuehlen"), m_dicResults.ValueDbl("T_Raumluft_Kuehlen"), _
      m_dicResults.ValueDbl("Kuehlleistung_sensibel"), m_dicResults.ValueDbl("Kuehlleistung_latent"), _
      "InstallierteKaelteleistung", "DeckungTransmission_Kuehlen")
    End If
  End Sub

#End Region

End Class
End Namespace
