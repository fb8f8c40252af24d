''' <summary>
''' Performs heating-register calculations for hot-water and heat-pump registers. The water-register
''' overloads take coefficients from overridable lookups, which return 0 in this class. From them
''' they compute a nominal supply temperature at V_Nenn with a linear formula and scale the power to
''' the actual air volume with exponent 0.65. They then derive supply temperature, water flow and
''' water-side pressure drop. Shorter overloads fill defaults (no outdoor-air share, volume factor
''' 1) and forward to the full ones. Heat-pump methods take output and electric input from
''' CFRegisterWP times Anzahl_WP. Every path warns when the rounded supply temperature exceeds
''' LIMIT_MAX_T_ZUL.
''' </summary>
Public MustInherit Class CFRegisterHeating
    Inherits CFRegisterBase

    ''' <summary>
    ''' Supply temperature in °C above which a note is added. The computed value is not capped, only
    ''' flagged.
    ''' </summary>
    Private Const LIMIT_MAX_T_ZUL As Double = 60

    Public Sub New(ByVal i_dicResults As CDictObject, ByVal i_oData As IData)
        MyBase.New(i_dicResults, i_oData)
    End Sub

    ''' <summary>
    ''' Coefficient lookups by key, used by the water-register overloads. The versions here return 0
    ''' for any key, so subclasses override them to supply real values.
    ''' </summary>
    Protected Overridable Function GetValueZuluftTemperatur(ByVal i_strKey As String) As Double
        Return 0.0
    End Function
    Protected Overridable Function GetValueKondensatMenge(ByVal i_strKey As String) As Double
        Return 0.0
    End Function
    Protected Overridable Function GetValueDruckverlustWasser(ByVal i_strKey As String) As Double
        Return 0.0
    End Function
    ''' <summary>
    ''' The overload taking V_Nenn is used when i_bUseVNenn is set, so coefficients can depend on
    ''' the nominal air flow.
    ''' </summary>
    Protected Overridable Function GetValueHeizen(ByVal i_strKey As String, ByVal i_dblVNenn As Double) As Double
        Return 0.0
    End Function
    Protected Overridable Function GetValueHeizen(ByVal i_strKey As String) As Double
        Return 0.0
    End Function

    ''' <summary>
    ''' Forwards with outdoor-air share 0 and outdoor temperature 0. The register inlet then equals
    ''' the exhaust temperature.
    ''' </summary>
    Public Overridable Sub Calculate(ByVal i_bUseVNenn As Boolean _
                                     , ByVal V_Nenn As Double _
                                     , ByVal T_Vorlauf As Double _
                                     , ByVal T_Ruecklauf As Double _
                                     , ByVal Medium_Heizen As CCommon.EMedium _
                                     , ByVal T_Abluft_Heizen As Double _
                                     , ByVal Volumenstrom As Double _
                                     , ByVal Luftvolumenfaktor As Double _
                                     , ByVal i_strT_Zuluft As String _
                                     , ByVal i_strHeizleistung As String _
                                     , ByVal i_strWassermenge_Heizen As String _
                                     , ByVal i_strDruckverlust_Heizen As String _
                                    )
        Calculate(i_bUseVNenn _
                  , V_Nenn _
                  , T_Vorlauf _
                  , T_Ruecklauf _
                  , Medium_Heizen _
                  , T_Abluft_Heizen _
                  , 0 _
                  , 0 _
                  , Volumenstrom _
                  , Luftvolumenfaktor _
                  , i_strT_Zuluft _
                  , i_strHeizleistung _
                  , i_strWassermenge_Heizen _
                  , i_strDruckverlust_Heizen _
                  )
    End Sub
    ''' <summary>
    ''' Same defaults as the overload above. It forwards to the variant that adds the
    ''' hydraulic-assembly pressure drop.
    ''' </summary>
    Public Overridable Sub Calculate(ByVal i_bUseVNenn As Boolean _
                                     , ByVal V_Nenn As Double _
                                     , ByVal T_Vorlauf As Double _
                                     , ByVal T_Ruecklauf As Double _
                                     , ByVal Medium_Heizen As CCommon.EMedium _
                                     , ByVal T_Abluft_Heizen As Double _
                                     , ByVal Volumenstrom As Double _
                                     , ByVal Luftvolumenfaktor As Double _
                                     , ByVal Hydraulikbaugruppe As Boolean _
                                     , ByVal i_strT_Zuluft As String _
                                     , ByVal i_strHeizleistung As String _
                                     , ByVal i_strWassermenge_Heizen As String _
                                     , ByVal i_strDruckverlust_Heizen As String _
                                    )
        Calculate(i_bUseVNenn _
                  , V_Nenn _
                  , T_Vorlauf _
                  , T_Ruecklauf _
                  , Medium_Heizen _
                  , T_Abluft_Heizen _
                  , 0 _
                  , 0 _
                  , Volumenstrom _
                  , Luftvolumenfaktor _
                  , Hydraulikbaugruppe _
                  , i_strT_Zuluft _
                  , i_strHeizleistung _
                  , i_strWassermenge_Heizen _
                  , i_strDruckverlust_Heizen _
                  )
    End Sub
    ''' <summary>
    ''' Forwards with no outdoor air and Luftvolumenfaktor 1, so power stays at its nominal value
    ''' because 1^0.65 = 1.
    ''' </summary>
    Public Overridable Sub Calculate(ByVal i_bUseVNenn As Boolean _
                                     , ByVal V_Nenn As Double _
                                     , ByVal T_Vorlauf As Double _
                                     , ByVal T_Ruecklauf As Double _
                                     , ByVal Medium_Heizen As CCommon.EMedium _
                                     , ByVal T_Abluft_Heizen As Double _
                                     , ByVal Volumenstrom As Double _
                                     , ByVal i_strT_Zuluft As String _
                                     , ByVal i_strHeizleistung As String _
                                     , ByVal i_strWassermenge_Heizen As String _
                                     , ByVal i_strDruckverlust_Heizen As String _
                                    )
        Calculate(i_bUseVNenn _
                  , V_Nenn _
                  , T_Vorlauf _
                  , T_Ruecklauf _
                  , Medium_Heizen _
                  , T_Abluft_Heizen _
                  , 0 _
                  , 0 _
                  , Volumenstrom _
                  , 1 _
                  , i_strT_Zuluft _
                  , i_strHeizleistung _
                  , i_strWassermenge_Heizen _
                  , i_strDruckverlust_Heizen _
                  )
    End Sub
    ''' <summary>
    ''' Full water-register calculation without a hydraulic assembly. Aussenluftanteil is the
    ''' percentage of outdoor air mixed into exhaust air ahead of the register.
    ''' </summary>
    Public Overridable Sub Calculate(ByVal i_bUseVNenn As Boolean _
                                     , ByVal V_Nenn As Double _
                                     , ByVal T_Vorlauf As Double _
                                     , ByVal T_Ruecklauf As Double _
                                     , ByVal Medium_Heizen As CCommon.EMedium _
                                     , ByVal T_Abluft_Heizen As Double _
                                     , ByVal Aussenluftanteil As Double _
                                     , ByVal T_Aussen_Heizen As Double _
                                     , ByVal Volumenstrom As Double _
                                     , ByVal Luftvolumenfaktor As Double _
                                     , ByVal i_strT_Zuluft As String _
                                     , ByVal i_strHeizleistung As String _
                                     , ByVal i_strWassermenge_Heizen As String _
                                     , ByVal i_strDruckverlust_Heizen As String _
                                    )

        ' Exponent that scales power with Luftvolumenfaktor. It is also stored as
        ' yH_Register_Heizen.
        Dim dblyFH As Double = 0.65
        Dim kTH As Double
        Dim kVH As Double
        Dim kSH As Double
        Dim kH As Double
        Dim kPH As Double
        Dim kMH_Glykol As Double = CConstants.KMH_ETHYLENGLYKOL
        ' Both branches fetch the same five keys; only the lookup overload differs.
        If i_bUseVNenn Then
            kTH = GetValueHeizen("kTH", V_Nenn)
            kVH = GetValueHeizen("kVH", V_Nenn)
            kSH = GetValueHeizen("kSH", V_Nenn)
            kH = GetValueHeizen("kH", V_Nenn)
            kPH = GetValueHeizen("kPH", V_Nenn)
        Else
            kTH = GetValueHeizen("kTH")
            kVH = GetValueHeizen("kVH")
            kSH = GetValueHeizen("kSH")
            kH = GetValueHeizen("kH")
            kPH = GetValueHeizen("kPH")
        End If
        Dim yFH As Double
        ' Glycol fraction as a decimal. Water and any unlisted medium give 0, which removes the
        ' glycol term and leaves the water heat capacity unreduced.
        Select Case Medium_Heizen
            Case CCommon.EMedium.Water
                yFH = 0
            Case CCommon.EMedium.EthyleneGlycol20
                yFH = 0.2
            Case CCommon.EMedium.EthyleneGlycol30
                yFH = 0.3
            Case CCommon.EMedium.EthyleneGlycol40
                yFH = 0.4
            Case CCommon.EMedium.EthyleneGlycol44
                yFH = 0.44
            Case Else
                yFH = 0
        End Select

        ' Mixed inlet temperature: exhaust 20, outdoor -10 and 30 % share give 20*0.7 + (-10)*0.3
        ' = 11.
        Dim T_In_Reg_H As Double = T_Abluft_Heizen * (1 - (Aussenluftanteil / 100)) + (T_Aussen_Heizen * (Aussenluftanteil / 100))
        ' Nominal supply temperature at V_Nenn, a weighted sum of inlet temperature, flow
        ' temperature, spread and glycol fraction plus the constant kH.
        Dim T_Zul_NomH As Double = kTH * T_In_Reg_H + kVH * T_Vorlauf + kSH * (T_Vorlauf - T_Ruecklauf) + kMH_Glykol * yFH + kH
        ' Power at nominal flow: air flow per hour divided by 3600, times density, times heat
        ' capacity, times the nominal rise over the inlet.
        Dim Heizleistung_Nom As Double = (V_Nenn / 3600) * CConstants.DICHTE_LUFT * CConstants.WAERMEKAPAZITAET_LUFT * (T_Zul_NomH - T_In_Reg_H)
        ' Factor 0.5 gives 0.5^0.65 ≈ 0.637 of nominal power.
        Dim Heizleistung As Double = Heizleistung_Nom * (Luftvolumenfaktor ^ dblyFH)
        ' The rise is spread over the actual Volumenstrom. A nominal rise of 20 K at V_Nenn 4000,
        ' with Volumenstrom 2000 and factor 0.5, gives 4000*20*0.637/2000 ≈ 25.5 K.
        Dim dt_Heiz As Double = Heizleistung / (Volumenstrom / 3600 * CConstants.DICHTE_LUFT * CConstants.WAERMEKAPAZITAET_LUFT)
        Dim T_Zul As Double = T_In_Reg_H + dt_Heiz

        'Begrenzung des Alarms auf maximal 60 C, damit der Alarm nicht übermäßig zu Verlusten führt (BUG 5300 und 5342)
        If Math.Round(T_Zul, 1) > Math.Round(LIMIT_MAX_T_ZUL, 1) Then
            AddHinweis("HinweisZuluft_Heizen", CFormatHelper.Format(LIMIT_MAX_T_ZUL, CFormatHelper.EStdFormat.Strom))
        End If


        Dim kFH_Glykol As Double = CConstants.KFH_ETHYLENGLYKOL
        ' Medium heat capacity, reduced linearly by glycol fraction times KFH_ETHYLENGLYKOL. Water
        ' keeps the full value.
        Dim WaermekapazitaetH As Double = CConstants.WAERMEKAPAZITAET_WASSER * (1 - kFH_Glykol * yFH)
        ' Water flow is power over heat capacity times spread, times 3600. Vorlauf must differ
        ' from Ruecklauf, or the Double division yields infinity or NaN.
        Dim Wassermenge_Nom_Heizen As Double = Heizleistung / (WaermekapazitaetH * (T_Vorlauf - T_Ruecklauf)) * 3600
        ' Pressure drop grows with the square of the water flow, so doubling the flow quadruples
        ' it.
        Dim Druckverlust_Heizen As Double = kPH * Wassermenge_Nom_Heizen * Wassermenge_Nom_Heizen

        ' Main results go under the caller's keys. The fixed keys below carry intermediates under
        ' the same names in every water-register overload.
        Add(i_strT_Zuluft, T_Zul)
        Add(i_strHeizleistung, Heizleistung)
        Add(i_strWassermenge_Heizen, Wassermenge_Nom_Heizen)
        Add(i_strDruckverlust_Heizen, Druckverlust_Heizen)

        Add("yH_Register_Heizen", dblyFH)
        Add("kTH", kTH)
        Add("kVH", kVH)
        Add("kSH", kSH)
        Add("kM_MediumH", kMH_Glykol)
        Add("kH", kH)
        Add("yFH", yFH)
        Add("T_In_Register_Heizen", T_In_Reg_H)
        Add("T_Zuluft_Heizen_Nom", T_Zul_NomH)
        Add("Heizleistung_Nom", Heizleistung_Nom)
        Add("dT_Register_Heizen", dt_Heiz)
        Add("kF_EthylenH", kFH_Glykol)
        Add("WaermekapazitaetH", WaermekapazitaetH)
        Add("kPH", kPH)
    End Sub

    ''' <summary>
    ''' Same as the full overload above, plus the hydraulic assembly. When Hydraulikbaugruppe is
    ''' set, the register drop is multiplied by f_Hydraulik_Heizen and dp_Hydraulik_Heizen is added.
    ''' </summary>
    Public Overridable Sub Calculate(ByVal i_bUseVNenn As Boolean _
                                     , ByVal V_Nenn As Double _
                                     , ByVal T_Vorlauf As Double _
                                     , ByVal T_Ruecklauf As Double _
                                     , ByVal Medium_Heizen As CCommon.EMedium _
                                     , ByVal T_Abluft_Heizen As Double _
                                     , ByVal Aussenluftanteil As Double _
                                     , ByVal T_Aussen_Heizen As Double _
                                     , ByVal Volumenstrom As Double _
                                     , ByVal Luftvolumenfaktor As Double _
                                     , ByVal Hydraulikbaugruppe As Boolean _
                                     , ByVal i_strT_Zuluft As String _
                                     , ByVal i_strHeizleistung As String _
                                     , ByVal i_strWassermenge_Heizen As String _
                                     , ByVal i_strDruckverlust_Heizen As String _
                                    )

        Dim dblyFH As Double = 0.65
        Dim kTH As Double
        Dim kVH As Double
        Dim kSH As Double
        Dim kH As Double
        Dim kPH As Double
        Dim kMH_Glykol As Double = CConstants.KMH_ETHYLENGLYKOL
        If i_bUseVNenn Then
            kTH = GetValueHeizen("kTH", V_Nenn)
            kVH = GetValueHeizen("kVH", V_Nenn)
            kSH = GetValueHeizen("kSH", V_Nenn)
            kH = GetValueHeizen("kH", V_Nenn)
            kPH = GetValueHeizen("kPH", V_Nenn)
        Else
            kTH = GetValueHeizen("kTH")
            kVH = GetValueHeizen("kVH")
            kSH = GetValueHeizen("kSH")
            kH = GetValueHeizen("kH")
            kPH = GetValueHeizen("kPH")
        End If
        Dim yFH As Double
        Select Case Medium_Heizen
            Case CCommon.EMedium.Water
                yFH = 0
            Case CCommon.EMedium.EthyleneGlycol20
                yFH = 0.2
            Case CCommon.EMedium.EthyleneGlycol30
                yFH = 0.3
            Case CCommon.EMedium.EthyleneGlycol40
                yFH = 0.4
            Case CCommon.EMedium.EthyleneGlycol44
                yFH = 0.44
            Case Else
                yFH = 0
        End Select

        Dim T_In_Reg_H As Double = T_Abluft_Heizen * (1 - (Aussenluftanteil / 100)) + (T_Aussen_Heizen * (Aussenluftanteil / 100))
        Dim T_Zul_NomH As Double = kTH * T_In_Reg_H + kVH * T_Vorlauf + kSH * (T_Vorlauf - T_Ruecklauf) + kMH_Glykol * yFH + kH
        Dim Heizleistung_Nom As Double = (V_Nenn / 3600) * CConstants.DICHTE_LUFT * CConstants.WAERMEKAPAZITAET_LUFT * (T_Zul_NomH - T_In_Reg_H)
        Dim Heizleistung As Double = Heizleistung_Nom * (Luftvolumenfaktor ^ dblyFH)
        Dim dt_Heiz As Double = Heizleistung / (Volumenstrom / 3600 * CConstants.DICHTE_LUFT * CConstants.WAERMEKAPAZITAET_LUFT)
        Dim T_Zul As Double = T_In_Reg_H + dt_Heiz

        'Begrenzung des Alarms auf maximal 60 C, damit der Alarm nicht übermäßig zu Verlusten führt (BUG 5300 und 5342)
        If Math.Round(T_Zul, 1) > Math.Round(LIMIT_MAX_T_ZUL, 1) Then
            AddHinweis("HinweisZuluft_Heizen", CFormatHelper.Format(LIMIT_MAX_T_ZUL, CFormatHelper.EStdFormat.Strom))
        End If

        Dim kFH_Glykol As Double = CConstants.KFH_ETHYLENGLYKOL
        Dim WaermekapazitaetH As Double = CConstants.WAERMEKAPAZITAET_WASSER * (1 - kFH_Glykol * yFH)
        Dim Wassermenge_Nom_Heizen As Double = Heizleistung / (WaermekapazitaetH * (T_Vorlauf - T_Ruecklauf)) * 3600
        Dim Druckverlust_Heizen As Double = kPH * Wassermenge_Nom_Heizen * Wassermenge_Nom_Heizen
        ' Both values are read even when the flag is off, so they are stored regardless.
        Dim f_Hydraulik As Double = DataAsDbl("f_Hydraulik_Heizen")
        Dim dp_Hydraulik As Double = DataAsDbl("dp_Hydraulik_Heizen")
        Dim Druckverlust As Double
        If Hydraulikbaugruppe Then
            ' Example: factor 1.2, register drop 10 and extra drop 5 give 1.2*10 + 5 = 17.
            Druckverlust = f_Hydraulik * Druckverlust_Heizen + dp_Hydraulik
        Else
            Druckverlust = Druckverlust_Heizen
        End If

        Add(i_strT_Zuluft, T_Zul)
        Add(i_strHeizleistung, Heizleistung)
        Add(i_strWassermenge_Heizen, Wassermenge_Nom_Heizen)
        ' The caller key receives the adjusted drop; the register-only value goes to
        ' Druckverlust_Heizen_OHNE.
        Add(i_strDruckverlust_Heizen, Druckverlust)

        Add("yH_Register_Heizen", dblyFH)
        Add("kTH", kTH)
        Add("kVH", kVH)
        Add("kSH", kSH)
        Add("kM_MediumH", kMH_Glykol)
        Add("kH", kH)
        Add("yFH", yFH)
        Add("T_In_Register_Heizen", T_In_Reg_H)
        Add("T_Zuluft_Heizen_Nom", T_Zul_NomH)
        Add("Heizleistung_Nom", Heizleistung_Nom)
        Add("dT_Register_Heizen", dt_Heiz)
        Add("kF_EthylenH", kFH_Glykol)
        Add("WaermekapazitaetH", WaermekapazitaetH)
        Add("kPH", kPH)
        Add("Druckverlust_Heizen_OHNE", Druckverlust_Heizen)
        Add("f_Hydraulik_Heizen", f_Hydraulik)
        Add("dp_Hydraulik_Heizen", dp_Hydraulik)
    End Sub

    ''' <summary>
    ''' Heat-pump register whose inlet equals the exhaust temperature, with no outdoor air mixed in.
    ''' The outdoor temperature and this inlet select the CFRegisterWP operating point, and its
    ''' output and electric input are multiplied by Anzahl_WP.
    ''' </summary>
    Public Overridable Sub CalculateWPOhneAUL(ByVal i_eWPTyp As CFDataTopVent.EWPTyp _
                                              , ByVal T_Abluft_Heizen As Double _
                                              , ByVal T_Aussen_Heizen As Double _
                                              , ByVal Volumenstrom As Double _
                                              , ByVal Luftvolumenfaktor As Double _
                                              , ByVal i_strT_Zuluft As String _
                                              , ByVal i_strHeizleistung_WP As String _
                                              , ByVal i_strElektrischeLeistungHeizen_WP As String _
                                              , ByVal i_strCOP As String _
                                             )
        Dim T_In_Register As Double = T_Abluft_Heizen
        Dim T_In_Register_WP As Double = T_In_Register
        Dim dT_Register As Double

        Dim dblyFH As Double = 0.65
        Dim T_FK_Aussen As Double = T_Aussen_Heizen

        ' A new CFRegisterWP is built on each call and given this object's results dictionary and
        ' data.
        Dim wp As New CFRegisterWP(m_dicResults, m_oData, i_eWPTyp)

        Dim Heizleistung_Nenn As Double = wp.Heizleistung(T_FK_Aussen, T_In_Register_WP) * DataAsDbl("Anzahl_WP")

        ' Same 0.65-exponent volume scaling as the water registers; the rise then uses the actual
        ' Volumenstrom.
        Dim Heizleistung As Double = Heizleistung_Nenn * (Luftvolumenfaktor ^ dblyFH)
        Dim dT_Register_WP_H As Double = Heizleistung / (Volumenstrom / 3600 * CConstants.DICHTE_LUFT * CConstants.WAERMEKAPAZITAET_LUFT)
        Dim T_Zul As Double = T_In_Register_WP + dT_Register_WP_H

        'Begrenzung des Alarms auf maximal 60 C, damit der Alarm nicht übermäßig zu Verlusten führt (BUG 5300 und 5342)
        If Math.Round(T_Zul, 1) > Math.Round(LIMIT_MAX_T_ZUL, 1) Then
            AddHinweis("HinweisZuluft_Heizen", CFormatHelper.Format(LIMIT_MAX_T_ZUL, CFormatHelper.EStdFormat.Strom))
        End If


        Add(i_strT_Zuluft, T_Zul)
        Add(i_strHeizleistung_WP, Heizleistung)

        Dim Elektrische_Leistung_Nenn As Double = wp.LeistungsaufnahmeHeizen(T_FK_Aussen, T_In_Register_WP) * DataAsDbl("Anzahl_WP")

        Dim ElektrischeLeistung As Double = Elektrische_Leistung_Nenn * (Luftvolumenfaktor ^ dblyFH)
        ' Both powers are multiplied by the same unit count and factor^0.65. COP therefore equals
        ' the heat pump's own output-to-input ratio at these temperatures, independent of
        ' Luftvolumenfaktor and Anzahl_WP.
        Dim COP As Double = Heizleistung / ElektrischeLeistung

        Add(i_strElektrischeLeistungHeizen_WP, ElektrischeLeistung)
        Add(i_strCOP, COP)

        Add("yH_Register_Heizen", dblyFH)
        Add("T_In_Register_WP_Heizen", T_In_Register_WP)
        Add("dT_Register_Heizen", dT_Register)
        Add("T_FK_Aussen_Heizen", T_FK_Aussen)
        Add("HeizLeistung_WP_nom", Heizleistung_Nenn)
        Add("dT_Register_WP_Heizen", dT_Register_WP_H)

    End Sub

    ''' <summary>
    ''' Same heat-pump calculation as CalculateWPOhneAUL, but the inlet is mixed from exhaust and
    ''' outdoor air by Aussenluftanteil. The outdoor temperature alone still sets the source side of
    ''' the operating point.
    ''' </summary>
    Public Overridable Sub CalculateWPMitAUL(ByVal i_eWPTyp As CFDataTopVent.EWPTyp _
                                , ByVal T_Abluft_Heizen As Double _
                                , ByVal Aussenluftanteil As Double _
                                , ByVal T_Aussen_Heizen As Double _
                                , ByVal Volumenstrom As Double _
                                , ByVal Luftvolumenfaktor As Double _
                                , ByVal i_strT_Zuluft As String _
                                , ByVal i_strHeizleistung_WP As String _
                                , ByVal i_strElektrischeLeistungHeizen_WP As String _
                                , ByVal i_strCOP As String _
                               )
        ' A 0 % share reproduces CalculateWPOhneAUL; 100 % makes the inlet equal the outdoor
        ' temperature.
        Dim T_In_Register As Double = (T_Abluft_Heizen * (1 - (Aussenluftanteil / 100))) + (T_Aussen_Heizen * (Aussenluftanteil / 100))
        Dim T_In_Register_WP As Double = T_In_Register
        Dim dT_Register As Double

        Dim dblyFH As Double = 0.65
        Dim T_FK_Aussen As Double = T_Aussen_Heizen

        Dim wp As New CFRegisterWP(m_dicResults, m_oData, i_eWPTyp)

        Dim Heizleistung_Nenn As Double = wp.Heizleistung(T_FK_Aussen, T_In_Register_WP) * DataAsDbl("Anzahl_WP")

        Dim Heizleistung As Double = Heizleistung_Nenn * (Luftvolumenfaktor ^ dblyFH)
        Dim dT_Register_WP_H As Double = Heizleistung / (Volumenstrom / 3600 * CConstants.DICHTE_LUFT * CConstants.WAERMEKAPAZITAET_LUFT)
        Dim T_Zul As Double = T_In_Register_WP + dT_Register_WP_H

        'Begrenzung des Alarms auf maximal 60 C, damit der Alarm nicht übermäßig zu Verlusten führt (BUG 5300 und 5342)
        If Math.Round(T_Zul, 1) > Math.Round(LIMIT_MAX_T_ZUL, 1) Then
            AddHinweis("HinweisZuluft_Heizen", CFormatHelper.Format(LIMIT_MAX_T_ZUL, CFormatHelper.EStdFormat.Strom))
        End If


        Add(i_strT_Zuluft, T_Zul)
        Add(i_strHeizleistung_WP, Heizleistung)

        Dim Elektrische_Leistung_Nenn As Double = wp.LeistungsaufnahmeHeizen(T_FK_Aussen, T_In_Register_WP) * DataAsDbl("Anzahl_WP")

        Dim ElektrischeLeistung As Double = Elektrische_Leistung_Nenn * (Luftvolumenfaktor ^ dblyFH)
        ' The factor and unit count cancel here too, so only the mixed inlet temperature changes
        ' COP relative to the exhaust-only case.
        Dim COP As Double = Heizleistung / ElektrischeLeistung

        Add(i_strElektrischeLeistungHeizen_WP, ElektrischeLeistung)
        Add(i_strCOP, COP)

        Add("yH_Register_Heizen", dblyFH)
        Add("T_In_Register_WP_Heizen", T_In_Register_WP)
        Add("dT_Register_Heizen", dT_Register)
        Add("T_FK_Aussen_Heizen", T_FK_Aussen)
        Add("HeizLeistung_WP_nom", Heizleistung_Nenn)
        Add("dT_Register_WP_Heizen", dT_Register_WP_H)
    End Sub

    ''' <summary>
    ''' Water register downstream of the plate heat exchanger. Its inlet is T_ZuluftPWT_Heizen
    ''' rather than a mix. Coefficients come from GetValueZuluftTemperatur under kT, kV, kS and k,
    ''' and from GetValueDruckverlustWasser under kP, not from GetValueHeizen.
    ''' </summary>
    Public Overridable Sub Calculate(ByVal V_Nenn As Double _
                                     , ByVal T_ZuluftPWT_Heizen As Double _
                                     , ByVal T_Vorlauf As Double _
                                     , ByVal T_Ruecklauf As Double _
                                     , ByVal T_Raum_Heizen As Double _
                                     , ByVal Medium_Heizen As CCommon.EMedium _
                                     , ByVal Volumenstrom As Double _
                                     , ByVal Luftvolumenfaktor As Double _
                                     , ByVal i_strT_Zuluft As String _
                                     , ByVal i_strHeizleistung As String _
                                     , ByVal i_strWassermenge_Heizen As String _
                                     , ByVal i_strDruckverlust_Heizen As String _
                                     )
        Dim dblyFH As Double = 0.65
        Dim kTH As Double = GetValueZuluftTemperatur("kT")
        Dim kVH As Double = GetValueZuluftTemperatur("kV")
        Dim kSH As Double = GetValueZuluftTemperatur("kS")
        Dim kMH_Glykol As Double = CConstants.KMH_ETHYLENGLYKOL
        Dim kH As Double = GetValueZuluftTemperatur("k")
        Dim yFH As Double
        Select Case Medium_Heizen
            Case CCommon.EMedium.Water
                yFH = 0
            Case CCommon.EMedium.EthyleneGlycol20
                yFH = 0.2
            Case CCommon.EMedium.EthyleneGlycol30
                yFH = 0.3
            Case CCommon.EMedium.EthyleneGlycol40
                yFH = 0.4
            Case CCommon.EMedium.EthyleneGlycol44
                yFH = 0.44
            Case Else
                yFH = 0
        End Select

        ' Same linear formula, with the exchanger supply temperature as the inlet term.
        Dim T_Zul_NomH As Double = kTH * T_ZuluftPWT_Heizen + kVH * T_Vorlauf + kSH * (T_Vorlauf - T_Ruecklauf) + kMH_Glykol * yFH + kH
        Dim Heizleistung_Nom As Double = (V_Nenn / 3600) * CConstants.DICHTE_LUFT * CConstants.WAERMEKAPAZITAET_LUFT * (T_Zul_NomH - T_ZuluftPWT_Heizen)
        Dim Heizleistung As Double = Heizleistung_Nom * (Luftvolumenfaktor ^ dblyFH)
        Dim dt_Heiz As Double = Heizleistung / (Volumenstrom / 3600 * CConstants.DICHTE_LUFT * CConstants.WAERMEKAPAZITAET_LUFT)
        ' The supply temperature builds on the exchanger output, so a higher exchanger supply
        ' raises T_Zul directly.
        Dim T_Zul As Double = T_ZuluftPWT_Heizen + dt_Heiz

        'Begrenzung des Alarms auf maximal 60 C, damit der Alarm nicht übermäßig zu Verlusten führt (BUG 5300 und 5342)
        If Math.Round(T_Zul, 1) > Math.Round(LIMIT_MAX_T_ZUL, 1) Then
            AddHinweis("HinweisZuluft_Heizen", CFormatHelper.Format(LIMIT_MAX_T_ZUL, CFormatHelper.EStdFormat.Strom))
        End If

        Dim kFH_Glykol As Double = CConstants.KFH_ETHYLENGLYKOL
        Dim WaermekapazitaetH As Double = CConstants.WAERMEKAPAZITAET_WASSER * (1 - kFH_Glykol * yFH)
        Dim Wassermenge_Nom_Heizen As Double = Heizleistung / (WaermekapazitaetH * (T_Vorlauf - T_Ruecklauf)) * 3600
        ' Pressure-drop coefficient, applied to the squared water flow as in the other overloads.
        Dim kPH As Double = GetValueDruckverlustWasser("kP")
        Dim Druckverlust_Heizen As Double = kPH * Wassermenge_Nom_Heizen * Wassermenge_Nom_Heizen

        Add(i_strT_Zuluft, T_Zul)
        Add(i_strHeizleistung, Heizleistung)
        Add(i_strWassermenge_Heizen, Wassermenge_Nom_Heizen)
        Add(i_strDruckverlust_Heizen, Druckverlust_Heizen)

        Add("yH_Register_Heizen", dblyFH)
        Add("kTH", kTH)
        Add("kVH", kVH)
        Add("kSH", kSH)
        Add("kM_MediumH", kMH_Glykol)
        Add("kH", kH)
        Add("yFH", yFH)
        Add("T_Zuluft_Heizen_Nom", T_Zul_NomH)
        Add("Heizleistung_Nom", Heizleistung_Nom)
        Add("dT_Register_Heizen", dt_Heiz)
        Add("kF_EthylenH", kFH_Glykol)
        Add("WaermekapazitaetH", WaermekapazitaetH)
        Add("kPH", kPH)
    End Sub

    ''' <summary>
    ''' Forwards with Luftvolumenfaktor 1, keeping the nominal power.
    ''' </summary>
    Public Overridable Sub Calculate(ByVal V_Nenn As Double _
                                     , ByVal T_ZuluftPWT_Heizen As Double _
                                     , ByVal T_Vorlauf As Double _
                                     , ByVal T_Ruecklauf As Double _
                                     , ByVal T_Raum_Heizen As Double _
                                     , ByVal Medium_Heizen As CCommon.EMedium _
                                     , ByVal Volumenstrom As Double _
                                     , ByVal i_strT_Zuluft As String _
                                     , ByVal i_strHeizleistung As String _
                                     , ByVal i_strWassermenge_Heizen As String _
                                     , ByVal i_strDruckverlust_Heizen As String _
                                     )
        Calculate(V_Nenn _
                  , T_ZuluftPWT_Heizen _
                  , T_Vorlauf _
                  , T_Ruecklauf _
                  , T_Raum_Heizen _
                  , Medium_Heizen _
                  , Volumenstrom _
                  , 1 _
                  , i_strT_Zuluft _
                  , i_strHeizleistung _
                  , i_strWassermenge_Heizen _
                  , i_strDruckverlust_Heizen _
                  )
    End Sub

    ''' <summary>
    ''' Heat pump after the plate heat exchanger. Its inlet is the exchanger supply temperature, and
    ''' the heat-pump type comes from CFDataRoofVent rather than CFDataTopVent.
    ''' </summary>
    Public Overridable Sub CalculateRP(ByVal i_eWPTyp As CFDataRoofVent.EWPTyp _
                                       , ByVal V_Nenn As Double _
                                       , ByVal T_ZuluftPWT_Heizen As Double _
                                       , ByVal T_Aussen_Heizen As Double _
                                       , ByVal Volumenstrom As Double _
                                       , ByVal Luftvolumenfaktor As Double _
                                       , ByVal i_strT_Zuluft As String _
                                       , ByVal i_strHeizleistung_WP As String _
                                       , ByVal i_strElektrischeLeistungHeizen_WP As String _
                                       , ByVal i_strCOP As String _
                                      )

        Dim T_In_Register_WP As Double = T_ZuluftPWT_Heizen
        Dim dT_Register As Double

        Dim dblyFH As Double = 0.65
        Dim T_FK_Aussen As Double = T_Aussen_Heizen

        Dim wp As New CFRegisterWP(m_dicResults, m_oData, i_eWPTyp)

        Dim Heizleistung_Nenn As Double = wp.Heizleistung(T_FK_Aussen, T_In_Register_WP) * DataAsDbl("Anzahl_WP")

        ' Scaled exactly as in the other heat-pump methods; Volumenstrom then sets the temperature
        ' rise.
        Dim Heizleistung As Double = Heizleistung_Nenn * (Luftvolumenfaktor ^ dblyFH)

        Dim dT_Register_WP_H As Double = Heizleistung / (Volumenstrom / 3600 * CConstants.DICHTE_LUFT * CConstants.WAERMEKAPAZITAET_LUFT)

        Dim T_Zul As Double = T_In_Register_WP + dT_Register_WP_H

        'Begrenzung des Alarms auf maximal 60 C, damit der Alarm nicht übermäßig zu Verlusten führt (BUG 5300 und 5342)
        If Math.Round(T_Zul, 1) > Math.Round(LIMIT_MAX_T_ZUL, 1) Then
            AddHinweis("HinweisZuluft_Heizen", CFormatHelper.Format(LIMIT_MAX_T_ZUL, CFormatHelper.EStdFormat.Strom))
        End If


        Add(i_strT_Zuluft, T_Zul)
        Add(i_strHeizleistung_WP, Heizleistung)

        Dim Elektrische_Leistung_Nenn As Double = wp.LeistungsaufnahmeHeizen(T_FK_Aussen, T_In_Register_WP) * DataAsDbl("Anzahl_WP")

        Dim ElektrischeLeistung As Double = Elektrische_Leistung_Nenn * (Luftvolumenfaktor ^ dblyFH)
        ' As in the other heat-pump methods, COP depends only on outdoor and inlet temperature,
        ' since both powers share the same scaling.
        Dim COP As Double = Heizleistung / ElektrischeLeistung

        Add(i_strElektrischeLeistungHeizen_WP, ElektrischeLeistung)
        Add(i_strCOP, COP)

        Add("yH_Register_Heizen", dblyFH)
        Add("T_In_Register_WP_Heizen", T_In_Register_WP)
        Add("dT_Register_Heizen", dT_Register)
        Add("T_FK_Aussen_Heizen", T_FK_Aussen)
        Add("HeizLeistung_WP_nom", Heizleistung_Nenn)
        Add("dT_Register_WP_Heizen", dT_Register_WP_H)

    End Sub

End Class
