' Runs a complete result calculation for one EGeraeteGroessen, ERueckwaermzahl and ERegisterTyp
' combination and writes everything into one results dictionary. The constructor gives the base a
' new CDictObject and a CFDataRC built from the three values, and keeps the values for the
' register steps. Calculate copies the input, adds table data, then runs sub-calculators in a
' fixed order. They all share m_dicResults and m_oData, and each reads keys that earlier steps
' wrote, so a step must stay after every step whose output it reads.
Option Explicit On
Option Strict On



Public Class CFCalculateRCBase
    Inherits CFCalculateRoofVent

    Implements ICalculate

#Region " Constructor "
    ''' <summary>
    ''' The three values are kept in fields because the CFRegisterRH and CFRegisterRC steps receive
    ''' them as arguments; the other steps get only m_oData.
    ''' </summary>
    Public Sub New(ByVal i_eGeraeteGroesse As CFDataRoofVent.EGeraeteGroessen, ByVal i_eRWZahl As CFDataRoofVent.ERueckwaermzahl, ByVal i_eRegisterTyp As CFDataRoofVent.ERegisterTyp)
        MyBase.New(New CDictObject(), New CFDataRC(i_eGeraeteGroesse, i_eRWZahl, i_eRegisterTyp))
        m_eGeraeteGroesse = i_eGeraeteGroesse
        m_eRWZahl = i_eRWZahl
        m_eRegisterTyp = i_eRegisterTyp
    End Sub
#End Region

#Region " Public Methoden "
    ''' <summary>
    ''' Shadows the base method so it can be declared as the ICalculate implementation; it only
    ''' forwards to the base version.
    ''' </summary>
    Public Shadows Function ValidatePortfolio() As Boolean Implements ICalculate.ValidatePortfolio
        Return MyBase.ValidatePortfolio()
    End Function

    ''' <summary>
    ''' The chain runs like this: the Volumenstrom step writes Volumenstrom and Luftvolumenfaktor
    ''' for most later steps. CFPWTHeating writes T_ZuluftPWT_Heizen for CFRegisterRH, which writes
    ''' T_Zuluft and Heizleistung for the Ausblashoehe and heating Leistungsdaten steps.
    ''' CFPWTCooling feeds CFRegisterRC, whose sensible and latent outputs feed the last step.
    ''' </summary>
    Public Overridable Overloads Sub Calculate(ByVal i_oInput As CFInput) Implements ICalculate.Calculate
        AddData("Gtyp")
        AddHinweis("")

        AddDelimiter("Input Data")
        ' Every input entry is copied under its own key. Later lookups such as
        ' EingabeVolumenstrom, dp_Zul, Medium and the temperature keys are read from m_dicResults
        ' by name, and none of them is written by an earlier step.
        For Each strKey As String In i_oInput.Input.Keys
            m_dicResults.Add(strKey, i_oInput.Input(strKey))
        Next

        AddDelimiter("Generic Data")
        ' V_Nenn, RWZ_Nom and RWZ_Ref are read back from m_dicResults by the PWT and register
        ' steps, so these calls must precede those steps.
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
        AddData("Wasserinhalt_Register")

        ' Rh_Abluft_Heizen is set from Rh_Raumluft_Heizen, which must already be in m_dicResults
        ' from the input copy; CFPWTHeating reads it under the new key.
        m_dicResults.Add("Rh_Abluft_Heizen", m_dicResults.ValueDbl("Rh_Raumluft_Heizen"))

        AddDelimiter("Berechnung Volumenstrom")
        Dim oCalcVolumenstrom As New CFVolumenstromBase(m_dicResults, m_oData)
        oCalcVolumenstrom.Calculate(m_dicResults.ValueDbl("EingabeVolumenstrom"), m_dicResults.ValueBool("VolumenstromNominalBenutzen"), "Volumenstrom", "Luftvolumenfaktor")

        AddDelimiter("Berechnung Beaufschlagte Flaeche")
        Dim oCalcBeaufschlagteFlaeche As New CFBeaufschlagteFlaecheBase(m_dicResults, m_oData)
        oCalcBeaufschlagteFlaeche.Calculate(m_dicResults.ValueDbl("Volumenstrom"), "BeaufschlagteFlaeche")

        AddDelimiter("Berechnung Gewicht")
        Dim oCalcGewicht As New CFGewichtBase(m_dicResults, m_oData)
        oCalcGewicht.Calculate(m_dicResults.ValueBool("SchalldaempferAussen"), m_dicResults.ValueBool("SchalldaempferInnen"), "G_Gesamt")

        AddDelimiter("Berechnung Elektrische Leistung")
        Dim oCalcElLeist As New CFElektrischeLeistungBase(m_dicResults, m_oData)
        ' Uses the six-argument CFElektrischeLeistungBase overload, with separate dp_Zul and
        ' dp_Abl values and both Schalldaempfer flags.
        oCalcElLeist.Calculate(m_dicResults.ValueDbl("dp_Zul"), m_dicResults.ValueDbl("dp_Abl"), m_dicResults.ValueBool("SchalldaempferAussen"), m_dicResults.ValueBool("SchalldaempferInnen"), m_dicResults.ValueDbl("Luftvolumenfaktor"), "ElektrischeLeistung")

        AddDelimiter("Berechnung Schalldaten")
        Dim oCalcSchalldaten As New CFSchalldatenBase(m_dicResults, m_oData)
        oCalcSchalldaten.Calculate(m_dicResults.ValueDbl("dp_Zul"), m_dicResults.ValueDbl("dp_Abl"), m_dicResults.ValueBool("SchalldaempferAussen"), m_dicResults.ValueBool("SchalldaempferInnen"), m_dicResults.ValueDbl("Luftvolumenfaktor"), "Schalldruck_Aussenluft", "Schalldruck_Fortluft", "Schalldruck_Abluft", "Schalldruck_Zuluft")

        AddDelimiter("Berechnung PWT (Heizen)")
        Dim oCalcPWTHeizen As New CFPWTHeating(m_dicResults, m_oData)
        ' Also takes the Vereisungsschutz flag and T_Raumluft_Heizen. The last four strings name
        ' the keys written, and T_ZuluftPWT_Heizen and WRG_Leistung_Heizen are read by the
        ' following steps.
        oCalcPWTHeizen.CalculateWithFreezing(m_dicResults.ValueDbl("V_Nenn"), m_dicResults.ValueDbl("RWZ_Nom"), m_dicResults.ValueDbl("RWZ_Ref"), m_dicResults.ValueDbl("T_Aussenluft_Heizen"), m_dicResults.ValueDbl("T_Abluft_Heizen"), m_dicResults.ValueDbl("Rh_Abluft_Heizen"), m_dicResults.ValueDbl("Volumenstrom"), m_dicResults.ValueDbl("Luftvolumenfaktor"), m_dicResults.ValueBool("Vereisungsschutz"), m_dicResults.ValueDbl("T_Raumluft_Heizen"), "T_ZuluftPWT_Heizen", "RWZ_Heizen_Nom", "RWZ_Heizen", "WRG_Leistung_Heizen")

        AddDelimiter("Berechnung Register (Heizen)")
        Dim oCalcRHeizen As New CFRegisterRH(m_dicResults, m_oData, m_eGeraeteGroesse, m_eRWZahl, m_eRegisterTyp)
        ' Medium is read with Value rather than ValueDbl and cast to CCommon.EMedium, a cast
        ' Option Strict requires to be explicit.
        oCalcRHeizen.Calculate(m_dicResults.ValueDbl("V_Nenn"), m_dicResults.ValueDbl("T_ZuluftPWT_Heizen"), m_dicResults.ValueDbl("T_Vorlauf_Heizen"), m_dicResults.ValueDbl("T_Ruecklauf_Heizen"), m_dicResults.ValueDbl("T_Raumluft_Heizen"), CType(m_dicResults.Value("Medium"), CCommon.EMedium), m_dicResults.ValueDbl("Volumenstrom"), m_dicResults.ValueDbl("Luftvolumenfaktor"), "T_Zuluft", "Heizleistung", "Wassermenge_Heizen", "Druckverlust_Heizen")

        AddDelimiter("Berechnung Ausblashoehe (Heizen)")
        Dim oCalcAusblashoeheHeizen As New CFAusblashoeheBase(m_dicResults, m_oData)
        oCalcAusblashoeheHeizen.Calculate(m_dicResults.ValueDbl("Volumenstrom"), m_dicResults.ValueDbl("T_Raumluft_Heizen"), m_dicResults.ValueDbl("T_Zuluft"), "Ausblashoehe")

        AddDelimiter("Berechnung Leistungsdaten (Heizen)")
        Dim oCalcLeistungHeizen As New CFLeistungsdatenHeating(m_dicResults, m_oData)
        oCalcLeistungHeizen.Calculate(m_dicResults.ValueDbl("Volumenstrom"), m_dicResults.ValueDbl("T_Aussenluft_Heizen"), m_dicResults.ValueDbl("T_Raumluft_Heizen"), m_dicResults.ValueDbl("WRG_Leistung_Heizen"), m_dicResults.ValueDbl("Heizleistung"), "InstallierteHeizleistung", "LueftungsWaermebedarf", "EnergieRueckgewinnung_Heizen", "DeckungTransmission_Heizen")

        AddDelimiter("Berechnung PWT (Kuehlen)")
        Dim oCalcPWTKuehlen As New CFPWTCooling(m_dicResults, m_oData)
        ' Writes T_ZuluftPWT_Kuehlen, x_ZuluftPWT_Kuehlen and Rh_ZuluftPWT_Kuehlen, which
        ' CFRegisterRC reads next, and WRG_Leistung_Kuehlen for the last step.
        oCalcPWTKuehlen.Calculate(m_dicResults.ValueDbl("V_Nenn"), m_dicResults.ValueDbl("RWZ_Nom"), m_dicResults.ValueDbl("RWZ_Ref"), m_dicResults.ValueDbl("T_Aussenluft_Kuehlen"), m_dicResults.ValueDbl("Rh_Aussenluft_Kuehlen"), m_dicResults.ValueDbl("T_Abluft_Kuehlen"), m_dicResults.ValueDbl("Volumenstrom"), "T_ZuluftPWT_Kuehlen", "x_ZuluftPWT_Kuehlen", "Rh_ZuluftPWT_Kuehlen", "RWZ_Kuehlen", "WRG_Leistung_Kuehlen")

        AddDelimiter("Berechnung Register (Kuehlen)")
        Dim oCalcRKuehlen As New CFRegisterRC(m_dicResults, m_oData, m_eGeraeteGroesse, m_eRWZahl, m_eRegisterTyp)
        oCalcRKuehlen.Calculate(m_dicResults.ValueDbl("V_Nenn"), m_dicResults.ValueDbl("T_ZuluftPWT_Kuehlen"), m_dicResults.ValueDbl("x_ZuluftPWT_Kuehlen"), m_dicResults.ValueDbl("Rh_ZuluftPWT_Kuehlen"), m_dicResults.ValueDbl("T_Vorlauf_Kuehlen"), m_dicResults.ValueDbl("T_Ruecklauf_Kuehlen"), m_dicResults.ValueDbl("T_Raumluft_Kuehlen"), CType(m_dicResults.Value("Medium"), CCommon.EMedium), m_dicResults.ValueDbl("Volumenstrom"), m_dicResults.ValueDbl("Luftvolumenfaktor"), "T_Zuluft_Kuehlen", "Rh_Zuluft_Kuehlen_Nom", "Kuehlleistung", "Kuehlleistung_sensibel", "Kuehlleistung_latent", "Kondensatmenge", "Wassermenge_Kuehlen", "Druckverlust_Kuehlen")

        AddDelimiter("Berechnung Leistungsdaten (Kuehlen)")
        Dim oCalcLeistungKuehlen As New CFLeistungsdatenCooling(m_dicResults, m_oData)
        oCalcLeistungKuehlen.Calculate(m_dicResults.ValueDbl("Volumenstrom"), m_dicResults.ValueDbl("T_Aussenluft_Kuehlen"), m_dicResults.ValueDbl("T_Raumluft_Kuehlen"), m_dicResults.ValueDbl("WRG_Leistung_Kuehlen"), m_dicResults.ValueDbl("Kuehlleistung_sensibel"), m_dicResults.ValueDbl("Kuehlleistung_latent"), "InstallierteKaelteleistung", "LueftungsKaeltebedarf_sensibel", "EnergieRueckgewinnung_Kuehlen", "DeckungTransmission_Kuehlen")
    End Sub
#End Region

End Class
