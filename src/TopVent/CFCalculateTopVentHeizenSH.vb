' Extends the TopVent heating calculation for SH units with an adiabatic-cooling path. Calculate
' either defers to the inherited heating calculation and then records a zero sensible cooling
' output, or, when the input asks for adiabatic cooling on a size-9 unit, runs its own pipeline.
' That pipeline copies the input into the shared result dictionary and then drives a fixed
' sequence of calculator objects. Each calculator is built on that same dictionary and data
' object, so later steps read keys written by earlier ones, such as Volumenstrom, T_Zuluft and
' Kuehlleistung_sensibel.
Namespace TopVent
''' <summary>
''' Calculation module for device selection for device module TopVent
''' </summary>
Public Class CFCalculateTopVentHeizenSH
    Inherits CFCalculateTopVentHeizen

    Sub New(ByVal i_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen, _
                ByVal i_eRegisterTyp As CFDataTopVent.ERegisterTyp, _
                ByVal i_oData As CFDataSH, _
                ByVal i_bMischluftBerechnung As Boolean)
        MyBase.New(i_eGeraeteGroesse, i_eRegisterTyp, i_oData, i_bMischluftBerechnung)
    End Sub


    ''' <summary>
    ''' Branches on the AdiabateKuehlung input flag. With adiabatic cooling requested, only a size-9
    ''' unit gets results, from CalculateSH9Adiabatic; for any other size the method returns having
    ''' added nothing, and the inherited heating calculation is not run on that path.
    ''' </summary>
    Public Overrides Sub Calculate(ByVal i_oInput As CFInput)
        If i_oInput.Input.ValueBool("AdiabateKuehlung") Then
            If m_eGeraeteGroesse = CFDataTopVent.EGeraeteGroessen.GROESSE_9 Then
                CalculateSH9Adiabatic(i_oInput)
            End If
            Return
        End If
        MyBase.Calculate(i_oInput)

        ' Appended after the inherited calculation so that the sensible cooling key is present,
        ' with value zero, in the results of this path.
        Add("Kuehlleistung_sensibel", 0.0R)
    End Sub

    ''' <summary>
    ''' Builds the full result set for a size-9 SH unit with adiabatic cooling. The volume flow step
    ''' must come first, because the area, electrical, sound, register and throw-height steps read
    ''' Volumenstrom or Luftvolumenfaktor. The heating register must precede the steps that read
    ''' T_Zuluft and Heizleistung. The cooling register must precede the cooling performance step,
    ''' which reads Kuehlleistung_sensibel.
    ''' </summary>
    Public Sub CalculateSH9Adiabatic(ByVal i_oInput As CFInput)
        Dim eSpeed As CCommon.EFanSpeed

        '
        ' Input Data
        '
        eSpeed = CType(i_oInput.Input.Value("Drehzahl"), CCommon.EFanSpeed)
        ' Stored on the shared data object before any AddData lookup runs or any calculator
        ' receives m_oData.
        m_oData.Index2 = CInt(eSpeed)

        Dim oDeviceDescription As CCommon.TDeviceDescription = CType(i_oInput.Input.Value("Device"), CCommon.TDeviceDescription)
        Dim eType As CCommon.ETopVentDeviceTypes = oDeviceDescription.UnitType

        Add("MischluftBerechnung", m_bMischluftBerechnung)
        AddData("Gtyp")
        AddHinweis("")
        AddDelimiter("Input Data")
        ' Copying every input key into the result dictionary lets later steps read
        ' EingabeVolumenstrom, T_Vorlauf_Heizen, T_Mischluft, Rh_Mischluft and the other inputs
        ' through m_dicResults.
        For Each strAdd As String In i_oInput.Input.Keys
            m_dicResults.Add(strAdd, i_oInput.Input(strAdd))
        Next

        '
        ' Generic data
        '
        AddDelimiter("Generic Data")
        AddData("V_Nenn")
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
        AddData("V_Nenn_Kuehlen")
        AddData("Gerippte_Oberflaeche")

        ' 
        ' Volumenstrom berechnen
        ' 
        AddDelimiter("Berechnung Volumenstrom")
        Dim objVol = New CFVolumenstromBase(m_dicResults, m_oData)
        objVol.Calculate(m_dicResults.ValueDbl("EingabeVolumenstrom"), _
                         m_dicResults.ValueBool("VolumenstromNominalBenutzen"), _
                         "Volumenstrom", "Luftvolumenfaktor")

        ' 
        ' Beaufschlagte Flaeche
        ' 
        AddDelimiter("Berechnung Beaufschlagte Flaeche")
        Dim objFlaeche = New CFBeaufschlagteFlaecheBase(m_dicResults, m_oData)
        ' One calculator is used twice: once for the actual airflow and once for the nominal
        ' cooling airflow, with each result under its own key.
        objFlaeche.Calculate(m_dicResults.ValueDbl("Volumenstrom"), "BeaufschlagteFlaeche")
        objFlaeche.Calculate(m_dicResults.ValueDbl("V_Nenn_Kuehlen"), "BeaufschlagteFlaeche_Kuehlen")

        ' 
        ' Gewicht
        ' 
        AddDelimiter("Berechnung Gewicht")
        Dim objGewicht = New CFGewichtBase(m_dicResults, m_oData)

        ' Size 9 with adiabatic cooling has its own weight routine, which takes the silencer and
        ' hydraulic-assembly options and writes the total weight plus a hydraulic-group flag.
        objGewicht.CalculateSH9Adiabatik( _
                    m_dicResults.ValueBool("Schalldaempfer"), _
                    m_dicResults.ValueBool("Hydraulikbaugruppe"), _
                    "G_Gesamt", "HydraulikGruppeFlag")

        ' 
        ' Elektrische Leistung
        ' 
        AddDelimiter("Berechnung Elektrische Leistung")
        Dim objElektrischeLeistung = New CFElektrischeLeistungBase(m_dicResults, m_oData)
        ' This overload writes three keys: the operating electrical power and the nominal values
        ' for heating and cooling.
        objElektrischeLeistung.Calculate( _
                    m_dicResults.ValueDbl("dp_Zul"), _
                    m_dicResults.ValueDbl("Luftvolumenfaktor"), _
                    "ElektrischeLeistung", "ElektrischeLeistung_Nominal", "ElektrischeLeistung_Nominal_Kuehlen")

        ' 
        ' Schalldaten
        ' 
        AddDelimiter("Berechnung Schalldaten")
        Dim objSchalldaten = New CFSchalldatenBase(m_dicResults, m_oData)

        objSchalldaten.Calculate(m_dicResults.ValueDbl("dp_Zul"), _
                                m_dicResults.ValueBool("Schalldaempfer"), _
                                m_dicResults.ValueDbl("Luftvolumenfaktor"), _
                                "Schalldruck_Aussenluft", _
                                "Schalldruck_Zuluft")

        ' 
        ' Register Heizen
        ' 
        AddDelimiter("Berechnung Register (Heizen)")
        Dim objRegisterTopVent = New CFRegisterTopVentHeizen( _
                        m_dicResults, _
                        m_oData, _
                        m_eGeraeteGroesse, _
                        m_eRegisterTyp)

        ' The heating register gets both the nominal airflow and the actual Volumenstrom, plus the
        ' hydraulic-assembly option. Its T_Zuluft and Heizleistung outputs feed the next two
        ' steps.
        objRegisterTopVent.Calculate(True, _
                                    m_dicResults.ValueDbl("V_Nenn"), _
                                    m_dicResults.ValueDbl("T_Vorlauf_Heizen"), _
                                    m_dicResults.ValueDbl("T_Ruecklauf_Heizen"), _
                                    CType(m_dicResults.Value("Medium"), CCommon.EMedium), _
                                    m_dicResults.ValueDbl("T_Abluft_Heizen"), _
                                    m_dicResults.ValueDbl("MindestAussenluftMenge"), _
                                    m_dicResults.ValueDbl("T_Aussenluft_Heizen"), _
                                    m_dicResults.ValueDbl("Volumenstrom"), _
                                    m_dicResults.ValueDbl("Luftvolumenfaktor"), _
                                    m_dicResults.ValueBool("Hydraulikbaugruppe"), _
                                    "T_Zuluft", "Heizleistung", "Wassermenge_Heizen", "Druckverlust_Heizen")

        ' 
        ' Ausblashoehe
        ' 
        AddDelimiter("Berechnung Ausblashoehe (Heizen)")
        Dim objAusblashoehe = New CFAusblashoeheBase(m_dicResults, m_oData)
        objAusblashoehe.Calculate(m_dicResults.ValueDbl("Volumenstrom"), _
                            m_dicResults.ValueDbl("T_Raumluft_Heizen"), _
                            m_dicResults.ValueDbl("T_Zuluft"), _
                            "Ausblashoehe")

        '
        ' Leistungsdaten (Heizen)
        '
        AddDelimiter("Berechnung Leistungsdaten (Heizen)")
        Dim objHeizung = New CFLeistungsdatenHeating(m_dicResults, m_oData)

        ' Always uses the variant with a minimum outdoor-air quantity, whatever the mixed-air flag
        ' is. The heat-pump module, by contrast, switches on m_bMischluftBerechnung.
        objHeizung.CalculateMitAUL(m_dicResults.ValueDbl("Volumenstrom"), _
                                    m_dicResults.ValueDbl("T_Aussenluft_Heizen"), _
                                    m_dicResults.ValueDbl("T_Raumluft_Heizen"), _
                                    m_dicResults.ValueDbl("MindestAussenluftMenge"), _
                                    m_dicResults.ValueDbl("Heizleistung"), _
                                    "InstallierteHeizleistung", "LueftungsWaermebedarf", "DeckungTransmission_Heizen")

        ' 
        ' Register Kuehlen
        ' 
        AddDelimiter("Berechnung Register (Kuehlen)")
        ' Cooling comes from the OXYVAP register. It is sized on V_Nenn_Kuehlen and fed with the
        ' mixed-air temperature, mixed-air humidity and finned surface taken from the results.
        Dim objKuehlregister = New CFRegisterTopVentOXYVAP( _
                        m_dicResults, _
                        m_oData, _
                        m_eGeraeteGroesse, _
                        m_eRegisterTyp)
        objKuehlregister.Calculate(m_dicResults.ValueDbl("V_Nenn_Kuehlen"), _
                                    m_dicResults.ValueDbl("T_Mischluft"), _
                                    m_dicResults.ValueDbl("Rh_Mischluft"), _
                                    m_dicResults.ValueDbl("Gerippte_Oberflaeche"), _
                                    "T_Zuluft_Kuehlen", _
                                    "Rh_Zuluft_Kuehlen", _
                                    "Druckverlust_Kuehlen", _
                                    "Wasserverbrauch_Kuehlen", _
                                    "Saettigungseffizienz_Kuehlen", _
                                    "Kuehlleistung_sensibel", _
                                    "Rh_Zuluft_Absolut", _
                                    "Rh_Anstieg_Absolut")

        '
        ' Leistungsdaten (Kuehlen)
        '
        AddDelimiter("Berechnung Leistungsdaten (Kuehlen)")
        Dim objKuehlung = New CFLeistungsdatenCooling(m_dicResults, m_oData)
        ' Uses the nominal cooling airflow and the sensible output just written. Zero is passed in
        ' the position where the heat-pump module passes Kuehlleistung_latent.
        objKuehlung.Calculate(m_dicResults.ValueDbl("V_Nenn_Kuehlen"), _
                                  m_dicResults.ValueDbl("T_Aussenluft_Kuehlen"), _
                                  m_dicResults.ValueDbl("T_Raumluft_Kuehlen"), _
                                  m_dicResults.ValueDbl("Kuehlleistung_sensibel"), _
                                  0.0R, _
                                  "InstallierteKaelteleistung", "DeckungTransmission_Kuehlen")

    End Sub

End Class
End Namespace
