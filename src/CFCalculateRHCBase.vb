' Runs the complete RHC calculation, where heating and cooling registers can be of different
' types. The constructor builds a CFDataRHC from size, ERueckwaermzahl value and both register
' types. Calculate fills one shared results dictionary step by step; each step object reads
' earlier entries through ValueDbl and writes the keys named in its string arguments. The volume
' step turns the entered flow into Volumenstrom and Luftvolumenfaktor, and almost every later step
' takes these. The PWT results feed the registers, and the register results feed the performance
' steps, so the sequence must be kept.
Option Strict On
Option Explicit On

Public Class CFCalculateRHCBase
    Inherits CFCalculateRoofVent
    Implements ICalculate

    Public Sub New(ByVal i_eGeraeteGroesse As CFDataRoofVent.EGeraeteGroessen, ByVal i_eRWZahl As CFDataRoofVent.ERueckwaermzahl, ByVal i_eRegisterTyp As CFDataRoofVent.ERegisterTyp, ByVal i_eRegisterTyp2 As CFDataRoofVent.ERegisterTyp)
        ' All four values also go into inherited fields. Calculate passes m_eRegisterTyp to the
        ' heating register and m_eRegisterTyp2 to the cooling register, so for TYP_B then TYP_D,
        ' heating uses B and cooling uses D.
        MyBase.New(New CDictObject(), New CFDataRHC(i_eGeraeteGroesse, i_eRWZahl, i_eRegisterTyp, i_eRegisterTyp2))
        Me.m_eGeraeteGroesse = i_eGeraeteGroesse
        Me.m_eRWZahl = i_eRWZahl
        Me.m_eRegisterTyp = i_eRegisterTyp
        Me.m_eRegisterTyp2 = i_eRegisterTyp2
    End Sub

    ''' <summary>
    ''' Forwards to the inherited check so that it also serves as the ICalculate member.
    ''' </summary>
    Public Overloads Function ValidatePortfolio() As Boolean Implements ICalculate.ValidatePortfolio
        Return MyBase.ValidatePortfolio
    End Function

    Public Overridable Overloads Sub Calculate(ByVal i_oInput As CFInput) Implements ICalculate.Calculate

        ' generic
        AddData("Gtyp")
        AddHinweis("")

        AddDelimiter("Input Data")
        ' Copies every input entry into the results. Keys such as EingabeVolumenstrom,
        ' Vereisungsschutz, the silencer flags, dp_Zul, Medium and Medium_Kuehlen are read below
        ' but written by no step here.
        For Each key As String In i_oInput.Input.Keys
            m_dicResults.Add(key, i_oInput.Input(key))
        Next

        AddDelimiter("Generic Data")
        ' Both PWT steps and both register steps read V_Nenn, RWZ_Nom and RWZ_Ref back, so these
        ' must be added before those calls.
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
        ' Unlike the LKW flow, separate heating and cooling water contents are added as well,
        ' matching the two register types.
        AddData("Wasserinhalt_Register_Heizen")
        AddData("Wasserinhalt_Register_Kuehlen")

        ' The PWT heating step reads Rh_Abluft_Heizen, which is set here to the Rh_Raumluft_Heizen
        ' number; for example, an input of 45 makes both keys 45.
        m_dicResults.Add("Rh_Abluft_Heizen", m_dicResults.ValueDbl("Rh_Raumluft_Heizen"))

        ' Berechnung Volumenstrom (Generic Data)
        AddDelimiter("Berechnung Volumenstrom")
        Dim oVolumenstromBase As CFVolumenstromBase = New CFVolumenstromBase(m_dicResults, Me.m_oData)
        ' Takes the entered flow and the VolumenstromNominalBenutzen flag and writes Volumenstrom
        ' and Luftvolumenfaktor. The later steps read both, so this step must run first.
        oVolumenstromBase.Calculate(m_dicResults.ValueDbl("EingabeVolumenstrom"), m_dicResults.ValueBool("VolumenstromNominalBenutzen"), "Volumenstrom", "Luftvolumenfaktor")

        ' Berechnung Beaufschlagte Flaeche (Generic Data)
        AddDelimiter("Berechnung Beaufschlagte Flaeche")
        Dim oBeaufschlagteFlaeche As CFBeaufschlagteFlaecheBase = New CFBeaufschlagteFlaecheBase(m_dicResults, Me.m_oData)
        oBeaufschlagteFlaeche.Calculate(m_dicResults.ValueDbl("Volumenstrom"), "BeaufschlagteFlaeche")

        ' Berechnung Gewicht (Generic Data)
        AddDelimiter("Berechnung Gewicht")
        Dim oGewicht As CFGewichtBase = New CFGewichtBase(m_dicResults, Me.m_oData)
        ' The weight depends on the two silencer flags taken from the input.
        oGewicht.Calculate(m_dicResults.ValueBool("SchalldaempferAussen"), m_dicResults.ValueBool("SchalldaempferInnen"), "G_Gesamt")

        ' Berechnung Elektrische Leistung
        AddDelimiter("Berechnung Elektrische Leistung")
        Dim oElektrischeLeistung As CFElektrischeLeistungBase = New CFElektrischeLeistungBase(m_dicResults, Me.m_oData)
        ' Reads the pressure values, the silencer flags and Luftvolumenfaktor written by the
        ' volume step.
        oElektrischeLeistung.Calculate(m_dicResults.ValueDbl("dp_Zul"), m_dicResults.ValueDbl("dp_Abl"), m_dicResults.ValueBool("SchalldaempferAussen"), m_dicResults.ValueBool("SchalldaempferInnen"), m_dicResults.ValueDbl("Luftvolumenfaktor"), "ElektrischeLeistung")

        ' Berechnung Schalldaten
        AddDelimiter("Berechnung Schalldaten")
        Dim oSchalldaten As CFSchalldatenBase = New CFSchalldatenBase(m_dicResults, Me.m_oData)
        ' Takes the same inputs as the electrical step and writes the four sound pressure keys.
        oSchalldaten.Calculate(m_dicResults.ValueDbl("dp_Zul"), m_dicResults.ValueDbl("dp_Abl"), m_dicResults.ValueBool("SchalldaempferAussen"), m_dicResults.ValueBool("SchalldaempferInnen"), m_dicResults.ValueDbl("Luftvolumenfaktor"), "Schalldruck_Aussenluft", "Schalldruck_Fortluft", "Schalldruck_Abluft", "Schalldruck_Zuluft")

        ' Berechnung PWT im Heizen
        AddDelimiter("Berechnung PWT (Heizen)")
        Dim oPWTHeizen As CFPWTHeating = New CFPWTHeating(m_dicResults, Me.m_oData)
        ' This variant also gets Luftvolumenfaktor and the Vereisungsschutz flag. It writes
        ' T_ZuluftPWT_Heizen and WRG_Leistung_Heizen for the steps that follow.
        oPWTHeizen.CalculateWithFreezing(m_dicResults.ValueDbl("V_Nenn"), m_dicResults.ValueDbl("RWZ_Nom"), m_dicResults.ValueDbl("RWZ_Ref"), m_dicResults.ValueDbl("T_Aussenluft_Heizen"), m_dicResults.ValueDbl("T_Abluft_Heizen"), m_dicResults.ValueDbl("Rh_Abluft_Heizen"), m_dicResults.ValueDbl("Volumenstrom"), m_dicResults.ValueDbl("Luftvolumenfaktor"), m_dicResults.ValueBool("Vereisungsschutz"), m_dicResults.ValueDbl("T_Raumluft_Heizen"), "T_ZuluftPWT_Heizen", "RWZ_Heizen_Nom", "RWZ_Heizen", "WRG_Leistung_Heizen")

        ' Berechnung Register (Heizen)
        AddDelimiter("Berechnung Register (Heizen)")
        ' The variable name says LHW but holds a CFRegisterRH, built with the heating register
        ' type m_eRegisterTyp.
        Dim oRegisterLHW As CFRegisterRH = New CFRegisterRH(m_dicResults, Me.m_oData, m_eGeraeteGroesse, m_eRWZahl, m_eRegisterTyp)
        ' Writes T_Zuluft and Heizleistung. CType throws InvalidCastException if the stored Medium
        ' value can't convert to CCommon.EMedium.
        oRegisterLHW.Calculate(m_dicResults.ValueDbl("V_Nenn"), m_dicResults.ValueDbl("T_ZuluftPWT_Heizen"), m_dicResults.ValueDbl("T_Vorlauf_Heizen"), m_dicResults.ValueDbl("T_Ruecklauf_Heizen"), m_dicResults.ValueDbl("T_Raumluft_Heizen"), CType(m_dicResults.Value("Medium"), CCommon.EMedium), m_dicResults.ValueDbl("Volumenstrom"), m_dicResults.ValueDbl("Luftvolumenfaktor"), "T_Zuluft", "Heizleistung", "Wassermenge_Heizen", "Druckverlust_Heizen")

        ' Berechnung Ausblashoehe (Heizen)
        AddDelimiter("Berechnung Ausblashoehe (Heizen)")
        Dim oAusblashoehe As CFAusblashoeheBase = New CFAusblashoeheBase(m_dicResults, Me.m_oData)
        ' Reads T_Zuluft from the heating register, so it must follow that step.
        oAusblashoehe.Calculate(m_dicResults.ValueDbl("Volumenstrom"), m_dicResults.ValueDbl("T_Raumluft_Heizen"), m_dicResults.ValueDbl("T_Zuluft"), "Ausblashoehe")

        ' Berechnung Leistungsdaten (Heizen)
        AddDelimiter("Berechnung Leistungsdaten (Heizen)")
        Dim oLeistungsdatenHeizen As CFLeistungsdatenHeating = New CFLeistungsdatenHeating(m_dicResults, Me.m_oData)
        ' Combines WRG_Leistung_Heizen from the PWT step with Heizleistung from the register.
        oLeistungsdatenHeizen.Calculate(m_dicResults.ValueDbl("Volumenstrom"), m_dicResults.ValueDbl("T_Aussenluft_Heizen"), m_dicResults.ValueDbl("T_Raumluft_Heizen"), m_dicResults.ValueDbl("WRG_Leistung_Heizen"), m_dicResults.ValueDbl("Heizleistung"), "InstallierteHeizleistung", "LueftungsWaermebedarf", "EnergieRueckgewinnung_Heizen", "DeckungTransmission_Heizen")

        ' Berechnung PWT im Kuehlen
        AddDelimiter("Berechnung PWT (Kuehlen)")
        Dim oPWTKuehlen As CFPWTCooling = New CFPWTCooling(m_dicResults, Me.m_oData)
        ' Reads no heating result. It writes the outlet temperature, x and Rh that the cooling
        ' register reads next.
        oPWTKuehlen.Calculate(m_dicResults.ValueDbl("V_Nenn"), m_dicResults.ValueDbl("RWZ_Nom"), m_dicResults.ValueDbl("RWZ_Ref"), m_dicResults.ValueDbl("T_Aussenluft_Kuehlen"), m_dicResults.ValueDbl("Rh_Aussenluft_Kuehlen"), m_dicResults.ValueDbl("T_Abluft_Kuehlen"), m_dicResults.ValueDbl("Volumenstrom"), "T_ZuluftPWT_Kuehlen", "x_ZuluftPWT_Kuehlen", "Rh_ZuluftPWT_Kuehlen", "RWZ_Kuehlen", "WRG_Leistung_Kuehlen")

        ' Berechnung Register (Kuehlen)
        AddDelimiter("Berechnung Register (Kuehlen)")
        ' Built with m_eRegisterTyp2, so the cooling register type can differ from the heating
        ' one.
        Dim oRegisterRC As CFRegisterRC = New CFRegisterRC(m_dicResults, Me.m_oData, m_eGeraeteGroesse, m_eRWZahl, m_eRegisterTyp2)
        ' Uses Medium_Kuehlen instead of Medium, so the heating and cooling circuits can name
        ' different media. It writes Kuehlleistung_sensibel and Kuehlleistung_latent.
        oRegisterRC.Calculate(m_dicResults.ValueDbl("V_Nenn"), m_dicResults.ValueDbl("T_ZuluftPWT_Kuehlen"), m_dicResults.ValueDbl("x_ZuluftPWT_Kuehlen"), m_dicResults.ValueDbl("Rh_ZuluftPWT_Kuehlen"), m_dicResults.ValueDbl("T_Vorlauf_Kuehlen"), m_dicResults.ValueDbl("T_Ruecklauf_Kuehlen"), m_dicResults.ValueDbl("T_Raumluft_Kuehlen"), CType(m_dicResults.Value("Medium_Kuehlen"), CCommon.EMedium), m_dicResults.ValueDbl("Volumenstrom"), m_dicResults.ValueDbl("Luftvolumenfaktor"), "T_Zuluft_Kuehlen", "Rh_Zuluft_Kuehlen_Nom", "Kuehlleistung", "Kuehlleistung_sensibel", "Kuehlleistung_latent", "Kondensatmenge", "Wassermenge_Kuehlen", "Druckverlust_Kuehlen")

        ' Berechnung Leistungsdaten (Kuehlen)
        AddDelimiter("Berechnung Leistungsdaten (Kuehlen)")
        Dim oLeistungsdatenKuehlen As CFLeistungsdatenCooling = New CFLeistungsdatenCooling(m_dicResults, Me.m_oData)
        ' Reads both cooling capacity parts and WRG_Leistung_Kuehlen, so it must come after both
        ' cooling steps.
        oLeistungsdatenKuehlen.Calculate(m_dicResults.ValueDbl("Volumenstrom"), m_dicResults.ValueDbl("T_Aussenluft_Kuehlen"), m_dicResults.ValueDbl("T_Raumluft_Kuehlen"), m_dicResults.ValueDbl("WRG_Leistung_Kuehlen"), m_dicResults.ValueDbl("Kuehlleistung_sensibel"), m_dicResults.ValueDbl("Kuehlleistung_latent"), "InstallierteKaelteleistung", "LueftungsKaeltebedarf_sensibel", "EnergieRueckgewinnung_Kuehlen", "DeckungTransmission_Kuehlen")

    End Sub


End Class
