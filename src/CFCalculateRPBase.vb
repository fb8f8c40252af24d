' Runs a combined heating and cooling design for a heat-pump roof unit, which is selected by
' device size and heat-pump type, and writes every result into one shared dictionary. The
' heat-pump type goes into CFDataRP and also into m_eWPTyp, which both register steps receive.
' After the shared volume, area, weight, power and sound steps, the heating chain runs in full:
' exchanger, heat-pump heating register, outlet height and heating performance. The cooling chain
' follows with its own exchanger, cooling register and cooling performance. Each step reads keys
' that earlier steps were told to write, so the block order must be kept.
Imports Milazo.RenteRa.CFDataRoofVent

'--------------------------------------------------------------------------------------------
' Class CFCalculateRPBase
'--------------------------------------------------------------------------------------------
Public Class CFCalculateRPBase
    Inherits CFCalculateRoofVent
    Implements ICalculate

#Region " Constructor/Destructor "

    ''' <summary>
    ''' Stores size and heat-pump type after the base construction. m_eWPTyp is the value later
    ''' passed to CalculateRP on both register objects.
    ''' </summary>
    Public Sub New(ByVal i_eGeraeteGroesse As EGeraeteGroessen, ByVal i_eWPTyp As EWPTyp)
        MyBase.New(New CDictObject, New CFDataRP(i_eGeraeteGroesse, i_eWPTyp))
        m_eGeraeteGroesse = i_eGeraeteGroesse
        m_eWPTyp = i_eWPTyp
    End Sub

#End Region

#Region " Abstract Functions "

    ''' <summary>
    ''' Satisfies ICalculate by forwarding to the base implementation and adds no check of its own.
    ''' </summary>
    Public Function ValidatePortfolio() As Boolean Implements ICalculate.ValidatePortfolio
        Return MyBase.ValidatePortfolio()
    End Function

#End Region

#Region " Public/Shared Functions "

    ''' <summary>
    ''' Only adds entries to m_dicResults and never clears it, so a run depends on the dictionary
    ''' the constructor created.
    ''' </summary>
    Public Overridable Sub Calculate(ByVal i_oInput As CFInput) Implements ICalculate.Calculate

        AddData("Gtyp")

        AddHinweis("")

        AddDelimiter("Input Data")
        For Each Key As String In i_oInput.Input.Keys
            ' Each input key is copied unchanged. The heating and cooling steps read the outdoor,
            ' room and exhaust conditions for both modes from these entries, including
            ' Rh_Aussenluft_Kuehlen, so these names must be present.
            m_dicResults.Add(Key, i_oInput.Input(Key))
        Next

        AddDelimiter("Generic Data")
        AddData("V_Nenn")
        AddData("RWZ_Nom")
        AddData("RWZ_Ref")
        AddData("BeaufschlagteFlaeche_Nom")
        AddData("Geraeteabstand_min")
        AddData("Geraeteabstand_max")
        AddData("Wandabstand_min")
        AddData("Wandabstand_max")
        AddData("Anschlussleistung")
        AddData("Stromaufnahme_max")
        AddData("Spannung")
        AddData("Frequenz")
        ' The entries from here to Typ_Kaeltemittel describe the heat pump and refrigerant. No
        ' other calculation in this group adds them.
        AddData("Registerinhalt_Verdampfer")
        AddData("Schalldruckpegel_WP")
        AddData("Anschlussleistung_WP")
        AddData("Stromaufnahme_max_WP")
        AddData("Anlaufstrom_WP")
        AddData("Text_Anzahl_WP")
        AddData("G_WP")
        AddData("G_Kaeltemittel")
        AddData("Typ_Kaeltemittel")


        ' The heating exhaust humidity is set equal to the room humidity, so 40 becomes 40. This
        ' must come after the input copy and before the heating exchanger step reads it.
        m_dicResults.Add("Rh_Abluft_Heizen", m_dicResults.ValueDbl("Rh_Raumluft_Heizen"))

        '----------------------------------------------------------------------------------------
        ' Ausgabevolumenstrom auslegen
        AddDelimiter("Berechnung Volumenstrom")
        Dim oVS As New CFVolumenstromBase(m_dicResults, m_oData)
        ' Writes Volumenstrom and Luftvolumenfaktor, which every later step except the weight step
        ' reads, including both register steps and the cooling chain.
        oVS.Calculate(m_dicResults.ValueDbl("EingabeVolumenstrom"), m_dicResults.ValueBool("VolumenstromNominalBenutzen"), "Volumenstrom", "Luftvolumenfaktor")

        '----------------------------------------------------------------------------------------
        ' Beaufschlagte Flaeche ermitteln
        AddDelimiter("Berechnung Beaufschlagte Flaeche")
        Dim oBeaufschlagteFlaeche As New CFBeaufschlagteFlaecheBase(m_dicResults, m_oData)
        oBeaufschlagteFlaeche.Calculate(m_dicResults.ValueDbl("Volumenstrom"), "BeaufschlagteFlaeche")

        '----------------------------------------------------------------------------------------
        ' Gewicht ermitteln
        AddDelimiter("Berechnung Gewicht")
        Dim oGewicht As New CFGewichtBase(m_dicResults, m_oData)
        ' Weight depends only on the two silencer flags from the input.
        oGewicht.Calculate(m_dicResults.ValueBool("SchalldaempferAussen"), m_dicResults.ValueBool("SchalldaempferInnen"), "G_Gesamt")

        '----------------------------------------------------------------------------------------
        ' Berechnung der elektrischen Leistung
        AddDelimiter("Berechnung Elektrische Leistung")
        Dim oLeistung As New CFElektrischeLeistungBase(m_dicResults, m_oData)
        ' Power and sound both take the input pressure drops and silencer flags together with the
        ' air volume factor from the volume step.
        oLeistung.Calculate(m_dicResults.ValueDbl("dp_Zul"), m_dicResults.ValueDbl("dp_Abl"), _
                            m_dicResults.ValueBool("SchalldaempferAussen"), _
                            m_dicResults.ValueBool("SchalldaempferInnen"), _
                            m_dicResults.ValueDbl("Luftvolumenfaktor"), _
                            "ElektrischeLeistung")


        '----------------------------------------------------------------------------------------
        ' Summenschallpegel
        AddDelimiter("Berechnung Schalldaten")
        Dim oSchall As New CFSchalldatenBase(m_dicResults, m_oData)
        oSchall.Calculate(m_dicResults.ValueDbl("dp_Zul"), m_dicResults.ValueDbl("dp_Abl"), _
                          m_dicResults.ValueBool("SchalldaempferAussen"), _
                          m_dicResults.ValueBool("SchalldaempferInnen"), _
                          m_dicResults.ValueDbl("Luftvolumenfaktor"), _
                          "Schalldruck_Aussenluft", "Schalldruck_Fortluft", "Schalldruck_Abluft", "Schalldruck_Zuluft")

        '----------------------------------------------------------------------------------------
        ' Zuluft-Ausblas-Temperatur für die Ermittlung der Heizleistung holen
        AddDelimiter("Berechnung PWT (Heizen)")
        Dim oWT As New CFPWTHeating(m_dicResults, m_oData)
        ' Writes T_ZuluftPWT_Heizen for the heating register and WRG_Leistung_Heizen for the
        ' heating performance step.
        oWT.CalculateWithFreezing(m_dicResults.ValueDbl("V_Nenn"), m_dicResults.ValueDbl("RWZ_Nom"), m_dicResults.ValueDbl("RWZ_Ref"), m_dicResults.ValueDbl("T_Aussenluft_Heizen"), m_dicResults.ValueDbl("T_Abluft_Heizen"), m_dicResults.ValueDbl("Rh_Abluft_Heizen"), m_dicResults.ValueDbl("Volumenstrom"), m_dicResults.ValueDbl("Luftvolumenfaktor"), m_dicResults.ValueBool("Vereisungsschutz"), m_dicResults.ValueDbl("T_Raumluft_Heizen"), "T_ZuluftPWT_Heizen", "RWZ_Heizen_Nom", "RWZ_Heizen", "WRG_Leistung_Heizen")

        '----------------------------------------------------------------------------------------
        ' Anzahl Register auslegen (zuerst Heizregister)
        AddDelimiter("Berechnung Register (Heizen)")
        ' The heating register is designed before the cooling one. CalculateRP takes the heat-pump
        ' type and the outdoor temperature and no water temperatures or medium. It writes
        ' T_Zuluft, Heizleistung_WP, the heating electrical power and COP.
        Dim oRegisterH As New CFRegisterRH(m_dicResults, m_oData, m_eGeraeteGroesse, m_eRWZahl, m_eRegisterTyp)
        oRegisterH.CalculateRP(m_eWPTyp, m_dicResults.ValueDbl("V_Nenn"), m_dicResults.ValueDbl("T_ZuluftPWT_Heizen"), _
                               m_dicResults.ValueDbl("T_Aussenluft_Heizen"), m_dicResults.ValueDbl("Volumenstrom"), m_dicResults.ValueDbl("Luftvolumenfaktor"), _
                               "T_Zuluft", "Heizleistung_WP", "ElektrischeLeistung_Heizen_WP", "COP")

        '----------------------------------------------------------------------------------------
        ' Ausblashöhe Heizen
        AddDelimiter("Berechnung Ausblashoehe (Heizen)")
        Dim oAusblas As New CFAusblashoeheBase(m_dicResults, m_oData)
        ' Reads T_Zuluft from the heat-pump register step above, so it must follow that step.
        oAusblas.Calculate(m_dicResults.ValueDbl("Volumenstrom"), _
                          m_dicResults.ValueDbl("T_Raumluft_Heizen"), m_dicResults.ValueDbl("T_Zuluft"), _
                           "Ausblashoehe")

        '----------------------------------------------------------------------------------------
        ' Leistungsdaten Heizen
        AddDelimiter("Berechnung Leistungsdaten (Heizen)")
        Dim oLeistungHeating As New CFLeistungsdatenHeating(m_dicResults, m_oData)
        ' Uses Heizleistung_WP from the heat-pump register as the installed heating output, where
        ' the RH and R calculations use Heizleistung.
        oLeistungHeating.Calculate(m_dicResults.ValueDbl("Volumenstrom"), m_dicResults.ValueDbl("T_Aussenluft_Heizen"), m_dicResults.ValueDbl("T_Raumluft_Heizen"), _
                                 m_dicResults.ValueDbl("WRG_Leistung_Heizen"), m_dicResults.ValueDbl("Heizleistung_WP"), _
                                 "InstallierteHeizleistung", "LueftungsWaermebedarf", "EnergieRueckgewinnung_Heizen", "DeckungTransmission_Heizen")

        '----------------------------------------------------------------------------------------
        ' Zuluft-Ausblas-Temperatur für die Ermittlung der Kühlleistung holen
        AddDelimiter("Berechnung PWT (Kuehlen)")
        ' Runs after all heating steps. It writes the supply-air state after heat recovery under
        ' three keys: T_ZuluftPWT_Kuehlen, x_ZuluftPWT_Kuehlen and Rh_ZuluftPWT_Kuehlen. It also
        ' writes RWZ_Kuehlen and WRG_Leistung_Kuehlen.
        Dim oWTC As New CFPWTCooling(m_dicResults, m_oData)
        oWTC.Calculate(m_dicResults.ValueDbl("V_Nenn"), m_dicResults.ValueDbl("RWZ_Nom"), m_dicResults.ValueDbl("RWZ_Ref"), m_dicResults.ValueDbl("T_Aussenluft_Kuehlen"), m_dicResults.ValueDbl("Rh_Aussenluft_Kuehlen"), m_dicResults.ValueDbl("T_Abluft_Kuehlen"), m_dicResults.ValueDbl("Volumenstrom"), "T_ZuluftPWT_Kuehlen", "x_ZuluftPWT_Kuehlen", "Rh_ZuluftPWT_Kuehlen", "RWZ_Kuehlen", "WRG_Leistung_Kuehlen")

        '----------------------------------------------------------------------------------------
        ' Anzahl Register auslegen (Kuehlregister)
        AddDelimiter("Berechnung Register (Kuehlen)")
        ' The cooling register gets m_eRegisterTyp2, a separate field from the m_eRegisterTyp used
        ' for heating. It reads all three supply-air keys from the cooling exchanger plus the room
        ' and outdoor cooling conditions. It writes the sensible and latent cooling shares,
        ' condensate amount, electrical power and EER.
        Dim oRegisterC As New CFRegisterRC(m_dicResults, m_oData, m_eGeraeteGroesse, m_eRWZahl, m_eRegisterTyp2)
        oRegisterC.CalculateRP(m_eWPTyp, m_dicResults.ValueDbl("V_Nenn"), m_dicResults.ValueDbl("T_ZuluftPWT_Kuehlen"), m_dicResults.ValueDbl("x_ZuluftPWT_Kuehlen"), m_dicResults.ValueDbl("Rh_ZuluftPWT_Kuehlen"), m_dicResults.ValueDbl("T_Raumluft_Kuehlen"), m_dicResults.ValueDbl("T_Aussenluft_Kuehlen"), m_dicResults.ValueDbl("Rh_Aussenluft_Kuehlen"), m_dicResults.ValueDbl("Volumenstrom"), m_dicResults.ValueDbl("Luftvolumenfaktor"), "T_Zuluft_Kuehlen", "Rh_Zuluft_Kuehlen_Nom", "Kuehlleistung", "Kuehlleistung_sensibel", "Kuehlleistung_latent", "Kondensatmenge", "ElektrischeLeistung_Kuehlen_WP", "EER")

        '----------------------------------------------------------------------------------------
        ' Leistungsdaten Kuehlen
        AddDelimiter("Berechnung Leistungsdaten (Kuehlen)")
        Dim oLeistungKuehlen As New CFLeistungsdatenCooling(m_dicResults, m_oData)
        ' Runs last because it combines WRG_Leistung_Kuehlen from the cooling exchanger with the
        ' sensible and latent shares from the cooling register.
        oLeistungKuehlen.Calculate(m_dicResults.ValueDbl("Volumenstrom"), m_dicResults.ValueDbl("T_Aussenluft_Kuehlen"), m_dicResults.ValueDbl("T_Raumluft_Kuehlen"), _
                                 m_dicResults.ValueDbl("WRG_Leistung_Kuehlen"), m_dicResults.ValueDbl("Kuehlleistung_sensibel"), m_dicResults.ValueDbl("Kuehlleistung_latent"), _
                                 "InstallierteKaelteleistung", "LueftungsKaeltebedarf_sensibel", "EnergieRueckgewinnung_Kuehlen", "DeckungTransmission_Kuehlen")

    End Sub


#End Region


End Class
