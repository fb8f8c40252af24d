Namespace TopVentGas

    '''************************************************************************************************
    '''<summary>
    ''' Class: CFCalculateTopVentGasHeizen
    ''' 
    ''' Berechnet die technischen Daten im Heizbetrieb der TopVent Gas Geraete.
    ''' 
    ''' </summary>
    ''' 
    '''************************************************************************************************
    Public Class CFCalculateTopVentGasHeizen
        Inherits CFCalculateTopVentGas
        Implements ICalculate

        '''************************************************************************************************
        ''' <summary>
        ''' Konstruktur der Klasse CFCalculateTopVentGasHeizen.
        ''' 
        ''' </summary>
        ''' <param name="i_eGeraeteGroesse">Aktuelle Grösse des TopVent-Geraetes.</param>
        ''' <param name="i_oData">Data-Object des TopVent-Geraetes</param>
        ''' <remarks></remarks>
        '''************************************************************************************************
        Public Sub New(ByVal i_eGeraeteGroesse As CFDataTopVentGas.EGeraeteGroessen, ByVal i_oData As CFDataTG)

            ' Each overload gives the base a new CDictObject plus the device's data object (TG
            ' here, MG and GV below) and stores the size. There is no register type or mixed-air
            ' flag, unlike the water-heated TopVent calculator.
            MyBase.New(New CDictObject(), i_oData)
            m_eGeraeteGroesse = i_eGeraeteGroesse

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

            ' Exists so that ICalculate.ValidatePortfolio is implemented by this class; the answer
            ' comes entirely from the base implementation.
            Return MyBase.ValidatePortfolio

        End Function

        '''************************************************************************************************
        ''' <summary>
        ''' Konstruktur der Klasse CFCalculateTopVentGasHeizen.
        ''' 
        ''' </summary>
        ''' <param name="i_eGeraeteGroesse">Aktuelle Grösse des TopVent-Geraetes.</param>
        ''' <param name="i_oData">Data-Object des TopVent-Geraetes</param>
        ''' <remarks></remarks>
        '''************************************************************************************************
        Public Sub New(ByVal i_eGeraeteGroesse As CFDataTopVentGas.EGeraeteGroessen, ByVal i_oData As CFDataMG)

            ' Same as the CFDataTG overload, for CFDataMG data objects.
            MyBase.New(New CDictObject(), i_oData)
            m_eGeraeteGroesse = i_eGeraeteGroesse

        End Sub

        '''************************************************************************************************
        ''' <summary>
        ''' Konstruktur der Klasse CFCalculateTopVentGasHeizen.
        ''' 
        ''' </summary>
        ''' <param name="i_eGeraeteGroesse">Aktuelle Grösse des TopVent-Geraetes.</param>
        ''' <param name="i_oData">Data-Object des TopVent-Geraetes</param>
        ''' <remarks></remarks>
        '''************************************************************************************************
        Public Sub New(ByVal i_eGeraeteGroesse As CFDataTopVentGas.EGeraeteGroessen, ByVal i_oData As CFDataGV)

            ' Same as the CFDataTG overload, for CFDataGV data objects.
            MyBase.New(New CDictObject(), i_oData)
            m_eGeraeteGroesse = i_eGeraeteGroesse

        End Sub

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

            ' Only the device description is read from the input before the copy below. Several
            ' Select Case blocks here have no Case Else. A type other than TG, MG or GV runs none
            ' of their branches, so those steps write nothing for it.
            Dim oDeviceDescription As CCommon.TDeviceDescription = CType(i_oInput.Input.Value("Device"), CCommon.TDeviceDescription)
            Dim eDeviceType As CCommon.ETopVentGasDeviceTypes = CType(oDeviceDescription.UnitType, CCommon.ETopVentGasDeviceTypes)

            AddData("Gtyp")
            AddHinweis()

            ' ----------------------
            ' Folgende Daten übernehmen
            ' ----------------------
            AddDelimiter("Input Data")
            ' Copies every input entry into the shared results under its own key. The later
            ' lookups such as NiedrigerKomfortanspruch, EingabeVolumenstrom, Filter,
            ' Schalldaempfer, MindestAussenluftMenge and the heating temperatures read from
            ' m_dicResults after this copy.
            For Each sKey As String In i_oInput.Input.Keys
                m_dicResults.Add(sKey, i_oInput.Input(sKey))
            Next

            ' ----------------------
            ' Generic Data
            ' ----------------------
            AddDelimiter("Generic Data")
            AddData("V_Nenn")

            ' Placement data depend on the device type. TG honours NiedrigerKomfortanspruch like
            ' the water-heated units, MG always takes the standard entries, and GV takes throw
            ' distances plus entries chosen by mounting.
            Select Case eDeviceType
                Case CCommon.ETopVentGasDeviceTypes.TG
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
                    AddData("LaengeAbgasleitung_max")
                Case CCommon.ETopVentGasDeviceTypes.MG
                    AddData("BeaufschlagteFlaeche_Nom")
                    AddData("Geraeteabstand_min")
                    AddData("Geraeteabstand_max")
                    AddData("Wandabstand_min")
                    AddData("Wandabstand_max")
                    AddData("LaengeAbgasleitung_max")
                Case CCommon.ETopVentGasDeviceTypes.GV
                    AddData("BeaufschlagteFlaeche_Nom")
                    AddData("Wurfweite_max", "Wurfweite_max")
                    AddData("Wurfweite_min", "Wurfweite_min")
                    ' GV reads Montage directly from the input object. Ceiling maps the common
                    ' result keys to the vertical and ceiling entries, and Wall maps them to the
                    ' horizontal and wall entries. Any other EMounting value adds none of these
                    ' five keys.
                    Select Case CType(i_oInput.Input.Value("Montage"), CCommon.EMounting)
                        Case CCommon.EMounting.Ceiling
                            AddData("Wandabstand_max", "WandabstandVertikal_max")
                            AddData("Wandabstand_min", "WandabstandVertikal_min")
                            AddData("Geraeteabstand_max", "GeräteabstandVertikal_max")
                            AddData("Geraeteabstand_min", "GeräteabstandVertikal_min")
                            AddData("LaengeAbgasleitung_max", "LaengeAbgasleitungDecke_max")
                        Case CCommon.EMounting.Wall
                            AddData("Wandabstand_max", "WandabstandHorizontal_max")
                            AddData("Wandabstand_min", "WandabstandHorizontal_min")
                            AddData("Geraeteabstand_max", "GeräteabstandHorizontal_max")
                            AddData("Geraeteabstand_min", "GeräteabstandHorizontal_min")
                            AddData("LaengeAbgasleitung_max", "LaengeAbgasleitungWand_max")
                    End Select
            End Select

            ' Electrical, gas and efficiency figures are added alike for all types.
            ' Nennwärmeleistung is read back below by the supply-temperature, ventilation-demand
            ' and transmission steps.
            AddData("Stromaufnahme")
            AddData("Spannung")
            AddData("Frequenz")
            AddData("Pel_nominal")
            AddData("Pel_min")
            AddData("Pel_standby")

            AddData("Nennwärmebelastung")
            AddData("Nennwärmebelastung_min")
            AddData("Nennwärmeleistung")
            AddData("Nennwärmeleistung_min")
            AddData("Gasverbrauch")
            AddData("WirkungsgradWaermeAbgabe")
            AddData("RaumheizungsNutzungsgrad")
            AddData("StickoxidEmissionen")

            AddData("HuellenverlustFaktor")

            ' ----------------------
            ' Berechnung Volumenstrom
            ' ----------------------
            AddDelimiter("Berechnung Volumenstrom")
            ' Unlike the water-heated calculator, this overload receives an extra True and a third
            ' output name, LuftvolumenBereichsfaktor. All three electrical-power branches below
            ' read that value back.
            Dim oCFVolumenstrom As New CFVolumenstromBase(m_dicResults, m_oData)
            oCFVolumenstrom.Calculate(m_dicResults.ValueDbl("EingabeVolumenstrom"), m_dicResults.ValueBool("VolumenstromNominalBenutzen"), True, "Volumenstrom", "Luftvolumenfaktor", "LuftvolumenBereichsfaktor")

            ' ----------------------
            ' Berechnung Beaufschlagte Fläche
            ' ----------------------
            AddDelimiter("Berechnung Beaufschlagte Flaeche")
            ' This check applies to every device type, although above only TG switched its
            ' placement data on the same flag. Low comfort copies the nominal _NK area; otherwise
            ' the gas-specific area calculator derives it from Volumenstrom.
            If Not m_dicResults.ValueBool("NiedrigerKomfortanspruch") Then
                Dim oCFBeaufschlagteFlaeche As New CFBeaufschlagteFlaecheTopVentGas(m_dicResults, m_oData)
                oCFBeaufschlagteFlaeche.Calculate(m_dicResults.ValueDbl("Volumenstrom"), "BeaufschlagteFlaeche")
            Else
                AddData("BeaufschlagteFlaeche", "BeaufschlagteFlaeche_Nom_NK")
            End If

            ' ----------------------
            ' Berechnung Gewicht
            ' ----------------------
            AddDelimiter("Berechnung Gewicht")
            ' MG and GV need no option inputs. Every other type, TG included, passes Filter and
            ' Schalldaempfer.
            Dim oCFGewicht As New CFGewichtBase(m_dicResults, m_oData)
            Select Case eDeviceType
                Case CCommon.ETopVentGasDeviceTypes.MG, CCommon.ETopVentGasDeviceTypes.GV
                    oCFGewicht.Calculate("G_Gesamt")
                Case Else
                    oCFGewicht.Calculate(CType(m_dicResults.Value("Filter"), CCommon.EFilter), m_dicResults.ValueBool("Schalldaempfer"), "G_Gesamt")
            End Select

            ' ----------------------
            ' Berechnung Elektrische Leistung
            ' ----------------------
            AddDelimiter("Berechnung Elektrische Leistung")
            ' Inputs grow with the device type. GV uses only the two flow factors, MG adds dp_Zul,
            ' and TG further adds Filter and Schalldaempfer.
            Dim oCFElektrischeLeistung As New CFElektrischeLeistungTopVentGas(m_dicResults, m_oData)
            Select Case eDeviceType
                Case CCommon.ETopVentGasDeviceTypes.GV
                    oCFElektrischeLeistung.Calculate(m_dicResults.ValueDbl("Luftvolumenfaktor"), m_dicResults.ValueDbl("LuftvolumenBereichsfaktor"), "ElektrischeLeistung")
                Case CCommon.ETopVentGasDeviceTypes.MG
                    oCFElektrischeLeistung.Calculate(m_dicResults.ValueDbl("dp_Zul"), m_dicResults.ValueDbl("Luftvolumenfaktor"), m_dicResults.ValueDbl("LuftvolumenBereichsfaktor"), "ElektrischeLeistung")
                Case CCommon.ETopVentGasDeviceTypes.TG
                    oCFElektrischeLeistung.Calculate(m_dicResults.ValueDbl("dp_Zul"), CType(m_dicResults.Value("Filter"), CCommon.EFilter), m_dicResults.ValueBool("Schalldaempfer"), m_dicResults.ValueDbl("Luftvolumenfaktor"), m_dicResults.ValueDbl("LuftvolumenBereichsfaktor"), "ElektrischeLeistung")
            End Select

            ' ----------------------
            ' Berechnung Schalldaten
            ' ----------------------
            AddDelimiter("Berechnung Schalldaten")
            ' Same grouping as the electrical step, but without LuftvolumenBereichsfaktor. All
            ' three branches write only Schalldruck_Zuluft.
            Dim oCFSchalldaten As New CFSchalldatenBase(m_dicResults, m_oData)
            Select Case eDeviceType
                Case CCommon.ETopVentGasDeviceTypes.GV
                    oCFSchalldaten.Calculate(m_dicResults.ValueDbl("Luftvolumenfaktor"), "Schalldruck_Zuluft")
                Case CCommon.ETopVentGasDeviceTypes.MG
                    oCFSchalldaten.Calculate(m_dicResults.ValueDbl("dp_Zul"), m_dicResults.ValueDbl("Luftvolumenfaktor"), "Schalldruck_Zuluft")
                Case CCommon.ETopVentGasDeviceTypes.TG
                    oCFSchalldaten.Calculate(m_dicResults.ValueDbl("dp_Zul"), CType(m_dicResults.Value("Filter"), CCommon.EFilter), m_dicResults.ValueBool("Schalldaempfer"), m_dicResults.ValueDbl("Luftvolumenfaktor"), "Schalldruck_Zuluft")
            End Select

            ' ----------------------
            ' Berechnung Zulufttemperatur
            ' ----------------------
            AddDelimiter("Berechnung Zulufttemperatur")
            ' T_Zuluft comes from flow and Nennwärmeleistung. TG also passes
            ' MindestAussenluftMenge and T_Aussenluft_Heizen alongside T_Abluft_Heizen, while MG
            ' and GV use T_Abluft_Heizen alone.
            Dim oCFZulufttemperatur As New CFZulufttemperaturBase(m_dicResults, m_oData)
            Select Case eDeviceType
                Case CCommon.ETopVentGasDeviceTypes.TG
                    oCFZulufttemperatur.Calculate(m_dicResults.ValueDbl("Volumenstrom"), m_dicResults.ValueDbl("Nennwärmeleistung"), m_dicResults.ValueDbl("MindestAussenluftMenge"), m_dicResults.ValueDbl("T_Aussenluft_Heizen"), m_dicResults.ValueDbl("T_Abluft_Heizen"), "T_Zuluft")
                Case CCommon.ETopVentGasDeviceTypes.MG, CCommon.ETopVentGasDeviceTypes.GV
                    oCFZulufttemperatur.Calculate(m_dicResults.ValueDbl("Volumenstrom"), m_dicResults.ValueDbl("Nennwärmeleistung"), m_dicResults.ValueDbl("T_Abluft_Heizen"), "T_Zuluft")
            End Select

            ' ----------------------
            ' Berechnung Ausblashoehe
            ' ----------------------
            AddDelimiter("Berechnung Ausblashoehe")
            ' Must follow the supply-temperature step, which names T_Zuluft as its output.
            Dim oCFAusblashoehe As New CFAusblashoeheBase(m_dicResults, m_oData)
            oCFAusblashoehe.Calculate(m_dicResults.ValueDbl("Volumenstrom"), m_dicResults.ValueDbl("T_Raumluft_Heizen"), m_dicResults.ValueDbl("T_Zuluft"), "Ausblashoehe")

            ' ----------------------
            ' Berechnung Lüftungswärmebedarf
            ' ----------------------
            AddDelimiter("Berechnung Lüftungswärmebedarf")
            ' TG passes outside-air quantity and temperature, while MG and GV pass T_Abluft_Heizen
            ' in their place. The output name is spelled with ü and must stay identical to the key
            ' read by the transmission step below.
            Dim oCFLueftungswaermebedarf As New CFLueftungswaermebedarfBase(m_dicResults, m_oData)
            Select Case eDeviceType
                Case CCommon.ETopVentGasDeviceTypes.TG
                    oCFLueftungswaermebedarf.Calculate(m_dicResults.ValueDbl("Volumenstrom"), m_dicResults.ValueDbl("MindestAussenluftMenge"), m_dicResults.ValueDbl("T_Raumluft_Heizen"), m_dicResults.ValueDbl("T_Aussenluft_Heizen"), m_dicResults.ValueDbl("Nennwärmeleistung"), "Lüftungswärmebedarf")
                Case CCommon.ETopVentGasDeviceTypes.MG, CCommon.ETopVentGasDeviceTypes.GV
                    oCFLueftungswaermebedarf.Calculate(m_dicResults.ValueDbl("Volumenstrom"), m_dicResults.ValueDbl("T_Raumluft_Heizen"), m_dicResults.ValueDbl("T_Abluft_Heizen"), m_dicResults.ValueDbl("Nennwärmeleistung"), "Lüftungswärmebedarf")
            End Select

            ' ----------------------
            ' Berechnung Deckung der Transmission
            ' ----------------------
            AddDelimiter("Berechnung Deckung der Transmission")
            ' Runs last because it reads Lüftungswärmebedarf from the previous step. It combines
            ' that value with Nennwärmeleistung into DeckungTransmission.
            Dim oCFDecungtransmission As New CFDeckungTransmissionBase(m_dicResults, m_oData)
            oCFDecungtransmission.Calculate(m_dicResults.ValueDbl("Nennwärmeleistung"), m_dicResults.ValueDbl("Lüftungswärmebedarf"), "DeckungTransmission")

        End Sub

    End Class

End Namespace

Namespace TopVentGas
    '''************************************************************************************************
    '''<summary>
    ''' Class: CFCalculateTGBase
    ''' 
    ''' Berechnet die technischen Daten im Heizbetrieb der TopVent Geraete.
    ''' 
    ''' </summary>
    ''' 
    '''************************************************************************************************
    Public Class CFCalculateTGBase
        Inherits CFCalculateTopVentGasHeizen

        '''************************************************************************************************
        ''' <summary>
        ''' Konstruktur der Klasse CFCalculateTGBase.
        ''' 
        ''' </summary>
        ''' <param name="i_eGeraeteGroesse">Aktuelle Grösse des TopVent-Geraetes.</param>
        ''' <remarks></remarks>
        '''************************************************************************************************
        Public Sub New(ByVal i_eGeraeteGroesse As CFDataTopVentGas.EGeraeteGroessen)

            ' The TG data object is built from the same size that is passed as the size, so the
            ' two cannot disagree.
            MyBase.New(i_eGeraeteGroesse, New CFDataTG(i_eGeraeteGroesse))

        End Sub

    End Class

End Namespace

Namespace TopVentGas
    '''************************************************************************************************
    '''<summary>
    ''' Class: CFCalculateGV_Base
    ''' 
    ''' Berechnet die technischen Daten im Heizbetrieb der TopVent Geraete.
    ''' 
    ''' </summary>
    Public Class CFCalculateGV_Base
        Inherits CFCalculateTopVentGasHeizen

        '''************************************************************************************************
        ''' <summary>
        ''' Konstruktur der Klasse CFCalculateGV_Base.
        ''' 
        ''' </summary>
        ''' <param name="i_eGeraeteGroesse">Aktuelle Grösse des TopVent-Geraetes.</param>
        ''' <remarks></remarks>
        '''************************************************************************************************
        Public Sub New(ByVal i_eGeraeteGroesse As CFDataTopVentGas.EGeraeteGroessen)

            ' The GV data object is built from the same size that is passed as the size, so the
            ' two cannot disagree.
            MyBase.New(i_eGeraeteGroesse, New CFDataGV(i_eGeraeteGroesse))

        End Sub

    End Class

End Namespace

Namespace TopVentGas
    '''************************************************************************************************
    '''<summary>
    ''' Class: CFCalculateMG_Base
    ''' 
    ''' Berechnet die technischen Daten im Heizbetrieb der TopVent Geraetes.
    ''' 
    ''' </summary>
    ''' 
    '''************************************************************************************************
    Public Class CFCalculateMG_Base
        Inherits CFCalculateTopVentGasHeizen

        '''************************************************************************************************
        ''' <summary>
        ''' Konstruktur der Klasse CFCalculateMG_Base.
        ''' 
        ''' </summary>
        ''' <param name="i_eGeraeteGroesse">Aktuelle Grösse des TopVent-Geraetes.</param>
        ''' <remarks></remarks>
        '''************************************************************************************************
        Public Sub New(ByVal i_eGeraeteGroesse As CFDataTopVentGas.EGeraeteGroessen)

            ' The MG data object is built from the same size that is passed as the size, so the
            ' two cannot disagree.
            MyBase.New(i_eGeraeteGroesse, New CFDataMG(i_eGeraeteGroesse))

        End Sub

    End Class

End Namespace
