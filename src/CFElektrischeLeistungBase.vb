' Computes Pel from IData table entries and pressure-drop arguments, and records it together with
' its intermediate terms through Add. The overloads differ in which terms they include. Most of
' them cap dP_ZUL (and dP_FOL) at a table maximum and scale nominal Pel entries by the cube of
' Luftvolumenfaktor. They then add a ke coefficient times the summed drops plus a fixed
' Pel_Steuerung or Pel_reg term, and divide by 1000. The result goes under the caller's key and
' again under "Pel".
Option Explicit On
Option Strict On

Imports System.Math
Imports System.Runtime.CompilerServices

Public Class CFElektrischeLeistungBase
    Inherits CFCalculateResults

#Region " Constructor "
    ''' <summary>
    ''' Hands the results dictionary and data source to CFCalculateResults; DataAsDbl and Add used
    ''' below are inherited from it.
    ''' </summary>
    Public Sub New(ByVal i_dicResults As CDictObject, ByVal i_oData As IData)
        MyBase.New(i_dicResults, i_oData)
    End Sub
#End Region


#Region " Public Methoden "

    ''' <summary>
    ''' Pel = (Pel_ZUL_Nom·f³ + ke-Wert·capped dP_ZUL + Pel_Steuerung)/1000. Example: nominal 400,
    ''' factor 0.8, ke-Wert 1.2, dP_ZUL 100 and Steuerung 50 give (204.8 + 120 + 50)/1000 = 0.3748.
    ''' </summary>
    Public Overloads Sub Calculate(ByVal dP_ZUL As Double, ByVal Luftvolumenfaktor As Double, ByVal i_strElektrischeLeistung As String)

        Dim dP_ZUL_Begrenzt As Double
        Dim dp_ZUL_Max_Optionen As Double = DataAsDbl("dp_ZUL_Max_Optionen")
        ' Both sides are rounded to one decimal before comparing, so a value only slightly above
        ' the maximum is not capped and keeps its unrounded value. For example, 250.04 against
        ' 250.0 gives 250.0 > 250.0, which is false, so 250.04 is used. The Hinweis is added only
        ' when capping happens.
        If Math.Round(dP_ZUL, 1) > Math.Round(dp_ZUL_Max_Optionen, 1) Then
            dP_ZUL_Begrenzt = dp_ZUL_Max_Optionen
            AddHinweis("HinweisZUL_Max", CFormatHelper.Format(dp_ZUL_Max_Optionen, CFormatHelper.EStdFormat.Strom))
        Else
            dP_ZUL_Begrenzt = dP_ZUL
        End If

        Dim ke As Double = DataAsDbl("ke-Wert")

        Dim Pel_ZUL_Nom As Double = DataAsDbl("Pel_ZUL_Nom")
        ' The cube makes factor 1 keep the nominal value, 0.8 give 0.512 times it and 1.1 give
        ' 1.331 times it.
        Dim Pel_ZUL_Real As Double = Pel_ZUL_Nom * Pow(Luftvolumenfaktor, 3)

        Dim dPel As Double = ke * dP_ZUL_Begrenzt

        Dim Pel_Steuerung As Double = DataAsDbl("Pel_Steuerung")

        'Pel berechnen
        Dim Pel As Double = (Pel_ZUL_Real + dPel + Pel_Steuerung) / 1000

        Add(i_strElektrischeLeistung, Pel)

        ' Intermediate terms go under fixed key names, so each call of this overload writes the
        ' same names into the shared results.
        Add("dp_ZUL_Max_Optionen", dp_ZUL_Max_Optionen)
        Add("dp_Zul_Optionen", dP_ZUL_Begrenzt)
        Add("ke-Wert", ke)
        Add("Pel_Ventilator_Nom", Pel_ZUL_Nom)
        Add("Pel_Ventilator_Real", Pel_ZUL_Real)
        Add("dPel", dPel)
        Add("Pel_Steuerung", Pel_Steuerung)
        Add("Pel", Pel)

    End Sub

    ''' <summary>
    ''' Same as the first overload, plus two nominal figures. Pel_Nominal uses the unscaled
    ''' Pel_ZUL_Nom with the same dPel and Pel_Steuerung. The Kuehlen figure is
    ''' Pel_ZUL_Nom_Kuehlen/1000 with no pressure or Steuerung term.
    ''' </summary>
    Public Overloads Sub Calculate(ByVal dP_ZUL As Double, ByVal Luftvolumenfaktor As Double, ByVal i_strElektrischeLeistung As String, ByVal i_strElektrischeLeistungNominal As String, ByVal i_strElektrischeLeistungNominal_Kuehlen As String)

        Dim dP_ZUL_Begrenzt As Double
        Dim dp_ZUL_Max_Optionen As Double = DataAsDbl("dp_ZUL_Max_Optionen")
        If Math.Round(dP_ZUL, 1) > Math.Round(dp_ZUL_Max_Optionen, 1) Then
            dP_ZUL_Begrenzt = dp_ZUL_Max_Optionen
            AddHinweis("HinweisZUL_Max", CFormatHelper.Format(dp_ZUL_Max_Optionen, CFormatHelper.EStdFormat.Strom))
        Else
            dP_ZUL_Begrenzt = dP_ZUL
        End If

        Dim ke As Double = DataAsDbl("ke-Wert")

        Dim Pel_ZUL_Nom As Double = DataAsDbl("Pel_ZUL_Nom")
        Dim Pel_ZUL_Real As Double = Pel_ZUL_Nom * Pow(Luftvolumenfaktor, 3)

        Dim Pel_ZUL_Nom_Kuehlen As Double = DataAsDbl("Pel_ZUL_Nom_Kuehlen")
        Dim Pel_ZUL_Real_Kuehlen As Double = Pel_ZUL_Nom_Kuehlen * Pow(Luftvolumenfaktor, 3)

        Dim dPel As Double = ke * dP_ZUL_Begrenzt

        Dim Pel_Steuerung As Double = DataAsDbl("Pel_Steuerung")

        'Pel berechnen
        Dim Pel As Double = (Pel_ZUL_Real + dPel + Pel_Steuerung) / 1000
        ' Because Luftvolumenfaktor is not applied, Pel_Nominal equals Pel only when the factor is
        ' 1.
        Dim Pel_Nominal As Double = (Pel_ZUL_Nom + dPel + Pel_Steuerung) / 1000
        Dim Pel_Nominal_Kuehlen As Double = (Pel_ZUL_Nom_Kuehlen) / 1000

        Add(i_strElektrischeLeistung, Pel)
        Add(i_strElektrischeLeistungNominal, Pel_Nominal)
        Add(i_strElektrischeLeistungNominal_Kuehlen, Pel_Nominal_Kuehlen)

        Add("dp_ZUL_Max_Optionen", dp_ZUL_Max_Optionen)
        Add("dp_Zul_Optionen", dP_ZUL_Begrenzt)
        Add("ke-Wert", ke)
        Add("Pel_Ventilator_Nom", Pel_ZUL_Nom)
        Add("Pel_Ventilator_Real", Pel_ZUL_Real)
        Add("dPel", dPel)
        Add("Pel_Steuerung", Pel_Steuerung)
        Add("Pel", Pel)

    End Sub

    ''' <summary>
    ''' Takes the value straight from Pel_Nom_ges; no pressure term, cube scaling or 1000 divisor is
    ''' applied before storing.
    ''' </summary>
    Public Overloads Sub Calculate(ByVal i_strElektrischeLeistung As String)

        Dim Pel As Double = DataAsDbl("Pel_Nom_ges")

        'Pel berechnen
        Dim PelTotal As Double = Pel
        Add(i_strElektrischeLeistung, PelTotal)

        Add("Pel", PelTotal)

    End Sub


    ''' <summary>
    ''' Adds flagged filter and SD drops before multiplying: dPel = ke-Wert·(capped dP_ZUL +
    ''' flag·dp_Filter + flag·dp_SD). Example: ke-Wert 1.2, dP_ZUL 100, Filter with dp_Filterung_FK
    ''' 30, and Schalldaempfer with dp_SD 20 give 1.2·150 = 180.
    ''' </summary>
    Public Overloads Sub Calculate(ByVal dP_ZUL As Double, ByVal Filter As CCommon.EFilter, ByVal Schalldaempfer As Boolean, ByVal Luftvolumenfaktor As Double, ByVal i_strElektrischeLeistung As String)
        Dim dP_ZUL_Begrenzt As Double
        Dim dp_ZUL_Max_Optionen As Double = DataAsDbl("dp_ZUL_Max_Optionen")
        If Math.Round(dP_ZUL, 1) > Math.Round(dp_ZUL_Max_Optionen, 1) Then
            dP_ZUL_Begrenzt = dp_ZUL_Max_Optionen
            AddHinweis("HinweisZUL_Max", CFormatHelper.Format(dp_ZUL_Max_Optionen, CFormatHelper.EStdFormat.Strom))
        Else
            dP_ZUL_Begrenzt = dP_ZUL
        End If
        Dim giFlagFILTER As Integer
        ' Any value other than None sets the flag to 1.
        Select Case Filter
            Case CCommon.EFilter.None
                giFlagFILTER = 0
            Case Else
                giFlagFILTER = 1
        End Select
        Dim dp_Filter As Double
        ' Only Filter and FlatFilter read a table entry; None or any other enum value leaves
        ' dp_Filter at its default 0, so that term adds nothing.
        Select Case Filter
            Case CCommon.EFilter.None : dp_Filter = 0
            Case CCommon.EFilter.Filter : dp_Filter = DataAsDbl("dp_Filterung_FK")
            Case CCommon.EFilter.FlatFilter : dp_Filter = DataAsDbl("dp_Filterung_FFK")
        End Select

        Dim giFlagSD As Integer = CInt(IIf(Schalldaempfer, 1, 0))
        ' dp_SD is read and stored even when Schalldaempfer is False; the flag of 0 removes it
        ' from dPel.
        Dim dp_SD As Double = DataAsDbl("dp_SD")

        Dim ke As Double = DataAsDbl("ke-Wert")

        Dim Pel_ZUL_Nom As Double = DataAsDbl("Pel_ZUL_Nom")
        Dim Pel_ZUL_Real As Double = Pel_ZUL_Nom * Pow(Luftvolumenfaktor, 3)

        Dim dPel As Double = ke * (dP_ZUL_Begrenzt + giFlagFILTER * dp_Filter + giFlagSD * dp_SD)

        Dim Pel_Steuerung As Double = DataAsDbl("Pel_Steuerung")

        'Pel berechnen
        Dim Pel As Double = (Pel_ZUL_Real + dPel + Pel_Steuerung) / 1000

        Add(i_strElektrischeLeistung, Pel)

        Add("dp_ZUL_Max_Optionen", dp_ZUL_Max_Optionen)
        Add("dp_Zul_Optionen", dP_ZUL_Begrenzt)
        Add("FilterFlag(PEL)", giFlagFILTER)
        Add("dp_Filter", dp_Filter)
        Add("SchalldaempferFlag(PEL)", giFlagSD)
        Add("dp_SD", dp_SD)
        Add("ke-Wert", ke)
        Add("Pel_Ventilator_Nom", Pel_ZUL_Nom)
        Add("Pel_Ventilator_Real", Pel_ZUL_Real)
        Add("dPel", dPel)
        Add("Pel_Steuerung", Pel_Steuerung)
        Add("Pel", Pel)

    End Sub

    ''' <summary>
    ''' Marked Obsolete, so callers get a compiler warning. It extends the overload above with
    ''' dp_Register_Heizen and dp_Elektroregister, each read only when its CFDataTopVent register
    ''' type is not NONE and 0 otherwise.
    ''' </summary>
    <Obsolete("not supported anymore, use standard function")>
    Public Overloads Sub Calculate(ByVal i_eRegister As CFDataTopVent.ERegisterTyp, ByVal i_eELRegister As CFDataTopVent.EELRegisterTyp,
                                   ByVal dP_ZUL As Double, ByVal Filter As CCommon.EFilter, ByVal Schalldaempfer As Boolean, ByVal Luftvolumenfaktor As Double, ByVal i_strElektrischeLeistung As String)
        Dim dp_ZUL_Max_Optionen As Double = DataAsDbl("dp_ZUL_Max_Optionen")

        Dim dp_Register_Heizen As Double = 0
        Dim dp_Elektroregister As Double = 0
        If Not i_eRegister = CFDataTopVent.ERegisterTyp.NONE Then dp_Register_Heizen = DataAsDbl("dp_Register_Heizen")
        If Not i_eELRegister = CFDataTopVent.EELRegisterTyp.NONE Then dp_Elektroregister = DataAsDbl("dp_Elektroregister")

        Dim dP_ZUL_Begrenzt As Double
        If Math.Round(dP_ZUL, 1) > Math.Round(dp_ZUL_Max_Optionen, 1) Then
            dP_ZUL_Begrenzt = dp_ZUL_Max_Optionen
            AddHinweis("HinweisZUL_Max", CFormatHelper.Format(dp_ZUL_Max_Optionen, CFormatHelper.EStdFormat.Strom))
        Else
            dP_ZUL_Begrenzt = dP_ZUL
        End If
        Dim giFlagFILTER As Integer
        Select Case Filter
            Case CCommon.EFilter.None
                giFlagFILTER = 0
            Case Else
                giFlagFILTER = 1
        End Select
        Dim dp_Filter As Double
        Select Case Filter
            Case CCommon.EFilter.None : dp_Filter = 0
            Case CCommon.EFilter.Filter : dp_Filter = DataAsDbl("dp_Filterung_FK")
            Case CCommon.EFilter.FlatFilter : dp_Filter = DataAsDbl("dp_Filterung_FFK")
        End Select

        Dim giFlagSD As Integer = CInt(IIf(Schalldaempfer, 1, 0))
        Dim dp_SD As Double = DataAsDbl("dp_SD")

        Dim ke As Double = DataAsDbl("ke-Wert")

        Dim Pel_ZUL_Nom As Double = DataAsDbl("Pel_ZUL_Nom")
        Dim Pel_ZUL_Real As Double = Pel_ZUL_Nom * Pow(Luftvolumenfaktor, 3)

        ' The register drops carry no flag because they are already 0 when their type is NONE.
        Dim dPel As Double = ke * (dP_ZUL_Begrenzt + giFlagFILTER * dp_Filter + giFlagSD * dp_SD + dp_Register_Heizen + dp_Elektroregister)

        Dim Pel_Steuerung As Double = DataAsDbl("Pel_Steuerung")

        'Pel berechnen
        Dim Pel As Double = (Pel_ZUL_Real + dPel + Pel_Steuerung) / 1000

        Add(i_strElektrischeLeistung, Pel)

        Add("dp_Register_Heizen", dp_Register_Heizen)
        Add("dp_Elektroregister", dp_Elektroregister)
        Add("dp_ZUL_Max_Optionen", dp_ZUL_Max_Optionen)
        Add("dp_Zul_Optionen", dP_ZUL_Begrenzt)
        Add("FilterFlag(PEL)", giFlagFILTER)
        Add("dp_Filter", dp_Filter)
        Add("SchalldaempferFlag(PEL)", giFlagSD)
        Add("dp_SD", dp_SD)
        Add("ke-Wert", ke)
        Add("Pel_Ventilator_Nom", Pel_ZUL_Nom)
        Add("Pel_Ventilator_Real", Pel_ZUL_Real)
        Add("dPel", dPel)
        Add("Pel_Steuerung", Pel_Steuerung)
        Add("Pel", Pel)

    End Sub

    ''' <summary>
    ''' Two-sided form. Pel_ZUL_Nom and Pel_FOL_Nom are each scaled by the cube of
    ''' Luftvolumenfaktor, and each side gets F_AHE times its own capped drop plus its SD drops.
    ''' Pel_reg takes the place of Pel_Steuerung. dP_FOL is capped against dp_FOL_Max_Optionen with
    ''' the same one-decimal rounding and its own Hinweis.
    ''' </summary>
    Public Overloads Sub Calculate(ByVal dP_ZUL As Double, ByVal dP_FOL As Double, ByVal SchalldaempferAussen As Boolean, ByVal SchalldaempferInnen As Boolean, ByVal Luftvolumenfaktor As Double, ByVal i_strElektrischeLeistung As String)
        Dim dP_ZUL_Begrenzt As Double
        Dim dp_ZUL_Max_Optionen As Double = DataAsDbl("dp_ZUL_Max_Optionen")
        If Math.Round(dP_ZUL, 1) > Math.Round(dp_ZUL_Max_Optionen, 1) Then
            dP_ZUL_Begrenzt = dp_ZUL_Max_Optionen
            AddHinweis("HinweisZUL_Max", CFormatHelper.Format(dp_ZUL_Max_Optionen, CFormatHelper.EStdFormat.Strom))
        Else
            dP_ZUL_Begrenzt = dP_ZUL
        End If
        Dim dP_ABL_Begrenzt As Double
        Dim dp_FOL_Max_Optionen As Double = DataAsDbl("dp_FOL_Max_Optionen")
        If Math.Round(dP_FOL, 1) > Math.Round(dp_FOL_Max_Optionen, 1) Then
            dP_ABL_Begrenzt = dp_FOL_Max_Optionen
            AddHinweis("HinweisFOL_Max", CFormatHelper.Format(dp_FOL_Max_Optionen, CFormatHelper.EStdFormat.Strom))
        Else
            dP_ABL_Begrenzt = dP_FOL
        End If
        ' This form reads the coefficient from the "ke" entry, not "ke-Wert", and stores it under
        ' "ke".
        Dim F_AHE As Double = DataAsDbl("ke")

        Dim dp_SD_AUL As Double = DataAsDbl("dp_SD_AUL")
        Dim dp_SD_FOL As Double = DataAsDbl("dp_SD_FOL")
        Dim dp_SD_ZUL As Double = DataAsDbl("dp_SD_ZUL")
        Dim dp_SD_ABL As Double = DataAsDbl("dp_SD_ABL")
        ' SchalldaempferAussen sets both the AUL flag (in dPel_ZUL) and the FOL flag (in
        ' dPel_FOL), and SchalldaempferInnen sets ZUL and ABL. Example: Aussen only, F_AHE 1.2,
        ' capped dP_ZUL 100 and dp_SD_AUL 15 give dPel_ZUL = 1.2·115 = 138.
        Dim gi_SD_AUL As Integer = CInt(IIf(SchalldaempferAussen, 1, 0))
        Dim gi_SD_FOL As Integer = CInt(IIf(SchalldaempferAussen, 1, 0))
        Dim gi_SD_ZUL As Integer = CInt(IIf(SchalldaempferInnen, 1, 0))
        Dim gi_SD_ABL As Integer = CInt(IIf(SchalldaempferInnen, 1, 0))
        Dim Pel_ZUL_Nom As Double = DataAsDbl("Pel_ZUL_Nom")
        Dim Pel_ZUL_Real As Double = Pel_ZUL_Nom * Pow(Luftvolumenfaktor, 3)
        Dim dPel_ZUL As Double = F_AHE * (dP_ZUL_Begrenzt + gi_SD_AUL * dp_SD_AUL + gi_SD_ZUL * dp_SD_ZUL)
        Dim Pel_FOL_Nom As Double = DataAsDbl("Pel_FOL_Nom")
        Dim Pel_FOL_Real As Double = Pel_FOL_Nom * Pow(Luftvolumenfaktor, 3)
        Dim dPel_FOL As Double = F_AHE * (dP_ABL_Begrenzt + gi_SD_ABL * dp_SD_ABL + gi_SD_FOL * dp_SD_FOL)
        Dim Pel_reg As Double = DataAsDbl("Pel_reg")

        ' Both scaled Pel values, both extra terms and Pel_reg are summed and then divided by
        ' 1000.
        Dim Pel As Double = (Pel_ZUL_Real + Pel_FOL_Real + dPel_ZUL + dPel_FOL + Pel_reg) / 1000

        Add(i_strElektrischeLeistung, Pel)

        Add("dp_ZUL_Max_Optionen", dp_ZUL_Max_Optionen)
        Add("dp_Zul_Optionen", dP_ZUL_Begrenzt)
        Add("dp_ABL_Max_Optionen", dp_FOL_Max_Optionen)
        Add("dp_Abl_Optionen", dP_ABL_Begrenzt)
        Add("ke", F_AHE)
        Add("dp_SD_AUL", dp_SD_AUL)
        Add("dp_SD_FOL", dp_SD_FOL)
        Add("dp_SD_ZUL", dp_SD_ZUL)
        Add("dp_SD_ABL", dp_SD_ABL)
        Add("SD_AUL(PEL)", gi_SD_AUL)
        Add("SD_FOL(PEL)", gi_SD_FOL)
        Add("SD_ZUL(PEL)", gi_SD_ZUL)
        Add("SD_ABL(PEL)", gi_SD_ABL)
        Add("Pel_ZUL_Nom", Pel_ZUL_Nom)
        Add("Pel_ZUL_Real", Pel_ZUL_Real)
        Add("dPel_ZUL", dPel_ZUL)
        Add("Pel_FOL_Nom", Pel_FOL_Nom)
        Add("Pel_FOL_Real", Pel_FOL_Real)
        Add("dPel_FOL", dPel_FOL)
        Add("Pel_reg", Pel_reg)
        Add("Pel", Pel)

    End Sub

    ''' <summary>
    ''' Nominal two-sided figure: Pel = (Pel_ZUL_Nom + Pel_FOL_Nom + Pel_reg)/1000, with no scaling
    ''' or pressure terms. Dummy only gives this overload a signature distinct from
    ''' Calculate(String).
    ''' </summary>
    Public Overloads Sub Calculate(ByVal Dummy As String, ByVal i_strElektrischeLeistung As String)

        Dim Pel_ZUL_Nom As Double = DataAsDbl("Pel_ZUL_Nom")
        Dim Pel_ZUL_Real As Double = Pel_ZUL_Nom
        Dim Pel_FOL_Nom As Double = DataAsDbl("Pel_FOL_Nom")
        Dim Pel_FOL_Real As Double = Pel_FOL_Nom
        Dim Pel_reg As Double = DataAsDbl("Pel_reg")

        Dim Pel As Double = (Pel_ZUL_Real + Pel_FOL_Real + Pel_reg) / 1000

        Add(i_strElektrischeLeistung, Pel)

        Add("Pel_ZUL_Nom", Pel_ZUL_Nom)
        Add("Pel_ZUL_Real", Pel_ZUL_Real)
        Add("Pel_FOL_Nom", Pel_FOL_Nom)
        Add("Pel_FOL_Real", Pel_FOL_Real)
        Add("Pel_reg", Pel_reg)
        Add("Pel", Pel)

    End Sub

    ''' <summary>
    ''' Obsolete CFDataRoofVent counterpart of the two-sided form. Each register drop is read only
    ''' when its type is not NONE and is 0 otherwise, and both are stored whatever the types.
    ''' </summary>
    <Obsolete("not supported anymore, use standard function")>
    Public Overloads Sub Calculate(ByVal i_eRegister As CFDataRoofVent.ERegisterTyp, ByVal i_eELRegister As CFDataRoofVent.EELRegisterTyp,
                                   ByVal dP_ZUL As Double, ByVal dP_FOL As Double, ByVal SchalldaempferAussen As Boolean, ByVal SchalldaempferInnen As Boolean, ByVal Luftvolumenfaktor As Double, ByVal i_strElektrischeLeistung As String)
        Dim dp_ZUL_Max_Optionen As Double = DataAsDbl("dp_ZUL_Max_Optionen")

        Dim dp_Register_Heizen As Double = 0
        Dim dp_Elektroregister As Double = 0
        If Not i_eRegister = CFDataRoofVent.ERegisterTyp.NONE Then dp_Register_Heizen = DataAsDbl("dp_Register_Heizen")
        If Not i_eELRegister = CFDataRoofVent.EELRegisterTyp.NONE Then dp_Elektroregister = DataAsDbl("dp_Elektroregister")

        Dim dP_ZUL_Begrenzt As Double
        If Math.Round(dP_ZUL, 1) > Math.Round(dp_ZUL_Max_Optionen, 1) Then
            dP_ZUL_Begrenzt = dp_ZUL_Max_Optionen
            AddHinweis("HinweisZUL_Max", CFormatHelper.Format(dp_ZUL_Max_Optionen, CFormatHelper.EStdFormat.Strom))
        Else
            dP_ZUL_Begrenzt = dP_ZUL
        End If

        ' The cap uses the FOL maximum, but the value is stored under the ABL key names below.
        Dim dp_ABL_Max_Optionen As Double = DataAsDbl("dp_FOL_Max_Optionen")
        Dim dp_ABL_Optionen As Double
        If Math.Round(dP_FOL, 1) > Math.Round(dp_ABL_Max_Optionen, 1) Then
            dp_ABL_Optionen = dp_ABL_Max_Optionen
            AddHinweis("HinweisFOL_Max", CFormatHelper.Format(dp_ABL_Max_Optionen, CFormatHelper.EStdFormat.Strom))
        Else
            dp_ABL_Optionen = dP_FOL
        End If

        Dim ke As Double = DataAsDbl("ke")
        Dim dp_SD_AUL As Double = DataAsDbl("dp_SD_AUL")
        Dim dp_SD_FOL As Double = DataAsDbl("dp_SD_FOL")
        Dim dp_SD_ZUL As Double = DataAsDbl("dp_SD_ZUL")
        Dim dp_SD_ABL As Double = DataAsDbl("dp_SD_ABL")
        Dim SD_AUL_PEL As Integer = CInt(IIf(SchalldaempferAussen, 1, 0))
        Dim SD_FOL_PEL As Integer = CInt(IIf(SchalldaempferAussen, 1, 0))
        Dim SD_ZUL_PEL As Integer = CInt(IIf(SchalldaempferInnen, 1, 0))
        Dim SD_ABL_PEL As Integer = CInt(IIf(SchalldaempferInnen, 1, 0))

        Dim Pel_ZUL_Nom As Double = DataAsDbl("Pel_ZUL_Nom")
        Dim Pel_ZUL_Real As Double = Pel_ZUL_Nom * Pow(Luftvolumenfaktor, 3)
        Dim dPel_ZUL As Double = ke * (dP_ZUL_Begrenzt + SD_AUL_PEL * dp_SD_AUL + SD_ZUL_PEL * dp_SD_ZUL + dp_Register_Heizen + dp_Elektroregister)

        Dim Pel_FOL_Nom As Double = DataAsDbl("Pel_FOL_Nom")
        Dim Pel_FOL_Real As Double = Pel_FOL_Nom * Pow(Luftvolumenfaktor, 3)
        ' The heating and electric register drops are added on the supply side only.
        Dim dPel_FOL As Double = ke * (dp_ABL_Optionen + SD_ABL_PEL * dp_SD_ABL + SD_FOL_PEL * dp_SD_FOL)

        Dim Pel_reg As Double = DataAsDbl("Pel_reg")
        Dim Pel As Double = (Pel_ZUL_Real + Pel_FOL_Real + dPel_ZUL + dPel_FOL + Pel_reg) / 1000

        Add(i_strElektrischeLeistung, Pel)

        Add("dp_Register_Heizen", dp_Register_Heizen)
        Add("dp_Elektroregister", dp_Elektroregister)
        Add("dp_ZUL_Max_Optionen", dp_ZUL_Max_Optionen)
        Add("dp_Zul_Optionen", dP_ZUL_Begrenzt)
        Add("dp_ABL_Max_Optionen", dp_ABL_Max_Optionen)
        Add("dp_Abl_Optionen", dp_ABL_Optionen)
        Add("ke", ke)
        Add("dp_SD_AUL", dp_SD_AUL)
        Add("dp_SD_FOL", dp_SD_FOL)
        Add("dp_SD_ZUL", dp_SD_ZUL)
        Add("dp_SD_ABL", dp_SD_ABL)
        Add("SD_AUL(PEL)", SD_AUL_PEL)
        Add("SD_FOL(PEL)", SD_FOL_PEL)
        Add("SD_ZUL(PEL)", SD_ZUL_PEL)
        Add("SD_ABL(PEL)", SD_ABL_PEL)

        Add("Pel_ZUL_Nom", Pel_ZUL_Nom)
        Add("Pel_ZUL_Real", Pel_ZUL_Real)
        Add("dPel_ZUL", dPel_ZUL)
        Add("Pel_FOL_Nom", Pel_FOL_Nom)
        Add("Pel_FOL_Real", Pel_FOL_Real)
        Add("dPel_FOL", dPel_FOL)
        Add("Pel_reg", Pel_reg)
        Add("Pel", Pel)

    End Sub

    ''' <summary>
    ''' Pel_Ventilator scaled by the cube of Luftvolumenfaktor plus Pel_Steuerung, with no pressure
    ''' term and no division by 1000. Example: 400, factor 0.8 and Steuerung 50 give 254.8.
    ''' </summary>
    Public Overloads Sub Calculate(ByVal Luftvolumenfaktor As Double, ByVal i_strElektrischeLeistung As String)

        Dim Pel_Ventilator_Nom As Double = DataAsDbl("Pel_Ventilator")
        Dim Pel_Ventilator_Real As Double = Pel_Ventilator_Nom * Pow(Luftvolumenfaktor, 3)

        Dim Pel_Steuerung As Double = DataAsDbl("Pel_Steuerung")

        'Pel berechnen
        Dim PelTotal As Double = Pel_Ventilator_Real + Pel_Steuerung
        Add(i_strElektrischeLeistung, PelTotal)

        Add("Pel_Ventilator_Nom", Pel_Ventilator_Nom)
        Add("Pel_Ventilator_Real", Pel_Ventilator_Real)
        Add("Pel_Steuerung", Pel_Steuerung)
        Add("Pel", PelTotal)

    End Sub

    ''' <summary>
    ''' Pel = (Pel_ZUL_Nom·f³ + ke·capped dP_ZUL + Pel_reg)/1000. The Dummy Boolean only separates
    ''' this signature from Calculate(Double, Double, String), which uses ke-Wert and Pel_Steuerung
    ''' instead of ke and Pel_reg.
    ''' </summary>
    Public Overloads Sub Calculate(ByVal dP_ZUL As Double, ByVal Luftvolumenfaktor As Double, ByVal Dummy As Boolean, ByVal i_strElektrischeLeistung As String)

        Dim dP_ZUL_Begrenzt As Double
        Dim dp_ZUL_Max_Optionen As Double = DataAsDbl("dp_ZUL_Max_Optionen")
        If Math.Round(dP_ZUL, 1) > Math.Round(dp_ZUL_Max_Optionen, 1) Then
            dP_ZUL_Begrenzt = dp_ZUL_Max_Optionen
            AddHinweis("HinweisZUL_Max", CFormatHelper.Format(dp_ZUL_Max_Optionen, CFormatHelper.EStdFormat.Strom))
        Else
            dP_ZUL_Begrenzt = dP_ZUL
        End If

        Dim ke As Double = DataAsDbl("ke")
        Dim Pel_ZUL_Nom As Double = DataAsDbl("Pel_ZUL_Nom")
        Dim Pel_ZUL_Real As Double = Pel_ZUL_Nom * Pow(Luftvolumenfaktor, 3)
        Dim dPel_ZUL As Double = ke * dP_ZUL_Begrenzt
        Dim Pel_reg As Double = DataAsDbl("Pel_reg")
        Dim Pel As Double = (Pel_ZUL_Real + dPel_ZUL + Pel_reg) / 1000

        Add(i_strElektrischeLeistung, Pel)

        Add("dp_ZUL_Max_Optionen", dp_ZUL_Max_Optionen)
        Add("dp_Zul_Optionen", dP_ZUL_Begrenzt)
        Add("ke", ke)
        Add("Pel_ZUL_Nom", Pel_ZUL_Nom)
        Add("Pel_ZUL_Real", Pel_ZUL_Real)
        Add("dPel_ZUL", dPel_ZUL)
        Add("Pel_reg", Pel_reg)
        Add("Pel", Pel)

    End Sub

#End Region

End Class
