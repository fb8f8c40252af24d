''' <summary>
''' Physical constants of the calculations. Air and water in the units the steps use: density in
''' kg/m³, heat capacity in kJ/(kg·K), so (m³/h / 3600) · density · capacity · K gives kW.
''' </summary>
Public Class CConstants

    ''' <summary>Density of air, kg/m³ (the value CFZulufttemperaturBase writes as 1.2).</summary>
    Public Const DICHTE_LUFT As Double = 1.2
    ''' <summary>Specific heat capacity of air, kJ/(kg·K) (written as 1.01 in CFZulufttemperaturBase).</summary>
    Public Const WAERMEKAPAZITAET_LUFT As Double = 1.01
    ''' <summary>Specific heat capacity of water, kJ/(kg·K).</summary>
    Public Const WAERMEKAPAZITAET_WASSER As Double = 4.19

    ' Ethylene glycol in the coil water. The coil steps multiply each factor by the glycol share
    ' of the medium (0.2 to 0.44). Placeholders, not product data: the five factors below are not
    ' in the source; their values are plausible ones chosen for this program.
    ''' <summary>Heating: the heat capacity of the medium falls by this share times the glycol
    ''' share (30 % glycol: 4.19 · (1 - 0.35 · 0.3) ≈ 3.75 kJ/(kg·K)).</summary>
    Public Const KFH_ETHYLENGLYKOL As Double = 0.35
    ''' <summary>Cooling: the same fall of the heat capacity as for heating.</summary>
    Public Const KFK_ETHYLENGLYKOL As Double = 0.35
    ''' <summary>Heating: change of the nominal supply temperature in K per glycol share; glycol
    ''' transfers heat worse, so the supply air stays cooler (30 %: -1.2 K).</summary>
    Public Const KMH_ETHYLENGLYKOL As Double = -4.0
    ''' <summary>Cooling: change of the nominal supply temperature in K per glycol share; the supply
    ''' air stays warmer (30 %: +1.2 K).</summary>
    Public Const KMK_ETHYLENGLYKOL As Double = 4.0
    ''' <summary>Cooling: change of the nominal condensate in kg/h per glycol share; a warmer coil
    ''' dries the air less (30 %: -3 kg/h).</summary>
    Public Const KMKK_ETHYLENGLYKOL As Double = -10.0

End Class
