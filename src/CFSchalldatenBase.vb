''' <summary>
''' Computes sound pressure levels for the air paths of ventilation units from nominal levels read
''' with DataAsDbl, and further classes derive a discharge height and heating or cooling capacity
''' balances. The fuller sound overloads follow one path: clamp an entered pressure drop to its
''' stored maximum, shift each nominal level by 50·log10 of the airflow factor, add filter and
''' pressure-drop terms, and subtract silencer attenuation. Totals then go to Add under
''' caller-chosen keys and intermediates under fixed keys. Limits that are hit are reported through
''' AddHinweis notes rather than by exceptions.
''' </summary>
Public Class CFSchalldatenBase : Inherits CFCalculateResults
    Sub New(ByVal i_dicResults As CDictObject, ByVal i_oData As IData)
        MyBase.New(i_dicResults, i_oData)
    End Sub

#Region "TopVent / RoofVent"
    ''' <summary>
    ''' Supply-air level with airflow scaling and a pressure-drop term only. Example: Lp_ZUL_Nom 40,
    ''' factor 2, kp_ZUL 0.05 and a drop of 100 give 40 + 15.05 + 5 = 60.05.
    ''' </summary>
    Public Overloads Sub Calculate(ByVal dP_ZUL_Eingabe As Double, ByVal Luftvolumenfaktor As Double, ByVal i_strSchalldruck_Zuluft As String)
        Dim dp_ZUL_Max_Optionen As Double = DataAsDbl("dp_ZUL_Max_Optionen")
        Dim dp_ZUL As Double
        ' Both sides are rounded to one decimal before comparing, so only an input that rounds
        ' above the limit is clamped: with a maximum of 150, an input of 150.04 passes unchanged,
        ' while 150.06 rounds to 150.1 and is replaced by 150.
        If Math.Round(dP_ZUL_Eingabe, 1) > Math.Round(dp_ZUL_Max_Optionen, 1) Then
            dp_ZUL = dp_ZUL_Max_Optionen
            ' The calculation carries on with the maximum. The maximum, formatted with the Strom
            ' standard format, is passed along with the HinweisZUL_Max note.
            AddHinweis("HinweisZUL_Max", CFormatHelper.Format(dp_ZUL_Max_Optionen, CFormatHelper.EStdFormat.Strom))
        Else
            dp_ZUL = dP_ZUL_Eingabe
        End If

        Dim Lp_ZUL_Nom As Double = DataAsDbl("Lp_ZUL_Nom") 'db
        ' 50·log10 of the airflow factor: a factor of 1 adds nothing, 2 adds about 15.05 dB and
        ' 0.5 subtracts the same. A factor of 0 yields negative infinity and a negative factor
        ' yields NaN, and either one propagates into the total.
        Dim Lp_ZUL_Real As Double = Lp_ZUL_Nom + 50 * Math.Log10(Luftvolumenfaktor)
        Dim kp_ZUL As Double = DataAsDbl("kp_ZUL")
        ' The coefficient multiplies the clamped drop, not the raw input.
        Dim Schalldruck_Zuluft As Double = Lp_ZUL_Real + kp_ZUL * dp_ZUL
        ' The total goes under the caller's key, while the intermediates below use fixed names, so
        ' other overloads write the same names.
        Add(i_strSchalldruck_Zuluft, Schalldruck_Zuluft)
        Add("Lp_ZUL_Nom", Lp_ZUL_Nom)
        Add("Lp_ZUL_Real", Lp_ZUL_Real)
        Add("kZUL", kp_ZUL)
    End Sub

    ''' <summary>
    ''' Plain variant: the nominal supply level is reported as both real and total level. It applies
    ''' no airflow scaling, no pressure drop and no clamp note.
    ''' </summary>
    Public Overloads Sub Calculate(ByVal i_strSchalldruck_Zuluft As String)
        Dim Lp_ZUL_Nom As Double = DataAsDbl("Lp_ZUL_Nom") 'db
        Dim Lp_ZUL_Real As Double = Lp_ZUL_Nom
        Dim Schalldruck_Zuluft As Double = Lp_ZUL_Real

        Add(i_strSchalldruck_Zuluft, Schalldruck_Zuluft)
        Add("Lp_ZUL_Nom", Lp_ZUL_Nom)
        Add("Lp_ZUL_Real", Lp_ZUL_Real)
    End Sub

    ''' <summary>
    ''' Extends the basic supply-air formula with a filter surcharge and a silencer reduction.
    ''' </summary>
    Public Overloads Sub Calculate(ByVal dP_ZUL_Eingabe As Double, ByVal Filter As CCommon.EFilter, ByVal Schalldaempfer As Boolean, ByVal Luftvolumenfaktor As Double, ByVal i_strSchalldruck_Zuluft As String)
        Dim dp_ZUL_Max_Optionen As Double = DataAsDbl("dp_ZUL_Max_Optionen")
        Dim dp_ZUL As Double
        If Math.Round(dP_ZUL_Eingabe, 1) > Math.Round(dp_ZUL_Max_Optionen, 1) Then
            dp_ZUL = dp_ZUL_Max_Optionen
            AddHinweis("HinweisZUL_Max", CFormatHelper.Format(dp_ZUL_Max_Optionen, CFormatHelper.EStdFormat.Strom))
        Else
            dp_ZUL = dP_ZUL_Eingabe
        End If

        Dim FilterFlagZUL As Integer
        ' Any filter type other than None counts as present, and the single Lf_Filter value
        ' applies whichever filter type is chosen.
        Select Case Filter
            Case CCommon.EFilter.None : FilterFlagZUL = 0
            Case Else : FilterFlagZUL = 1
        End Select
        Dim Lf_Filter As Double = DataAsDbl("Lf_Filter")
        ' IIf evaluates both branches and returns Object, hence the CInt. The flag is 1 or 0, so
        ' the product below applies ED_SD either fully or not at all.
        Dim SchalldaempferFlag As Integer = CInt(IIf(Schalldaempfer, 1, 0))
        Dim ED_SD As Double = DataAsDbl("ED_SD")
        Dim Lp_ZUL_Nom As Double = DataAsDbl("Lp_ZUL_Nom") 'db
        Dim Lp_ZUL_Real As Double = Lp_ZUL_Nom + 50 * Math.Log10(Luftvolumenfaktor)
        Dim kp_ZUL As Double = DataAsDbl("kp_ZUL")
        ' Example: real level 55, Lf_Filter 3 with a filter, ED_SD 8 with a silencer, kp_ZUL 0.05
        ' and a drop of 100 give 55 + 3 − 8 + 5 = 55.
        Dim Schalldruck_Zuluft As Double = Lp_ZUL_Real + FilterFlagZUL * Lf_Filter - SchalldaempferFlag * ED_SD + kp_ZUL * dp_ZUL

        Add(i_strSchalldruck_Zuluft, Schalldruck_Zuluft)
        Add("Lp_ZUL_Nom", Lp_ZUL_Nom)
        Add("Lp_ZUL_Real", Lp_ZUL_Real)
        Add("kZUL", kp_ZUL)
        Add("FilterFlag(Schall)", FilterFlagZUL)
        Add("Lf", Lf_Filter)
        Add("SchalldaempferFlag(Schall)", SchalldaempferFlag)
        Add("ED_SD", ED_SD)
    End Sub

    ''' <summary>
    ''' Also reports an outdoor-air level, but that level is taken as stored under
    ''' Schalldruck_Aussenluft, without scaling or adjustment. Only the supply level is computed
    ''' here.
    ''' </summary>
    Public Overloads Sub Calculate(ByVal dP_ZUL_Eingabe As Double, ByVal Schalldaempfer As Boolean, ByVal Luftvolumenfaktor As Double, ByVal i_strSchalldruck_Aussenluft As String, ByVal i_strSchalldruck_Zuluft As String)
        Dim dp_ZUL_Max_Optionen As Double = DataAsDbl("dp_ZUL_Max_Optionen")
        ' Read before the clamp and passed through unchanged to the outdoor-air key.
        Dim Lp_AUL_total As Double = DataAsDbl("Schalldruck_Aussenluft")
        Dim dp_ZUL As Double
        If Math.Round(dP_ZUL_Eingabe, 1) > Math.Round(dp_ZUL_Max_Optionen, 1) Then
            dp_ZUL = dp_ZUL_Max_Optionen
            AddHinweis("HinweisZUL_Max", CFormatHelper.Format(dp_ZUL_Max_Optionen, CFormatHelper.EStdFormat.Strom))
        Else
            dp_ZUL = dP_ZUL_Eingabe
        End If

        Dim SchalldaempferFlag As Integer = CInt(IIf(Schalldaempfer, 1, 0))
        Dim ED_SD As Double = DataAsDbl("ED_SD")
        Dim Lp_ZUL_Nom As Double = DataAsDbl("Lp_ZUL_Nom") 'db
        Dim Lp_ZUL_Real As Double = Lp_ZUL_Nom + 50 * Math.Log10(Luftvolumenfaktor)
        Dim kp_ZUL As Double = DataAsDbl("kp_ZUL")
        ' Same as the filter variant without the filter term.
        Dim Lp_ZUL_total As Double = Lp_ZUL_Real - SchalldaempferFlag * ED_SD + kp_ZUL * dp_ZUL

        Add(i_strSchalldruck_Aussenluft, Lp_AUL_total)
        Add(i_strSchalldruck_Zuluft, Lp_ZUL_total)
        Add("Lp_ZUL_Nom", Lp_ZUL_Nom)
        Add("Lp_ZUL_Real", Lp_ZUL_Real)
        Add("kZUL", kp_ZUL)
        Add("SchalldaempferFlag(Schall)", SchalldaempferFlag)
        Add("ED_SD", ED_SD)
    End Sub

    ''' <summary>
    ''' Register variant: the pressure drops of the heating and electric registers are added to the
    ''' clamped supply drop before multiplying by kp_ZUL. The filter surcharge here depends on the
    ''' filter type.
    ''' </summary>
    <Obsolete("not supported anymore, use standard function")>
    Public Overloads Sub Calculate(ByVal i_eRegister As CFDataTopVent.ERegisterTyp, ByVal i_eELRegister As CFDataTopVent.EELRegisterTyp, ByVal dP_ZUL_Eingabe As Double, ByVal Filter As CCommon.EFilter, ByVal Schalldaempfer As Boolean, ByVal Luftvolumenfaktor As Double, ByVal i_strSchalldruck_Zuluft As String)
        Dim dp_ZUL_Max_Optionen As Double = DataAsDbl("dp_ZUL_Max_Optionen")
        Dim dp_Register_Heizen As Double = 0
        Dim dp_Elektroregister As Double = 0
        ' Register drops are read only when a type other than NONE is chosen; otherwise they stay
        ' 0 and drop out of the sum.
        If i_eRegister <> CFDataTopVent.ERegisterTyp.NONE Then dp_Register_Heizen = DataAsDbl("dp_Register_Heizen")
        If i_eELRegister <> CFDataTopVent.EELRegisterTyp.NONE Then dp_Elektroregister = DataAsDbl("dp_Elektroregister")

        Dim dp_ZUL As Double
        If Math.Round(dP_ZUL_Eingabe, 1) > Math.Round(dp_ZUL_Max_Optionen, 1) Then
            dp_ZUL = dp_ZUL_Max_Optionen
            AddHinweis("HinweisZUL_Max", CFormatHelper.Format(dp_ZUL_Max_Optionen, CFormatHelper.EStdFormat.Strom))
        Else
            dp_ZUL = dP_ZUL_Eingabe
        End If

        Dim FilterFlagZUL As Integer
        Select Case Filter
            Case CCommon.EFilter.None : FilterFlagZUL = 0
            Case Else : FilterFlagZUL = 1
        End Select
        Dim Filter_dp As Double
        ' Filter and FlatFilter read separate surcharges. Any other non-None value matches no case
        ' and leaves Filter_dp at its default of 0, although FilterFlagZUL is 1.
        Select Case Filter
            Case CCommon.EFilter.None : Filter_dp = 0.0
            Case CCommon.EFilter.Filter : Filter_dp = DataAsDbl("Lf_Filter_FK")
            Case CCommon.EFilter.FlatFilter : Filter_dp = DataAsDbl("Lf_Filter_FFK")
        End Select
        Dim SchalldaempferFlag As Integer = CInt(IIf(Schalldaempfer, 1, 0))
        Dim ED_SD As Double = DataAsDbl("ED_SD")
        Dim Lp_ZUL_Nom As Double = DataAsDbl("Lp_ZUL_Nom") 'db
        Dim Lp_ZUL_Real As Double = Lp_ZUL_Nom + 50 * Math.Log10(Luftvolumenfaktor)
        Dim kp_ZUL As Double = DataAsDbl("kp_ZUL")
        ' Example: a clamped drop of 100, heating register 20 and electric register 10 give
        ' Druckverlust 130, so with kp_ZUL 0.05 the pressure term is 6.5.
        Dim Druckverlust As Double = dp_ZUL + dp_Register_Heizen + dp_Elektroregister
        Dim Lp_ZUL_total As Double = Lp_ZUL_Real + FilterFlagZUL * Filter_dp - SchalldaempferFlag * ED_SD + kp_ZUL * Druckverlust

        Add(i_strSchalldruck_Zuluft, Lp_ZUL_total)
        Add("dp_Register_Heizen(Schall)", dp_Register_Heizen)
        Add("dp_Elektroregister(Schall)", dp_Elektroregister)
        Add("Lp_ZUL_Nom", Lp_ZUL_Nom)
        Add("Lp_ZUL_Real", Lp_ZUL_Real)
        Add("kZUL", kp_ZUL)
        Add("Druckverlust", Druckverlust)
        Add("FilterFlag(Schall)", FilterFlagZUL)
        Add("Lf", Filter_dp)
        Add("SchalldaempferFlag(Schall)", SchalldaempferFlag)
        Add("ED_SD", ED_SD)
    End Sub

    ''' <summary>
    ''' Four-path variant for outdoor, exhaust, extract and supply air. The supply and exhaust drops
    ''' are clamped separately, each against its own maximum and with its own note.
    ''' </summary>
    Public Overloads Sub Calculate(ByVal dP_ZUL_Eingabe As Double, ByVal dP_FOL_Eingabe As Double, ByVal SchalldaempferAussen As Boolean, ByVal SchalldaempferInnen As Boolean, ByVal Luftvolumenfaktor As Double, ByVal i_strSchalldruck_Aussenluft As String, ByVal i_strSchalldruck_Fortluft As String, ByVal i_strSchalldruck_Abluft As String, ByVal i_strSchalldruck_Zuluft As String)
        'Calculate
        Dim dp_ZUL_Max_Optionen As Double = DataAsDbl("dp_ZUL_Max_Optionen")
        Dim dp_ZUL As Double
        If Math.Round(dP_ZUL_Eingabe, 1) > Math.Round(dp_ZUL_Max_Optionen, 1) Then
            dp_ZUL = dp_ZUL_Max_Optionen
            AddHinweis("HinweisZUL_Max", CFormatHelper.Format(dp_ZUL_Max_Optionen, CFormatHelper.EStdFormat.Strom))
        Else
            dp_ZUL = dP_ZUL_Eingabe
        End If

        ' The exhaust-side clamp mirrors the supply-side one, using the FOL keys.
        Dim dp_FOL_Max_Optionen As Double = DataAsDbl("dp_FOL_Max_Optionen")
        Dim dp_FOL As Double
        If Math.Round(dP_FOL_Eingabe, 1) > Math.Round(dp_FOL_Max_Optionen, 1) Then
            dp_FOL = dp_FOL_Max_Optionen
            AddHinweis("HinweisFOL_Max", CFormatHelper.Format(dp_FOL_Max_Optionen, CFormatHelper.EStdFormat.Strom))
        Else
            dp_FOL = dP_FOL_Eingabe
        End If

        Dim Lp_AUL_Nom As Double = DataAsDbl("Lp_AUL_Nom")
        Dim Lp_FOL_Nom As Double = DataAsDbl("Lp_FOL_Nom")
        Dim Lp_ZUL_Nom As Double = DataAsDbl("Lp_ZUL_Nom")
        Dim Lp_ABL_Nom As Double = DataAsDbl("Lp_ABL_Nom")
        ' The same airflow shift is applied to all four nominal levels, so the differences between
        ' them stay as stored.
        Dim Lp_AUL_Real As Double = Lp_AUL_Nom + 50 * Math.Log10(Luftvolumenfaktor)
        Dim Lp_FOL_Real As Double = Lp_FOL_Nom + 50 * Math.Log10(Luftvolumenfaktor)
        Dim Lp_ZUL_Real As Double = Lp_ZUL_Nom + 50 * Math.Log10(Luftvolumenfaktor)
        Dim Lp_ABL_Real As Double = Lp_ABL_Nom + 50 * Math.Log10(Luftvolumenfaktor)
        Dim kp_ZUL As Double = DataAsDbl("kp_ZUL")
        Dim kp_FOL As Double = DataAsDbl("kp_FOL")
        Dim ED_SD_AUL As Double = DataAsDbl("ED_SD_AUL")
        Dim ED_SD_FOL As Double = DataAsDbl("ED_SD_FOL")
        Dim ED_SD_ZUL As Double = DataAsDbl("ED_SD_ZUL")
        Dim ED_SD_ABL As Double = DataAsDbl("ED_SD_ABL")
        ' The outer silencer flag drives both outdoor and exhaust attenuation, and the inner flag
        ' drives supply and extract. Each path still has its own ED_SD value.
        Dim SD_AUL_Flag As Integer = CInt(IIf(SchalldaempferAussen, 1, 0))
        Dim SD_FOL_Flag As Integer = CInt(IIf(SchalldaempferAussen, 1, 0))
        Dim SD_ZUL_Flag As Integer = CInt(IIf(SchalldaempferInnen, 1, 0))
        Dim SD_ABL_Flag As Integer = CInt(IIf(SchalldaempferInnen, 1, 0))
        ' Outdoor and supply totals use the supply term kp_ZUL·dp_ZUL; exhaust and extract totals
        ' use kp_FOL·dp_FOL. Example: real level 50, outer silencer on with ED_SD_AUL 6, kp_ZUL
        ' 0.05 and dp_ZUL 100 give 50 − 6 + 5 = 49 for outdoor air.
        Dim Lp_AUL_total As Double = Lp_AUL_Real - SD_AUL_Flag * ED_SD_AUL + kp_ZUL * dp_ZUL
        Dim Lp_ZUL_total As Double = Lp_ZUL_Real - SD_ZUL_Flag * ED_SD_ZUL + kp_ZUL * dp_ZUL
        Dim Lp_FOL_total As Double = Lp_FOL_Real - SD_FOL_Flag * ED_SD_FOL + kp_FOL * dp_FOL
        Dim Lp_ABL_total As Double = Lp_ABL_Real - SD_ABL_Flag * ED_SD_ABL + kp_FOL * dp_FOL

        Add(i_strSchalldruck_Aussenluft, Lp_AUL_total)
        Add(i_strSchalldruck_Fortluft, Lp_FOL_total)
        Add(i_strSchalldruck_Abluft, Lp_ABL_total)
        Add(i_strSchalldruck_Zuluft, Lp_ZUL_total)
        Add("Lp_AUL_Nom", Lp_AUL_Nom)
        Add("Lp_FOL_Nom", Lp_FOL_Nom)
        Add("Lp_ZUL_Nom", Lp_ZUL_Nom)
        Add("Lp_ABL_Nom", Lp_ABL_Nom)
        Add("Lp_AUL_Real", Lp_AUL_Real)
        Add("Lp_FOL_Real", Lp_FOL_Real)
        Add("Lp_ZUL_Real", Lp_ZUL_Real)
        Add("Lp_ABL_Real", Lp_ABL_Real)
        Add("kZUL", kp_ZUL)
        Add("kFOL", kp_FOL)
        Add("ED_SD_AUL", ED_SD_AUL)
        Add("ED_SD_FOL", ED_SD_FOL)
        Add("ED_SD_ZUL", ED_SD_ZUL)
        Add("ED_SD_ABL", ED_SD_ABL)
        ' Flags are reported as 0 or 1 under fixed names, so the applied attenuation can be
        ' traced.
        Add("SD_AUL(Schall)", SD_AUL_Flag)
        Add("SD_FOL(Schall)", SD_FOL_Flag)
        Add("SD_ZUL(Schall)", SD_ZUL_Flag)
        Add("SD_ABL(Schall)", SD_ABL_Flag)
    End Sub

    ''' <summary>
    ''' Four-path plain variant: each nominal level is reported as both real and total level,
    ''' without scaling, attenuation or pressure drop.
    ''' </summary>
    Public Overloads Sub Calculate(ByVal i_strSchalldruck_Aussenluft As String, ByVal i_strSchalldruck_Fortluft As String, ByVal i_strSchalldruck_Abluft As String, ByVal i_strSchalldruck_Zuluft As String)
        Dim Lp_AUL_Nom As Double = DataAsDbl("Lp_AUL_Nom")
        Dim Lp_FOL_Nom As Double = DataAsDbl("Lp_FOL_Nom")
        Dim Lp_ZUL_Nom As Double = DataAsDbl("Lp_ZUL_Nom")
        Dim Lp_ABL_Nom As Double = DataAsDbl("Lp_ABL_Nom")
        Dim Lp_AUL_Real As Double = Lp_AUL_Nom
        Dim Lp_FOL_Real As Double = Lp_FOL_Nom
        Dim Lp_ZUL_Real As Double = Lp_ZUL_Nom
        Dim Lp_ABL_Real As Double = Lp_ABL_Nom
        Dim Lp_AUL_total As Double = Lp_AUL_Real
        Dim Lp_ZUL_total As Double = Lp_ZUL_Real
        Dim Lp_FOL_total As Double = Lp_FOL_Real
        Dim Lp_ABL_total As Double = Lp_ABL_Real

        Add(i_strSchalldruck_Aussenluft, Lp_AUL_total)
        Add(i_strSchalldruck_Fortluft, Lp_FOL_total)
        Add(i_strSchalldruck_Abluft, Lp_ABL_total)
        Add(i_strSchalldruck_Zuluft, Lp_ZUL_total)
        Add("Lp_AUL_Nom", Lp_AUL_Nom)
        Add("Lp_FOL_Nom", Lp_FOL_Nom)
        Add("Lp_ZUL_Nom", Lp_ZUL_Nom)
        Add("Lp_ABL_Nom", Lp_ABL_Nom)
        Add("Lp_AUL_Real", Lp_AUL_Real)
        Add("Lp_FOL_Real", Lp_FOL_Real)
        Add("Lp_ZUL_Real", Lp_ZUL_Real)
        Add("Lp_ABL_Real", Lp_ABL_Real)
    End Sub

    ''' <summary>
    ''' Four-path calculation that adds the register pressure drops on both air sides. The Obsolete
    ''' attribute steers callers away from it.
    ''' </summary>
    <Obsolete("not supported anymore, use standard function")>
    Public Overloads Sub Calculate(ByVal i_eRegister As CFDataRoofVent.ERegisterTyp, ByVal i_eELRegister As CFDataRoofVent.EELRegisterTyp, ByVal dP_ZUL_Eingabe As Double, ByVal dP_FOL_Eingabe As Double, ByVal SchalldaempferAussen As Boolean, ByVal SchalldaempferInnen As Boolean, ByVal Luftvolumenfaktor As Double, ByVal i_strSchalldruck_Aussenluft As String, ByVal i_strSchalldruck_Fortluft As String, ByVal i_strSchalldruck_Abluft As String, ByVal i_strSchalldruck_Zuluft As String)
        'Calculate
        Dim dp_ZUL_Max_Optionen As Double = DataAsDbl("dp_ZUL_Max_Optionen")
        Dim dp_Register_Heizen As Double = 0
        Dim dp_Elektroregister As Double = 0
        If i_eRegister <> CFDataRoofVent.ERegisterTyp.NONE Then dp_Register_Heizen = DataAsDbl("dp_Register_Heizen")
        If i_eELRegister <> CFDataRoofVent.EELRegisterTyp.NONE Then dp_Elektroregister = DataAsDbl("dp_Elektroregister")

        Dim dp_ZUL As Double
        If Math.Round(dP_ZUL_Eingabe, 1) > Math.Round(dp_ZUL_Max_Optionen, 1) Then
            dp_ZUL = dp_ZUL_Max_Optionen
            AddHinweis("HinweisZUL_Max", CFormatHelper.Format(dp_ZUL_Max_Optionen, CFormatHelper.EStdFormat.Strom))
        Else
            dp_ZUL = dP_ZUL_Eingabe
        End If

        Dim dp_FOL_Max_Optionen As Double = DataAsDbl("dp_FOL_Max_Optionen")
        Dim dp_FOL As Double
        If Math.Round(dP_FOL_Eingabe, 1) > Math.Round(dp_FOL_Max_Optionen, 1) Then
            dp_FOL = dp_FOL_Max_Optionen
            AddHinweis("HinweisFOL_Max", CFormatHelper.Format(dp_FOL_Max_Optionen, CFormatHelper.EStdFormat.Strom))
        Else
            dp_FOL = dP_FOL_Eingabe
        End If

        Dim Lp_AUL_Nom As Double = DataAsDbl("Lp_AUL_Nom")
        Dim Lp_FOL_Nom As Double = DataAsDbl("Lp_FOL_Nom")
        Dim Lp_ZUL_Nom As Double = DataAsDbl("Lp_ZUL_Nom")
        Dim Lp_ABL_Nom As Double = DataAsDbl("Lp_ABL_Nom")
        Dim Lp_AUL_Real As Double = Lp_AUL_Nom + 50 * Math.Log10(Luftvolumenfaktor)
        Dim Lp_FOL_Real As Double = Lp_FOL_Nom + 50 * Math.Log10(Luftvolumenfaktor)
        Dim Lp_ZUL_Real As Double = Lp_ZUL_Nom + 50 * Math.Log10(Luftvolumenfaktor)
        Dim Lp_ABL_Real As Double = Lp_ABL_Nom + 50 * Math.Log10(Luftvolumenfaktor)
        Dim kp_ZUL As Double = DataAsDbl("kp_ZUL")
        Dim kp_FOL As Double = DataAsDbl("kp_FOL")
        Dim ED_SD_AUL As Double = DataAsDbl("ED_SD_AUL")
        Dim ED_SD_FOL As Double = DataAsDbl("ED_SD_FOL")
        Dim ED_SD_ZUL As Double = DataAsDbl("ED_SD_ZUL")
        Dim ED_SD_ABL As Double = DataAsDbl("ED_SD_ABL")
        Dim SD_AUL_Flag As Integer = CInt(IIf(SchalldaempferAussen, 1, 0))
        Dim SD_FOL_Flag As Integer = CInt(IIf(SchalldaempferAussen, 1, 0))
        Dim SD_ZUL_Flag As Integer = CInt(IIf(SchalldaempferInnen, 1, 0))
        Dim SD_ABL_Flag As Integer = CInt(IIf(SchalldaempferInnen, 1, 0))
        ' Both air sides add the same heating and electric register drops. Example: dp_ZUL 100,
        ' dp_FOL 80 and registers of 20 and 10 give 130 and 110.
        Dim dp_ZUL_total As Double = dp_ZUL + dp_Register_Heizen + dp_Elektroregister
        Dim dp_FOL_total As Double = dp_FOL + dp_Register_Heizen + dp_Elektroregister
        Dim Lp_AUL_total As Double = Lp_AUL_Real - SD_AUL_Flag * ED_SD_AUL + kp_ZUL * dp_ZUL_total
        Dim Lp_ZUL_total As Double = Lp_ZUL_Real - SD_ZUL_Flag * ED_SD_ZUL + kp_ZUL * dp_ZUL_total
        Dim Lp_FOL_total As Double = Lp_FOL_Real - SD_FOL_Flag * ED_SD_FOL + kp_FOL * dp_FOL_total
        Dim Lp_ABL_total As Double = Lp_ABL_Real - SD_ABL_Flag * ED_SD_ABL + kp_FOL * dp_FOL_total

        Add(i_strSchalldruck_Aussenluft, Lp_AUL_total)
        Add(i_strSchalldruck_Fortluft, Lp_FOL_total)
        Add(i_strSchalldruck_Abluft, Lp_ABL_total)
        Add(i_strSchalldruck_Zuluft, Lp_ZUL_total)
        Add("Lp_AUL_Nom", Lp_AUL_Nom)
        Add("Lp_FOL_Nom", Lp_FOL_Nom)
        Add("Lp_ZUL_Nom", Lp_ZUL_Nom)
        Add("Lp_ABL_Nom", Lp_ABL_Nom)
        Add("Lp_AUL_Real", Lp_AUL_Real)
        Add("Lp_FOL_Real", Lp_FOL_Real)
        Add("Lp_ZUL_Real", Lp_ZUL_Real)
        Add("Lp_ABL_Real", Lp_ABL_Real)
        Add("kZUL", kp_ZUL)
        Add("kFOL", kp_FOL)
        Add("ED_SD_AUL", ED_SD_AUL)
        Add("ED_SD_FOL", ED_SD_FOL)
        Add("ED_SD_ZUL", ED_SD_ZUL)
        Add("ED_SD_ABL", ED_SD_ABL)
        Add("SD_AUL(Schall)", SD_AUL_Flag)
        Add("SD_FOL(Schall)", SD_FOL_Flag)
        Add("SD_ZUL(Schall)", SD_ZUL_Flag)
        Add("SD_ABL(Schall)", SD_ABL_Flag)
        Add("dp_ZUL_total(Schall)", dp_ZUL_total)
        Add("dp_FOL_total(Schall)", dp_FOL_total)

    End Sub
#End Region

#Region "Quellluftauslass"
    ''' <summary>
    ''' Source-air outlet variant: outdoor and supply levels are scaled and get the supply pressure
    ''' term, with no silencer or filter terms. The outlet level is the stored Lp_ZUL_Option_Nom,
    ''' reported unchanged.
    ''' </summary>
    Public Overloads Sub Calculate(ByVal dP_ZUL_Eingabe As Double, ByVal Luftvolumenfaktor As Double, ByVal i_strSchalldruck_Aussenluft As String, ByVal i_strSchalldruck_Zuluft As String, ByVal i_strSchalldruck_Quellluftauslass As String)
        Dim dp_ZUL_Max_Optionen As Double = DataAsDbl("dp_ZUL_Max_Optionen")
        Dim dp_ZUL As Double
        If Math.Round(dP_ZUL_Eingabe, 1) > Math.Round(dp_ZUL_Max_Optionen, 1) Then
            dp_ZUL = dp_ZUL_Max_Optionen
            AddHinweis("HinweisZUL_Max", CFormatHelper.Format(dp_ZUL_Max_Optionen, CFormatHelper.EStdFormat.Strom))
        Else
            dp_ZUL = dP_ZUL_Eingabe
        End If

        Dim Lp_AUL_Nom As Double = DataAsDbl("Lp_AUL_Nom")
        Dim Lp_ZUL_Nom As Double = DataAsDbl("Lp_ZUL_Nom")
        Dim Lp_AUL_Real As Double = Lp_AUL_Nom + 50 * Math.Log10(Luftvolumenfaktor)
        Dim Lp_ZUL_Real As Double = Lp_ZUL_Nom + 50 * Math.Log10(Luftvolumenfaktor)
        Dim Lp_ZUL_Option_Nom As Double = DataAsDbl("Lp_ZUL_Option_Nom")
        Dim kp_ZUL As Double = DataAsDbl("kp_ZUL")
        Dim Lp_AUL_total As Double = Lp_AUL_Real + kp_ZUL * dp_ZUL
        Dim Lp_ZUL_total As Double = Lp_ZUL_Real + kp_ZUL * dp_ZUL

        Add(i_strSchalldruck_Aussenluft, Lp_AUL_total)
        Add(i_strSchalldruck_Zuluft, Lp_ZUL_total)
        Add(i_strSchalldruck_Quellluftauslass, Lp_ZUL_Option_Nom)
        Add("Lp_AUL_Nom", Lp_AUL_Nom)
        Add("Lp_ZUL_Nom", Lp_ZUL_Nom)
        Add("Lp_AUL_Real", Lp_AUL_Real)
        Add("Lp_ZUL_Real", Lp_ZUL_Real)
        Add("kZUL", kp_ZUL)
    End Sub
#End Region

    ''' <summary>
    ''' Supply level with airflow scaling only; no pressure drop is read or clamped.
    ''' </summary>
    Public Overloads Sub Calculate(ByVal Luftvolumenfaktor As Double, ByVal i_strSchalldruck_Zuluft As String)
        Dim Lp_ZUL_Nom As Double = DataAsDbl("Lp_ZUL_Nom")
        Dim Lp_ZUL_Real As Double = Lp_ZUL_Nom + 50 * Math.Log10(Luftvolumenfaktor)
        Dim Lp_ZUL_total As Double = Lp_ZUL_Real
        Add(i_strSchalldruck_Zuluft, Lp_ZUL_total)
        Add("Lp_ZUL_Nom", Lp_ZUL_Nom)
        Add("Lp_ZUL_Real", Lp_ZUL_Real)
    End Sub
End Class


''' <summary>
''' Estimates a discharge height from airflow, outlet diameter and how much warmer the supply air is
''' than the room during heating, capped at 25.
''' </summary>
Public Class CFAusblashoeheBase : Inherits CFCalculateResults
    Sub New(ByVal i_dicResults As CDictObject, ByVal i_oData As IData)
        MyBase.New(i_dicResults, i_oData)
    End Sub

    Public Overridable Overloads Sub Calculate(ByVal V As Double, ByVal T_Raum_Heizen As Double, ByVal T_Zuluft_Heizen As Double, ByVal i_strAusblashoehe As String)
        Dim Ausblasdurchmesser As Double = DataAsDbl("Ausblasdurchmesser")
        Dim AusblasmsserDurchmesser_Rund As Double = Ausblasdurchmesser
        Dim AusblashoeheTemp As Double
        Dim Wurfweite_Kalt As Double
        ' The comparison uses values rounded to one decimal. Rounding never reverses order, so in
        ' this branch delta_T_Ausblas is always positive, which keeps the division and the square
        ' root defined. Supply air that is not warmer than the room takes the else branch.
        If Math.Round(T_Zuluft_Heizen, 1) > Math.Round(T_Raum_Heizen, 1) Then
            Dim delta_T_Ausblas As Double = T_Zuluft_Heizen - T_Raum_Heizen
            ' w0 = 18.4e-5·V·sqrt((273.16 + T_room)/(d³·ΔT)). Example: V 5000, T_room 20, T_supply
            ' 40 and d 0.5 give 0.92·sqrt(293.16/2.5) ≈ 0.92·10.83 ≈ 9.96, so the height is about
            ' 10.96 after adding 1.
            Dim AusblasGeschwindigkeit_w_0 As Double = (18.4 * 10 ^ (-5) * V) * Math.Sqrt((273.16 + T_Raum_Heizen) / ((AusblasmsserDurchmesser_Rund ^ 3) * delta_T_Ausblas))
            AusblashoeheTemp = AusblasGeschwindigkeit_w_0 + 1
            ' Wurfweite_Kalt keeps the uncapped value, so HH can exceed 25 while the main result
            ' is capped.
            Wurfweite_Kalt = AusblashoeheTemp
            If AusblashoeheTemp > 25 Then
                AusblashoeheTemp = 25
                AddHinweis("HinweisAusblasMax")
            End If
        Else
            ' NaN, not 0, marks the result as not computable. Both outputs carry it, and a note is
            ' added.
            AusblashoeheTemp = Double.NaN
            Wurfweite_Kalt = AusblashoeheTemp
            AddHinweis("HinweisAusblasZuluft")
        End If

        'Save Results
        Add(i_strAusblashoehe, AusblashoeheTemp)
        Add("Ausblasdurchmesser", Ausblasdurchmesser)
        Add("HH", Wurfweite_Kalt)
    End Sub
End Class

''' <summary>
''' Common base for the heating and cooling capacity classes; it adds no members of its own.
''' </summary>
Public Class CFLeistungsdatenBase : Inherits CFCalculateResults
    Sub New(ByVal i_dicResults As CDictObject, ByVal i_oData As IData)
        MyBase.New(i_dicResults, i_oData)
    End Sub

End Class

Public Class CFLeistungsdatenHeating : Inherits CFLeistungsdatenBase
    Sub New(ByVal i_dicResults As CDictObject, ByVal i_oData As IData)
        MyBase.New(i_dicResults, i_oData)
    End Sub

    ''' <summary>
    ''' Without outdoor air, the whole heating capacity counts both as installed capacity and as
    ''' coverage of transmission losses.
    ''' </summary>
    Public Overloads Sub CalculateOhneAUL(ByVal Heizleistung As Double, ByVal i_strInstallierteHeizleistung As String, ByVal i_strDeckungTransmission_Heizen As String)
        Dim InstallierteHeizleistung As Double = Heizleistung
        Dim DeckungTransmission_Heizen As Double = InstallierteHeizleistung

        'Save Results
        Add(i_strInstallierteHeizleistung, InstallierteHeizleistung)
        Add(i_strDeckungTransmission_Heizen, DeckungTransmission_Heizen)
    End Sub

    Public Overloads Sub CalculateMitAUL(ByVal Volumenstrom As Double, ByVal T_Aussenluft_Heizen As Double, ByVal T_Raumluft_Heizen As Double, ByVal Aussenluftanteil As Double, ByVal Heizleistung As Double, ByVal i_strInstallierteHeizleistung As String, ByVal i_strLueftungsWaermebedarf As String, ByVal i_strDeckungTransmission_Heizen As String)
        'Calculate 
        Dim InstallierteHeizleistung As Double = Heizleistung
        ' Ventilation heat demand = flow/3600 · share/100 · density · heat capacity · (room −
        ' outdoor). Example: flow 3600 and share 50 with a 20 K difference give
        ' 10·DICHTE_LUFT·WAERMEKAPAZITAET_LUFT.
        Dim LueftungsWaermebedarf As Double = Volumenstrom / 3600 * (Aussenluftanteil / 100) * CConstants.DICHTE_LUFT * CConstants.WAERMEKAPAZITAET_LUFT * (T_Raumluft_Heizen - T_Aussenluft_Heizen)
        ' Coverage is what is left of the installed capacity after the ventilation demand, and it
        ' turns negative when the demand is larger. An outdoor temperature above room temperature
        ' makes the demand negative and so raises coverage.
        Dim DeckungTransmission_Heizen As Double = InstallierteHeizleistung - LueftungsWaermebedarf

        'Save Results
        Add(i_strInstallierteHeizleistung, InstallierteHeizleistung)
        Add(i_strLueftungsWaermebedarf, LueftungsWaermebedarf)
        Add(i_strDeckungTransmission_Heizen, DeckungTransmission_Heizen)
    End Sub

    ''' <summary>
    ''' Heat-pump variant: the given capacity is reported three times, as heating capacity,
    ''' installed capacity and coverage.
    ''' </summary>
    Public Overloads Sub CalculateWP(ByVal Heizleistung_WP As Double, ByVal i_strHeizleistung As String, ByVal i_strInstallierteHeizleistung As String, ByVal i_strDeckungTransmission_Heizen As String)
        'Calculate
        Dim Heizleistung As Double = Heizleistung_WP
        Dim InstallierteHeizleistung As Double = Heizleistung
        Dim DeckungTransmission_Heizen As Double = InstallierteHeizleistung

        'Save Results
        Add(i_strHeizleistung, Heizleistung)
        Add(i_strInstallierteHeizleistung, InstallierteHeizleistung)
        Add(i_strDeckungTransmission_Heizen, DeckungTransmission_Heizen)
    End Sub

    ''' <summary>
    ''' Full-flow variant with heat recovery: no outdoor-air share is applied, and recovered power
    ''' is added before the ventilation demand is subtracted. Example: installed 10, recovery 4 and
    ''' demand 6 give coverage 8.
    ''' </summary>
    Public Overloads Sub Calculate(ByVal Volumenstrom As Double, ByVal T_Aussenluft_Heizen As Double, ByVal T_Raumluft_Heizen As Double, ByVal WRG_Leistung_Heizen As Double, ByVal Heizleistung As Double, ByVal i_strInstallierteHeizleistung As String, ByVal i_strLueftungsWaermebedarf As String, ByVal i_strEnergieRueckgewinnung_Heizen As String, ByVal i_strDeckungTransmission_Heizen As String)
        Dim InstallierteHeizleistung As Double = Heizleistung
        Dim LueftungsWaermebedarf As Double = Volumenstrom / 3600 * CConstants.DICHTE_LUFT * CConstants.WAERMEKAPAZITAET_LUFT * (T_Raumluft_Heizen - T_Aussenluft_Heizen)
        Dim EnergieRueckgewinnung_Heizen As Double = WRG_Leistung_Heizen
        Dim DeckungTransmission_Heizen As Double = InstallierteHeizleistung + EnergieRueckgewinnung_Heizen - LueftungsWaermebedarf

        'Save Results
        Add(i_strInstallierteHeizleistung, InstallierteHeizleistung)
        Add(i_strLueftungsWaermebedarf, LueftungsWaermebedarf)
        Add(i_strEnergieRueckgewinnung_Heizen, EnergieRueckgewinnung_Heizen)
        Add(i_strDeckungTransmission_Heizen, DeckungTransmission_Heizen)
    End Sub
End Class

''' <summary>
''' Cooling counterpart of the heating balances.
''' </summary>
Public Class CFLeistungsdatenCooling : Inherits CFLeistungsdatenBase
    Sub New(ByVal i_dicResults As CDictObject, ByVal i_oData As IData)
        MyBase.New(i_dicResults, i_oData)
    End Sub

    ''' <summary>
    ''' Installed capacity is sensible plus latent, while coverage is the sensible capacity alone.
    ''' The fixed key Kuehlleistung_LeistungsDaten_Cooling repeats the total.
    ''' </summary>
    Public Overloads Sub Calculate(ByVal Volumenstrom As Double, ByVal T_Aussenluft_Kuehlen As Double, ByVal T_Raumluft_Kuehlen As Double, ByVal Kuehleistung_sensibel As Double, ByVal Kuehleistung_latent As Double, ByVal i_strInstallierteKaelteleistung As String, ByVal i_strDeckungTransmission_Kuehlen As String)
        Dim Kuehlleistung As Double = Kuehleistung_sensibel + Kuehleistung_latent
        Dim InstallierteKaelteleistung As Double = Kuehlleistung
        Dim DeckungTransmission_Kuehlen As Double = Kuehleistung_sensibel

        'Save Results
        Add(i_strInstallierteKaelteleistung, InstallierteKaelteleistung)
        Add(i_strDeckungTransmission_Kuehlen, DeckungTransmission_Kuehlen)
        Add("Kuehlleistung_LeistungsDaten_Cooling", Kuehlleistung)
    End Sub

    Public Overloads Sub Calculate(ByVal Volumenstrom As Double, ByVal T_Aussenluft_Kuehlen As Double, ByVal T_Raumluft_Kuehlen As Double, ByVal Aussenluftanteil As Double, ByVal Kuehleistung_sensibel As Double, ByVal Kuehleistung_latent As Double, ByVal i_strInstallierteKaelteleistung As String, ByVal i_strLueftungsKaeltebedarf_sensibel As String, ByVal i_strDeckungTransmission_Kuehlen As String)
        Dim Kuehlleistung As Double = Kuehleistung_sensibel + Kuehleistung_latent
        Dim InstallierteKaelteleistung As Double = Kuehlleistung
        ' The temperature difference is outdoor minus room, the reverse of the heating formula, so
        ' warmer outdoor air gives a positive demand. Example: flow 3600, share 50, outdoor 32 and
        ' room 26 give 3·DICHTE_LUFT·WAERMEKAPAZITAET_LUFT.
        Dim LueftungsKaeltebedarf_sensibel As Double = Volumenstrom / 3600 * (Aussenluftanteil / 100) * CConstants.DICHTE_LUFT * CConstants.WAERMEKAPAZITAET_LUFT * (T_Aussenluft_Kuehlen - T_Raumluft_Kuehlen)
        ' Only the sensible capacity offsets the sensible ventilation demand; latent capacity does
        ' not enter the coverage.
        Dim DeckungTransmission_Kuehlen As Double = Kuehleistung_sensibel - LueftungsKaeltebedarf_sensibel

        'Save Results
        Add(i_strInstallierteKaelteleistung, InstallierteKaelteleistung)
        Add(i_strLueftungsKaeltebedarf_sensibel, LueftungsKaeltebedarf_sensibel)
        Add(i_strDeckungTransmission_Kuehlen, DeckungTransmission_Kuehlen)
        Add("Kuehlleistung_LeistungsDaten_Cooling", Kuehlleistung)
    End Sub

    Public Overloads Sub Calculate(ByVal Volumenstrom As Double, ByVal T_Aussenluft_Kuehlen As Double, ByVal T_Raumluft_Kuehlen As Double, ByVal WRG_Leistung_Kuehlen As Double, ByVal Kuehleistung_sensibel As Double, ByVal Kuehleistung_latent As Double, ByVal i_strInstallierteKaelteleistung As String, ByVal i_strLueftungsKaeltebedarf_sensibel As String, ByVal i_strEnergieRueckgewinnung_Kuehlen As String, ByVal i_strDeckungTransmission_Kuehlen As String)
        Dim Kuehlleistung As Double = Kuehleistung_sensibel + Kuehleistung_latent
        Dim InstallierteKaelteleistung As Double = Kuehlleistung
        ' Full-flow demand without an outdoor-air share, matching the heating recovery overload.
        Dim LueftungsKaeltebedarf_sensibel As Double = Volumenstrom / 3600 * CConstants.DICHTE_LUFT * CConstants.WAERMEKAPAZITAET_LUFT * (T_Aussenluft_Kuehlen - T_Raumluft_Kuehlen)
        Dim EnergieRueckgewinnung_Kuehlen As Double = WRG_Leistung_Kuehlen
        ' Example: sensible 12, recovery 3 and demand 5 give coverage 10.
        Dim DeckungTransmission_Kuehlen As Double = Kuehleistung_sensibel + EnergieRueckgewinnung_Kuehlen - LueftungsKaeltebedarf_sensibel

        'Save Results
        Add(i_strInstallierteKaelteleistung, InstallierteKaelteleistung)
        Add(i_strLueftungsKaeltebedarf_sensibel, LueftungsKaeltebedarf_sensibel)
        Add(i_strEnergieRueckgewinnung_Kuehlen, EnergieRueckgewinnung_Kuehlen)
        Add(i_strDeckungTransmission_Kuehlen, DeckungTransmission_Kuehlen)
        Add("Kuehlleistung_LeistungsDaten_Cooling", Kuehlleistung)
    End Sub
End Class
