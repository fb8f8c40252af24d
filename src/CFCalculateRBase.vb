' Runs the complete heating design for one roof unit variant, which is selected by device size and
' heat-recovery figure, and fills one shared result dictionary step by step. The constructor
' passes a fresh CDictObject and a CFDataR built from the same two enums to the base class.
' Calculate first copies the header and generic entries and every input value. It then runs a
' fixed chain of step objects, each given the same m_dicResults and m_oData. Every step reads keys
' that earlier steps were told to write, so the block order is also the dependency order: air
' volume, exchanger, register, outlet height, and last the performance figures.
Imports Milazo.RenteRa.CFDataRoofVent

'--------------------------------------------------------------------------------------------
' Class CFCalculateRBase
'--------------------------------------------------------------------------------------------
Public Class CFCalculateRBase
    Inherits CFCalculateRoofVent
    Implements ICalculate

#Region " Constructor/Destructor "

    ''' <summary>
    ''' Both enums are used to build the data object and are also kept in fields, because the
    ''' register step later receives them again.
    ''' </summary>
    Public Sub New(ByVal i_eGeraeteGroesse As EGeraeteGroessen, ByVal i_eRWZahl As ERueckwaermzahl)
        MyBase.New(New CDictObject, New CFDataR(i_eGeraeteGroesse, i_eRWZahl))
        m_eGeraeteGroesse = i_eGeraeteGroesse
        m_eRWZahl = i_eRWZahl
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

        ' The device type entry is added first, ahead of the note, the delimiters and the input
        ' section.
        AddData("Gtyp")

        AddHinweis("")

        AddDelimiter("Input Data")
        ' Each input key is copied unchanged and without filtering. Later steps read parameters
        ' such as EingabeVolumenstrom, dp_Zul, Vereisungsschutz and Medium from these entries, so
        ' the input has to supply them under exactly these names.
        For Each Key As String In i_oInput.Input.Keys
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


        ' The heating exhaust humidity is set equal to the room humidity, so a Rh_Raumluft_Heizen
        ' of 40 becomes a Rh_Abluft_Heizen of 40. This must run after the input copy, which
        ' supplies the room value, and before the exchanger step, which reads the exhaust value.
        m_dicResults.Add("Rh_Abluft_Heizen", m_dicResults.ValueDbl("Rh_Raumluft_Heizen"))

        '----------------------------------------------------------------------------------------
        ' Ausgabevolumenstrom auslegen
        AddDelimiter("Berechnung Volumenstrom")
        Dim oVS As New CFVolumenstromBase(m_dicResults, m_oData)
        ' Writes Volumenstrom and Luftvolumenfaktor under the two key names given. Every later
        ' step except the weight step reads at least one of them, so this block has to stay first.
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
        ' Weight depends only on the two silencer flags from the input and on no earlier result.
        oGewicht.Calculate(m_dicResults.ValueBool("SchalldaempferAussen"), m_dicResults.ValueBool("SchalldaempferInnen"), "G_Gesamt")

        '----------------------------------------------------------------------------------------
        ' Berechnung der elektrischen Leistung
        AddDelimiter("Berechnung Elektrische Leistung")
        Dim oLeistung As New CFElektrischeLeistungBase(m_dicResults, m_oData)
        ' Electrical power and the sound step below take the same five arguments: both pressure
        ' drops and both silencer flags from the input, and the air volume factor from the volume
        ' step.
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
        ' Besides the supply temperature, this step writes RWZ_Heizen_Nom, RWZ_Heizen and
        ' WRG_Leistung_Heizen. The last of these is read again by the performance step. The input
        ' flag Vereisungsschutz is passed straight through to the step.
        Dim oWT As New CFPWTHeating(m_dicResults, m_oData)
        ' T_ZuluftPWT_Heizen from this step is the air inlet temperature for the register.
        oWT.CalculateWithFreezing(m_dicResults.ValueDbl("V_Nenn"), m_dicResults.ValueDbl("RWZ_Nom"), m_dicResults.ValueDbl("RWZ_Ref"), m_dicResults.ValueDbl("T_Aussenluft_Heizen"), m_dicResults.ValueDbl("T_Abluft_Heizen"), m_dicResults.ValueDbl("Rh_Abluft_Heizen"), m_dicResults.ValueDbl("Volumenstrom"), m_dicResults.ValueDbl("Luftvolumenfaktor"), m_dicResults.ValueBool("Vereisungsschutz"), m_dicResults.ValueDbl("T_Raumluft_Heizen"), "T_ZuluftPWT_Heizen", "RWZ_Heizen_Nom", "RWZ_Heizen", "WRG_Leistung_Heizen")

        '----------------------------------------------------------------------------------------
        ' Anzahl Register auslegen (nur Heizen)
        AddDelimiter("Berechnung Register (Heizen)")
        ' CFRegisterR gets the size and heat-recovery figure but no register type. Its T_Zuluft
        ' and Heizleistung outputs feed the outlet height and performance steps. Medium is
        ' converted with CType, which throws InvalidCastException if the stored value cannot be
        ' converted to CCommon.EMedium.
        Dim oRegister As New CFRegisterR(m_dicResults, m_oData, m_eGeraeteGroesse, m_eRWZahl)
        oRegister.Calculate(m_dicResults.ValueDbl("V_Nenn"), m_dicResults.ValueDbl("T_ZuluftPWT_Heizen"), _
                            m_dicResults.ValueDbl("T_Vorlauf_Heizen"), m_dicResults.ValueDbl("T_Ruecklauf_Heizen"), _
                            m_dicResults.ValueDbl("T_Raumluft_Heizen"), CType(m_dicResults.Value("Medium"), CCommon.EMedium), _
                            m_dicResults.ValueDbl("Volumenstrom"), m_dicResults.ValueDbl("Luftvolumenfaktor"), _
                           "T_Zuluft", "Heizleistung", "Wassermenge_Heizen", "Druckverlust_Heizen")

        '----------------------------------------------------------------------------------------
        ' Ausblashöhe Heizen
        AddDelimiter("Berechnung Ausblashoehe (Heizen)")
        ' This step is given T_Zuluft from the register step, as in the other roof units.
        Dim oAusblas As New CFAusblashoeheR(m_dicResults, m_oData)
        ' Uses the R-specific outlet height class, not CFAusblashoeheBase, which the RH and RP
        ' calculations use.
        oAusblas.Calculate(m_dicResults.ValueDbl("Volumenstrom"), _
                          m_dicResults.ValueDbl("T_Raumluft_Heizen"), m_dicResults.ValueDbl("T_Zuluft"), _
                           "Ausblashoehe")

        '----------------------------------------------------------------------------------------
        ' Leistungsdaten Heizen
        AddDelimiter("Berechnung Leistungsdaten (Heizen)")
        Dim oLeistungHeating As New CFLeistungsdatenHeating(m_dicResults, m_oData)
        ' Runs last because it combines WRG_Leistung_Heizen from the exchanger with Heizleistung
        ' from the register to produce the four heating performance entries.
        oLeistungHeating.Calculate(m_dicResults.ValueDbl("Volumenstrom"), m_dicResults.ValueDbl("T_Aussenluft_Heizen"), m_dicResults.ValueDbl("T_Raumluft_Heizen"), _
                                 m_dicResults.ValueDbl("WRG_Leistung_Heizen"), m_dicResults.ValueDbl("Heizleistung"), _
                                 "InstallierteHeizleistung", "LueftungsWaermebedarf", "EnergieRueckgewinnung_Heizen", "DeckungTransmission_Heizen")


    End Sub


#End Region


End Class
