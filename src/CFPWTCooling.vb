''' <summary>
''' Computes the plate heat exchanger's cooling case. The nominal exchange ratio is corrected by a
''' table delta from Get_dRWZ_Sommerfall, scaled by RWZ_Nom/RWZ_ref, and by the gap between nominal
''' and actual air flow. The ratio is used only when exhaust air is cooler than outdoor air. It then
''' gives the supply temperature, the supply relative humidity at unchanged moisture content, and
''' the recovered power. Results go under caller keys, with the ratio as a percentage, and
''' intermediates under fixed keys.
''' </summary>
Public Class CFPWTCooling
    Inherits CFPWTBase

    Public Sub New(ByVal i_dicResults As CDictObject, ByVal i_oData As IData)
        MyBase.New(i_dicResults, i_oData)
    End Sub

    Public Sub Calculate(ByVal V_Nenn As Double _
                         , ByVal RWZ_Nom As Double _
                         , ByVal RWZ_ref As Double _
                         , ByVal T_Aussenluft_Kuehlen As Double _
                         , ByVal Rh_Aussenluft_Kuehlen As Double _
                         , ByVal T_Abluft_Kuehlen As Double _
                         , ByVal Volumenstrom As Double _
                         , ByVal i_strT_ZuluftPWT_Kuehlen As String _
                         , ByVal i_strx_ZuluftPWT_Kuehlen As String _
                         , ByVal i_strRh_ZuluftPWT_Kuehlen As String _
                         , ByVal i_strRWZ_Kuehlen As String _
                         , ByVal i_strWRG_Leistung_Kuehlen As String)

        Dim dRWZ_Sommerfall As Double = Me.Get_dRWZ_Sommerfall(T_Aussenluft_Kuehlen, T_Abluft_Kuehlen, Rh_Aussenluft_Kuehlen)
        Dim dRWZ_K_korr As Double = dRWZ_Sommerfall * (RWZ_Nom / RWZ_ref)
        Dim RWZ_Kuehlen_korr As Double = RWZ_Nom + dRWZ_K_korr
        Dim kVK As Double = 0.0006670000000000001
        ' Flow below nominal raises the ratio: V_Nenn 5000 and Volumenstrom 4000 give
        ' 0.000667*1000/100 ≈ 0.0067.
        Dim dRWZ_Kuehlen_korr As Double = kVK * (V_Nenn - Volumenstrom) / 100
        Dim RWZ_Kuehlen As Double

        ' If exhaust is not cooler than outdoor air, the ratio is 0, so the supply equals outdoor
        ' temperature and the recovered power is 0.
        If (T_Abluft_Kuehlen < T_Aussenluft_Kuehlen) Then
            RWZ_Kuehlen = RWZ_Kuehlen_korr + dRWZ_Kuehlen_korr
        Else
            RWZ_Kuehlen = 0
        End If

        ' Outdoor 30, exhaust 24 and ratio 0.7 give 30 + 0.7*(24-30) = 25.8.
        Dim T_Zuluft_PWT As Double = T_Aussenluft_Kuehlen + (RWZ_Kuehlen * (T_Abluft_Kuehlen - T_Aussenluft_Kuehlen))

        'x_Zuluft_PWT
        Dim p As Double = 101000

        Dim T1 As Double = T_Aussenluft_Kuehlen

        Dim ps1 As Double = 610.78 * Math.Exp(T1 / (T1 + 238.3) * 17.2964)
        Dim phi As Double = Rh_Aussenluft_Kuehlen / 100

        ' Moisture content in kg/kg from a Magnus-type saturation pressure in Pa. The exchanger
        ' leaves it unchanged, so only the temperature differs for the supply humidity below.
        Dim x As Double = 0.622 * (phi * ps1) / (p - phi * ps1)

        Dim T2 As Double = T_Zuluft_PWT

        Dim ps2 As Double = 610.78 * Math.Exp(T2 / (T2 + 238.3) * 17.2964)
        Dim rh_zul_PWT As Double = (p / ps2) * (x / (0.622 + x)) * 100

        Dim PWT_Leistung_Kuehlen As Double = (Volumenstrom / 3600) * CConstants.DICHTE_LUFT * CConstants.WAERMEKAPAZITAET_LUFT * (T_Aussenluft_Kuehlen - T_Zuluft_PWT)

        Add(i_strT_ZuluftPWT_Kuehlen, T_Zuluft_PWT)
        Add(i_strx_ZuluftPWT_Kuehlen, x)
        Add(i_strRh_ZuluftPWT_Kuehlen, rh_zul_PWT)
        Add(i_strRWZ_Kuehlen, RWZ_Kuehlen * 100)
        Add(i_strWRG_Leistung_Kuehlen, PWT_Leistung_Kuehlen)

        Add("RWZ_ref_Kuehlen", RWZ_ref)
        Add("kRWZ_Kuehlen", kVK)
        Add("dRWZ_Kuehlen_korr", dRWZ_Kuehlen_korr)
        Add("RWZ_Kuehlen_korr", RWZ_Kuehlen_korr)
        Add("dRWZ_K_Tabelle", dRWZ_Sommerfall)
        Add("dRWZ_K", dRWZ_K_korr)
        Add("p", p)
        Add("T1", T1)
        Add("ps1", ps1)
        Add("phi", phi)
        Add("x", x)
        Add("T2", T2)
        Add("ps2", ps2)
    End Sub

End Class
