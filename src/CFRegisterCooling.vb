''' <summary>
''' Computes air-side and water-side results for a cooling coil and records them in a shared results
''' dictionary through Add, raising notes through AddHinweis when limits are crossed. The
''' chilled-water Calculate overloads funnel into two full versions, which differ only in an
''' optional hydraulic pressure-drop adjustment. The variant that takes a ready inlet state, and
''' CalculateLKW, skip air mixing. Regression coefficients come from the overridable GetValue
''' functions, which return 0 here, so a derived class has to override them. The WP methods and
''' CalculateRP instead read coefficients through DataAsDbl and take nominal capacity and power
''' input from a CFRegisterWP built with the same dictionary and data.
''' </summary>
Public MustInherit Class CFRegisterCooling

    Inherits CFRegisterBase

    ''' <summary>
    ''' Lowest supply-air temperature accepted without a note. The chilled-water calculations, but
    ''' not the WP ones, compare their outlet temperature against it after rounding both to one
    ''' decimal.
    ''' </summary>
    Const LIMIT_MIN_T_ZUL As Double = 12.0 ' °C

    ''' <summary>
    ''' Only forwards both arguments to CFRegisterBase. This class keeps no fields of its own, so
    ''' all calculation state lives in locals and in what Add writes.
    ''' </summary>
    Public Sub New( _
     ByVal i_dicResults As CDictObject, ByVal i_oData As IData)

        MyBase.New(i_dicResults, i_oData)

    End Sub

    ''' <summary>
    ''' Coefficient source for the Calculate variant that starts from a given inlet state, using
    ''' keys kT, kF, kV, kS and k. It returns 0 here, so without an override that regression
    ''' collapses to the medium term kM_Medium_Kuehlen * yFK.
    ''' </summary>
    Protected Overridable Function GetValueZuluftTemperatur( _
  ByVal i_strKey As String) As Double

        Return 0

    End Function

    ''' <summary>
    ''' Key-only lookup for the condensate regression and MaxKondensatMenge, used when i_bUseVNenn
    ''' is False and by the inlet-state variant. The base returns 0. That makes Kondensatmenge_Nom
    ''' equal kMkK_Medium * yFK (clamped at 0) and MaxKondensatMenge 0, so any condensate that
    ''' rounds above 0 raises the condensate note.
    ''' </summary>
    Protected Overridable Function GetValueKondensatMenge( _
    ByVal i_strKey As String) As Double

        Return 0

    End Function

    ''' <summary>
    ''' Called instead of the key-only overload when i_bUseVNenn is True, which lets an override
    ''' choose coefficients depending on V_Nenn. Returns 0 here.
    ''' </summary>
    Protected Overridable Function GetValueKondensatMenge( _
       ByVal i_strKey As String, ByVal i_dblVNenn As Double) As Double

        Return 0

    End Function

    ''' <summary>
    ''' Supplies the pressure-drop coefficient kP for the inlet-state Calculate variant. The result
    ''' is multiplied by the squared water flow, so the base value 0 gives a pressure drop of 0.
    ''' </summary>
    Protected Overridable Function GetValueDruckverlustWasser( _
       ByVal i_strKey As String) As Double

        Return 0

    End Function

    ''' <summary>
    ''' Supplies kTK, kFK, kVK, kSK, kK and kPK when i_bUseVNenn is True, with V_Nenn passed through
    ''' for the override to use. The base returns 0.
    ''' </summary>
    Protected Overridable Function GetValueKuehlen( _
    ByVal i_strKey As String, ByVal i_dblVNenn As Double) As Double

        Return 0

    End Function

    ''' <summary>
    ''' Key-only counterpart used when i_bUseVNenn is False. It returns 0 here, so kPK and therefore
    ''' the pressure drop are 0 unless overridden.
    ''' </summary>
    Protected Overridable Function GetValueKuehlen( _
    ByVal i_strKey As String) As Double

        Return 0

    End Function
    ' Kaltwasser
    Public Sub Calculate( _
      ByVal i_bUseVNenn As Boolean, _
      ByVal V_Nenn As Double, _
      ByVal T_Vorlauf_Kuehlen As Double, _
      ByVal T_Ruecklauf_Kuehlen As Double, _
      ByVal Medium_Kuehlen As CCommon.EMedium, _
      ByVal T_Raumluft_Kuehlen As Double, _
      ByVal Rh_Raumluft_Kuehlen As Double, _
      ByVal T_Abluft_Kuehlen As Double, _
      ByVal Volumenstrom As Double, _
      ByVal Luftvolumenfaktor As Double, _
      ByVal i_strT_Zuluft_Kuehlen As String, _
      ByVal i_strRh_Zuluft_Kuehlen_Nom As String, _
      ByVal i_strKuehlleistung As String, _
      ByVal i_strKuehlleistung_sensibel As String, _
      ByVal i_strKuehlleistung_latent As String, _
      ByVal i_strKondensatmenge As String, _
      ByVal i_strWassermenge_Kuehlen As String, _
      ByVal i_strDruckverlust_Kuehlen As String)

        ' Overload without outside air. It passes 0 for the outside-air share, temperature and
        ' humidity, so the full overload takes its no-mixing branch: the inlet state equals the
        ' extract air, and the outside-air entries stay NaN in the results.
        Calculate( _
            i_bUseVNenn, _
            V_Nenn, _
            T_Vorlauf_Kuehlen, _
            T_Ruecklauf_Kuehlen, _
            Medium_Kuehlen, _
            T_Raumluft_Kuehlen, _
            Rh_Raumluft_Kuehlen, _
            T_Abluft_Kuehlen, _
            0, _
            0, _
            0, _
            Volumenstrom, _
            Luftvolumenfaktor, _
            i_strT_Zuluft_Kuehlen, _
            i_strRh_Zuluft_Kuehlen_Nom, _
            i_strKuehlleistung, _
            i_strKuehlleistung_sensibel, _
            i_strKuehlleistung_latent, _
            i_strKondensatmenge, _
            i_strWassermenge_Kuehlen, _
            i_strDruckverlust_Kuehlen)

    End Sub

    Public Sub Calculate( _
      ByVal i_bUseVNenn As Boolean, _
      ByVal V_Nenn As Double, _
      ByVal T_Vorlauf_Kuehlen As Double, _
      ByVal T_Ruecklauf_Kuehlen As Double, _
      ByVal Medium_Kuehlen As CCommon.EMedium, _
      ByVal T_Raumluft_Kuehlen As Double, _
      ByVal Rh_Raumluft_Kuehlen As Double, _
      ByVal T_Abluft_Kuehlen As Double, _
      ByVal Volumenstrom As Double, _
      ByVal Luftvolumenfaktor As Double, _
      ByVal Hydraulikbaugruppe As Boolean, _
      ByVal i_strT_Zuluft_Kuehlen As String, _
      ByVal i_strRh_Zuluft_Kuehlen_Nom As String, _
      ByVal i_strKuehlleistung As String, _
      ByVal i_strKuehlleistung_sensibel As String, _
      ByVal i_strKuehlleistung_latent As String, _
      ByVal i_strKondensatmenge As String, _
      ByVal i_strWassermenge_Kuehlen As String, _
      ByVal i_strDruckverlust_Kuehlen As String)

        ' Same as the overload above, but it keeps the Hydraulikbaugruppe flag and so reaches the
        ' full overload that adjusts the pressure drop with the hydraulic data values.
        Calculate( _
            i_bUseVNenn, _
            V_Nenn, _
            T_Vorlauf_Kuehlen, _
            T_Ruecklauf_Kuehlen, _
            Medium_Kuehlen, _
            T_Raumluft_Kuehlen, _
            Rh_Raumluft_Kuehlen, _
            T_Abluft_Kuehlen, _
            0, _
            0, _
            0, _
            Volumenstrom, _
            Luftvolumenfaktor, _
            Hydraulikbaugruppe, _
            i_strT_Zuluft_Kuehlen, _
            i_strRh_Zuluft_Kuehlen_Nom, _
            i_strKuehlleistung, _
            i_strKuehlleistung_sensibel, _
            i_strKuehlleistung_latent, _
            i_strKondensatmenge, _
            i_strWassermenge_Kuehlen, _
            i_strDruckverlust_Kuehlen)

    End Sub

    Public Sub Calculate( _
      ByVal i_bUseVNenn As Boolean, _
      ByVal V_Nenn As Double, _
      ByVal T_Vorlauf_Kuehlen As Double, _
      ByVal T_Ruecklauf_Kuehlen As Double, _
      ByVal Medium_Kuehlen As CCommon.EMedium, _
      ByVal T_Raumluft_Kuehlen As Double, _
      ByVal Rh_Raumluft_Kuehlen As Double, _
      ByVal T_Abluft_Kuehlen As Double, _
      ByVal Volumenstrom As Double, _
      ByVal i_strT_Zuluft_Kuehlen As String, _
      ByVal i_strRh_Zuluft_Kuehlen_Nom As String, _
      ByVal i_strKuehlleistung As String, _
      ByVal i_strKuehlleistung_sensibel As String, _
      ByVal i_strKuehlleistung_latent As String, _
      ByVal i_strKondensatmenge As String, _
      ByVal i_strWassermenge_Kuehlen As String, _
      ByVal i_strDruckverlust_Kuehlen As String)

        ' Overload without outside air and without an air-volume factor. It passes 1.0, and since
        ' 1.0 ^ 0.65 is 1, capacities stay nominal; only the V_Nenn/Volumenstrom ratio still
        ' affects the outlet temperature.
        Calculate( _
            i_bUseVNenn, _
            V_Nenn, _
            T_Vorlauf_Kuehlen, _
            T_Ruecklauf_Kuehlen, _
            Medium_Kuehlen, _
            T_Raumluft_Kuehlen, _
            Rh_Raumluft_Kuehlen, _
            T_Abluft_Kuehlen, _
            0, _
            0, _
            0, _
            Volumenstrom, _
            1.0, _
            i_strT_Zuluft_Kuehlen, _
            i_strRh_Zuluft_Kuehlen_Nom, _
            i_strKuehlleistung, _
            i_strKuehlleistung_sensibel, _
            i_strKuehlleistung_latent, _
            i_strKondensatmenge, _
            i_strWassermenge_Kuehlen, _
            i_strDruckverlust_Kuehlen)

    End Sub

    ''' <summary>
    ''' Full chilled-water calculation. It picks regression coefficients, derives the mixed inlet
    ''' state and predicts nominal supply temperature and condensate. It then scales capacities by
    ''' Luftvolumenfaktor ^ yH and derives outlet temperature, water flow and pressure drop. Outputs
    ''' go under the caller-supplied keys, intermediates under fixed keys. Aussenluftanteil is a
    ''' percentage: 30 means 30 % outside air, and 0 or less disables mixing.
    ''' </summary>
    Public Sub Calculate( _
      ByVal i_bUseVNenn As Boolean, _
      ByVal V_Nenn As Double, _
      ByVal T_Vorlauf_Kuehlen As Double, _
      ByVal T_Ruecklauf_Kuehlen As Double, _
      ByVal Medium_Kuehlen As CCommon.EMedium, _
      ByVal T_Raumluft_Kuehlen As Double, _
      ByVal Rh_Raumluft_Kuehlen As Double, _
      ByVal T_Abluft_Kuehlen As Double, _
      ByVal Aussenluftanteil As Double, _
      ByVal T_Aussenluft_Kuehlen As Double, _
      ByVal Rh_Aussenluft_Kuehlen As Double, _
      ByVal Volumenstrom As Double, _
      ByVal Luftvolumenfaktor As Double, _
      ByVal i_strT_Zuluft_Kuehlen As String, _
      ByVal i_strRh_Zuluft_Kuehlen_Nom As String, _
      ByVal i_strKuehlleistung As String, _
      ByVal i_strKuehlleistung_sensibel As String, _
      ByVal i_strKuehlleistung_latent As String, _
      ByVal i_strKondensatmenge As String, _
      ByVal i_strWassermenge_Kuehlen As String, _
      ByVal i_strDruckverlust_Kuehlen As String)

        ' Exponent applied to Luftvolumenfaktor when scaling the nominal capacities. It is also
        ' written to the results as yH_Register_Kuehlen.
        Const yH As Double = 0.65
        ' The medium weights are fixed constants rather than looked-up coefficients. They only
        ' take effect through yFK, which is 0 for plain water.
        Dim kM_Medium_Kuehlen As Double = CConstants.KMK_ETHYLENGLYKOL
        Dim kTK, kFK, kVK, kSK As Double
        Dim kMkK_Medium As Double = CConstants.KMKK_ETHYLENGLYKOL
        Dim kTKm, kFKm, kVKm, kSKm As Double
        Dim kKm As Double
        Dim MaxKondensatMenge As Double
        Dim kK As Double
        Dim kPK As Double
        Dim yFK As Double
        Dim T_In_Register As Double
        ' NaN marks the outside-air values as not computed. They are replaced only when
        ' Aussenluftanteil is above 0 and are otherwise recorded as NaN.
        Dim phi_Aussenluft As Double = Double.NaN
        Dim ps_Aussenluft As Double = Double.NaN
        Dim x_Aussenluft As Double = Double.NaN
        ' Fixed air pressure used in every humidity-ratio and relative-humidity conversion below.
        ' The same value appears as p_Kuehlen in the WP methods and as p_Register_Kuehlen in the
        ' inlet-state variant.
        Dim p_Register As Double = 101000 ' [Pa]
        Dim phi_Raumluft As Double
        Dim ps_Raumluft As Double
        Dim x_Raumluft As Double
        Dim x_Abluft As Double
        Dim x_In_Register As Double
        Dim phi_In_Register As Double
        Dim T_Zuluft_Kuehlen_Nom As Double
        Dim Kondensatmenge_Nom As Double
        Dim dx_Register_Kuehlen As Double
        Dim ps_Zuluft As Double
        Dim x_Zuluft As Double
        Dim dh_Register_Kuehlen As Double
        Dim Kuehlleistung_latent_nom As Double
        Dim Kuehlleistung_sensibel_Nom As Double
        Dim Kuehlleistung_Nom As Double
        Dim dT_Register_Kuehlen As Double
        Dim kF_Ethylen_Register_Kuehlen As Double
        Dim Waermekapazitaet_Register_Kuehlen As Double
        Dim T_Zuluft_Kuehlen_Aus As Double
        Dim Rh_In_Register_Aus As Double
        Dim ps_Register_Kuehlen As Double
        Dim x_Register_Kuehlen As Double
        Dim Kondensatmenge_Aus As Double
        Dim Kuehlleistung_latent As Double
        Dim Kuehlleistung_sensibel As Double
        Dim Kuehlleistung As Double
        Dim Wassermenge_Kuehlen As Double
        Dim Druckverlust_Kuehlen As Double

        ' The flag only decides which GetValue overload supplies the coefficients. V_Nenn is still
        ' used below for dx and the nominal capacities either way.
        If (i_bUseVNenn = True) Then
            kTK = GetValueKuehlen("kTK", V_Nenn)
            kFK = GetValueKuehlen("kFK", V_Nenn)
            kVK = GetValueKuehlen("kVK", V_Nenn)
            kSK = GetValueKuehlen("kSK", V_Nenn)
            kK = GetValueKuehlen("kK", V_Nenn)
            kTKm = GetValueKondensatMenge("kTKm", V_Nenn)
            kFKm = GetValueKondensatMenge("kFKm", V_Nenn)
            kVKm = GetValueKondensatMenge("kVKm", V_Nenn)
            kSKm = GetValueKondensatMenge("kSKm", V_Nenn)
            kKm = GetValueKondensatMenge("kKm", V_Nenn)
            MaxKondensatMenge = GetValueKondensatMenge( _
                "MaxKondensatMenge", V_Nenn)
            kPK = GetValueKuehlen("kPK", V_Nenn)
        Else
            kTK = GetValueKuehlen("kTK")
            kFK = GetValueKuehlen("kFK")
            kVK = GetValueKuehlen("kVK")
            kSK = GetValueKuehlen("kSK")
            kK = GetValueKuehlen("kK")
            kTKm = GetValueKondensatMenge("kTKm")
            kFKm = GetValueKondensatMenge("kFKm")
            kVKm = GetValueKondensatMenge("kVKm")
            kSKm = GetValueKondensatMenge("kSKm")
            kKm = GetValueKondensatMenge("kKm")
            MaxKondensatMenge = GetValueKondensatMenge("MaxKondensatMenge")
            kPK = GetValueKuehlen("kPK")
        End If

        ' Maps the medium to the glycol fraction yFK: EthyleneGlycol30 gives 0.3, while water and
        ' any unlisted value give 0. The fraction enters both regressions and lowers the fluid
        ' heat capacity.
        Select Case (Medium_Kuehlen)

            Case CCommon.EMedium.Water
                yFK = 0.0

            Case CCommon.EMedium.EthyleneGlycol20
                yFK = 0.2

            Case CCommon.EMedium.EthyleneGlycol30
                yFK = 0.3

            Case CCommon.EMedium.EthyleneGlycol40
                yFK = 0.4

            Case CCommon.EMedium.EthyleneGlycol44
                yFK = 0.44

            Case Else
                yFK = 0.0

        End Select

        ' Mischung
        If (Aussenluftanteil > 0) Then
            ' Linear blend by share: with 30 % outside air, 26 °C extract air and 32 °C outside
            ' air, the coil inlet is 26*0.7 + 32*0.3 = 27.8 °C.
            T_In_Register = (T_Abluft_Kuehlen * (1 - Aussenluftanteil / 100)) + (T_Aussenluft_Kuehlen * (Aussenluftanteil / 100))
            phi_Aussenluft = Rh_Aussenluft_Kuehlen
            ' Saturation pressure comes from the Magnus-type formula. The humidity ratio is then x
            ' = 0.622*pv/(p - pv), with pv = phi/100*ps and phi in percent.
            ps_Aussenluft = 610.78 * Math.Exp(T_Aussenluft_Kuehlen / (T_Aussenluft_Kuehlen + 238.3) * 17.2964)
            x_Aussenluft = 0.622 * (phi_Aussenluft / 100 * ps_Aussenluft) / _
                   (p_Register - (phi_Aussenluft / 100 * ps_Aussenluft))
        Else
            T_In_Register = T_Abluft_Kuehlen
        End If

        phi_Raumluft = Rh_Raumluft_Kuehlen
        ' Same conversion for room air: at 26 °C ps is about 3348 Pa, so 50 % gives pv of about
        ' 1674 Pa and x of about 0.0105 kg/kg.
        ps_Raumluft = 610.78 * Math.Exp(T_Raumluft_Kuehlen / (T_Raumluft_Kuehlen + 238.3) * 17.2964)
        x_Raumluft = 0.622 * (phi_Raumluft / 100 * ps_Raumluft) / _
            (p_Register - (phi_Raumluft / 100 * ps_Raumluft))
        ' Extract air is given the room's moisture content; only its temperature is taken
        ' separately, from T_Abluft_Kuehlen.
        x_Abluft = x_Raumluft
        ' Moisture is mixed with the same weights as temperature, so a share of 100 gives the
        ' inlet the outside-air value entirely.
        If (Aussenluftanteil > 0) Then
            x_In_Register = (x_Abluft * (1 - (Aussenluftanteil / 100))) + _
                (x_Aussenluft * (Aussenluftanteil / 100))
        Else
            x_In_Register = x_Abluft
        End If
        ps_Register_Kuehlen = 610.78 * Math.Exp(T_In_Register / (T_In_Register + 238.3) * 17.2964)
        x_Register_Kuehlen = x_In_Register
        ' Inverts the humidity-ratio formula at the inlet temperature. Room air at 26 °C and 50 %
        ' (x about 0.0105) entering at 28 °C, where ps is about 3764 Pa, gives roughly 44.5 %.
        ' With equal temperatures and no outside air it returns the room humidity.
        phi_In_Register = p_Register / ps_Register_Kuehlen * (x_Register_Kuehlen / (0.622 + x_Register_Kuehlen)) * 100

        ' Linear regression for the nominal supply temperature. Its inputs are inlet temperature,
        ' inlet humidity in percent, flow temperature, water temperature spread, a glycol term and
        ' a constant. All coefficients except the medium weight come from the overridable lookups.
        T_Zuluft_Kuehlen_Nom = kTK * T_In_Register + kFK * phi_In_Register + kVK * T_Vorlauf_Kuehlen + _
           kSK * (T_Ruecklauf_Kuehlen - T_Vorlauf_Kuehlen) + (kM_Medium_Kuehlen * (yFK)) + kK

        ' Parallel regression for nominal condensate with its own coefficient set. It is divided
        ' by V_Nenn * DICHTE_LUFT below, so it has to be on the same time basis as V_Nenn.
        Kondensatmenge_Nom = kTKm * T_In_Register + kFKm * phi_In_Register + kVKm * T_Vorlauf_Kuehlen + _
                    kSKm * (T_Ruecklauf_Kuehlen - T_Vorlauf_Kuehlen) + (kMkK_Medium * yFK) + kKm
        ' A negative regression result is treated as a dry coil. This keeps dx_Register_Kuehlen at
        ' or above 0, so the supply air is never moister than the inlet.
        If (Kondensatmenge_Nom < 0) Then
            Kondensatmenge_Nom = 0.0
        End If
        ' Moisture removed per unit of air mass. A V_Nenn of 0 makes this a division by zero,
        ' which yields NaN or infinity instead of an exception, and that value spreads through
        ' every later result.
        dx_Register_Kuehlen = Kondensatmenge_Nom / (V_Nenn * CConstants.DICHTE_LUFT)
        ps_Zuluft = 610.78 * Math.Exp(T_Zuluft_Kuehlen_Nom / (T_Zuluft_Kuehlen_Nom + 238.3) * 17.2964)
        x_Zuluft = x_In_Register - dx_Register_Kuehlen
        ' The reported supply humidity uses the nominal supply temperature and the nominal dx, not
        ' the outlet temperature scaled below, so it describes the nominal state.
        Rh_In_Register_Aus = p_Register / ps_Zuluft * (x_Zuluft / (0.622 + x_Zuluft)) * 100
        ' Latent heat constant shared by the latent capacity and the conversion back to
        ' condensate. Changing it in only one of those places breaks that round trip.
        dh_Register_Kuehlen = 2450
        ' Nominal latent capacity is air mass flow times dx times latent heat, where V_Nenn/3600
        ' puts the hourly flow on a per-second basis. Substituting dx shows this equals
        ' Kondensatmenge_Nom * 2450 / 3600.
        Kuehlleistung_latent_nom = V_Nenn / 3600 * CConstants.DICHTE_LUFT * dx_Register_Kuehlen * dh_Register_Kuehlen
        ' Nominal sensible capacity from air mass flow, specific heat, and the drop from inlet to
        ' nominal supply temperature. A nominal supply temperature above the inlet makes it
        ' negative.
        Kuehlleistung_sensibel_Nom = V_Nenn / 3600 * CConstants.DICHTE_LUFT * _
                        CConstants.WAERMEKAPAZITAET_LUFT * (T_In_Register - T_Zuluft_Kuehlen_Nom)
        Kuehlleistung_Nom = Kuehlleistung_sensibel_Nom + Kuehlleistung_latent_nom
        ' Total and sensible capacity are scaled by the same factor: a Luftvolumenfaktor of 0.8
        ' gives 0.8 ^ 0.65 ≈ 0.865, so 10 kW nominal becomes about 8.65 kW.
        Kuehlleistung = Kuehlleistung_Nom * Luftvolumenfaktor ^ yH
        Kuehlleistung_sensibel = Kuehlleistung_sensibel_Nom * Luftvolumenfaktor ^ yH
        ' The latent part is the difference, which equals Kuehlleistung_latent_nom scaled by the
        ' same factor.
        Kuehlleistung_latent = Kuehlleistung - Kuehlleistung_sensibel
        ' The temperature drop uses the actual Volumenstrom, so it works out to
        ' (V_Nenn/Volumenstrom) * (T_In - T_Nom) * factor. For example, V_Nenn 5000, Volumenstrom
        ' 4000, factor 0.8 and a nominal drop of 12 K give about 1.25*12*0.865 ≈ 13.0 K. A
        ' Volumenstrom of 0 gives a non-finite drop.
        dT_Register_Kuehlen = Kuehlleistung_sensibel / (Volumenstrom / 3600 * CConstants.DICHTE_LUFT * CConstants.WAERMEKAPAZITAET_LUFT)
        T_Zuluft_Kuehlen_Aus = T_In_Register - dT_Register_Kuehlen

        ' Both sides are rounded to one decimal before comparing, so 11.96 °C (12.0) raises no
        ' note while 11.94 °C (11.9) does.
        If Math.Round(T_Zuluft_Kuehlen_Aus, 1) < Math.Round(LIMIT_MIN_T_ZUL, 1) Then
            AddHinweis("HinweisZuluft_Kuehlen", CFormatHelper.Format(LIMIT_MIN_T_ZUL, CFormatHelper.EStdFormat.Strom))
        End If
        ' Converts latent capacity back to condensate. By the identities above this equals
        ' Kondensatmenge_Nom * Luftvolumenfaktor ^ 0.65; for a factor of 0.8, 6 becomes about
        ' 5.19.
        Kondensatmenge_Aus = Kuehlleistung_latent / dh_Register_Kuehlen * 3600
        If (Kondensatmenge_Aus < 0) Then
            Kondensatmenge_Aus = 0.0
        End If
        ' Compared after rounding to one decimal, like the temperature check. The note carries the
        ' limit, not the computed amount, and the calculation continues either way.
        If Math.Round(Kondensatmenge_Aus, 1) > Math.Round(MaxKondensatMenge, 1) Then
            AddHinweis("HinweisKondensatMengeKuehlen", CFormatHelper.Format(MaxKondensatMenge, CFormatHelper.EStdFormat.Strom))
        End If
        kF_Ethylen_Register_Kuehlen = CConstants.KFK_ETHYLENGLYKOL
        ' Fluid heat capacity drops linearly with the glycol fraction; a yFK of 0 for water leaves
        ' WAERMEKAPAZITAET_WASSER unchanged.
        Waermekapazitaet_Register_Kuehlen = CConstants.WAERMEKAPAZITAET_WASSER * (1 - kF_Ethylen_Register_Kuehlen * yFK)

        ' Water flow is capacity divided by heat capacity times the spread (return minus flow
        ' temperature). Equal temperatures divide by zero. A return colder than the flow gives a
        ' negative flow, which still squares to a positive pressure drop.
        Wassermenge_Kuehlen = Kuehlleistung / (Waermekapazitaet_Register_Kuehlen * (T_Ruecklauf_Kuehlen - T_Vorlauf_Kuehlen)) * 3600
        ' Quadratic pressure law: doubling the water flow quadruples the pressure drop.
        Druckverlust_Kuehlen = kPK * Wassermenge_Kuehlen * Wassermenge_Kuehlen

        ' Main results go under caller-chosen keys. The intermediates below use fixed keys, so two
        ' calls with different main keys still write the same intermediate keys.
        Add(i_strT_Zuluft_Kuehlen, T_Zuluft_Kuehlen_Aus)
        Add(i_strRh_Zuluft_Kuehlen_Nom, Rh_In_Register_Aus)
        Add(i_strKuehlleistung, Kuehlleistung)
        Add(i_strKuehlleistung_sensibel, Kuehlleistung_sensibel)
        Add(i_strKuehlleistung_latent, Kuehlleistung_latent)
        Add(i_strKondensatmenge, Kondensatmenge_Aus)
        Add(i_strWassermenge_Kuehlen, Wassermenge_Kuehlen)
        Add(i_strDruckverlust_Kuehlen, Druckverlust_Kuehlen)

        ' Intermediates are recorded in calculation order under fixed names. Several, such as the
        ' outside-air values, are NaN when no outside air was mixed.
        Add("yH_Register_Kuehlen", yH)
        Add("kTK", kTK)
        Add("kFK", kFK)
        Add("kVK", kVK)
        Add("kSK", kSK)
        Add("kM_MediumK", kM_Medium_Kuehlen)
        Add("kK", kK)
        Add("yFK", yFK)
        Add("T_In_Register_Kuehlen", T_In_Register)
        Add("phi_Aussenluft_Kuehlen", phi_Aussenluft)
        Add("ps_Aussenluft_Kuehlen", ps_Aussenluft)
        Add("x_Aussenluft_Kuehlen", x_Aussenluft)
        Add("p_Register_Kuehlen", p_Register)
        Add("phi_Raumluft_Kuehlen", phi_Raumluft)
        Add("ps_Raumluft_Kuehlen", ps_Raumluft)
        Add("x_Raumluft_Kuehlen", x_Raumluft)
        Add("x_Abluft_Kuehlen", x_Abluft)
        Add("x_In_Register_Kuehlen", x_In_Register)
        Add("ps_Register", ps_Register_Kuehlen)
        Add("x_Register", x_Register_Kuehlen)
        Add("Rh_In_Register_Kuehlen", phi_In_Register)
        Add("T_Zuluft_Kuehlen_Nom", T_Zuluft_Kuehlen_Nom)
        Add("kTKm", kTKm)
        Add("kFKm", kFKm)
        Add("kVKm", kVKm)
        Add("kSKm", kSKm)
        Add("kMkK_Medium", kMkK_Medium)
        Add("kKm", kKm)
        Add("MaxKondensatMenge", MaxKondensatMenge)
        Add("Kondensatmenge_Nom", Kondensatmenge_Nom)
        Add("dx_Register_Kuehlen", dx_Register_Kuehlen)
        Add("ps_Zuluft", ps_Zuluft)
        Add("x_Zuluft", x_Zuluft)
        Add("dh_Register_Kuehlen", dh_Register_Kuehlen)
        Add("Kuehlleistung_latent_nom", Kuehlleistung_latent_nom)
        Add("Kuehlleistung_sensibel_Nom", Kuehlleistung_sensibel_Nom)
        Add("Kuehlleistung_Nom", Kuehlleistung_Nom)
        Add("dT_Register_Kuehlen", dT_Register_Kuehlen)
        Add("kF_Ethylen_Register_Kuehlen", kF_Ethylen_Register_Kuehlen)
        Add("Waermekapazitaet_Register_Kuehlen", Waermekapazitaet_Register_Kuehlen)
        Add("kPK", kPK)
    End Sub

    ''' <summary>
    ''' Same calculation as the overload without Hydraulikbaugruppe up to the base pressure drop,
    ''' which it then optionally adjusts with two data values. Formula changes have to be made in
    ''' both bodies to keep their results consistent.
    ''' </summary>
    Public Sub Calculate( _
      ByVal i_bUseVNenn As Boolean, _
      ByVal V_Nenn As Double, _
      ByVal T_Vorlauf_Kuehlen As Double, _
      ByVal T_Ruecklauf_Kuehlen As Double, _
      ByVal Medium_Kuehlen As CCommon.EMedium, _
      ByVal T_Raumluft_Kuehlen As Double, _
      ByVal Rh_Raumluft_Kuehlen As Double, _
      ByVal T_Abluft_Kuehlen As Double, _
      ByVal Aussenluftanteil As Double, _
      ByVal T_Aussenluft_Kuehlen As Double, _
      ByVal Rh_Aussenluft_Kuehlen As Double, _
      ByVal Volumenstrom As Double, _
      ByVal Luftvolumenfaktor As Double, _
      ByVal Hydraulikbaugruppe As Boolean, _
      ByVal i_strT_Zuluft_Kuehlen As String, _
      ByVal i_strRh_Zuluft_Kuehlen_Nom As String, _
      ByVal i_strKuehlleistung As String, _
      ByVal i_strKuehlleistung_sensibel As String, _
      ByVal i_strKuehlleistung_latent As String, _
      ByVal i_strKondensatmenge As String, _
      ByVal i_strWassermenge_Kuehlen As String, _
      ByVal i_strDruckverlust_Kuehlen As String)

        ' Declarations and steps up to Druckverlust_Kuehlen_OHNE mirror the other full overload
        ' step for step, including the coefficient lookup, glycol mapping and mixing.
        Const yH As Double = 0.65
        Dim kM_Medium_Kuehlen As Double = CConstants.KMK_ETHYLENGLYKOL
        Dim kTK, kFK, kVK, kSK As Double
        Dim kMkK_Medium As Double = CConstants.KMKK_ETHYLENGLYKOL
        Dim kTKm, kFKm, kVKm, kSKm As Double
        Dim kKm As Double
        Dim MaxKondensatMenge As Double
        Dim kK As Double
        Dim kPK As Double
        Dim yFK As Double
        Dim T_In_Register As Double
        Dim phi_Aussenluft As Double = Double.NaN
        Dim ps_Aussenluft As Double = Double.NaN
        Dim x_Aussenluft As Double = Double.NaN
        Dim p_Register As Double = 101000 ' [Pa]
        Dim phi_Raumluft As Double
        Dim ps_Raumluft As Double
        Dim x_Raumluft As Double
        Dim x_Abluft As Double
        Dim x_In_Register As Double
        Dim phi_In_Register As Double
        Dim T_Zuluft_Kuehlen_Nom As Double
        Dim Kondensatmenge_Nom As Double
        Dim dx_Register_Kuehlen As Double
        Dim ps_Zuluft As Double
        Dim x_Zuluft As Double
        Dim dh_Register_Kuehlen As Double
        Dim Kuehlleistung_latent_nom As Double
        Dim Kuehlleistung_sensibel_Nom As Double
        Dim Kuehlleistung_Nom As Double
        Dim dT_Register_Kuehlen As Double
        Dim kF_Ethylen_Register_Kuehlen As Double
        Dim Waermekapazitaet_Register_Kuehlen As Double
        Dim T_Zuluft_Kuehlen_Aus As Double
        Dim Rh_In_Register_Aus As Double
        Dim ps_Register_Kuehlen As Double
        Dim x_Register_Kuehlen As Double
        Dim Kondensatmenge_Aus As Double
        Dim Kuehlleistung_latent As Double
        Dim Kuehlleistung_sensibel As Double
        Dim Kuehlleistung As Double

        Dim p_Hydraulik_Kuehlen As Double
        Dim dp_Hydraulik_Kuehlen As Double
        Dim Wassermenge_Kuehlen As Double
        Dim Druckverlust_Kuehlen_OHNE As Double
        Dim Druckverlust_Kuehlen As Double

        If (i_bUseVNenn = True) Then
            kTK = GetValueKuehlen("kTK", V_Nenn)
            kFK = GetValueKuehlen("kFK", V_Nenn)
            kVK = GetValueKuehlen("kVK", V_Nenn)
            kSK = GetValueKuehlen("kSK", V_Nenn)
            kK = GetValueKuehlen("kK", V_Nenn)
            kTKm = GetValueKondensatMenge("kTKm", V_Nenn)
            kFKm = GetValueKondensatMenge("kFKm", V_Nenn)
            kVKm = GetValueKondensatMenge("kVKm", V_Nenn)
            kSKm = GetValueKondensatMenge("kSKm", V_Nenn)
            kKm = GetValueKondensatMenge("kKm", V_Nenn)
            MaxKondensatMenge = GetValueKondensatMenge( _
                "MaxKondensatMenge", V_Nenn)
            kPK = GetValueKuehlen("kPK", V_Nenn)
        Else
            kTK = GetValueKuehlen("kTK")
            kFK = GetValueKuehlen("kFK")
            kVK = GetValueKuehlen("kVK")
            kSK = GetValueKuehlen("kSK")
            kK = GetValueKuehlen("kK")
            kTKm = GetValueKondensatMenge("kTKm")
            kFKm = GetValueKondensatMenge("kFKm")
            kVKm = GetValueKondensatMenge("kVKm")
            kSKm = GetValueKondensatMenge("kSKm")
            kKm = GetValueKondensatMenge("kKm")
            MaxKondensatMenge = GetValueKondensatMenge("MaxKondensatMenge")
            kPK = GetValueKuehlen("kPK")
        End If

        Select Case (Medium_Kuehlen)

            Case CCommon.EMedium.Water
                yFK = 0.0

            Case CCommon.EMedium.EthyleneGlycol20
                yFK = 0.2

            Case CCommon.EMedium.EthyleneGlycol30
                yFK = 0.3

            Case CCommon.EMedium.EthyleneGlycol40
                yFK = 0.4

            Case CCommon.EMedium.EthyleneGlycol44
                yFK = 0.44

            Case Else
                yFK = 0.0

        End Select

        ' Mischung
        If (Aussenluftanteil > 0) Then
            T_In_Register = (T_Abluft_Kuehlen * (1 - Aussenluftanteil / 100)) + (T_Aussenluft_Kuehlen * (Aussenluftanteil / 100))
            phi_Aussenluft = Rh_Aussenluft_Kuehlen
            ps_Aussenluft = 610.78 * Math.Exp(T_Aussenluft_Kuehlen / (T_Aussenluft_Kuehlen + 238.3) * 17.2964)
            x_Aussenluft = 0.622 * (phi_Aussenluft / 100 * ps_Aussenluft) / _
                   (p_Register - (phi_Aussenluft / 100 * ps_Aussenluft))
        Else
            T_In_Register = T_Abluft_Kuehlen
        End If

        phi_Raumluft = Rh_Raumluft_Kuehlen
        ps_Raumluft = 610.78 * Math.Exp(T_Raumluft_Kuehlen / (T_Raumluft_Kuehlen + 238.3) * 17.2964)
        x_Raumluft = 0.622 * (phi_Raumluft / 100 * ps_Raumluft) / _
            (p_Register - (phi_Raumluft / 100 * ps_Raumluft))
        x_Abluft = x_Raumluft
        If (Aussenluftanteil > 0) Then
            x_In_Register = (x_Abluft * (1 - (Aussenluftanteil / 100))) + _
                (x_Aussenluft * (Aussenluftanteil / 100))
        Else
            x_In_Register = x_Abluft
        End If
        ps_Register_Kuehlen = 610.78 * Math.Exp(T_In_Register / (T_In_Register + 238.3) * 17.2964)
        x_Register_Kuehlen = x_In_Register
        phi_In_Register = p_Register / ps_Register_Kuehlen * (x_Register_Kuehlen / (0.622 + x_Register_Kuehlen)) * 100

        T_Zuluft_Kuehlen_Nom = kTK * T_In_Register + kFK * phi_In_Register + kVK * T_Vorlauf_Kuehlen + _
           kSK * (T_Ruecklauf_Kuehlen - T_Vorlauf_Kuehlen) + (kM_Medium_Kuehlen * (yFK)) + kK

        Kondensatmenge_Nom = kTKm * T_In_Register + kFKm * phi_In_Register + kVKm * T_Vorlauf_Kuehlen + _
                    kSKm * (T_Ruecklauf_Kuehlen - T_Vorlauf_Kuehlen) + (kMkK_Medium * yFK) + kKm
        If (Kondensatmenge_Nom < 0) Then
            Kondensatmenge_Nom = 0.0
        End If
        dx_Register_Kuehlen = Kondensatmenge_Nom / (V_Nenn * CConstants.DICHTE_LUFT)
        ps_Zuluft = 610.78 * Math.Exp(T_Zuluft_Kuehlen_Nom / (T_Zuluft_Kuehlen_Nom + 238.3) * 17.2964)
        x_Zuluft = x_In_Register - dx_Register_Kuehlen
        Rh_In_Register_Aus = p_Register / ps_Zuluft * (x_Zuluft / (0.622 + x_Zuluft)) * 100
        dh_Register_Kuehlen = 2450
        Kuehlleistung_latent_nom = V_Nenn / 3600 * CConstants.DICHTE_LUFT * dx_Register_Kuehlen * dh_Register_Kuehlen
        Kuehlleistung_sensibel_Nom = V_Nenn / 3600 * CConstants.DICHTE_LUFT * _
                        CConstants.WAERMEKAPAZITAET_LUFT * (T_In_Register - T_Zuluft_Kuehlen_Nom)
        Kuehlleistung_Nom = Kuehlleistung_sensibel_Nom + Kuehlleistung_latent_nom
        Kuehlleistung = Kuehlleistung_Nom * Luftvolumenfaktor ^ yH
        Kuehlleistung_sensibel = Kuehlleistung_sensibel_Nom * Luftvolumenfaktor ^ yH
        Kuehlleistung_latent = Kuehlleistung - Kuehlleistung_sensibel
        dT_Register_Kuehlen = Kuehlleistung_sensibel / (Volumenstrom / 3600 * CConstants.DICHTE_LUFT * CConstants.WAERMEKAPAZITAET_LUFT)
        T_Zuluft_Kuehlen_Aus = T_In_Register - dT_Register_Kuehlen

        If Math.Round(T_Zuluft_Kuehlen_Aus, 1) < Math.Round(LIMIT_MIN_T_ZUL, 1) Then
            AddHinweis("HinweisZuluft_Kuehlen", CFormatHelper.Format(LIMIT_MIN_T_ZUL, CFormatHelper.EStdFormat.Strom))
        End If
        Kondensatmenge_Aus = Kuehlleistung_latent / dh_Register_Kuehlen * 3600
        If (Kondensatmenge_Aus < 0) Then
            Kondensatmenge_Aus = 0.0
        End If
        If Math.Round(Kondensatmenge_Aus, 1) > Math.Round(MaxKondensatMenge, 1) Then
            AddHinweis("HinweisKondensatMengeKuehlen", CFormatHelper.Format(MaxKondensatMenge, CFormatHelper.EStdFormat.Strom))
        End If
        kF_Ethylen_Register_Kuehlen = CConstants.KFK_ETHYLENGLYKOL
        Waermekapazitaet_Register_Kuehlen = CConstants.WAERMEKAPAZITAET_WASSER * (1 - kF_Ethylen_Register_Kuehlen * yFK)

        ' Water flow and base pressure drop are computed as in the other full overload; only the
        ' handling of the pressure drop differs below.
        Wassermenge_Kuehlen = Kuehlleistung / (Waermekapazitaet_Register_Kuehlen * (T_Ruecklauf_Kuehlen - T_Vorlauf_Kuehlen)) * 3600
        Druckverlust_Kuehlen_OHNE = kPK * Wassermenge_Kuehlen * Wassermenge_Kuehlen

        ' Both hydraulic values are read from the data source whether or not the flag is set, and
        ' both are recorded among the intermediates.
        p_Hydraulik_Kuehlen = DataAsDbl("f_Hydraulik_Kuehlen")
        dp_Hydraulik_Kuehlen = DataAsDbl("dp_Hydraulik_Kuehlen")

        ' With the hydraulic group, the base drop is multiplied and offset: factor 1.1, offset 20
        ' and a base drop of 30 give 1.1*30 + 20 = 53. Without it, the base drop is used
        ' unchanged.
        If (Hydraulikbaugruppe = True) Then
            Druckverlust_Kuehlen = p_Hydraulik_Kuehlen * Druckverlust_Kuehlen_OHNE + dp_Hydraulik_Kuehlen
        Else
            Druckverlust_Kuehlen = Druckverlust_Kuehlen_OHNE
        End If

        Add(i_strT_Zuluft_Kuehlen, T_Zuluft_Kuehlen_Aus)
        Add(i_strRh_Zuluft_Kuehlen_Nom, Rh_In_Register_Aus)
        Add(i_strKuehlleistung, Kuehlleistung)
        Add(i_strKuehlleistung_sensibel, Kuehlleistung_sensibel)
        Add(i_strKuehlleistung_latent, Kuehlleistung_latent)
        Add(i_strKondensatmenge, Kondensatmenge_Aus)
        Add(i_strWassermenge_Kuehlen, Wassermenge_Kuehlen)
        Add(i_strDruckverlust_Kuehlen, Druckverlust_Kuehlen)

        Add("yH_Register_Kuehlen", yH)
        Add("kTK", kTK)
        Add("kFK", kFK)
        Add("kVK", kVK)
        Add("kSK", kSK)
        Add("kM_MediumK", kM_Medium_Kuehlen)
        Add("kK", kK)
        Add("yFK", yFK)
        Add("T_In_Register_Kuehlen", T_In_Register)
        Add("phi_Aussenluft_Kuehlen", phi_Aussenluft)
        Add("ps_Aussenluft_Kuehlen", ps_Aussenluft)
        Add("x_Aussenluft_Kuehlen", x_Aussenluft)
        Add("p_Register_Kuehlen", p_Register)
        Add("phi_Raumluft_Kuehlen", phi_Raumluft)
        Add("ps_Raumluft_Kuehlen", ps_Raumluft)
        Add("x_Raumluft_Kuehlen", x_Raumluft)
        Add("x_Abluft_Kuehlen", x_Abluft)
        Add("x_In_Register_Kuehlen", x_In_Register)
        Add("ps_Register", ps_Register_Kuehlen)
        Add("x_Register", x_Register_Kuehlen)
        Add("Rh_In_Register_Kuehlen", phi_In_Register)
        Add("T_Zuluft_Kuehlen_Nom", T_Zuluft_Kuehlen_Nom)
        Add("kTKm", kTKm)
        Add("kFKm", kFKm)
        Add("kVKm", kVKm)
        Add("kSKm", kSKm)
        Add("kMkK_Medium", kMkK_Medium)
        Add("kKm", kKm)
        Add("MaxKondensatMenge", MaxKondensatMenge)
        Add("Kondensatmenge_Nom", Kondensatmenge_Nom)
        Add("dx_Register_Kuehlen", dx_Register_Kuehlen)
        Add("ps_Zuluft", ps_Zuluft)
        Add("x_Zuluft", x_Zuluft)
        Add("dh_Register_Kuehlen", dh_Register_Kuehlen)
        Add("Kuehlleistung_latent_nom", Kuehlleistung_latent_nom)
        Add("Kuehlleistung_sensibel_Nom", Kuehlleistung_sensibel_Nom)
        Add("Kuehlleistung_Nom", Kuehlleistung_Nom)
        Add("dT_Register_Kuehlen", dT_Register_Kuehlen)
        Add("kF_Ethylen_Register_Kuehlen", kF_Ethylen_Register_Kuehlen)
        Add("Waermekapazitaet_Register_Kuehlen", Waermekapazitaet_Register_Kuehlen)
        Add("kPK", kPK)

        ' Extra intermediates that only this overload adds: the unadjusted pressure drop and both
        ' hydraulic inputs.
        Add("Druckverlust_Kuehlen_OHNE", Druckverlust_Kuehlen_OHNE)
        Add("f_Hydraulik_Kuehlen", p_Hydraulik_Kuehlen)
        Add("dp_Hydraulik_Kuehlen", dp_Hydraulik_Kuehlen)

    End Sub

    ' Berechnung der Leistung WP parallel zum Kühlregister
    Public Sub CalculateWPOhneAUL(ByVal i_eWPTyp As CFDataTopVent.EWPTyp, _
          ByVal V_Nenn As Double, _
          ByVal T_Raumluft_Kuehlen As Double, _
          ByVal Rh_Raumluft_Kuehlen As Double, _
          ByVal T_Abluft_Kuehlen As Double, _
          ByVal T_Aussenluft_Kuehlen As Double, _
          ByVal Volumenstrom As Double, _
          ByVal Luftvolumenfaktor As Double, _
          ByVal i_strT_Zuluft_Kuehlen As String, _
          ByVal i_strRh_Zuluft_Kuehlen As String, _
          ByVal i_strKuehlleistung As String, _
          ByVal i_strKuehlleistung_sensibel As String, _
          ByVal i_strKuehlleistung_latent As String, _
          ByVal i_strKondensatmenge As String, _
          ByVal i_strElektrischeLeistungKuehlen_WP As String, _
          ByVal i_strEER As String)

        ' WP cooling without outside-air mixing. The coil inlet is the extract air with room
        ' moisture, data-read regressions give a nominal outlet state, and CFRegisterWP supplies
        ' nominal capacity and power input. The share k_Kuehlen of that capacity, relative to the
        ' register's nominal duty, scales the temperature and moisture drops. Actual capacity,
        ' condensate, electric power and EER follow from those drops. All air-flow terms use
        ' Volumenstrom_korr.
        Const yH As Double = 0.65
        ' Corrected air flow V_Nenn * Luftvolumenfaktor ^ 0.65; with factor 0.8 and V_Nenn 5000 it
        ' is about 4325.
        Dim Volumenstrom_korr As Double = V_Nenn * Luftvolumenfaktor ^ yH

        ' Ausgangsdaten
        Dim p_Kuehlen As Double = 101000 ' [Pa]
        ' The inlet temperature is the extract air, while its moisture comes from the room state,
        ' as in the chilled-water path.
        Dim T_In_Register As Double = T_Abluft_Kuehlen
        Dim phi_Raumluft As Double = Rh_Raumluft_Kuehlen
        Dim ps_Raumluft As Double = 610.78 * Math.Exp(T_Raumluft_Kuehlen / _
                (T_Raumluft_Kuehlen + 238.3) * 17.2964)
        Dim x_Raumluft As Double = 0.622 * (phi_Raumluft / 100 * ps_Raumluft) / _
            (p_Kuehlen - (phi_Raumluft / 100 * ps_Raumluft))
        Dim x_Abluft As Double = x_Raumluft
        Dim x_In_Register As Double = x_Abluft
        Dim ps_Kuehlen As Double = 610.78 * Math.Exp(T_In_Register / (T_In_Register + 238.3) * 17.2964)
        Dim x_Kuehlen As Double = x_In_Register
        ' Relative humidity at the inlet temperature. It feeds both the nominal-outlet regressions
        ' and CFFeuchtkugeltemperatur.Calculate.
        Dim Rh_In_Register As Double = p_Kuehlen / ps_Kuehlen * (x_Kuehlen / (0.622 + x_Kuehlen)) * 100
        ' 4.Temperatur bei Dampfsättigung
        Dim T_FK_In_Register As Double = CFFeuchtkugeltemperatur.Calculate(Rh_In_Register, T_In_Register)
        ' Vorlauftemperatur des Verdampfers
        Dim T_In_Register_WP As Double = T_In_Register
        ' Wasserdampfanteil im Verdampfer vor Eintritt
        Dim x_In_Register_WP As Double = x_In_Register

        ' 5. Berechnung Zuluft nach dem Erhitzen zustand 1 WP
        Dim kT_Kuehlen As Double = DataAsDbl("kT")
        Dim AT_Kuehlen As Double = DataAsDbl("AT")
        Dim BT_Kuehlen As Double = DataAsDbl("BT")

        ' Nominal outlet temperature as a linear function of inlet humidity in percent and inlet
        ' temperature. Its coefficients kT, AT and BT come from the data source rather than the
        ' overridable lookups.
        Dim T_Zuluft_Kuehlen_nom As Double = kT_Kuehlen + _
                   AT_Kuehlen * Rh_In_Register + BT_Kuehlen * T_In_Register

        Dim kx_Kuehlen As Double = DataAsDbl("kx")
        Dim Ax_Kuehlen As Double = DataAsDbl("Ax")
        Dim Bx_Kuehlen As Double = DataAsDbl("Bx")

        ' Only recorded; the latent capacity below uses the literal 2450 rather than this
        ' variable.
        Dim dh_Kuehlen As Double = 2450

        ' Spezifischer Wasserdampfanteil Zuluft nach dem Erhitzen zustand 1
        Dim x_Zuluft_Kuehlen_nom As Double = (kx_Kuehlen + _
                    Ax_Kuehlen * Rh_In_Register + Bx_Kuehlen * T_In_Register) / 1000

        ' The x regression is divided by 1000 to reach the kg/kg scale of the other humidity
        ' ratios. The saturation humidity at the nominal outlet temperature is computed with phi
        ' fixed at 100.
        Dim ps_Zuluft_Kuehlen_nom As Double = 610.78 * Math.Exp(T_Zuluft_Kuehlen_nom / (T_Zuluft_Kuehlen_nom + 238.3) * 17.2964)
        Dim phi_Kuehlen As Double = 100
        Dim x_Zuluft_Kuehlen_nom_gesaettigt As Double = _
            0.622 * (phi_Kuehlen / 100 * ps_Zuluft_Kuehlen_nom) / _
           (p_Kuehlen - (phi_Kuehlen / 100 * ps_Zuluft_Kuehlen_nom))

        ' Wasserdampfanteil Zuluft soll bei Dampfsättigung nicht größer sein
        If x_Zuluft_Kuehlen_nom >= x_In_Register Then
            ' The first cap keeps the outlet no moister than the inlet, so with k_Kuehlen at or
            ' above 0 neither dx_Register_WP nor the condensate can turn negative. A regression
            ' value at or above x_In_Register amounts to a dry coil.
            x_Zuluft_Kuehlen_nom = x_In_Register
        End If
        ' The second cap limits the outlet to saturation at the nominal outlet temperature.
        ' Because it runs after the first, the result is the lowest of the regression, inlet and
        ' saturation values.
        If x_Zuluft_Kuehlen_nom > x_Zuluft_Kuehlen_nom_gesaettigt Then
            x_Zuluft_Kuehlen_nom = x_Zuluft_Kuehlen_nom_gesaettigt
        End If
        ' Berechnung der Enthalpien
        Dim H_Zuluft_Kuehlen_nom As Double = _
                 1.01 * T_Zuluft_Kuehlen_nom + x_Zuluft_Kuehlen_nom * (2501 + 1.84 * T_Zuluft_Kuehlen_nom)
        ' Moist-air enthalpies h = 1.01*T + x*(2501 + 1.84*T). For 28 °C with x 0.0105 this gives
        ' about 55.1, for 16 °C with x 0.009 about 38.9, so deltah is about 16.2.
        Dim H_In_RegisterKuehlen As Double = 1.01 * T_In_Register + x_In_Register * (2501 + 1.84 * T_In_Register)
        Dim deltah As Double = H_In_RegisterKuehlen - H_Zuluft_Kuehlen_nom
        ' Duty the register would need to reach the nominal outlet state at the corrected air
        ' flow.
        Dim Kuehlleistung_Register_nom As Double = CConstants.DICHTE_LUFT * (Volumenstrom_korr / 3600) * deltah

        ' Berechnung der maximale Kühlleistung der WP
        Dim oCFRegisterWP As New CFRegisterWP(m_dicResults, m_oData, i_eWPTyp)
        ' Nominal capacity of one unit at the outside temperature and the CFFeuchtkugeltemperatur
        ' result, multiplied by the data value Anzahl_WP; with 2 it doubles.
        Dim KuehlLeistung_WP_nom As Double = oCFRegisterWP.Kuehlleistung(T_Aussenluft_Kuehlen, _
        T_FK_In_Register) * DataAsDbl("Anzahl_WP")

        ' Share of the required duty the units can cover: 12 kW available against 15 kW required
        ' gives 0.8, while 20 against 15 gives 1.33, cut to 1. A Kuehlleistung_Register_nom of 0
        ' makes the ratio non-finite. Only values above 1 are limited.
        Dim k_Kuehlen As Double = KuehlLeistung_WP_nom / Kuehlleistung_Register_nom
        If k_Kuehlen > 1 Then
            k_Kuehlen = 1 ' Begrenzung da die Wp niemals mehr als die max. Kühlleistung leistet
        End If

        ' Berechnung der Temperatur nach dem registern
        Dim dT_Register_WP As Double = k_Kuehlen * (T_In_Register - T_Zuluft_Kuehlen_nom)
        ' The temperature drop is the nominal drop scaled by k_Kuehlen. With k 0.8, 28 °C in and
        ' 16 °C nominal, the drop is 9.6 K and the supply air is 18.4 °C.
        Dim T_Zuluft_Kuehlen As Double = T_In_Register_WP - dT_Register_WP
        ' Berechung des Feuchteinhaltes am Regr. austritt
        Dim dx_Register_WP As Double = k_Kuehlen * (x_In_Register - x_Zuluft_Kuehlen_nom)
        ' Moisture removed follows the same share of the capped nominal difference.
        Dim x_Zuluft_Kuehlen As Double = x_In_Register - dx_Register_WP
        ' Berechnung der RF nach dem registern
        Dim ps_In_Register_WP As Double = 610.78 * Math.Exp(T_Zuluft_Kuehlen / (T_Zuluft_Kuehlen + 238.3) * 17.2964)
        ' Relative humidity from the scaled outlet moisture at the scaled outlet temperature,
        ' unlike the chilled-water path, which uses nominal values.
        Dim Rh_Zuluft_Kuehlen As Double = p_Kuehlen / ps_In_Register_WP * (x_Zuluft_Kuehlen / (0.622 + x_Zuluft_Kuehlen)) * 100

        ' Berechnung der Kühlleistung der WP
        Dim Kondensatmenge As Double = CConstants.DICHTE_LUFT * (Volumenstrom_korr / 3600) * dx_Register_WP * 3600 ' [kg/h]
        ' Condensate is air mass flow times dx_Register_WP, and 2450/3600 turns it back into
        ' latent capacity, so latent equals air mass flow per second times dx times 2450.
        Dim Kuehlleistung_latent As Double = Kondensatmenge * 2450 / 3600
        Dim Kuehlleistung_sensibel As Double = CConstants.DICHTE_LUFT * (Volumenstrom_korr / 3600) * CConstants.WAERMEKAPAZITAET_LUFT * (T_In_Register_WP - T_Zuluft_Kuehlen)
        ' Actual capacity from the scaled drops; it is both the reported Kuehlleistung and
        ' KuehlLeistung_WP.
        Dim Kuehlleistung As Double = Kuehlleistung_sensibel + Kuehlleistung_latent
        Dim KuehlLeistung_WP As Double = Kuehlleistung
        ' Berechnung der Elektrische Leistung für Kühlen der WP
        Dim kEl_kuehlen As Double = Kuehlleistung / KuehlLeistung_WP_nom
        ' Electric power scales by the part-load ratio kEl_kuehlen, actual over nominal capacity.
        ' Both nominal figures come from the same CFRegisterWP at the same operating point and are
        ' multiplied by Anzahl_WP.
        Dim Elektrische_Leistung_Kuehlen_WP_nom As Double = oCFRegisterWP.LeistungsaufnahmeKuehlen(T_Aussenluft_Kuehlen, T_FK_In_Register) * DataAsDbl("Anzahl_WP")
        ' Because capacity and power are scaled by the same ratio, the EER below equals
        ' KuehlLeistung_WP_nom / Elektrische_Leistung_Kuehlen_WP_nom whenever the actual capacity
        ' is nonzero. A capacity of zero gives 0/0, which is NaN.
        Dim Elektrische_Leistung_Kuehlen_WP As Double = kEl_kuehlen * Elektrische_Leistung_Kuehlen_WP_nom
        ' EER
        Dim EER As Double = KuehlLeistung_WP / Elektrische_Leistung_Kuehlen_WP

        ' Caller keys receive the eight main results. The fixed intermediate names below, such as
        ' yH_Register_Kuehlen and T_In_Register_Kuehlen, are the same ones the chilled-water path
        ' writes.
        Add(i_strT_Zuluft_Kuehlen, T_Zuluft_Kuehlen)
        Add(i_strRh_Zuluft_Kuehlen, Rh_Zuluft_Kuehlen)
        Add(i_strKuehlleistung, Kuehlleistung)
        Add(i_strKuehlleistung_sensibel, Kuehlleistung_sensibel)
        Add(i_strKuehlleistung_latent, Kuehlleistung_latent)
        Add(i_strKondensatmenge, Kondensatmenge)
        Add(i_strElektrischeLeistungKuehlen_WP, Elektrische_Leistung_Kuehlen_WP)
        Add(i_strEER, EER)

        ' T_In_Register_WP and x_In_Register_WP are recorded separately, although here they equal
        ' the inlet values.
        Add("yH_Register_Kuehlen", yH)
        Add("Volumenstrom_korr", Volumenstrom_korr)
        Add("p_Kuehlen", p_Kuehlen)
        Add("T_In_Register_Kuehlen", T_In_Register)
        Add("phi_Raumluft_Kuehlen", phi_Raumluft)
        Add("ps_Raumluft_Kuehlen", ps_Raumluft)
        Add("x_Raumluft_Kuehlen", x_Raumluft)
        Add("x_Abluft_Kuehlen", x_Abluft)
        Add("x_In_Register_Kuehlen", x_In_Register)
        Add("ps_Kuehlen", ps_Kuehlen)
        Add("x_Kuehlen", x_Kuehlen)
        Add("Rh_In_Register_Kuehlen", Rh_In_Register)
        Add("T_FK_In_Register_Kuehlen", T_FK_In_Register)
        Add("T_In_Register_WP", T_In_Register_WP)
        Add("x_In_Register_WP", x_In_Register_WP)
        Add("kT_Kuehlen", kT_Kuehlen)
        Add("AT_Kuehlen", AT_Kuehlen)
        Add("BT_Kuehlen", BT_Kuehlen)
        Add("T_Zuluft_Kuehlen_nom", T_Zuluft_Kuehlen_nom)
        Add("kx_Kuehlen", kx_Kuehlen)
        Add("Ax_Kuehlen", Ax_Kuehlen)
        Add("Bx_Kuehlen", Bx_Kuehlen)
        Add("dh_Kuehlen", dh_Kuehlen)
        Add("x_Zuluft_Kuehlen_nom", x_Zuluft_Kuehlen_nom)
        Add("ps_Zuluft_Kuehlen_nom", ps_Zuluft_Kuehlen_nom)
        Add("phi_Kuehlen", phi_Kuehlen)
        Add("x_Zuluft_Kuehlen_nom_gesaettigt", x_Zuluft_Kuehlen_nom_gesaettigt)
        Add("H_Zuluft_Kuehlen_nom", H_Zuluft_Kuehlen_nom)
        Add("H_In_RegisterKuehlen", H_In_RegisterKuehlen)
        Add("deltah", deltah)
        Add("Kuehlleistung_Register_nom", Kuehlleistung_Register_nom)
        Add("kEl_kuehlen", kEl_kuehlen)
        Add("Elektrische_Leistung_Kuehlen_WP_nom", Elektrische_Leistung_Kuehlen_WP_nom)
        Add("KuehlLeistung_WP_nom", KuehlLeistung_WP_nom)
        Add("KuehlLeistung_WP", KuehlLeistung_WP)
        Add("k_Kuehlen", k_Kuehlen)
        Add("dT_Register_WP", dT_Register_WP)
        Add("dx_Register_WP", dx_Register_WP)
        Add("x_Zuluft_Kuehlen", x_Zuluft_Kuehlen)

    End Sub

    ''' <summary>
    ''' Same procedure as CalculateWPOhneAUL, except that an outside-air share is first mixed into
    ''' the inlet temperature and moisture. With an Aussenluftanteil of 0 or less it gives the same
    ''' numbers.
    ''' </summary>
    Public Sub CalculateWPMitAUL(ByVal i_eWPTyp As CFDataTopVent.EWPTyp, _
           ByVal V_Nenn As Double, _
           ByVal T_Raumluft_Kuehlen As Double, _
           ByVal Rh_Raumluft_Kuehlen As Double, _
           ByVal T_Abluft_Kuehlen As Double, _
           ByVal Aussenluftanteil As Double, _
           ByVal T_Aussenluft_Kuehlen As Double, _
           ByVal Rh_Aussenluft_Kuehlen As Double, _
           ByVal Volumenstrom As Double, _
           ByVal Luftvolumenfaktor As Double, _
           ByVal i_strT_Zuluft_Kuehlen As String, _
           ByVal i_strRh_Zuluft_Kuehlen As String, _
           ByVal i_strKuehlleistung As String, _
           ByVal i_strKuehlleistung_sensibel As String, _
           ByVal i_strKuehlleistung_latent As String, _
           ByVal i_strKondensatmenge As String, _
           ByVal i_strElektrischeLeistungKuehlen_WP As String, _
           ByVal i_strEER As String)

        Const yH As Double = 0.65
        Dim Volumenstrom_korr As Double = V_Nenn * Luftvolumenfaktor ^ yH

        Dim T_In_Register As Double
        ' Outside-air values start as NaN and are computed only for a positive share. They feed
        ' the mix but, unlike in the chilled-water path, are not recorded.
        Dim phi_Aussenluft As Double = Double.NaN
        Dim ps_Aussenluft As Double = Double.NaN
        Dim x_Aussenluft As Double = Double.NaN
        Dim p_Kuehlen As Double = 101000 ' 101.000 Pa

        ' Mischung    
        If Aussenluftanteil > 0 Then
            ' Temperature mix weighted by the share in percent: share 20, extract air at 25 °C and
            ' outside air at 30 °C give 25*0.8 + 30*0.2 = 26 °C.
            T_In_Register = (T_Abluft_Kuehlen * (1 - Aussenluftanteil / 100)) _
                + (T_Aussenluft_Kuehlen * (Aussenluftanteil / 100))
            phi_Aussenluft = Rh_Aussenluft_Kuehlen
            ps_Aussenluft = 610.78 * Math.Exp(T_Aussenluft_Kuehlen / (T_Aussenluft_Kuehlen + 238.3) * _
                17.2964)
            x_Aussenluft = 0.622 * (phi_Aussenluft / 100 * ps_Aussenluft) / _
                                (p_Kuehlen - (phi_Aussenluft / 100 * ps_Aussenluft))
        Else
            T_In_Register = T_Abluft_Kuehlen
        End If

        ' Ausgangsdaten
        Dim phi_Raumluft As Double = Rh_Raumluft_Kuehlen
        Dim ps_Raumluft As Double = 610.78 * Math.Exp(T_Raumluft_Kuehlen / _
                                                (T_Raumluft_Kuehlen + 238.3) * 17.2964)
        Dim x_Raumluft As Double = 0.622 * (phi_Raumluft / 100 * ps_Raumluft) / _
            (p_Kuehlen - (phi_Raumluft / 100 * ps_Raumluft))
        Dim x_Abluft As Double = x_Raumluft
        ' Starts from the room moisture and is overwritten by the mixed value only for a positive
        ' share, matching the temperature branch above.
        Dim x_In_Register As Double = x_Abluft
        If Aussenluftanteil > 0 Then
            x_In_Register = (x_Abluft * (1 - (Aussenluftanteil / 100))) + _
                (x_Aussenluft * (Aussenluftanteil / 100))
        End If
        Dim ps_Kuehlen As Double = 610.78 * Math.Exp(T_In_Register / (T_In_Register + 238.3) * 17.2964)
        Dim x_Kuehlen As Double = x_In_Register
        ' Inlet humidity at the mixed temperature drives both the regressions and
        ' CFFeuchtkugeltemperatur. Outside air therefore shifts both the nominal outlet state and
        ' the units' operating point.
        Dim Rh_In_Register As Double = p_Kuehlen / ps_Kuehlen * _
            (x_Kuehlen / (0.622 + x_Kuehlen)) * 100

        ' 4 Temperatur bei Dampfsättigung  -> Einblendung in Reporting
        Dim T_FK_In_Register As Double = CFFeuchtkugeltemperatur.Calculate(Rh_In_Register, T_In_Register)
        Dim T_In_Register_WP As Double = T_In_Register
        ' 8 Abluft
        Dim x_In_Register_WP As Double = x_In_Register
        ' 5 Berechnung Zuluft nach dem Erhitzen zustand 1
        Dim kT_Kuehlen As Double = DataAsDbl("kT")
        Dim AT_Kuehlen As Double = DataAsDbl("AT")
        Dim BT_Kuehlen As Double = DataAsDbl("BT")
        ' Same data-read regressions as the variant without outside air, evaluated on the mixed
        ' inlet.
        Dim T_Zuluft_Kuehlen_nom As Double = kT_Kuehlen + _
                   AT_Kuehlen * Rh_In_Register + BT_Kuehlen * T_In_Register
        Dim kx_Kuehlen As Double = DataAsDbl("kx")
        Dim Ax_Kuehlen As Double = DataAsDbl("Ax")
        Dim Bx_Kuehlen As Double = DataAsDbl("Bx")

        Dim dh_Kuehlen As Double = 2450
        Dim x_Zuluft_Kuehlen_nom As Double = (kx_Kuehlen + _
                    Ax_Kuehlen * Rh_In_Register + Bx_Kuehlen * T_In_Register) / 1000

        Dim ps_Zuluft_Kuehlen_nom As Double = 610.78 * _
                            Math.Exp(T_Zuluft_Kuehlen_nom / (T_Zuluft_Kuehlen_nom + 238.3) * 17.2964)
        Dim phi_Kuehlen As Double = 100
        Dim x_Zuluft_Kuehlen_nom_gesaettigt As Double = 0.622 * (phi_Kuehlen / 100 * ps_Zuluft_Kuehlen_nom) / _
           (p_Kuehlen - (phi_Kuehlen / 100 * ps_Zuluft_Kuehlen_nom))

        ' Wasserdampfanteil Zuluft soll bei Dampfsättigung nicht größer sein 
        If x_Zuluft_Kuehlen_nom >= x_In_Register Then
            ' Same caps as in CalculateWPOhneAUL: no moister than the inlet, then no moister than
            ' saturation at the nominal outlet temperature.
            x_Zuluft_Kuehlen_nom = x_In_Register
        End If
        If x_Zuluft_Kuehlen_nom > x_Zuluft_Kuehlen_nom_gesaettigt Then
            x_Zuluft_Kuehlen_nom = x_Zuluft_Kuehlen_nom_gesaettigt
        End If

        ' Berechnung der Enthalpien
        Dim H_Zuluft_Kuehlen_nom As Double = _
                 1.01 * T_Zuluft_Kuehlen_nom + x_Zuluft_Kuehlen_nom * (2501 + 1.84 * T_Zuluft_Kuehlen_nom)
        Dim H_In_RegisterKuehlen As Double = 1.01 * T_In_Register + x_In_Register * _
                                (2501 + 1.84 * T_In_Register)
        Dim deltah As Double = H_In_RegisterKuehlen - H_Zuluft_Kuehlen_nom
        Dim Kuehlleistung_Register_nom As Double = CConstants.DICHTE_LUFT * (Volumenstrom_korr / 3600) * deltah
        ' Berechnung der maximale Kühlleistung der WP
        Dim oCFRegisterWP As New CFRegisterWP(m_dicResults, m_oData, i_eWPTyp)

        Dim KuehlLeistung_WP_nom As Double = oCFRegisterWP.Kuehlleistung(T_Aussenluft_Kuehlen, _
                   T_FK_In_Register) * DataAsDbl("Anzahl_WP")
        ' The ratio and its cap at 1 behave as in the variant without outside air. The outside
        ' temperature passed to CFRegisterWP does not depend on the share.
        Dim k_Kuehlen As Double = KuehlLeistung_WP_nom / Kuehlleistung_Register_nom
        If k_Kuehlen > 1 Then
            k_Kuehlen = 1 ' Begrenzung da die Wp niemals mehr als die max. Kühlleistung leistet
        End If

        '   Berechnung der Temperatur nach dem registern
        Dim dT_Register_WP As Double = k_Kuehlen * (T_In_Register - T_Zuluft_Kuehlen_nom)
        ' Outlet temperature and moisture move by the share k_Kuehlen of the nominal drops.
        Dim T_Zuluft_Kuehlen As Double = T_In_Register_WP - dT_Register_WP
        '   Berechung des Feuchteinhaltes am Regr. austritt
        Dim dx_Register_WP As Double = k_Kuehlen * (x_In_Register - x_Zuluft_Kuehlen_nom)
        Dim x_Zuluft_Kuehlen As Double = x_In_Register - dx_Register_WP
        '   Berechnung der RF nach dem registern
        Dim ps_In_Register_WP As Double = 610.78 * Math.Exp(T_Zuluft_Kuehlen / (T_Zuluft_Kuehlen + 238.3) _
                        * 17.2964)
        Dim Rh_Zuluft_Kuehlen As Double = p_Kuehlen / ps_In_Register_WP * (x_Zuluft_Kuehlen / _
            (0.622 + x_Zuluft_Kuehlen)) * 100
        '   Berechnung der Kühlleistung der WP
        Dim Kondensatmenge As Double = CConstants.DICHTE_LUFT * (Volumenstrom_korr / 3600) * dx_Register_WP * _
            3600  ' [kg/h]
        ' Latent capacity from condensate with the literal 2450, not dh_Kuehlen.
        Dim Kuehlleistung_latent As Double = Kondensatmenge * 2450 / 3600
        Dim Kuehlleistung_sensibel As Double = CConstants.DICHTE_LUFT * (Volumenstrom_korr / 3600) * CConstants.WAERMEKAPAZITAET_LUFT * (T_In_Register_WP - T_Zuluft_Kuehlen)
        Dim Kuehlleistung As Double = Kuehlleistung_sensibel + Kuehlleistung_latent
        Dim KuehlLeistung_WP As Double = Kuehlleistung
        '   Berechnung der Elektrische Leistung für Kühlen der WP
        Dim kEl_kuehlen As Double = Kuehlleistung / KuehlLeistung_WP_nom
        ' Electric power follows the same scaling, so EER again reduces to nominal capacity over
        ' nominal power input.
        Dim Elektrische_Leistung_Kuehlen_WP_nom As Double = oCFRegisterWP.LeistungsaufnahmeKuehlen( _
                T_Aussenluft_Kuehlen, T_FK_In_Register) * DataAsDbl("Anzahl_WP")
        Dim Elektrische_Leistung_Kuehlen_WP As Double = kEl_kuehlen * Elektrische_Leistung_Kuehlen_WP_nom

        '   EER
        Dim EER As Double = KuehlLeistung_WP / Elektrische_Leistung_Kuehlen_WP

        ' Results and intermediates use the same keys as CalculateWPOhneAUL, so entries from the
        ' two methods cannot be told apart by key.
        Add(i_strT_Zuluft_Kuehlen, T_Zuluft_Kuehlen)
        Add(i_strRh_Zuluft_Kuehlen, Rh_Zuluft_Kuehlen)
        Add(i_strKuehlleistung, Kuehlleistung)
        Add(i_strKuehlleistung_sensibel, Kuehlleistung_sensibel)
        Add(i_strKuehlleistung_latent, Kuehlleistung_latent)
        Add(i_strKondensatmenge, Kondensatmenge)
        Add(i_strElektrischeLeistungKuehlen_WP, Elektrische_Leistung_Kuehlen_WP)
        Add(i_strEER, EER)

        Add("yH_Register_Kuehlen", yH)
        Add("Volumenstrom_korr", Volumenstrom_korr)
        Add("p_Kuehlen", p_Kuehlen)
        Add("T_In_Register_Kuehlen", T_In_Register)
        Add("phi_Raumluft_Kuehlen", phi_Raumluft)
        Add("ps_Raumluft_Kuehlen", ps_Raumluft)
        Add("x_Raumluft_Kuehlen", x_Raumluft)
        Add("x_Abluft_Kuehlen", x_Abluft)
        Add("x_In_Register_Kuehlen", x_In_Register)
        Add("ps_Kuehlen", ps_Kuehlen)
        Add("x_Kuehlen", x_Kuehlen)
        Add("Rh_In_Register_Kuehlen", Rh_In_Register)
        Add("T_FK_In_Register_Kuehlen", T_FK_In_Register)
        Add("T_In_Register_WP", T_In_Register_WP)
        Add("x_In_Register_WP", x_In_Register_WP)
        Add("kT_Kuehlen", kT_Kuehlen)
        Add("AT_Kuehlen", AT_Kuehlen)
        Add("BT_Kuehlen", BT_Kuehlen)
        Add("T_Zuluft_Kuehlen_nom", T_Zuluft_Kuehlen_nom)
        Add("kx_Kuehlen", kx_Kuehlen)
        Add("Ax_Kuehlen", Ax_Kuehlen)
        Add("Bx_Kuehlen", Bx_Kuehlen)
        Add("dh_Kuehlen", dh_Kuehlen)
        Add("x_Zuluft_Kuehlen_nom", x_Zuluft_Kuehlen_nom)
        Add("ps_Zuluft_Kuehlen_nom", ps_Zuluft_Kuehlen_nom)
        Add("phi_Kuehlen", phi_Kuehlen)
        Add("x_Zuluft_Kuehlen_nom_gesaettigt", x_Zuluft_Kuehlen_nom_gesaettigt)
        Add("H_Zuluft_Kuehlen_nom", H_Zuluft_Kuehlen_nom)
        Add("H_In_RegisterKuehlen", H_In_RegisterKuehlen)
        Add("deltah", deltah)
        Add("Kuehlleistung_Register_nom", Kuehlleistung_Register_nom)
        Add("kEl_kuehlen", kEl_kuehlen)
        Add("Elektrische_Leistung_Kuehlen_WP_nom", Elektrische_Leistung_Kuehlen_WP_nom)
        Add("KuehlLeistung_WP_nom", KuehlLeistung_WP_nom)
        Add("KuehlLeistung_WP", KuehlLeistung_WP)
        Add("k_Kuehlen", k_Kuehlen)
        Add("dT_Register_WP", dT_Register_WP)
        Add("dx_Register_WP", dx_Register_WP)
        Add("x_Zuluft_Kuehlen", x_Zuluft_Kuehlen)

    End Sub

    ''' <summary>
    ''' Chilled-water calculation for an inlet state supplied by the caller as temperature, humidity
    ''' ratio and relative humidity, so no mixing or inlet humidity conversion happens here.
    ''' Coefficients come from the key-only lookups and GetValueDruckverlustWasser, never from the
    ''' V_Nenn overloads. The remaining steps follow the full overloads.
    ''' </summary>
    Public Sub Calculate( _
      ByVal V_Nenn As Double, _
      ByVal T_ZuluftPWT_Kuehlen As Double, _
      ByVal x_ZuluftPWT_Kuehlen As Double, _
      ByVal Rh_ZuluftPWT_Kuehlen As Double, _
      ByVal T_Vorlauf_Kuehlen As Double, _
      ByVal T_Ruecklauf_Kuehlen As Double, _
      ByVal T_Raumluft_Kuehlen As Double, _
      ByVal Medium_Kuehlen As CCommon.EMedium, _
      ByVal Volumenstrom As Double, _
      ByVal Luftvolumenfaktor As Double, _
      ByVal i_strT_Zuluft_Kuehlen As String, _
      ByVal i_strRh_Zuluft_Kuehlen_Nom As String, _
      ByVal i_strKuehlleistung As String, _
      ByVal i_strKuehlleistung_sensibel As String, _
      ByVal i_strKuehlleistung_latent As String, _
      ByVal i_strKondensatmenge As String, _
      ByVal i_strWassermenge_Kuehlen As String, _
      ByVal i_strDruckverlust_Kuehlen As String)


        Const yH As Double = 0.65
        ' Temperature coefficients use the short keys kT, kF, kV, kS and k, unlike the full
        ' overloads, but are recorded under the same names kTK, kFK and so on.
        Dim kTK As Double = GetValueZuluftTemperatur("kT")
        Dim kFK As Double = GetValueZuluftTemperatur("kF")
        Dim kVK As Double = GetValueZuluftTemperatur("kV")
        Dim kSK As Double = GetValueZuluftTemperatur("kS")
        Dim kM_Medium_Kuehlen As Double = CConstants.KMK_ETHYLENGLYKOL
        Dim kK As Double = GetValueZuluftTemperatur("k")
        Dim yFK As Double
        ' Same medium-to-glycol mapping as the full overloads. A new EMedium value has to be added
        ' to every copy, or it is treated as water.
        Select Case (Medium_Kuehlen)

            Case CCommon.EMedium.Water
                yFK = 0.0

            Case CCommon.EMedium.EthyleneGlycol20
                yFK = 0.2

            Case CCommon.EMedium.EthyleneGlycol30
                yFK = 0.3

            Case CCommon.EMedium.EthyleneGlycol40
                yFK = 0.4

            Case CCommon.EMedium.EthyleneGlycol44
                yFK = 0.44

            Case Else
                yFK = 0.0

        End Select

        ' The caller's relative humidity is used as given; elsewhere the same regression receives
        ' humidity in percent.
        Dim T_Zuluft_Kuehlen_Nom As Double = kTK * T_ZuluftPWT_Kuehlen + kFK * Rh_ZuluftPWT_Kuehlen + _
                            kVK * T_Vorlauf_Kuehlen + kSK * (T_Ruecklauf_Kuehlen - T_Vorlauf_Kuehlen) + _
                            (kM_Medium_Kuehlen * yFK) + kK
        Dim kTKm As Double = GetValueKondensatMenge("kTKm")
        Dim kFKm As Double = GetValueKondensatMenge("kFKm")
        Dim kVKm As Double = GetValueKondensatMenge("kVKm")
        Dim kSKm As Double = GetValueKondensatMenge("kSKm")
        Dim kMkK_Medium As Double = CConstants.KMKK_ETHYLENGLYKOL
        Dim kKm As Double = GetValueKondensatMenge("kKm")
        Dim MaxKondensatMenge As Double = GetValueKondensatMenge("MaxKondensatMenge")
        ' Condensate regression on the same inputs, clamped to 0 when negative so the supply air
        ' never gains moisture.
        Dim Kondensatmenge_Nom As Double = kTKm * T_ZuluftPWT_Kuehlen + kFKm * Rh_ZuluftPWT_Kuehlen + _
                           kVKm * T_Vorlauf_Kuehlen + kSKm * (T_Ruecklauf_Kuehlen - T_Vorlauf_Kuehlen) + _
                           kMkK_Medium * yFK + kKm
        If Kondensatmenge_Nom < 0 Then
            Kondensatmenge_Nom = 0
        End If
        ' dx as in the full overloads; a V_Nenn of 0 gives a non-finite value.
        Dim dx_Register_Kuehlen As Double = Kondensatmenge_Nom / (V_Nenn * CConstants.DICHTE_LUFT)
        Dim p_Register_Kuehlen As Double = 101000
        ' Saturation pressure at the nominal supply temperature, paired with the reduced humidity
        ' ratio to give the reported supply humidity.
        Dim ps_Register_Kuehlen As Double = 610.78 * Math.Exp(T_Zuluft_Kuehlen_Nom / (T_Zuluft_Kuehlen_Nom + _
                    238.3) * 17.2964)
        ' Moisture after the coil starts from the caller's x_ZuluftPWT_Kuehlen and is not
        ' recomputed from temperature and relative humidity, so the three inputs need to describe
        ' the same air.
        Dim x_Register_Kuehlen As Double = x_ZuluftPWT_Kuehlen - dx_Register_Kuehlen
        Dim Rh_Register_Kuehlen As Double = p_Register_Kuehlen / ps_Register_Kuehlen * _
                    (x_Register_Kuehlen / (0.622 + x_Register_Kuehlen)) * 100
        Dim dh_Register_Kuehlen As Double = 2450
        ' Nominal latent and sensible capacities from V_Nenn, with the sensible drop measured from
        ' the supplied inlet temperature.
        Dim Kuehlleistung_latent_nom As Double = V_Nenn / 3600 * CConstants.DICHTE_LUFT * dx_Register_Kuehlen * dh_Register_Kuehlen
        Dim Kuehlleistung_sensibel_Nom As Double = V_Nenn / 3600 * CConstants.DICHTE_LUFT * _
                       CConstants.WAERMEKAPAZITAET_LUFT * (T_ZuluftPWT_Kuehlen - T_Zuluft_Kuehlen_Nom)
        Dim Kuehlleistung_Nom As Double = Kuehlleistung_sensibel_Nom + Kuehlleistung_latent_nom
        ' Scaled by Luftvolumenfaktor ^ yH. CalculateLKW passes 1, which leaves the capacities
        ' nominal.
        Dim Kuehlleistung As Double = Kuehlleistung_Nom * Luftvolumenfaktor ^ yH
        Dim Kuehlleistung_sensibel As Double = Kuehlleistung_sensibel_Nom * Luftvolumenfaktor ^ yH
        Dim Kuehlleistung_latent As Double = Kuehlleistung - Kuehlleistung_sensibel
        ' The outlet drop uses the actual Volumenstrom, so it equals (V_Nenn/Volumenstrom) *
        ' nominal drop * factor, as in the full overloads.
        Dim dT_Register_Kuehlen As Double = Kuehlleistung_sensibel / (Volumenstrom / 3600 * _
                        CConstants.DICHTE_LUFT * CConstants.WAERMEKAPAZITAET_LUFT)
        Dim T_Zuluft_Kuehlen_Aus As Double = T_ZuluftPWT_Kuehlen - dT_Register_Kuehlen

        ' Same rounded comparison against the minimum supply temperature as in the full overloads.
        If Math.Round(T_Zuluft_Kuehlen_Aus, 1) < Math.Round(LIMIT_MIN_T_ZUL, 1) Then
            AddHinweis("HinweisZuluft_Kuehlen", CFormatHelper.Format(LIMIT_MIN_T_ZUL, CFormatHelper.EStdFormat.Strom))
        End If
        ' Before clamping, this equals Kondensatmenge_Nom scaled by Luftvolumenfaktor ^ 0.65.
        Dim Kondensatmenge_Aus As Double = Kuehlleistung_latent / dh_Register_Kuehlen * 3600
        If Kondensatmenge_Aus < 0 Then
            Kondensatmenge_Aus = 0
        End If

        ' Same rounded condensate limit check; the note shows the limit, and the calculation
        ' carries on.
        If Math.Round(Kondensatmenge_Aus, 1) > Math.Round(MaxKondensatMenge, 1) Then
            AddHinweis("HinweisKondensatMengeKuehlen", CFormatHelper.Format(MaxKondensatMenge, CFormatHelper.EStdFormat.Strom))
        End If
        Dim kF_Ethylen_Register_Kuehlen As Double = CConstants.KFK_ETHYLENGLYKOL
        Dim Waermekapazitaet_Register_Kuehlen As Double = CConstants.WAERMEKAPAZITAET_WASSER * (1 - kF_Ethylen_Register_Kuehlen _
                                * yFK)

        ' Water flow and quadratic pressure drop as in the full overloads. Here kPK comes from
        ' GetValueDruckverlustWasser with key kP.
        Dim Wassermenge_Kuehlen As Double = Kuehlleistung / (Waermekapazitaet_Register_Kuehlen * _
                    (T_Ruecklauf_Kuehlen - T_Vorlauf_Kuehlen)) * 3600
        Dim kPK As Double = GetValueDruckverlustWasser("kP")
        Dim Druckverlust_Kuehlen As Double = kPK * Wassermenge_Kuehlen * Wassermenge_Kuehlen

        ' The supply humidity reported under the caller's key is the nominal-state value computed
        ' above.
        Add(i_strT_Zuluft_Kuehlen, T_Zuluft_Kuehlen_Aus)
        Add(i_strRh_Zuluft_Kuehlen_Nom, Rh_Register_Kuehlen)
        Add(i_strKuehlleistung, Kuehlleistung)
        Add(i_strKuehlleistung_sensibel, Kuehlleistung_sensibel)
        Add(i_strKuehlleistung_latent, Kuehlleistung_latent)
        Add(i_strKondensatmenge, Kondensatmenge_Aus)
        Add(i_strWassermenge_Kuehlen, Wassermenge_Kuehlen)
        Add(i_strDruckverlust_Kuehlen, Druckverlust_Kuehlen)

        Add("yH_Register_Kuehlen", yH)
        Add("kTK", kTK)
        Add("kFK", kFK)
        Add("kVK", kVK)
        Add("kSK", kSK)
        Add("kM_MediumK", kM_Medium_Kuehlen)
        Add("kK", kK)
        Add("yFK", yFK)

        Add("T_Zuluft_Kuehlen_Nom", T_Zuluft_Kuehlen_Nom)
        Add("kTKm", kTKm)
        Add("kFKm", kFKm)
        Add("kVKm", kVKm)
        Add("kSKm", kSKm)
        Add("kMkK_Medium", kMkK_Medium)
        Add("kKm", kKm)
        Add("MaxKondensatMenge", MaxKondensatMenge)
        Add("Kondensatmenge_Nom", Kondensatmenge_Nom)
        Add("dx_Register_Kuehlen", dx_Register_Kuehlen)
        ' ps and x go under ps_Register_Kuehlen and x_Register_Kuehlen here, but under ps_Register
        ' and x_Register in the full overloads, and no inlet-mixing entries are written.
        Add("p_Register_Kuehlen", p_Register_Kuehlen)
        Add("ps_Register_Kuehlen", ps_Register_Kuehlen)
        Add("x_Register_Kuehlen", x_Register_Kuehlen)
        Add("dh_Register_Kuehlen", dh_Register_Kuehlen)
        Add("Kuehlleistung_latent_nom", Kuehlleistung_latent_nom)
        Add("Kuehlleistung_sensibel_Nom", Kuehlleistung_sensibel_Nom)
        Add("Kuehlleistung_Nom", Kuehlleistung_Nom)
        Add("dT_Register_Kuehlen", dT_Register_Kuehlen)
        Add("kF_Ethylen_Register_Kuehlen", kF_Ethylen_Register_Kuehlen)
        Add("Waermekapazitaet_Register_Kuehlen", Waermekapazitaet_Register_Kuehlen)
        Add("kPK", kPK)

    End Sub

    ''' <summary>
    ''' Fixed-factor entry point to the inlet-state Calculate. Luftvolumenfaktor is set to 1, so
    ''' capacities and condensate stay at their nominal values.
    ''' </summary>
    Public Sub CalculateLKW( _
  ByVal V_Nenn As Double, _
  ByVal T_ZuluftPWT_Kuehlen As Double, _
  ByVal x_ZuluftPWT_Kuehlen As Double, _
  ByVal Rh_ZuluftPWT_Kuehlen As Double, _
  ByVal T_Vorlauf_Kuehlen As Double, _
  ByVal T_Ruecklauf_Kuehlen As Double, _
  ByVal T_Raumluft_Kuehlen As Double, _
  ByVal Medium_Kuehlen As CCommon.EMedium, _
  ByVal Volumenstrom As Double, _
  ByVal i_strT_Zuluft_Kuehlen As String, _
  ByVal i_strRh_Zuluft_Kuehlen_Nom As String, _
  ByVal i_strKuehlleistung As String, _
  ByVal i_strKuehlleistung_sensibel As String, _
  ByVal i_strKuehlleistung_latent As String, _
  ByVal i_strKondensatmenge As String, _
  ByVal i_strWassermenge_Kuehlen As String, _
  ByVal i_strDruckverlust_Kuehlen As String, _
  ByVal i_strDummy As String)

        Calculate(V_Nenn, _
           T_ZuluftPWT_Kuehlen, _
           x_ZuluftPWT_Kuehlen, _
           Rh_ZuluftPWT_Kuehlen, _
           T_Vorlauf_Kuehlen, _
           T_Ruecklauf_Kuehlen, _
           T_Raumluft_Kuehlen, _
           Medium_Kuehlen, _
           Volumenstrom, _
           1, _
           i_strT_Zuluft_Kuehlen, _
           i_strRh_Zuluft_Kuehlen_Nom, _
           i_strKuehlleistung, _
           i_strKuehlleistung_sensibel, _
           i_strKuehlleistung_latent, _
           i_strKondensatmenge, _
           i_strWassermenge_Kuehlen, _
           i_strDruckverlust_Kuehlen)

    End Sub

    ''' <summary>
    ''' WP cooling from an inlet state supplied by the caller, which takes the given temperature,
    ''' humidity ratio and relative humidity directly instead of deriving them from room and outside
    ''' air. Later steps match the other WP methods, but CFRegisterWP is built with a
    ''' CFDataRoofVent.EWPTyp, and a few extra entries are recorded.
    ''' </summary>
    Public Sub CalculateRP(ByVal i_eWPTyp As CFDataRoofVent.EWPTyp, _
           ByVal V_Nenn As Double, _
           ByVal T_ZuluftPWT_Kuehlen As Double, _
           ByVal x_ZuluftPWT_Kuehlen As Double, _
           ByVal Rh_ZuluftPWT_Kuehlen As Double, _
           ByVal T_Raumluft_Kuehlen As Double, _
           ByVal T_Aussenluft_Kuehlen As Double, _
           ByVal Rh_Aussenluft_Kuehlen As Double, _
           ByVal Volumenstrom As Double, _
           ByVal Luftvolumenfaktor As Double, _
           ByVal i_strT_Zuluft_Kuehlen As String, _
           ByVal i_strRh_Zuluft_Kuehlen As String, _
           ByVal i_strKuehlleistung As String, _
           ByVal i_strKuehlleistung_sensibel As String, _
           ByVal i_strKuehlleistung_latent As String, _
           ByVal i_strKondensatmenge As String, _
           ByVal i_strElektrischeLeistungKuehlen_WP As String, _
           ByVal i_strEER As String)

        Const yH As Double = 0.65
        ' Corrected air flow as in the other WP methods; 5000 with factor 1 stays 5000.
        Dim Volumenstrom_korr As Double = V_Nenn * Luftvolumenfaktor ^ yH

        ' Werte zum WP Register
        Dim p_Kuehlen As Double = 101000           ' [Pa]

        ' II Kühlen
        ' 3 Ausgangsdaten
        Dim RH_In_Register As Double = Rh_ZuluftPWT_Kuehlen
        ' The inlet state is taken as given, and the relative humidity is not checked against
        ' temperature and humidity ratio. Inconsistent inputs therefore set the regressions, which
        ' use RH, against the enthalpy and caps, which use x.
        Dim T_In_Register As Double = T_ZuluftPWT_Kuehlen
        Dim x_In_Register As Double = x_ZuluftPWT_Kuehlen
        ' 4  Vorlauftemperatur des Verdampfers
        Dim T_In_Register_WP As Double = T_In_Register
        ' Wasserdampfanteil im Verdampfer vor Eintritt
        Dim x_In_Register_WP As Double = x_ZuluftPWT_Kuehlen

        ' 4. Feuchtkugeltemperatur -> Einblendung in Reporting
        Dim T_FK_In_Register As Double = CFFeuchtkugeltemperatur.Calculate(RH_In_Register, T_In_Register)
        '   5. Berechnung Zuluft nach dem Erhitzen zustand 1
        Dim kT_Kuehlen As Double = DataAsDbl("kT")
        Dim AT_Kuehlen As Double = DataAsDbl("AT")
        Dim BT_Kuehlen As Double = DataAsDbl("BT")

        ' Same data-read regressions for the nominal outlet, driven by the supplied relative
        ' humidity.
        Dim T_Zuluft_Kuehlen_nom As Double = kT_Kuehlen + _
                   AT_Kuehlen * RH_In_Register + BT_Kuehlen * T_In_Register
        Dim kx_Kuehlen As Double = DataAsDbl("kx")
        Dim Ax_Kuehlen As Double = DataAsDbl("Ax")
        Dim Bx_Kuehlen As Double = DataAsDbl("Bx")

        Dim dh_Kuehlen As Double = 2450

        ' 5. Spezifischer Wasserdampfanteil Zuluft soll nach dem Erhitzen zustand 1
        Dim x_Zuluft_Kuehlen_nom As Double = (kx_Kuehlen + _
                    Ax_Kuehlen * RH_In_Register + Bx_Kuehlen * T_In_Register) / 1000

        ' Saturation limit at the nominal outlet temperature. The caps below keep
        ' x_Zuluft_Kuehlen_nom at or under both the inlet value and this limit.
        Dim ps_Zuluft_Kuehlen_nom As Double = 610.78 * _
                            Math.Exp(T_Zuluft_Kuehlen_nom / (T_Zuluft_Kuehlen_nom + 238.3) * 17.2964)
        Dim phi_Kuehlen As Double = 100
        Dim x_Zuluft_Kuehlen_nom_gesaettigt As Double = _
                0.622 * (phi_Kuehlen / 100 * ps_Zuluft_Kuehlen_nom) / _
           (p_Kuehlen - (phi_Kuehlen / 100 * ps_Zuluft_Kuehlen_nom))

        ' Wasserdampfanteil Zuluft soll bei Dampfsättigung nicht größer sein 
        If x_Zuluft_Kuehlen_nom >= x_In_Register Then
            x_Zuluft_Kuehlen_nom = x_In_Register
        End If
        If x_Zuluft_Kuehlen_nom > x_Zuluft_Kuehlen_nom_gesaettigt Then
            x_Zuluft_Kuehlen_nom = x_Zuluft_Kuehlen_nom_gesaettigt
        End If

        ' Berechnung der Enthalpien
        Dim H_Zuluft_Kuehlen_nom As Double = _
                 1.01 * T_Zuluft_Kuehlen_nom + x_Zuluft_Kuehlen_nom * (2501 + 1.84 * T_Zuluft_Kuehlen_nom)
        Dim H_In_RegisterKuehlen As Double = 1.01 * T_In_Register + x_In_Register * _
                                (2501 + 1.84 * T_In_Register)
        Dim deltah As Double = H_In_RegisterKuehlen - H_Zuluft_Kuehlen_nom
        ' Required register duty from the enthalpy difference and the corrected air flow.
        Dim Kuehlleistung_Register_nom As Double = CConstants.DICHTE_LUFT * (Volumenstrom_korr / 3600) * deltah
        ' Berechnung der maximale Kühlleistung der WP
        Dim oCFRegisterWP As New CFRegisterWP(m_dicResults, m_oData, i_eWPTyp)

        ' Nominal capacity from CFRegisterWP at the outside temperature and the
        ' CFFeuchtkugeltemperatur result, multiplied by Anzahl_WP.
        Dim KuehlLeistung_WP_nom As Double = oCFRegisterWP.Kuehlleistung(T_Aussenluft_Kuehlen, _
                   T_FK_In_Register) * DataAsDbl("Anzahl_WP")
        ' Share of the duty covered, capped at 1: 9 kW against 12 kW gives 0.75.
        Dim k_Kuehlen As Double = KuehlLeistung_WP_nom / Kuehlleistung_Register_nom
        If k_Kuehlen > 1 Then
            k_Kuehlen = 1 ' Begrenzung da die Wp niemals mehr als die max. Kühlleistung leistet
        End If

        '   Berechnung der Temperatur nach dem registern
        Dim dT_Register_WP As Double = k_Kuehlen * (T_In_Register - T_Zuluft_Kuehlen_nom)
        ' Outlet temperature and moisture are the inlet values minus k_Kuehlen times the nominal
        ' drops.
        Dim T_Zuluft_Kuehlen As Double = T_In_Register_WP - dT_Register_WP
        '   Berechung des Feuchteinhaltes am Regr. austritt
        Dim dx_Register_WP As Double = k_Kuehlen * (x_In_Register - x_Zuluft_Kuehlen_nom)
        Dim x_Zuluft_Kuehlen As Double = x_In_Register - dx_Register_WP
        '   Berechnung der RF nach dem registern
        Dim ps_In_Register_WP As Double = 610.78 * Math.Exp(T_Zuluft_Kuehlen / (T_Zuluft_Kuehlen + 238.3) _
                        * 17.2964)
        ' Supply humidity at the scaled outlet temperature. It is also recorded as
        ' RH_Zuluft_Kuehlen, along with its saturation pressure.
        Dim Rh_Zuluft_Kuehlen As Double = p_Kuehlen / ps_In_Register_WP * (x_Zuluft_Kuehlen / _
            (0.622 + x_Zuluft_Kuehlen)) * 100
        '   Berechnung der Kühlleistung der WP
        Dim Kondensatmenge As Double = CConstants.DICHTE_LUFT * (Volumenstrom_korr / 3600) * dx_Register_WP * _
            3600  ' [kg/h]
        ' Latent capacity from condensate with the literal 2450; total capacity is sensible plus
        ' latent.
        Dim Kuehlleistung_latent As Double = Kondensatmenge * 2450 / 3600
        Dim Kuehlleistung_sensibel As Double = CConstants.DICHTE_LUFT * (Volumenstrom_korr / 3600) * CConstants.WAERMEKAPAZITAET_LUFT * (T_In_Register_WP _
                         - T_Zuluft_Kuehlen)
        Dim Kuehlleistung As Double = Kuehlleistung_sensibel + Kuehlleistung_latent
        Dim KuehlLeistung_WP As Double = Kuehlleistung
        '   Berechnung der Elektrische Leistung für Kühlen der WP
        Dim kEl_kuehlen As Double = Kuehlleistung / KuehlLeistung_WP_nom
        ' Power input is scaled by actual over nominal capacity, so EER equals nominal capacity
        ' over nominal power input whenever the capacity is nonzero.
        Dim Elektrische_Leistung_Kuehlen_WP_nom As Double = oCFRegisterWP.LeistungsaufnahmeKuehlen( _
                T_Aussenluft_Kuehlen, T_FK_In_Register) * DataAsDbl("Anzahl_WP")
        Dim Elektrische_Leistung_Kuehlen_WP As Double = kEl_kuehlen * Elektrische_Leistung_Kuehlen_WP_nom

        '   EER
        Dim EER As Double = KuehlLeistung_WP / Elektrische_Leistung_Kuehlen_WP

        ' Main results go under caller keys. Some intermediates below differ in name from the
        ' other WP methods, for example RH_In_Register_Kuehlen with uppercase RH instead of
        ' Rh_In_Register_Kuehlen.
        Add(i_strT_Zuluft_Kuehlen, T_Zuluft_Kuehlen)
        Add(i_strRh_Zuluft_Kuehlen, Rh_Zuluft_Kuehlen)
        Add(i_strKuehlleistung, Kuehlleistung)
        Add(i_strKuehlleistung_sensibel, Kuehlleistung_sensibel)
        Add(i_strKuehlleistung_latent, Kuehlleistung_latent)
        Add(i_strKondensatmenge, Kondensatmenge)
        Add(i_strElektrischeLeistungKuehlen_WP, Elektrische_Leistung_Kuehlen_WP)
        Add(i_strEER, EER)

        Add("yH_Register_Kuehlen", yH)
        Add("Volumenstrom_korr", Volumenstrom_korr)

        Add("RH_In_Register_Kuehlen", RH_In_Register)
        Add("T_In_Register_Kuehlen", T_In_Register)
        Add("x_In_Register_Kuehlen", x_In_Register)
        Add("T_In_Register_WP", T_In_Register_WP)
        Add("x_In_Register_WP", x_In_Register_WP)
        Add("T_FK_In_Register_Kuehlen", T_FK_In_Register)

        Add("kT_Kuehlen", kT_Kuehlen)
        Add("AT_Kuehlen", AT_Kuehlen)
        Add("BT_Kuehlen", BT_Kuehlen)
        Add("T_Zuluft_Kuehlen_nom", T_Zuluft_Kuehlen_nom)
        Add("kx_Kuehlen", kx_Kuehlen)
        Add("Ax_Kuehlen", Ax_Kuehlen)
        Add("Bx_Kuehlen", Bx_Kuehlen)

        Add("dh_Kuehlen", dh_Kuehlen)

        Add("x_Zuluft_Kuehlen_nom", x_Zuluft_Kuehlen_nom)
        Add("ps_Zuluft_Kuehlen_nom", ps_Zuluft_Kuehlen_nom)
        Add("phi_Kuehlen", phi_Kuehlen)
        Add("x_Zuluft_Kuehlen_nom_gesaettigt", x_Zuluft_Kuehlen_nom_gesaettigt)
        Add("H_Zuluft_Kuehlen_nom", H_Zuluft_Kuehlen_nom)
        Add("H_In_RegisterKuehlen", H_In_RegisterKuehlen)
        Add("deltah", deltah)
        Add("Kuehlleistung_Register_nom", Kuehlleistung_Register_nom)
        Add("kEl_kuehlen", kEl_kuehlen)
        Add("Elektrische_Leistung_Kuehlen_WP_nom", Elektrische_Leistung_Kuehlen_WP_nom)
        Add("KuehlLeistung_WP_nom", KuehlLeistung_WP_nom)
        Add("KuehlLeistung_WP", KuehlLeistung_WP)
        Add("k_Kuehlen", k_Kuehlen)
        Add("dT_Register_WP", dT_Register_WP)
        Add("dx_Register_WP", dx_Register_WP)
        Add("x_Zuluft_Kuehlen", x_Zuluft_Kuehlen)
        Add("ps_Zuluft_Kuehlen", ps_In_Register_WP)
        Add("RH_Zuluft_Kuehlen", Rh_Zuluft_Kuehlen)

    End Sub


End Class
