Namespace TopVent
    '''************************************************************************************************
    '''<summary>
    ''' Class: CFCalculateTopVentHeizen
    ''' 
    ''' Berechnet die technischen Daten im Heizbetrieb der TopVent Geraete.
    ''' 
    ''' </summary>
    '''************************************************************************************************
    Public Class CFCalculateTopVentHeizen
        Inherits CFCalculateTopVent
        Implements ICalculate

        '''************************************************************************************************
        ''' <summary>
        ''' Konstruktur der Klasse CFCalculateTopVentHeizen.
        ''' 
        ''' </summary>
        ''' <param name="i_eGeraeteGroesse">Aktuelle Grösse des TopVent-Geraetes.</param>
        ''' <param name="i_eRegisterTyp">Aktueller Typ der Registermatrix.</param>
        ''' <param name="i_oData">Data-Object des TopVent-Geraetes</param>
        ''' <param name="i_bMischluftBerechnung">Flag welches angibt ob im Heizbetrieb only 
        ''' Abluft oder die Mischluft zu rechnen ist.</param>
        ''' <remarks>Die Berechnung der Mischluft ist momentan nur noch für das
        ''' alte TopVent Handbuch verfügbar.</remarks>
        '''************************************************************************************************        
        Public Sub New(ByVal i_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen, ByVal i_eRegisterTyp As CFDataTopVent.ERegisterTyp, _
                       ByVal i_oData As CFDataTH, i_bMischluftBerechnung As Boolean)
            ' Each overload hands the base a new CDictObject, so no two instances share that
            ' object. The six overloads differ only in the data-object type they accept (TH, CH,
            ' MH, SH, DHV, NHV). Otherwise they store the same three values, so a new field must
            ' be assigned in every one of them.
            MyBase.New(New CDictObject(), i_oData)

            ' Size and register type are kept for the register step in Calculate. There both go to
            ' CFRegisterTopVentHeizen, and for DHV or NHV without mixed-air calculation also to
            ' CFRegisterTopVentHeizenAlt.
            m_eGeraeteGroesse = i_eGeraeteGroesse
            m_eRegisterTyp = i_eRegisterTyp
            ' This flag decides two later branches in Calculate. It picks which register overloads
            ' are used, and whether the performance data come from CalculateMitAUL (with outside
            ' air) or CalculateOhneAUL. It is also written into the results under
            ' MischluftBerechnung.
            m_bMischluftBerechnung = i_bMischluftBerechnung
        End Sub

        '''************************************************************************************************
        ''' <summary>
        ''' Konstruktur der Klasse CFCalculateTopVentHeizen.
        ''' 
        ''' </summary>
        ''' <param name="i_eGeraeteGroesse">Aktuelle Grösse des TopVent-Geraetes.</param>
        ''' <param name="i_eRegisterTyp">Aktueller Typ der Registermatrix.</param>
        ''' <param name="i_oData">Data-Object des TopVent-Geraetes</param>
        ''' <param name="i_bMischluftBerechnung">Flag welches angibt ob im Heizbetrieb only 
        ''' Abluft oder die Mischluft zu rechnen ist.</param>
        ''' <remarks>Die Berechnung der Mischluft ist momentan nur noch für das
        ''' alte TopVent Handbuch verfügbar.</remarks>
        '''************************************************************************************************
        Public Sub New(ByVal i_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen, ByVal i_eRegisterTyp As CFDataTopVent.ERegisterTyp, _
                       ByVal i_oData As CFDataCH, i_bMischluftBerechnung As Boolean)
            ' Same as the CFDataTH overload, for CFDataCH data objects.
            MyBase.New(New CDictObject(), i_oData)

            m_eGeraeteGroesse = i_eGeraeteGroesse
            m_eRegisterTyp = i_eRegisterTyp
            m_bMischluftBerechnung = i_bMischluftBerechnung
        End Sub

        '''************************************************************************************************
        ''' <summary>
        ''' Konstruktur der Klasse CFCalculateTopVentHeizen.
        ''' 
        ''' </summary>
        ''' <param name="i_eGeraeteGroesse">Aktuelle Grösse des TopVent-Geraetes.</param>
        ''' <param name="i_eRegisterTyp">Aktueller Typ der Registermatrix.</param>
        ''' <param name="i_oData">Data-Object des TopVent-Geraetes</param>
        ''' <param name="i_bMischluftBerechnung">Flag welches angibt ob im Heizbetrieb only 
        ''' Abluft oder die Mischluft zu rechnen ist.</param>
        ''' <remarks>Die Berechnung der Mischluft ist momentan nur noch für das
        ''' alte TopVent Handbuch verfügbar.</remarks>
        '''************************************************************************************************
        Public Sub New(ByVal i_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen, ByVal i_eRegisterTyp As CFDataTopVent.ERegisterTyp, _
                       ByVal i_oData As CFDataMH, i_bMischluftBerechnung As Boolean)
            ' Same as the CFDataTH overload, for CFDataMH data objects.
            MyBase.New(New CDictObject(), i_oData)

            m_eGeraeteGroesse = i_eGeraeteGroesse
            m_eRegisterTyp = i_eRegisterTyp
            m_bMischluftBerechnung = i_bMischluftBerechnung
        End Sub

        '''************************************************************************************************
        ''' <summary>
        ''' Konstruktur der Klasse CFCalculateTopVentHeizen.
        ''' 
        ''' </summary>
        ''' <param name="i_eGeraeteGroesse">Aktuelle Grösse des TopVent-Geraetes.</param>
        ''' <param name="i_eRegisterTyp">Aktueller Typ der Registermatrix.</param>
        ''' <param name="i_oData">Data-Object des TopVent-Geraetes</param>
        ''' <param name="i_bMischluftBerechnung">Flag welches angibt ob im Heizbetrieb only 
        ''' Abluft oder die Mischluft zu rechnen ist.</param>
        ''' <remarks>Die Berechnung der Mischluft ist momentan nur noch für das
        ''' alte TopVent Handbuch verfügbar.</remarks>
        '''************************************************************************************************        
        Public Sub New(ByVal i_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen, ByVal i_eRegisterTyp As CFDataTopVent.ERegisterTyp, _
                       ByVal i_oData As CFDataSH, i_bMischluftBerechnung As Boolean)
            ' Same as the CFDataTH overload, for CFDataSH data objects.
            MyBase.New(New CDictObject(), i_oData)

            m_eGeraeteGroesse = i_eGeraeteGroesse
            m_eRegisterTyp = i_eRegisterTyp
            m_bMischluftBerechnung = i_bMischluftBerechnung
        End Sub

        '''************************************************************************************************
        ''' <summary>
        ''' Konstruktur der Klasse CFCalculateTopVentHeizen.
        ''' 
        ''' </summary>
        ''' <param name="i_eGeraeteGroesse">Aktuelle Grösse des TopVent-Geraetes.</param>
        ''' <param name="i_eRegisterTyp">Aktueller Typ der Registermatrix.</param>
        ''' <param name="i_oData">Data-Object des TopVent-Geraetes</param>
        ''' <param name="i_bMischluftBerechnung">Flag welches angibt ob im Heizbetrieb only 
        ''' Abluft oder die Mischluft zu rechnen ist.</param>
        ''' <remarks>Die Berechnung der Mischluft ist momentan nur noch für das
        ''' alte TopVent Handbuch verfügbar.</remarks>
        '''************************************************************************************************        
        Public Sub New(ByVal i_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen, ByVal i_eRegisterTyp As CFDataTopVent.ERegisterTyp, _
                       ByVal i_oData As CFDataDHV, i_bMischluftBerechnung As Boolean)
            ' Same as the CFDataTH overload, for CFDataDHV data objects, whose type is the one
            ' that can reach CFRegisterTopVentHeizenAlt in Calculate.
            MyBase.New(New CDictObject(), i_oData)

            m_eGeraeteGroesse = i_eGeraeteGroesse
            m_eRegisterTyp = i_eRegisterTyp
            m_bMischluftBerechnung = i_bMischluftBerechnung
        End Sub

        '''************************************************************************************************
        ''' <summary>
        ''' Konstruktur der Klasse CFCalculateTopVentHeizen.
        ''' 
        ''' </summary>
        ''' <param name="i_eGeraeteGroesse">Aktuelle Grösse des TopVent-Geraetes.</param>
        ''' <param name="i_eRegisterTyp">Aktueller Typ der Registermatrix.</param>
        ''' <param name="i_oData">Data-Object des TopVent-Geraetes</param>
        ''' <param name="i_bMischluftBerechnung">Flag welches angibt ob im Heizbetrieb only 
        ''' Abluft oder die Mischluft zu rechnen ist.</param>
        ''' <remarks>Die Berechnung der Mischluft ist momentan nur noch für das
        ''' alte TopVent Handbuch verfügbar.</remarks>
        '''************************************************************************************************        
        Public Sub New(ByVal i_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen, ByVal i_eRegisterTyp As CFDataTopVent.ERegisterTyp, _
                       ByVal i_oData As CFDataNHV, i_bMischluftBerechnung As Boolean)
            ' Same as the CFDataTH overload, for CFDataNHV data objects, handled together with DHV
            ' in every device-type branch of Calculate.
            MyBase.New(New CDictObject(), i_oData)

            m_eGeraeteGroesse = i_eGeraeteGroesse
            m_eRegisterTyp = i_eRegisterTyp
            m_bMischluftBerechnung = i_bMischluftBerechnung
        End Sub

        '''************************************************************************************************
        ''' <summary>
        ''' Überprüfung ob das Milazo Produkt dem aktuellen Portfolio, der Liste der Produkte welche
        ''' momentan im Angebot sind, angehört.
        ''' 
        ''' </summary>
        ''' <returns>Boolean Wert ob das Milazo Produkt dem Portfolio angehört.</returns>
        ''' <remarks></remarks>
        '''************************************************************************************************
        Public Overloads Function ValidatePortfolio() As Boolean Implements ICalculate.ValidatePortfolio

            ' Exists so that ICalculate.ValidatePortfolio is implemented by this class. The answer
            ' comes entirely from the base implementation, with nothing added here.
            Return MyBase.ValidatePortfolio

        End Function

        '''************************************************************************************************
        ''' <summary>
        ''' Berechnung von Heizbetrieb der TopVent Geraete.
        ''' 
        ''' </summary>
        ''' <param name="i_oInput">Input Object</param>
        ''' <remarks></remarks>
        '''************************************************************************************************
        Public Overridable Overloads Sub Calculate(ByVal i_oInput As CFInput) _
            Implements ICalculate.Calculate

            ' Fan speed and device description are read straight from the input object, because
            ' the input is only copied into m_dicResults further down.
            Dim iSpeed As CCommon.EFanSpeed = CType(i_oInput.Input.Value("Drehzahl"), CCommon.EFanSpeed)
            ' The fan speed's underlying integer becomes the data object's Index2. This happens
            ' before any AddData call or calculator in this run reads from m_oData.
            m_oData.Index2 = CInt(iSpeed)

            Dim oDeviceDescriptionHK As CCommon.TDeviceDescription = CType(i_oInput.Input.Value("Device"), CCommon.TDeviceDescription)
            ' The device type chosen here drives every Select Case below. A UnitType that matches
            ' none of the listed cases goes to Case Else in each of them.
            Dim eDeviceType As CCommon.ETopVentDeviceTypes = CType(oDeviceDescriptionHK.UnitType, CCommon.ETopVentDeviceTypes)

            ' Records the mixed-air flag among the results ahead of the copied input, so the
            ' output shows which of the two calculation paths produced it.
            Add("MischluftBerechnung", m_bMischluftBerechnung)

            AddData("Gtyp")
            ' Gtyp and the notice are added before the first delimiter, ahead of every section
            ' written below.
            AddHinweis()

            ' ----------------------
            ' Folgende Daten übernehmen
            ' ----------------------
            AddDelimiter("Input Data")
            ' Copies every input entry into the shared results under its own key. Values read
            ' later by name include NiedrigerKomfortanspruch, EingabeVolumenstrom, Filter,
            ' Schalldaempfer, Hydraulikbaugruppe, Medium and the heating temperatures. None of
            ' them is named as an output of any step in this method; they are looked up in
            ' m_dicResults after this copy.
            For Each sKey As String In i_oInput.Input.Keys
                m_dicResults.Add(sKey, i_oInput.Input(sKey))
            Next

            ' ----------------------
            ' Generic Data
            ' ----------------------
            AddDelimiter("Generic Data")
            ' V_Nenn is read back as the first numeric argument of every register call further
            ' down, in both the mixed-air and the exhaust-air path.
            AddData("V_Nenn")

            ' With NiedrigerKomfortanspruch set, the same five result keys are filled from their
            ' _NK counterparts instead. Only the second argument changes, so later code sees
            ' identical key names whichever branch ran.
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

            ' Connection data are added the same way for every device type and do not depend on
            ' fan speed branches or the mixed-air flag.
            AddData("Anschlussleistung")
            AddData("Stromaufnahme_max")
            AddData("Spannung")
            AddData("Frequenz")

            ' Register water content is added unconditionally, even for device types whose
            ' register step later goes through the separate DHV/NHV calculator.
            AddData("Wasserinhalt_Register")

            ' ----------------------
            ' Berechnung Volumenstrom
            ' ----------------------
            AddDelimiter("Berechnung Volumenstrom")
            ' The flow step must come first. It is given the output names Volumenstrom and
            ' Luftvolumenfaktor, which the area, weight-independent electrical and sound steps,
            ' the register, outlet-height and performance steps read back from m_dicResults.
            Dim oCFVolumenstrom As New CFVolumenstromBase(m_dicResults, m_oData)
            ' The flow is derived from EingabeVolumenstrom and VolumenstromNominalBenutzen, both
            ' taken from the copied input.
            oCFVolumenstrom.Calculate(m_dicResults.ValueDbl("EingabeVolumenstrom"), m_dicResults.ValueBool("VolumenstromNominalBenutzen"), "Volumenstrom", "Luftvolumenfaktor")

            ' ----------------------
            ' Berechnung Beaufschlagte Fläche
            ' ----------------------
            AddDelimiter("Berechnung Beaufschlagte Flaeche")
            ' Only the normal-comfort case computes the area from the flow calculated above.
            If Not m_dicResults.ValueBool("NiedrigerKomfortanspruch") Then
                Dim oCFBeaufschlagteFlaeche As New CFBeaufschlagteFlaecheBase(m_dicResults, m_oData)
                oCFBeaufschlagteFlaeche.Calculate(m_dicResults.ValueDbl("Volumenstrom"), "BeaufschlagteFlaeche")
            Else
                ' With NiedrigerKomfortanspruch the area is the nominal _NK value, so a changed
                ' flow leaves this result unchanged.
                AddData("BeaufschlagteFlaeche", "BeaufschlagteFlaeche_Nom_NK")
            End If

            ' ----------------------
            ' Berechnung Gewicht
            ' ----------------------
            AddDelimiter("Berechnung Gewicht")
            ' Weight overloads are chosen by device type. MH, MC, MHC, DHV and NHV need no option
            ' inputs. SH, SC, SHC, CH, CC and CHC pass Schalldaempfer and Hydraulikbaugruppe and
            ' also name HydraulikGruppeFlag as an output. Any other type passes Filter and
            ' Schalldaempfer.
            Dim oCFGewicht As New CFGewichtBase(m_dicResults, m_oData)
            Select Case eDeviceType
                Case CCommon.ETopVentDeviceTypes.MH, CCommon.ETopVentDeviceTypes.MC, CCommon.ETopVentDeviceTypes.MHC,
                     CCommon.ETopVentDeviceTypes.DHV, CCommon.ETopVentDeviceTypes.NHV
                    oCFGewicht.Calculate("G_Gesamt")
                Case CCommon.ETopVentDeviceTypes.SH, CCommon.ETopVentDeviceTypes.SC, CCommon.ETopVentDeviceTypes.SHC,
                     CCommon.ETopVentDeviceTypes.CH, CCommon.ETopVentDeviceTypes.CC, CCommon.ETopVentDeviceTypes.CHC
                    oCFGewicht.Calculate(m_dicResults.ValueBool("Schalldaempfer"), m_dicResults.ValueBool("Hydraulikbaugruppe"), "G_Gesamt", "HydraulikGruppeFlag")
                Case Else
                    oCFGewicht.Calculate(CType(m_dicResults.Value("Filter"), CCommon.EFilter), m_dicResults.ValueBool("Schalldaempfer"), "G_Gesamt")
            End Select

            ' ----------------------
            ' Berechnung Elektrische Leistung
            ' ----------------------
            AddDelimiter("Berechnung Elektrische Leistung")
            ' The M, S and C types (MH, MC, MHC, SH, SC, SHC, CH, CC, CHC) use dp_Zul with
            ' Luftvolumenfaktor. DHV and NHV use the overload with no inputs, so neither pressure
            ' nor flow factor enters their value. The remaining types also pass Filter and
            ' Schalldaempfer.
            Dim oCFElektrischeLeistung As New CFElektrischeLeistungBase(m_dicResults, m_oData)
            Select Case eDeviceType
                Case CCommon.ETopVentDeviceTypes.MH, CCommon.ETopVentDeviceTypes.MC, CCommon.ETopVentDeviceTypes.MHC,
                     CCommon.ETopVentDeviceTypes.SH, CCommon.ETopVentDeviceTypes.SC, CCommon.ETopVentDeviceTypes.SHC,
                     CCommon.ETopVentDeviceTypes.CH, CCommon.ETopVentDeviceTypes.CC, CCommon.ETopVentDeviceTypes.CHC
                    oCFElektrischeLeistung.Calculate(m_dicResults.ValueDbl("dp_Zul"),
                                                     m_dicResults.ValueDbl("Luftvolumenfaktor"),
                                                     "ElektrischeLeistung")
                Case CCommon.ETopVentDeviceTypes.DHV, CCommon.ETopVentDeviceTypes.NHV
                    oCFElektrischeLeistung.Calculate("ElektrischeLeistung")
                Case Else
                    oCFElektrischeLeistung.Calculate(m_dicResults.ValueDbl("dp_Zul"),
                                                     CType(m_dicResults.Value("Filter"), CCommon.EFilter),
                                                     m_dicResults.ValueBool("Schalldaempfer"),
                                                     m_dicResults.ValueDbl("Luftvolumenfaktor"),
                                                     "ElektrischeLeistung")
            End Select

            ' ----------------------
            ' Berechnung Schalldaten
            ' ----------------------
            AddDelimiter("Berechnung Schalldaten")
            ' Sound follows the same device grouping as electrical power. The difference is that
            ' the S and C types split out of the M types by also passing Schalldaempfer.
            Dim oCFSchalldaten As New CFSchalldatenBase(m_dicResults, m_oData)
            Select Case eDeviceType
                Case CCommon.ETopVentDeviceTypes.MH, CCommon.ETopVentDeviceTypes.MC, CCommon.ETopVentDeviceTypes.MHC
                    oCFSchalldaten.Calculate(m_dicResults.ValueDbl("dp_Zul"),
                                             m_dicResults.ValueDbl("Luftvolumenfaktor"),
                                             "Schalldruck_Zuluft")
                ' Only SH, SC, SHC, CH, CC and CHC name Schalldruck_Aussenluft as a second output;
                ' every other branch writes Schalldruck_Zuluft alone.
                Case CCommon.ETopVentDeviceTypes.SH, CCommon.ETopVentDeviceTypes.SC, CCommon.ETopVentDeviceTypes.SHC,
                     CCommon.ETopVentDeviceTypes.CH, CCommon.ETopVentDeviceTypes.CC, CCommon.ETopVentDeviceTypes.CHC
                    oCFSchalldaten.Calculate(m_dicResults.ValueDbl("dp_Zul"),
                                             m_dicResults.ValueBool("Schalldaempfer"),
                                             m_dicResults.ValueDbl("Luftvolumenfaktor"),
                                             "Schalldruck_Aussenluft", "Schalldruck_Zuluft")
                Case CCommon.ETopVentDeviceTypes.DHV, CCommon.ETopVentDeviceTypes.NHV
                    ' DHV and NHV pass neither dp_Zul nor Luftvolumenfaktor, as in the electrical
                    ' step above.
                    oCFSchalldaten.Calculate("Schalldruck_Zuluft")
                Case Else
                    oCFSchalldaten.Calculate(m_dicResults.ValueDbl("dp_Zul"),
                                             CType(m_dicResults.Value("Filter"), CCommon.EFilter),
                                             m_dicResults.ValueBool("Schalldaempfer"),
                                             m_dicResults.ValueDbl("Luftvolumenfaktor"),
                                             "Schalldruck_Zuluft")
            End Select

            ' ----------------------
            ' Berechnung Register (Heizen)
            ' ----------------------
            AddDelimiter("Berechnung Register (Heizen)")
            ' One register calculator is built up front, with the size and register type stored by
            ' the constructor.
            Dim oCFRegisterHeizen As New CFRegisterTopVentHeizen(m_dicResults, m_oData, m_eGeraeteGroesse, m_eRegisterTyp)

            ' Mixed-air path: every register call here also receives MindestAussenluftMenge and
            ' T_Aussenluft_Heizen. DHV and NHV are not singled out in this path and fall into Case
            ' Else.
            If m_bMischluftBerechnung Then
                Select Case eDeviceType
                    ' SH and SHC are the only types in the mixed-air path that also pass
                    ' Hydraulikbaugruppe.
                    Case CCommon.ETopVentDeviceTypes.SH, CCommon.ETopVentDeviceTypes.SHC
                        oCFRegisterHeizen.Calculate(True, m_dicResults.ValueDbl("V_Nenn"),
                                                    m_dicResults.ValueDbl("T_Vorlauf_Heizen"),
                                                    m_dicResults.ValueDbl("T_Ruecklauf_Heizen"),
                                                    CType(m_dicResults.Value("Medium"), CCommon.EMedium),
                                                    m_dicResults.ValueDbl("T_Abluft_Heizen"),
                                                    m_dicResults.ValueDbl("MindestAussenluftMenge"),
                                                    m_dicResults.ValueDbl("T_Aussenluft_Heizen"),
                                                    m_dicResults.ValueDbl("Volumenstrom"),
                                                    m_dicResults.ValueDbl("Luftvolumenfaktor"),
                                                    m_dicResults.ValueBool("Hydraulikbaugruppe"),
                                                    "T_Zuluft", "Heizleistung",
                                                    "Wassermenge_Heizen",
                                                    "Druckverlust_Heizen")
                    ' All other types in the mixed-air path, CH and CHC included, use the overload
                    ' without Hydraulikbaugruppe.
                    Case Else
                        oCFRegisterHeizen.Calculate(True, m_dicResults.ValueDbl("V_Nenn"),
                                                    m_dicResults.ValueDbl("T_Vorlauf_Heizen"),
                                                    m_dicResults.ValueDbl("T_Ruecklauf_Heizen"),
                                                    CType(m_dicResults.Value("Medium"), CCommon.EMedium),
                                                    m_dicResults.ValueDbl("T_Abluft_Heizen"),
                                                    m_dicResults.ValueDbl("MindestAussenluftMenge"),
                                                    m_dicResults.ValueDbl("T_Aussenluft_Heizen"),
                                                    m_dicResults.ValueDbl("Volumenstrom"),
                                                    m_dicResults.ValueDbl("Luftvolumenfaktor"),
                                                    "T_Zuluft", "Heizleistung",
                                                    "Wassermenge_Heizen",
                                                    "Druckverlust_Heizen")
                End Select
            Else
                ' Exhaust-air path: no outside-air quantity or temperature is passed. The air-side
                ' temperature input is T_Abluft_Heizen.
                Select Case eDeviceType
                    Case CCommon.ETopVentDeviceTypes.DHV, CCommon.ETopVentDeviceTypes.NHV
                        ' DHV and NHV use the separate CFRegisterTopVentHeizenAlt, which
                        ' additionally gets the device type and fan speed. It is the only register
                        ' call with False as its first argument and without Luftvolumenfaktor.
                        Dim oCFRegisterHeizenAlt As New CFRegisterTopVentHeizenAlt(m_dicResults, m_oData, eDeviceType, m_eGeraeteGroesse, m_eRegisterTyp, iSpeed)
                        oCFRegisterHeizenAlt.Calculate(False, m_dicResults.ValueDbl("V_Nenn"),
                                                    m_dicResults.ValueDbl("T_Vorlauf_Heizen"),
                                                    m_dicResults.ValueDbl("T_Ruecklauf_Heizen"),
                                                    CType(m_dicResults.Value("Medium"), CCommon.EMedium),
                                                    m_dicResults.ValueDbl("T_Abluft_Heizen"),
                                                    m_dicResults.ValueDbl("Volumenstrom"),
                                                    "T_Zuluft", "Heizleistung",
                                                    "Wassermenge_Heizen",
                                                    "Druckverlust_Heizen")
                    ' In this path CH and CHC pass Hydraulikbaugruppe, whereas in the mixed-air
                    ' path that role falls to SH and SHC.
                    Case CCommon.ETopVentDeviceTypes.CH, CCommon.ETopVentDeviceTypes.CHC
                        oCFRegisterHeizen.Calculate(True, m_dicResults.ValueDbl("V_Nenn"),
                                                    m_dicResults.ValueDbl("T_Vorlauf_Heizen"),
                                                    m_dicResults.ValueDbl("T_Ruecklauf_Heizen"),
                                                    CType(m_dicResults.Value("Medium"), CCommon.EMedium),
                                                    m_dicResults.ValueDbl("T_Abluft_Heizen"),
                                                    m_dicResults.ValueDbl("Volumenstrom"),
                                                    m_dicResults.ValueDbl("Luftvolumenfaktor"),
                                                    m_dicResults.ValueBool("Hydraulikbaugruppe"),
                                                    "T_Zuluft", "Heizleistung",
                                                    "Wassermenge_Heizen",
                                                    "Druckverlust_Heizen")
                    ' Remaining types in the exhaust-air path, SH and SHC included, use the
                    ' overload without Hydraulikbaugruppe.
                    Case Else
                        oCFRegisterHeizen.Calculate(True, m_dicResults.ValueDbl("V_Nenn"),
                                                    m_dicResults.ValueDbl("T_Vorlauf_Heizen"),
                                                    m_dicResults.ValueDbl("T_Ruecklauf_Heizen"),
                                                    CType(m_dicResults.Value("Medium"), CCommon.EMedium),
                                                    m_dicResults.ValueDbl("T_Abluft_Heizen"),
                                                    m_dicResults.ValueDbl("Volumenstrom"),
                                                    m_dicResults.ValueDbl("Luftvolumenfaktor"),
                                                    "T_Zuluft", "Heizleistung",
                                                    "Wassermenge_Heizen",
                                                    "Druckverlust_Heizen")
                End Select

            End If
            ' ----------------------
            ' Berechnung Ausblashoehe (Heizen)
            ' ----------------------
            AddDelimiter("Berechnung Ausblashoehe (Heizen)")
            ' Runs after the register step because T_Zuluft is one of the output names every
            ' register call receives. It also reads the Volumenstrom written by the flow step.
            Dim oCFAusblashoehe As New CFAusblashoeheBase(m_dicResults, m_oData)
            oCFAusblashoehe.Calculate(m_dicResults.ValueDbl("Volumenstrom"), m_dicResults.ValueDbl("T_Raumluft_Heizen"),
                                      m_dicResults.ValueDbl("T_Zuluft"), "Ausblashoehe")

            ' ----------------------
            ' Berechnung Leistungsdaten (Heizen)
            ' ----------------------
            AddDelimiter("Berechnung Leistungsdaten (Heizen)")
            ' Heizleistung read here is the register step's output, so this step must stay after
            ' it.
            Dim oCFLeistungsdaten As New CFLeistungsdatenHeating(m_dicResults, m_oData)
            If m_bMischluftBerechnung Then
                ' With mixed air the outside-air overload also names LueftungsWaermebedarf as an
                ' output, using the same MindestAussenluftMenge and outside temperature the
                ' register call received.
                oCFLeistungsdaten.CalculateMitAUL(m_dicResults.ValueDbl("Volumenstrom"),
                                                  m_dicResults.ValueDbl("T_Aussenluft_Heizen"),
                                                  m_dicResults.ValueDbl("T_Raumluft_Heizen"),
                                                  m_dicResults.ValueDbl("MindestAussenluftMenge"),
                                                  m_dicResults.ValueDbl("Heizleistung"),
                                                  "InstallierteHeizleistung",
                                                  "LueftungsWaermebedarf",
                                                  "DeckungTransmission_Heizen")
            Else
                ' Without mixed air only InstallierteHeizleistung and DeckungTransmission_Heizen
                ' are named, so LueftungsWaermebedarf is not among this method's outputs in this
                ' case.
                oCFLeistungsdaten.CalculateOhneAUL(m_dicResults.ValueDbl("Heizleistung"),
                                                    "InstallierteHeizleistung",
                                                    "DeckungTransmission_Heizen")
            End If
        End Sub

    End Class

End Namespace
