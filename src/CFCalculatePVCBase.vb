''' <summary>
''' Runs the process-vent calculation with both heating and cooling for one device size and register
''' type, working on one shared results dictionary. The constructor pairs a new CDictObject with a
''' CFDataPVC built from both values and keeps them in inherited fields for the register
''' calculators. Calculate copies the inputs, adds generic data, and computes air volume, electrical
''' power and sound. It then runs a heating chain (heat exchanger, register, summary) and a cooling
''' chain (heat exchanger, register, summary). In each chain, later steps read the keys that earlier
''' steps were told to write, so the order inside a chain must stay as it is.
''' </summary>
Public Class CFCalculatePVCBase
    Inherits CFCalculateProcessVent
    Implements ICalculate

#Region " Member Variables "

#End Region 'Member Variables

#Region " Constructors / Destructors / Initializations "

    ''' <summary>
    ''' Both values are stored after the base constructor returns; Calculate hands them to the
    ''' heating and cooling registers.
    ''' </summary>
    Public Sub New(ByVal i_eGeraeteGroesse As CFDataProcessVent.EGeraeteGroessen, ByVal i_eRegisterTyp As CFDataProcessVent.ERegisterTyp)
        MyBase.New(New CDictObject(), New CFDataPVC(i_eGeraeteGroesse, i_eRegisterTyp))
        m_eGeraeteGroesse = i_eGeraeteGroesse
        m_eRegisterTyp = i_eRegisterTyp
    End Sub

#End Region 'Constructors / Destructors / Initializations

#Region " ICalculate Implementations "

    ''' <summary>
    ''' Only forwards to the base method, so the ICalculate call and the base call give the same
    ''' result.
    ''' </summary>
    Public Shadows Function ValidatePortfolio() As Boolean Implements ICalculate.ValidatePortfolio
        Return MyBase.ValidatePortfolio
    End Function

    ''' <summary>
    ''' Every read below goes to the dictionary made by the constructor, so repeated calls on one
    ''' instance share that dictionary.
    ''' </summary>
    Public Overridable Overloads Sub Calculate(ByVal i_oInput As CFInput) Implements ICalculate.Calculate

        ' Vertical backs Gtyp with Gtyp_AS and Horizontal with Gtyp_AH. Any other orientation adds
        ' no Gtyp, and an input that does not convert to EOrientation throws.
        Select Case CType(i_oInput.Input("AussenluftModul"), CCommon.EOrientation)
            Case CCommon.EOrientation.Vertical
                AddData("Gtyp", "Gtyp_AS")
            Case CCommon.EOrientation.Horizontal
                AddData("Gtyp", "Gtyp_AH")
        End Select

        AddHinweis("")

        AddDelimiter("Input Data")

        ' The copy has to come before the calculation steps, which look up inputs such as
        ' EingabeVolumenstrom and Medium in m_dicResults.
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
        ' Unlike the heating-only base, this variant also carries the register water content into
        ' the results.
        AddData("Wasserinhalt_Register")
        ' Exhaust-air humidity for heating is taken from room-air humidity, read from the
        ' just-copied inputs.
        m_dicResults.Add("Rh_Abluft_Heizen", m_dicResults.ValueDbl("Rh_Raumluft_Heizen"))

        'Berechnen: Volumenstrom
        AddDelimiter("Berechnung Volumenstrom")
        Dim oVolumenstromBase As New CFVolumenstromBase(m_dicResults, m_oData)
        ' Every later step reads Volumenstrom or Luftvolumenfaktor from here, so this step must
        ' stay ahead of them.
        oVolumenstromBase.Calculate(m_dicResults.ValueDbl("EingabeVolumenstrom"), _
            m_dicResults.ValueBool("VolumenstromNominalBenutzen"), True, "Volumenstrom", "Luftvolumenfaktor")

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
        ' Writes T_ZuluftPWT_Heizen and WRG_Leistung_Heizen, which the heating register and
        ' heating summary read.
        oPWTHeating.CalculateNoFreezing(m_dicResults.ValueDbl("V_Nenn"), _
                                        m_dicResults.ValueDbl("RWZ_Nom"), _
                                        m_dicResults.ValueDbl("RWZ_Ref"), _
                                        m_dicResults.ValueDbl("T_Aussenluft_Heizen"), _
                                        m_dicResults.ValueDbl("T_Abluft_Heizen"), _
                                        m_dicResults.ValueDbl("Rh_Abluft_Heizen"), _
                                        m_dicResults.ValueDbl("Volumenstrom"), _
                                        m_dicResults.ValueDbl("T_Raumluft_Heizen"), _
                                        "T_ZuluftPWT_Heizen", "RWZ_Heizen_Nom", "RWZ_Heizen", "WRG_Leistung_Heizen")

        'Berechnen: Register (Heizen)
        AddDelimiter("Berechnung Register (Heizen)")
        ' This heating register is built with device type PVC plus the stored size and register
        ' type, so CFDataPVC's data for that combination applies.
        Dim oRegisterHeating As New CFRegisterPVH(m_dicResults, m_oData, CCommon.EProcessVentDeviceTypes.PVC, m_eGeraeteGroesse, m_eRegisterTyp)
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
        ' Needs the heat-exchanger recovery power and the register's Heizleistung, so it must
        ' follow both.
        oLeistungsdatenHeating.Calculate(m_dicResults.ValueDbl("Volumenstrom"), _
                                         m_dicResults.ValueDbl("T_Aussenluft_Heizen"), _
                                         m_dicResults.ValueDbl("T_Raumluft_Heizen"), _
                                         m_dicResults.ValueDbl("WRG_Leistung_Heizen"), _
                                         m_dicResults.ValueDbl("Heizleistung"), _
                                         "InstallierteHeizleistung", "LueftungsWaermebedarf", _
                                         "EnergieRueckgewinnung_Heizen", "DeckungTransmission_Heizen")

        'Berechnen: Paralleler Warmluft Gegenstromwärmetauscher (Kühlen)
        AddDelimiter("Berechnung PWT (Kuehlen)")
        Dim oPWTCooling As New CFPWTCooling(m_dicResults, m_oData)
        ' The cooling chain reads none of the heating result keys named above, only inputs,
        ' generic data, Volumenstrom and this chain's own results. Its supply-air temperature,
        ' x_ZuluftPWT_Kuehlen and relative humidity go to the cooling register.
        oPWTCooling.Calculate(m_dicResults.ValueDbl("V_Nenn"), _
                              m_dicResults.ValueDbl("RWZ_Nom"), _
                              m_dicResults.ValueDbl("RWZ_Ref"), _
                              m_dicResults.ValueDbl("T_Aussenluft_Kuehlen"), _
                              m_dicResults.ValueDbl("Rh_Aussenluft_Kuehlen"), _
                              m_dicResults.ValueDbl("T_Abluft_Kuehlen"), _
                              m_dicResults.ValueDbl("Volumenstrom"), _
                              "T_ZuluftPWT_Kuehlen", "x_ZuluftPWT_Kuehlen", "Rh_ZuluftPWT_Kuehlen", _
                              "RWZ_Kuehlen", "WRG_Leistung_Kuehlen")

        'Berechnen: Register (Kuehlen)
        AddDelimiter("Berechnung Register (Kuehlen)")
        ' Built with False, device type PVC and the stored size and register type; it uses the
        ' state after the heat exchanger, the water temperatures and the same Medium as heating.
        Dim oRegisterCooling As New CFRegisterPVC(m_dicResults, m_oData, False, CCommon.EProcessVentDeviceTypes.PVC, m_eGeraeteGroesse, m_eRegisterTyp)
        ' Splits the cooling output into sensible and latent parts; the summary below reads both.
        oRegisterCooling.Calculate(m_dicResults.ValueDbl("V_Nenn"), _
                                   m_dicResults.ValueDbl("T_ZuluftPWT_Kuehlen"), _
                                   m_dicResults.ValueDbl("x_ZuluftPWT_Kuehlen"), _
                                   m_dicResults.ValueDbl("Rh_ZuluftPWT_Kuehlen"), _
                                   m_dicResults.ValueDbl("T_Vorlauf_Kuehlen"), _
                                   m_dicResults.ValueDbl("T_Ruecklauf_Kuehlen"), _
                                   m_dicResults.ValueDbl("T_Raumluft_Kuehlen"), _
                                   CType(m_dicResults.Value("Medium"), CCommon.EMedium), _
                                   m_dicResults.ValueDbl("Volumenstrom"), _
                                   m_dicResults.ValueDbl("Luftvolumenfaktor"), _
                                   "T_Zuluft_Kuehlen", "Rh_Zuluft_Kuehlen_Nom", "Kuehlleistung", _
                                   "Kuehlleistung_sensibel", "Kuehlleistung_latent", _
                                   "Kondensatmenge", "Wassermenge_Kuehlen", "Druckverlust_Kuehlen")

        'Berechnen: Leistungsdaten (Kuehlen)
        AddDelimiter("Berechnung Leistungsdaten (Kuehlen)")
        Dim oLeistungsdatenCooling As New CFLeistungsdatenCooling(m_dicResults, m_oData)
        ' Last step: it combines the cooling heat-recovery power with the sensible and latent
        ' register output.
        oLeistungsdatenCooling.Calculate(m_dicResults.ValueDbl("Volumenstrom"), _
                                         m_dicResults.ValueDbl("T_Aussenluft_Kuehlen"), _
                                         m_dicResults.ValueDbl("T_Raumluft_Kuehlen"), _
                                         m_dicResults.ValueDbl("WRG_Leistung_Kuehlen"), _
                                         m_dicResults.ValueDbl("Kuehlleistung_sensibel"), _
                                         m_dicResults.ValueDbl("Kuehlleistung_latent"), _
                                         "InstallierteKaelteleistung", "LueftungsKaeltebedarf_sensibel", _
                                         "EnergieRueckgewinnung_Kuehlen", "DeckungTransmission_Kuehlen")

    End Sub

#End Region 'ICalculate Implementations

End Class
