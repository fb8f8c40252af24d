''' <summary>
''' Runs the heating-only process-vent calculation for one device size, filling one shared results
''' dictionary step by step. The constructor pairs a new CDictObject with a CFDataPV for that size.
''' Calculate copies the caller's inputs in, adds generic device data, then hands the same
''' dictionary and data object to a chain of sub-calculators: air volume, electrical power, sound,
''' heat exchanger, heating register and performance summary. Each step is told which keys to write
''' its outputs to, and later steps read those keys back, so the steps must keep their order.
''' </summary>
Public Class CFCalculatePVBase
    Inherits CFCalculateProcessVent
    Implements ICalculate

#Region " Member Variables "

#End Region 'Member Variables

#Region " Constructors / Destructors / Initializations "

    ''' <summary>
    ''' The size goes into the inherited field only after the base constructor has run; Calculate
    ''' passes it to the heating register.
    ''' </summary>
    Public Sub New(ByVal i_eGeraeteGroesse As CFDataProcessVent.EGeraeteGroessen)
        MyBase.New(New CDictObject(), New CFDataPV(i_eGeraeteGroesse))
        Me.m_eGeraeteGroesse = i_eGeraeteGroesse
    End Sub

#End Region 'Constructors / Destructors / Initializations

#Region " ICalculate Implementations "

    ''' <summary>
    ''' Shadows the base method but only forwards to it, so a call through ICalculate gets the base
    ''' result.
    ''' </summary>
    Public Shadows Function ValidatePortfolio() As Boolean Implements ICalculate.ValidatePortfolio
        Return MyBase.ValidatePortfolio
    End Function

    ''' <summary>
    ''' Results go into the dictionary made by the constructor, so a second call on the same
    ''' instance writes into the same dictionary as the first.
    ''' </summary>
    Public Overridable Overloads Sub Calculate(ByVal i_oInput As CFInput) Implements ICalculate.Calculate

        ' The outdoor-air module orientation picks the data key behind Gtyp: Horizontal uses
        ' Gtyp_AH. Any other value adds no Gtyp entry, and a value that cannot convert to
        ' EOrientation throws.
        Select Case CType(i_oInput.Input("AussenluftModul"), CCommon.EOrientation)
            Case CCommon.EOrientation.Vertical
                AddData("Gtyp", "Gtyp_AS")

            Case CCommon.EOrientation.Horizontal
                AddData("Gtyp", "Gtyp_AH")
        End Select

        AddHinweis("")

        'Berechnen: Input Data
        AddDelimiter("Input Data")
        ' Inputs are copied first because every later input lookup reads from m_dicResults, not
        ' from i_oInput.
        For Each strKey As String In i_oInput.Input.Keys
            m_dicResults.Add(strKey, i_oInput.Input(strKey))
        Next strKey

        AddDelimiter("Generic Data")
        AddData("V_Nenn")
        AddData("RWZ_Nom")
        AddData("RWZ_Ref")
        AddData("Anschlussleistung")
        AddData("Stromaufnahme_max")
        AddData("Spannung")
        AddData("Frequenz")
        AddData("G_Gesamt")
        ' Exhaust-air humidity is set equal to room-air humidity, so Rh_Raumluft_Heizen must be
        ' among the copied inputs: 40 in gives 40 here.
        m_dicResults.Add("Rh_Abluft_Heizen", m_dicResults.ValueDbl("Rh_Raumluft_Heizen"))


        'Berechnen: Volumenstrom
        AddDelimiter("Berechnung Volumenstrom")
        Dim oVolumenstromBase As New CFVolumenstromBase(m_dicResults, m_oData)
        ' Writes Volumenstrom and Luftvolumenfaktor, and every later step reads at least one of
        ' them, so this step must come first.
        oVolumenstromBase.Calculate(m_dicResults.ValueDbl("EingabeVolumenstrom"), _
                                    m_dicResults.ValueBool("VolumenstromNominalBenutzen"), _
                                    True, "Volumenstrom", "Luftvolumenfaktor")

        'Berechnen: Elektrische Leistung
        AddDelimiter("Berechnung Elektrische Leistung")
        Dim oElektrischeLeistungBase As New CFElektrischeLeistungBase(m_dicResults, m_oData)
        oElektrischeLeistungBase.Calculate(m_dicResults.ValueDbl("dp_Zul"), m_dicResults.ValueDbl("Luftvolumenfaktor"), _
                                           True, "ElektrischeLeistung")

        'Berechnen: Schalldaten
        AddDelimiter("Berechnung Schalldaten")
        Dim oSchalldatenBase As New CFSchalldatenBase(m_dicResults, m_oData)
        oSchalldatenBase.Calculate(m_dicResults.ValueDbl("dp_Zul"), m_dicResults.ValueDbl("Luftvolumenfaktor"), _
            "Schalldruck_Aussenluft", "Schalldruck_Zuluft", "Schalldruck_Quellluftauslass")

        'Berechnen: Paralleler Warmluft Gegenstromwärmetauscher (Heizen) ohne Frostschutz
        AddDelimiter("Berechnung PWT (Heizen)")
        Dim oPWTHeating As New CFPWTHeating(m_dicResults, m_oData)
        ' T_ZuluftPWT_Heizen and WRG_Leistung_Heizen from this step feed the register and the
        ' summary below.
        oPWTHeating.CalculateNoFreezing(m_dicResults.ValueDbl("V_Nenn"), _
                                        m_dicResults.ValueDbl("RWZ_Nom"), _
                                        m_dicResults.ValueDbl("RWZ_Ref"), _
                                        m_dicResults.ValueDbl("T_Aussenluft_Heizen"), _
                                        m_dicResults.ValueDbl("T_Abluft_Heizen"), _
                                        m_dicResults.ValueDbl("Rh_Abluft_Heizen"), _
                                        m_dicResults.ValueDbl("Volumenstrom"), _
                                        m_dicResults.ValueDbl("Luftvolumenfaktor"), _
                                        "T_ZuluftPWT_Heizen", "RWZ_Heizen_Nom", "RWZ_Heizen", "WRG_Leistung_Heizen")

        'Berechnen: Register (Heizen)
        AddDelimiter("Berechnung Register (Heizen)")
        Dim oRegisterHeating As New CFRegisterPV(m_dicResults, m_oData, m_eGeraeteGroesse)
        ' Starts from the air temperature after the heat exchanger and uses the size kept by the
        ' constructor; its Heizleistung is read by the last step.
        oRegisterHeating.Calculate(m_dicResults.ValueDbl("V_Nenn"), _
                                   m_dicResults.ValueDbl("T_ZuluftPWT_Heizen"), _
                                   m_dicResults.ValueDbl("T_Vorlauf_Heizen"), _
                                   m_dicResults.ValueDbl("T_Ruecklauf_Heizen"), _
                                   m_dicResults.ValueDbl("T_Raumluft_Heizen"), _
                                   CType(m_dicResults.Value("Medium"), CCommon.EMedium), _
                                   m_dicResults.ValueDbl("Volumenstrom"), _
                                   m_dicResults.ValueDbl("Luftvolumenfaktor"), _
                                   "T_Zuluft", "Heizleistung", "Wassermenge_Heizen", "Druckverlust_Heizen")

        'Berechnen: Leistungsdaten (Heizen)
        AddDelimiter("Berechnung Leistungsdaten (Heizen)")
        Dim oLeistungsdatenHeating As New CFLeistungsdatenHeating(m_dicResults, m_oData)
        ' Runs last because it combines the heat-exchanger recovery power with the register's
        ' Heizleistung.
        oLeistungsdatenHeating.Calculate(m_dicResults.ValueDbl("Volumenstrom"), _
                                         m_dicResults.ValueDbl("T_Aussenluft_Heizen"), _
                                         m_dicResults.ValueDbl("T_Raumluft_Heizen"), _
                                         m_dicResults.ValueDbl("WRG_Leistung_Heizen"), _
                                         m_dicResults.ValueDbl("Heizleistung"), _
                                         "InstallierteHeizleistung", "LueftungsWaermebedarf", _
                                         "EnergieRueckgewinnung_Heizen", "DeckungTransmission_Heizen")

    End Sub

#End Region 'ICalculate Implementations

End Class
