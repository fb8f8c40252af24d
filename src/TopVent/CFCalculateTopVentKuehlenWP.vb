' Runs the full heating and cooling selection for TopVent heat-pump units and writes every result
' into the shared result dictionary. The four constructors fix the mixed-air flag according to the
' data-set type. Calculate then branches on three independent switches: the low-comfort input
' flag, the unit type read from the device description, and the mixed-air flag. Steps run in a
' fixed order, because each calculator, built on the same dictionary and data object, reads keys
' that earlier ones wrote, such as Volumenstrom, T_Zuluft, Heizleistung_WP and
' Kuehlleistung_sensibel.
Namespace TopVent
''' <summary>
''' Calculation module for device selection for device module TopVent
''' </summary>
Public Class CFCalculateTopVentKuehlenWP
    Inherits CFCalculateTopVentKuehlen

    ''' <summary>
    ''' A TP data set passes False as the mixed-air flag, so Calculate takes the Ohne-AUL register
    ''' and performance branches for it.
    ''' </summary>
    Sub New(ByVal i_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen, _
            ByVal i_eWPTyp As CFDataTopVent.EWPTyp, _
            ByVal i_oData As CFDataTP)

        MyBase.New(i_eGeraeteGroesse, i_eWPTyp, i_oData, False)
    End Sub

    ''' <summary>
    ''' CP data sets behave like TP and also calculate without mixed air.
    ''' </summary>
    Sub New(ByVal i_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen, _
            ByVal i_eWPTyp As CFDataTopVent.EWPTyp, _
            ByVal i_oData As CFDataCP)
        MyBase.New(i_eGeraeteGroesse, i_eWPTyp, i_oData, False)
    End Sub

    ''' <summary>
    ''' MP and SP data sets pass True, which selects the Mit-AUL branches that take
    ''' MindestAussenluftMenge.
    ''' </summary>
    Sub New(ByVal i_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen, _
            ByVal i_eWPTyp As CFDataTopVent.EWPTyp, _
            ByVal i_oData As CFDataMP)
        MyBase.New(i_eGeraeteGroesse, i_eWPTyp, i_oData, True)
    End Sub

    Sub New(ByVal i_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen, _
            ByVal i_eWPTyp As CFDataTopVent.EWPTyp, _
            ByVal i_oData As CFDataSP)
        MyBase.New(i_eGeraeteGroesse, i_eWPTyp, i_oData, True)
    End Sub

    ''' <summary>
    ''' Example: with a CFDataMP data set and device type MP, the mixed-air flag is set. The method
    ''' then takes the parameterless weight routine, the short electrical-power overload and
    ''' supply-air-only sound, followed by the Mit-AUL heating, cooling and performance calls. With
    ''' a CFDataTP data set and a device type outside MP, SP and CP, it uses the filter-and-silencer
    ''' overloads for weight, electrical power and sound, and the Ohne-AUL calls.
    ''' </summary>
    Public Overrides Sub Calculate(ByVal i_oInput As CFInput)
        Dim eSpeed As CCommon.EFanSpeed

        '
        ' Input Data
        '
        eSpeed = CType(i_oInput.Input.Value("Drehzahl"), CCommon.EFanSpeed)
        ' Set on the shared data object before any AddData lookup runs or any calculator receives
        ' m_oData.
        m_oData.Index2 = CInt(eSpeed)

        Dim oDeviceDescription As CCommon.TDeviceDescription = CType(i_oInput.Input.Value("Device"), CCommon.TDeviceDescription)
        ' The three Select Case blocks for weight, electrical power and sound are driven by this
        ' unit type from the input's device description, not by the constructor's data set.
        Dim eType As CCommon.ETopVentDeviceTypes = oDeviceDescription.UnitType

        Add("MischluftBerechnung", m_bMischluftBerechnung)
        AddData("Gtyp")
        AddHinweis("")
        AddDelimiter("Input Data")
        ' Copies every input key into the results, so later steps can read inputs such as
        ' NiedrigerKomfortanspruch, EingabeVolumenstrom and the air temperatures through
        ' m_dicResults.
        For Each strAdd As String In i_oInput.Input.Keys
            m_dicResults.Add(strAdd, i_oInput.Input(strAdd))
        Next

        '
        ' Generic data
        '
        AddDelimiter("Generic Data")
        AddData("V_Nenn")

        ' Unterscheidung zwischen Standardkomfort oder niedriger Komfortanspruch
        If Not m_dicResults.ValueBool("NiedrigerKomfortanspruch") Then
            ' Standardkomfort
            AddData("BeaufschlagteFlaeche_Nom")
            AddData("Geraeteabstand_min")
            AddData("Geraeteabstand_max")
            AddData("Wandabstand_min")
            AddData("Wandabstand_max")
        Else
            ' Niedriger Komfortanspruch
            AddData("BeaufschlagteFlaeche_Nom", "BeaufschlagteFlaeche_Nom_NK")
            ' For low comfort, each standard result key is paired with its _NK counterpart. The
            ' keys used later therefore have the same names in both branches.
            AddData("Geraeteabstand_min", "Geraeteabstand_min_NK")
            AddData("Geraeteabstand_max", "Geraeteabstand_max_NK")
            AddData("Wandabstand_min", "Wandabstand_min_NK")
            AddData("Wandabstand_max", "Wandabstand_max_NK")
        End If

        AddData("Anschlussleistung")
        AddData("Stromaufnahme_max")
        AddData("Spannung")
        AddData("Frequenz")
        ' Heat-pump values are loaded for output only; none of them is read back by the
        ' calculation steps in this method.
        AddData("Registerinhalt_Verdampfer")
        AddData("Schalldruckpegel_WP")
        AddData("Anschlussleistung_WP")
        AddData("Stromaufnahme_max_WP")
        AddData("Anlaufstrom_WP")
        AddData("Text_Anzahl_WP")
        AddData("G_WP")
        AddData("G_Kaeltemittel")
        AddData("Typ_Kaeltemittel")

        ' 
        ' Volumenstrom berechnen
        ' 
        AddDelimiter("Berechnung Volumenstrom")
        Dim objVol = New CFVolumenstromBase(m_dicResults, m_oData)
        ' Writes Volumenstrom and Luftvolumenfaktor, which almost every later step reads, so this
        ' step has to stay first.
        objVol.Calculate(m_dicResults.ValueDbl("EingabeVolumenstrom"), _
                         m_dicResults.ValueBool("VolumenstromNominalBenutzen"), _
                         "Volumenstrom", "Luftvolumenfaktor")

        ' 
        ' Beaufschlagte Flaeche
        ' 
        AddDelimiter("Berechnung Beaufschlagte Flaeche")

        ' Unterscheidung zwischen Standardkomfort oder niedriger Komfortanspruch
        If Not m_dicResults.ValueBool("NiedrigerKomfortanspruch") Then
            ' Standardkomfort
            Dim objFlaeche = New CFBeaufschlagteFlaecheBase(m_dicResults, m_oData)
            ' Only standard comfort computes the area from Volumenstrom. Low comfort takes it from
            ' the _NK nominal data, so in that case the area does not follow the chosen airflow.
            objFlaeche.Calculate(m_dicResults.ValueDbl("Volumenstrom"), "BeaufschlagteFlaeche")
        Else
            ' Niedriger Komfortanspruch
            AddData("BeaufschlagteFlaeche", "BeaufschlagteFlaeche_Nom_NK")
        End If

        '
        ' Gewicht
        ' 
        AddDelimiter("Berechnung Gewicht")
        Dim objGewicht = New CFGewichtBase(m_dicResults, m_oData)
        ' MP units use the overload without options. All other types pass the filter and silencer
        ' choices from the input.
        Select Case eType
            Case CCommon.ETopVentDeviceTypes.MP
                objGewicht.Calculate("G_Gesamt")
            Case Else
                objGewicht.Calculate(CType(m_dicResults.Value("Filter"), CCommon.EFilter), m_dicResults.ValueBool("Schalldaempfer"), "G_Gesamt")
        End Select

        ' 
        ' Elektrische Leistung
        ' 
        AddDelimiter("Berechnung Elektrische Leistung")
        Dim objElektrischeLeistung = New CFElektrischeLeistungBase(m_dicResults, m_oData)
        Select Case eType
            ' MP, SP and CP skip the filter argument. Any other type also passes the filter and
            ' silencer options.
            Case CCommon.ETopVentDeviceTypes.MP, CCommon.ETopVentDeviceTypes.SP, CCommon.ETopVentDeviceTypes.CP
                objElektrischeLeistung.Calculate(m_dicResults.ValueDbl("dp_Zul"), _
                                          m_dicResults.ValueDbl("Luftvolumenfaktor"), _
                                          "ElektrischeLeistung")
            Case Else
                objElektrischeLeistung.Calculate(m_dicResults.ValueDbl("dp_Zul"), _
                                          CType(m_dicResults.Value("Filter"), CCommon.EFilter), _
                                          m_dicResults.ValueBool("Schalldaempfer"), _
                                          m_dicResults.ValueDbl("Luftvolumenfaktor"), _
                                          "ElektrischeLeistung")
        End Select

        ' 
        ' Schalldaten
        ' 
        AddDelimiter("Berechnung Schalldaten")
        Dim objSchalldaten = New CFSchalldatenBase(m_dicResults, m_oData)
        ' MP writes only supply-air sound. SP and CP add outdoor-air sound, taking the silencer
        ' into account. Any other type passes the filter and writes only supply-air sound.
        Select Case eType
            Case CCommon.ETopVentDeviceTypes.MP
                objSchalldaten.Calculate(m_dicResults.ValueDbl("dp_Zul"), _
                                         m_dicResults.ValueDbl("Luftvolumenfaktor"), _
                                         "Schalldruck_Zuluft")
            Case CCommon.ETopVentDeviceTypes.SP, CCommon.ETopVentDeviceTypes.CP
                objSchalldaten.Calculate(m_dicResults.ValueDbl("dp_Zul"), _
                                         m_dicResults.ValueBool("Schalldaempfer"), _
                                         m_dicResults.ValueDbl("Luftvolumenfaktor"), _
                                         "Schalldruck_Aussenluft", _
                                         "Schalldruck_Zuluft")
            Case Else
                objSchalldaten.Calculate(m_dicResults.ValueDbl("dp_Zul"), _
                                         CType(m_dicResults.Value("Filter"), CCommon.EFilter), _
                                         m_dicResults.ValueBool("Schalldaempfer"), _
                                         m_dicResults.ValueDbl("Luftvolumenfaktor"), _
                                         "Schalldruck_Zuluft")
        End Select

        ' 
        ' Register Heizen
        ' 
        AddDelimiter("Berechnung Register (Heizen)")
        Dim objRegisterTopVent = New CFRegisterTopVentHeizen( _
                        m_dicResults, _
                        m_oData, _
                        m_eGeraeteGroesse, _
                        m_eRegisterTyp)

        ' Both branches write T_Zuluft, Heizleistung_WP, the heating electrical power and COP.
        ' Only the mixed-air branch passes MindestAussenluftMenge.
        If m_bMischluftBerechnung Then
            objRegisterTopVent.CalculateWPMitAUL(m_eWPTyp, _
                                        m_dicResults.ValueDbl("T_Abluft_Heizen"), _
                                        m_dicResults.ValueDbl("MindestAussenluftMenge"), _
                                        m_dicResults.ValueDbl("T_Aussenluft_Heizen"), _
                                        m_dicResults.ValueDbl("Volumenstrom"), _
                                        m_dicResults.ValueDbl("Luftvolumenfaktor"), _
                                        "T_Zuluft", _
                                        "Heizleistung_WP", "ElektrischeLeistung_Heizen_WP", "COP")
        Else
            ' Abluft = Zuluft
            objRegisterTopVent.CalculateWPOhneAUL(m_eWPTyp, _
                                                 m_dicResults.ValueDbl("T_Abluft_Heizen"), _
                                                 m_dicResults.ValueDbl("T_Aussenluft_Heizen"), _
                                                 m_dicResults.ValueDbl("Volumenstrom"), _
                                                 m_dicResults.ValueDbl("Luftvolumenfaktor"), _
                                                 "T_Zuluft", _
                                                 "Heizleistung_WP", "ElektrischeLeistung_Heizen_WP", "COP")
        End If

        ' 
        ' Ausblashoehe
        ' 
        AddDelimiter("Berechnung Ausblashoehe (Heizen)")
        Dim objAusblashoehe = New CFAusblashoeheBase(m_dicResults, m_oData)
        ' Reads the T_Zuluft just written by the heat-pump register, so it must stay after that
        ' step.
        objAusblashoehe.Calculate(m_dicResults.ValueDbl("Volumenstrom"), _
                                  m_dicResults.ValueDbl("T_Raumluft_Heizen"), _
                                  m_dicResults.ValueDbl("T_Zuluft"), _
                                  "Ausblashoehe")

        '
        ' Leistungsdaten (Heizen)
        '
        AddDelimiter("Berechnung Leistungsdaten (Heizen)")
        Dim objHeizung = New CFLeistungsdatenHeating(m_dicResults, m_oData)

        ' The mixed-air variant also writes LueftungsWaermebedarf. The other variant writes only
        ' installed heating output and transmission coverage. Both are based on Heizleistung_WP.
        If m_bMischluftBerechnung Then
            objHeizung.CalculateMitAUL(m_dicResults.ValueDbl("Volumenstrom"), _
                                       m_dicResults.ValueDbl("T_Aussenluft_Heizen"), _
                                       m_dicResults.ValueDbl("T_Raumluft_Heizen"), _
                                       m_dicResults.ValueDbl("MindestAussenluftMenge"), _
                                       m_dicResults.ValueDbl("Heizleistung_WP"), _
                                       "InstallierteHeizleistung", "LueftungsWaermebedarf", "DeckungTransmission_Heizen")
        Else
            objHeizung.CalculateOhneAUL(m_dicResults.ValueDbl("Heizleistung_WP"), _
                                       "InstallierteHeizleistung", "DeckungTransmission_Heizen")
        End If

        ' 
        ' Register Kuehlen
        ' 
        AddDelimiter("Berechnung Register (Kuehlen)")
        Dim objKuehlregister = New CFRegisterTopVentKuehlen( _
                        m_dicResults, _
                        m_oData, _
                        m_eGeraeteGroesse, _
                        m_eRegisterTyp)
        ' Both branches size on V_Nenn and the actual Volumenstrom and write the same eight keys,
        ' from supply-air state through condensate and EER. Only the mixed-air branch passes
        ' MindestAussenluftMenge and the outdoor relative humidity.
        If m_bMischluftBerechnung Then
            objKuehlregister.CalculateWPMitAUL(m_eWPTyp, _
                                       m_dicResults.ValueDbl("V_Nenn"), _
                                        m_dicResults.ValueDbl("T_Raumluft_Kuehlen"), _
                                        m_dicResults.ValueDbl("Rh_Raumluft_Kuehlen"), _
                                        m_dicResults.ValueDbl("T_Abluft_Kuehlen"), _
                                        m_dicResults.ValueDbl("MindestAussenluftMenge"), _
                                        m_dicResults.ValueDbl("T_Aussenluft_Kuehlen"), _
                                        m_dicResults.ValueDbl("Rh_Aussenluft_Kuehlen"), _
                                        m_dicResults.ValueDbl("Volumenstrom"), _
                                        m_dicResults.ValueDbl("Luftvolumenfaktor"), _
                                        "T_Zuluft_Kuehlen", _
                                        "Rh_Zuluft_Kuehlen_Nom", _
                                        "Kuehlleistung", "Kuehlleistung_sensibel", "Kuehlleistung_latent", _
                                        "Kondensatmenge", "ElektrischeLeistung_Kuehlen_WP", "EER")
        Else
            objKuehlregister.CalculateWPOhneAUL(m_eWPTyp, _
                                       m_dicResults.ValueDbl("V_Nenn"), _
                                        m_dicResults.ValueDbl("T_Raumluft_Kuehlen"), _
                                        m_dicResults.ValueDbl("Rh_Raumluft_Kuehlen"), _
                                        m_dicResults.ValueDbl("T_Abluft_Kuehlen"), _
                                        m_dicResults.ValueDbl("T_Aussenluft_Kuehlen"), _
                                        m_dicResults.ValueDbl("Volumenstrom"), _
                                        m_dicResults.ValueDbl("Luftvolumenfaktor"), _
                                        "T_Zuluft_Kuehlen", _
                                        "Rh_Zuluft_Kuehlen_Nom", _
                                        "Kuehlleistung", "Kuehlleistung_sensibel", "Kuehlleistung_latent", _
                                        "Kondensatmenge", "ElektrischeLeistung_Kuehlen_WP", "EER")
        End If

        '
        ' Leistungsdaten (Kuehlen)
        '
        AddDelimiter("Berechnung Leistungsdaten (Kuehlen)")
        Dim objKuehlung = New CFLeistungsdatenCooling(m_dicResults, m_oData)
        ' The sensible and latent outputs from the register feed the installed cooling capacity.
        ' The mixed-air overload also takes MindestAussenluftMenge and writes
        ' LueftungsKaeltebedarf_sensibel.
        If m_bMischluftBerechnung Then
            objKuehlung.Calculate(m_dicResults.ValueDbl("Volumenstrom"), _
                                  m_dicResults.ValueDbl("T_Aussenluft_Kuehlen"), _
                                  m_dicResults.ValueDbl("T_Raumluft_Kuehlen"), _
                                  m_dicResults.ValueDbl("MindestAussenluftMenge"), _
                                  m_dicResults.ValueDbl("Kuehlleistung_sensibel"), _
                                  m_dicResults.ValueDbl("Kuehlleistung_latent"), _
                                  "InstallierteKaelteleistung", "LueftungsKaeltebedarf_sensibel", "DeckungTransmission_Kuehlen")
        Else
            objKuehlung.Calculate(m_dicResults.ValueDbl("Volumenstrom"), _
                                  m_dicResults.ValueDbl("T_Aussenluft_Kuehlen"), _
                                  m_dicResults.ValueDbl("T_Raumluft_Kuehlen"), _
                                  m_dicResults.ValueDbl("Kuehlleistung_sensibel"), _
                                  m_dicResults.ValueDbl("Kuehlleistung_latent"), _
                                  "InstallierteKaelteleistung", "DeckungTransmission_Kuehlen")
        End If

    End Sub

End Class
End Namespace
