''' <summary>
''' Computes the plate heat exchanger's heating case in two variants that share the same ratio
''' correction. That correction is a table delta from Get_dRWZ_Winterfall scaled by RWZ_Nom/RWZ_Ref,
''' plus a term for the flow gap, capped at 1 with a note. CalculateWithFreezing also checks whether
''' exhaust leaves the exchanger at or below 0 °C while holding more than 4 g/kg moisture. If so, it
''' either lowers the ratio so the exhaust leaves at 5 °C or adds a freezing note. Both variants
''' derive supply temperature and recovered power from the final ratio and store them under caller
''' keys.
''' </summary>
Public Class CFPWTHeating
    Inherits CFPWTBase

    Public Sub New(ByVal i_dicResults As CDictObject, ByVal i_oData As IData)
        MyBase.New(i_dicResults, i_oData)
    End Sub

    Public Sub CalculateWithFreezing(ByVal V_Nenn As Double _
                                     , ByVal RWZ_Nom As Double _
                                     , ByVal RWZ_Ref As Double _
                                     , ByVal T_Aussenluft_Heizen As Double _
                                     , ByVal T_Abluft_Heizen As Double _
                                     , ByVal Rh_Abluft_Heizen As Double _
                                     , ByVal Volumenstrom As Double _
                                     , ByVal Luftvolumenfaktor As Double _
                                     , ByVal Vereisungsschutz As Boolean _
                                     , ByVal T_Raumluft As Double _
                                     , ByVal i_strT_ZuluftPWT_Heizen As String _
                                     , ByVal i_strRWZ_Heizen_Nom As String _
                                     , ByVal i_strRWZ_Heizen As String _
                                     , ByVal i_strWRG_Leistung_Heizen As String)

        Dim dRwz_Winterfall As Double = Me.Get_dRWZ_Winterfall(T_Aussenluft_Heizen, T_Abluft_Heizen, Rh_Abluft_Heizen)
        Dim dRWZ_H_korr As Double = dRwz_Winterfall * (RWZ_Nom / RWZ_Ref)
        Dim RWZ_Heizen_korr As Double = RWZ_Nom + dRWZ_H_korr
        Dim kVH As Double = 0.0006670000000000001
        Dim dRWZ_Heizen_korr As Double = kVH * (V_Nenn - Volumenstrom) / 100
        Dim RWZ_Heizen As Double = RWZ_Heizen_korr + dRWZ_Heizen_korr

        ' A ratio above 1 would put the supply above the exhaust temperature. It is clamped to 1
        ' and a note records that the cap applied.
        If RWZ_Heizen > 1 Then
            RWZ_Heizen = 1
            AddHinweis("HinweisRWZ")
        End If

        Dim T_Abluft As Double = T_Abluft_Heizen
        Dim T_Aussenluft As Double = T_Aussenluft_Heizen
        Dim RWZ_Abluft As Double = RWZ_Heizen
        ' Exhaust outlet temperature with the capped ratio: exhaust 20, outdoor -10 and ratio 0.8
        ' give 20 - 0.8*30 = -4.
        Dim T_Fortluft As Double = T_Abluft - RWZ_Abluft * (T_Abluft - T_Aussenluft)
        Dim p As Double = 101000

        Dim T As Double = T_Abluft_Heizen
        Dim ps As Double = 610.78 * Math.Exp(T / (T + 238.3) * 17.2964)
        Dim phi As Double = Rh_Abluft_Heizen / 100
        ' Exhaust moisture content, multiplied by 1000 to g/kg so it can be compared with the
        ' threshold of 4 below.
        Dim x_Abluft As Double = 0.622 * (phi * ps) / (p - phi * ps) * 1000

        ' NaN stays in PWT_RWZ_VS and PWT_T_FOL_VS whenever freeze protection was not applied.
        Dim RWZ_Vereisungsschutz As Double = Double.NaN
        Dim T_Fortluft_Vereisungsschutz As Double = Double.NaN

        ' Continuing the example, -4 is at or below 0. With moisture above 4 g/kg and protection
        ' on, the ratio becomes (20-5)/(20-(-10)) = 0.5. This replaces the capped ratio. With
        ' protection off, the ratio stays and only the note is added.
        If (T_Fortluft <= 0) And (x_Abluft > 4) Then
            If Vereisungsschutz Then
                T_Fortluft_Vereisungsschutz = 5
                RWZ_Vereisungsschutz = (T_Abluft - T_Fortluft_Vereisungsschutz) / (T_Abluft - T_Aussenluft)
                RWZ_Heizen = RWZ_Vereisungsschutz
            Else
                AddHinweis("HinweisVereisung")
            End If
        End If

        ' Uses the final ratio, so freeze protection lowers both the supply temperature and
        ' Pth_WRG.
        Dim T_Zuluft_PWT As Double = T_Aussenluft_Heizen + (RWZ_Heizen * (T_Abluft_Heizen - T_Aussenluft_Heizen))
        Dim Pth_WRG As Double = (Volumenstrom / 3600) * CConstants.DICHTE_LUFT * CConstants.WAERMEKAPAZITAET_LUFT * (T_Zuluft_PWT - T_Aussenluft_Heizen)

        Add(i_strT_ZuluftPWT_Heizen, T_Zuluft_PWT)
        ' Nominal and effective ratios are stored as percentages, unlike the detail entries below.
        Add(i_strRWZ_Heizen_Nom, RWZ_Nom * 100)
        Add(i_strRWZ_Heizen, RWZ_Heizen * 100)
        Add(i_strWRG_Leistung_Heizen, Pth_WRG)

        Add("PWT_RWZ_ref_Heizen", RWZ_Ref)
        Add("PWT_kRWZ_Heizen", kVH)
        Add("PWT_dRWZ_Heizen_korr", dRWZ_Heizen_korr)
        Add("PWT_RWZ_Heizen_korr", RWZ_Heizen_korr)
        Add("PWT_dRWZ_H_Tabelle", dRwz_Winterfall)
        Add("PWT_dRWZ_H", dRWZ_H_korr)
        Add("PWT_T_ABL", T_Abluft)
        Add("PWT_T_AUL", T_Aussenluft)
        Add("PWT_RWZ_ABL", RWZ_Abluft)
        Add("PWT_T_FOL", T_Fortluft)
        Add("PWT_p", p)
        Add("PWT_T", T)
        Add("PWT_ps", ps)
        Add("PWT_phi", phi)
        Add("PWT_x_Abluft", x_Abluft)
        Add("PWT_RWZ_VS", RWZ_Vereisungsschutz)
        Add("PWT_T_FOL_VS", T_Fortluft_Vereisungsschutz)

    End Sub

    ''' <summary>
    ''' Same ratio correction and cap, with no freeze check. Only the correction intermediates are
    ''' stored, not the moisture or outlet values.
    ''' </summary>
    Public Sub CalculateNoFreezing(ByVal V_Nenn As Double _
                                   , ByVal RWZ_Nom As Double _
                                   , ByVal RWZ_ref As Double _
                                   , ByVal T_Aussenluft_Heizen As Double _
                                   , ByVal T_Abluft_Heizen As Double _
                                   , ByVal Rh_Abluft_Heizen As Double _
                                   , ByVal Volumenstrom As Double _
                                   , ByVal T_Raumluft As Double _
                                   , ByVal i_strT_ZuluftPWT_Heizen As String _
                                   , ByVal i_strRWZ_Heizen_Nom As String _
                                   , ByVal i_strRWZ_Heizen As String _
                                   , ByVal i_strWRG_Leistung_Heizen As String)

        Dim dRwz_Winterfall As Double = Me.Get_dRWZ_Winterfall(T_Aussenluft_Heizen, T_Abluft_Heizen, Rh_Abluft_Heizen)
        Dim dRWZ_H_korr As Double = dRwz_Winterfall * (RWZ_Nom / RWZ_ref)
        Dim RWZ_Heizen_korr As Double = RWZ_Nom + dRWZ_H_korr
        Dim kVH As Double = 0.0006670000000000001
        Dim dRWZ_Heizen_korr As Double = kVH * (V_Nenn - Volumenstrom) / 100
        Dim RWZ_Heizen As Double = RWZ_Heizen_korr + dRWZ_Heizen_korr

        If RWZ_Heizen > 1 Then
            RWZ_Heizen = 1
            AddHinweis("HinweisRWZ")
        End If

        Dim T_Zuluft_PWT As Double = T_Aussenluft_Heizen + (RWZ_Heizen * (T_Abluft_Heizen - T_Aussenluft_Heizen))
        Dim Pth_WRG As Double = (Volumenstrom / 3600) * CConstants.DICHTE_LUFT * CConstants.WAERMEKAPAZITAET_LUFT * (T_Zuluft_PWT - T_Aussenluft_Heizen)

        Add(i_strT_ZuluftPWT_Heizen, T_Zuluft_PWT)
        Add(i_strRWZ_Heizen_Nom, RWZ_Nom * 100)
        Add(i_strRWZ_Heizen, RWZ_Heizen * 100)
        Add(i_strWRG_Leistung_Heizen, Pth_WRG)

        Add("PWT_RWZ_ref_Heizen", RWZ_ref)
        Add("PWT_kRWZ_Heizen", kVH)
        Add("PWT_dRWZ_Heizen_korr", dRWZ_Heizen_korr)
        Add("PWT_RWZ_Heizen_korr", RWZ_Heizen_korr)
        Add("PWT_dRWZ_H_Tabelle", dRwz_Winterfall)
        Add("PWT_dRWZ_H", dRWZ_H_korr)

    End Sub

End Class
