' Runs the complete LKW calculation for one device configuration. The constructor builds a
' CFDataLKW from size, ERueckwaermzahl value and register type. Calculate then fills one shared
' results dictionary in a fixed sequence. Each step object is built on that dictionary and
' m_oData, reads earlier entries through ValueDbl and gets the keys to write as string arguments.
' Volume flow feeds most later steps, each PWT step feeds its register, and the registers feed the
' performance steps, so the order of steps must be kept.
Option Strict On
Option Explicit On

Public Class CFCalculateLKWBase
    Inherits CFCalculateRoofVent
    Implements ICalculate

    Protected Const PWT_GROESSE As CFDataRoofVent.ERueckwaermzahl = CFDataRoofVent.ERueckwaermzahl.GROESSE_K1

    Public Sub New(ByVal i_eGeraeteGroesse As CFDataRoofVent.EGeraeteGroessen, ByVal i_eRWZahl As CFDataRoofVent.ERueckwaermzahl, ByVal i_eRegisterTyp As CFDataRoofVent.ERegisterTyp)
        ' The same three values also go into the inherited fields, because Calculate passes them
        ' on to CFRegisterLHW and CFRegisterLKW.
        MyBase.New(New CDictObject(), New CFDataLKW(i_eGeraeteGroesse, i_eRWZahl, i_eRegisterTyp))
        Me.m_eGeraeteGroesse = i_eGeraeteGroesse
        Me.m_eRWZahl = i_eRWZahl
        Me.m_eRegisterTyp = i_eRegisterTyp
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
        ' Copies every input entry into the results. Keys such as T_Aussenluft_Heizen,
        ' T_Vorlauf_Heizen, Rh_Raumluft_Heizen and Medium are read further down, but no step below
        ' writes them.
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

        ' The PWT heating step reads Rh_Abluft_Heizen, which is set here to the Rh_Raumluft_Heizen
        ' number; for example, an input of 40 makes both keys 40.
        m_dicResults.Add("Rh_Abluft_Heizen", m_dicResults.ValueDbl("Rh_Raumluft_Heizen"))

        ' Berechnung Volumenstrom (Generic Data)
        AddDelimiter("Berechnung Volumenstrom")
        ' Writes Volumenstrom, which the area, PWT, register, blow-out and performance steps all
        ' read.
        Dim oVolumenstromBase As CFVolumenstromBase = New CFVolumenstromBase(m_dicResults, Me.m_oData)
        oVolumenstromBase.Calculate("Volumenstrom")

        ' Berechnung Beaufschlagte Flaeche (Generic Data)
        AddDelimiter("Berechnung Beaufschlagte Flaeche")
        Dim oBeaufschlagteFlaeche As CFBeaufschlagteFlaecheBase = New CFBeaufschlagteFlaecheBase(m_dicResults, Me.m_oData)
        oBeaufschlagteFlaeche.Calculate(m_dicResults.ValueDbl("Volumenstrom"), "BeaufschlagteFlaeche")

        ' Berechnung Gewicht (Generic Data)
        AddDelimiter("Berechnung Gewicht")
        Dim oGewicht As CFGewichtBase = New CFGewichtBase(m_dicResults, Me.m_oData)
        oGewicht.Calculate("G_Gesamt")

        ' Berechnung Elektrische Leistung
        AddDelimiter("Berechnung Elektrische Leistung")
        Dim oElektrischeLeistung As CFElektrischeLeistungBase = New CFElektrischeLeistungBase(m_dicResults, Me.m_oData)
        oElektrischeLeistung.Calculate("dummy", "ElektrischeLeistung")

        ' Berechnung Schalldaten
        AddDelimiter("Berechnung Schalldaten")
        Dim oSchalldaten As CFSchalldatenBase = New CFSchalldatenBase(m_dicResults, Me.m_oData)
        oSchalldaten.Calculate("Schalldruck_Aussenluft", "Schalldruck_Fortluft", "Schalldruck_Abluft", "Schalldruck_Zuluft")

        ' Berechnung PWT im Heizen
        AddDelimiter("Berechnung PWT (Heizen)")
        Dim oPWTHeizen As CFPWTHeating = New CFPWTHeating(m_dicResults, Me.m_oData)
        ' Writes T_ZuluftPWT_Heizen and WRG_Leistung_Heizen, among others. The heating register
        ' reads the first of these and the heating performance step reads the last.
        oPWTHeizen.CalculateNoFreezing(m_dicResults.ValueDbl("V_Nenn"), m_dicResults.ValueDbl("RWZ_Nom"), m_dicResults.ValueDbl("RWZ_Ref"), m_dicResults.ValueDbl("T_Aussenluft_Heizen"), m_dicResults.ValueDbl("T_Abluft_Heizen"), m_dicResults.ValueDbl("Rh_Abluft_Heizen"), m_dicResults.ValueDbl("Volumenstrom"), m_dicResults.ValueDbl("T_Raumluft_Heizen"), "T_ZuluftPWT_Heizen", "RWZ_Heizen_Nom", "RWZ_Heizen", "WRG_Leistung_Heizen")

        ' Berechnung Register (Heizen)
        AddDelimiter("Berechnung Register (Heizen)")
        Dim oRegisterLHW As CFRegisterLHW = New CFRegisterLHW(m_dicResults, Me.m_oData, CCommon.ERoofVentDeviceTypes.LKW, m_eGeraeteGroesse, m_eRWZahl, m_eRegisterTyp)
        ' Writes T_Zuluft and Heizleistung. The stored Medium value goes through CType, which
        ' throws InvalidCastException if it can't convert to CCommon.EMedium.
        oRegisterLHW.Calculate(m_dicResults.ValueDbl("V_Nenn"), m_dicResults.ValueDbl("T_ZuluftPWT_Heizen"), m_dicResults.ValueDbl("T_Vorlauf_Heizen"), m_dicResults.ValueDbl("T_Ruecklauf_Heizen"), m_dicResults.ValueDbl("T_Raumluft_Heizen"), CType(m_dicResults.Value("Medium"), CCommon.EMedium), m_dicResults.ValueDbl("Volumenstrom"), "T_Zuluft", "Heizleistung", "Wassermenge_Heizen", "Druckverlust_Heizen")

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
        Dim oRegisterLKW As CFRegisterLKW = New CFRegisterLKW(m_dicResults, Me.m_oData, CCommon.ERoofVentDeviceTypes.LKW, m_eGeraeteGroesse, m_eRWZahl, m_eRegisterTyp)
        ' Reads the three PWT cooling outputs and the same Medium key used for heating. It writes
        ' Kuehlleistung_sensibel and Kuehlleistung_latent for the final step.
        oRegisterLKW.CalculateLKW(m_dicResults.ValueDbl("V_Nenn"), m_dicResults.ValueDbl("T_ZuluftPWT_Kuehlen"), m_dicResults.ValueDbl("x_ZuluftPWT_Kuehlen"), m_dicResults.ValueDbl("Rh_ZuluftPWT_Kuehlen"), m_dicResults.ValueDbl("T_Vorlauf_Kuehlen"), m_dicResults.ValueDbl("T_Ruecklauf_Kuehlen"), m_dicResults.ValueDbl("T_Raumluft_Kuehlen"), CType(m_dicResults.Value("Medium"), CCommon.EMedium), m_dicResults.ValueDbl("Volumenstrom"), "T_Zuluft_Kuehlen", "Rh_Zuluft_Kuehlen_Nom", "Kuehlleistung", "Kuehlleistung_sensibel", "Kuehlleistung_latent", "Kondensatmenge", "Wassermenge_Kuehlen", "Druckverlust_Kuehlen", "dummy")

        ' Berechnung Leistungsdaten (Kuehlen)
        AddDelimiter("Berechnung Leistungsdaten (Kuehlen)")
        Dim oLeistungsdatenKuehlen As CFLeistungsdatenCooling = New CFLeistungsdatenCooling(m_dicResults, Me.m_oData)
        ' Also reads WRG_Leistung_Kuehlen, so it must come after both cooling steps.
        oLeistungsdatenKuehlen.Calculate(m_dicResults.ValueDbl("Volumenstrom"), m_dicResults.ValueDbl("T_Aussenluft_Kuehlen"), m_dicResults.ValueDbl("T_Raumluft_Kuehlen"), m_dicResults.ValueDbl("WRG_Leistung_Kuehlen"), m_dicResults.ValueDbl("Kuehlleistung_sensibel"), m_dicResults.ValueDbl("Kuehlleistung_latent"), "InstallierteKaelteleistung", "LueftungsKaeltebedarf_sensibel", "EnergieRueckgewinnung_Kuehlen", "DeckungTransmission_Kuehlen")

    End Sub

End Class
