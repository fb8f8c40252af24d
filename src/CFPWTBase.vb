''' <summary>
''' Base of the plate heat exchanger steps. The nominal heat-recovery ratio RWZ_Nom of a unit
''' holds for dry air; the corrections here add the effect of moisture that condenses in the
''' exchanger (the callers scale them by RWZ_Nom / RWZ_Ref).
''' </summary>
Public Class CFPWTBase
    Inherits CFCalculateResults

    ''' <summary>Latent heat of water vapour, kJ/kg.</summary>
    Private Const VERDAMPFUNGSWAERME As Double = 2501
    Private Const DRUCK As Double = 101000 ' [Pa]

    Public Sub New(ByVal i_dicResults As CDictObject, ByVal i_oData As IData)
        MyBase.New(i_dicResults, i_oData)
    End Sub

    ''' <summary>
    ''' Winter: exhaust air cooled below its dew point gives its condensation heat to the supply
    ''' air, which raises the ratio. 0 for dry exhaust air or when it is not warmer than outdoors.
    ''' </summary>
    Protected Function Get_dRWZ_Winterfall(ByVal T_Aussenluft As Double, ByVal T_Abluft As Double, ByVal Rh_Abluft As Double) As Double
        Return GetKondensationsKorrektur(T_Abluft, Rh_Abluft, T_Aussenluft)
    End Function

    ''' <summary>
    ''' Summer: outdoor air cooled below its dew point condenses on the supply side; the heat that
    ''' goes into condensing is not sensible cooling, which lowers the ratio. 0 for dry outdoor air
    ''' or when it is not warmer than the exhaust air.
    ''' </summary>
    Protected Function Get_dRWZ_Sommerfall(ByVal T_Aussenluft As Double, ByVal T_Abluft As Double, ByVal Rh_Aussenluft As Double) As Double
        Return -GetKondensationsKorrektur(T_Aussenluft, Rh_Aussenluft, T_Abluft)
    End Function

    ''' <summary>
    ''' The warm stream (T_Warm, Rh_Warm in %) leaves the exchanger at
    ''' T_Warm - RWZ_Nom · (T_Warm - T_Kalt). The moisture above saturation there condenses; its
    ''' heat, as a temperature, is shared between the streams by RWZ_Nom · (1 - RWZ_Nom) and
    ''' related to the temperature difference. Example: exhaust 20 °C at 40 %, outdoor -12 °C and
    ''' RWZ_Nom 0.75 give about +0.04.
    ''' </summary>
    Private Function GetKondensationsKorrektur(ByVal T_Warm As Double, ByVal Rh_Warm As Double, ByVal T_Kalt As Double) As Double
        If T_Warm <= T_Kalt Then Return 0
        Dim RWZ_Nom As Double = DataAsDbl("RWZ_Nom")
        Dim T_Aus As Double = T_Warm - RWZ_Nom * (T_Warm - T_Kalt)
        Dim x_Ein As Double = GetX(T_Warm, Rh_Warm)
        Dim dx As Double = Math.Max(0, x_Ein - GetX(T_Aus, 100))
        Dim dT_Kondensation As Double = VERDAMPFUNGSWAERME * dx / CConstants.WAERMEKAPAZITAET_LUFT
        Return RWZ_Nom * (1 - RWZ_Nom) * dT_Kondensation / (T_Warm - T_Kalt)
    End Function

    ''' <summary>
    ''' Moisture content in kg/kg, with the saturation pressure the other steps use.
    ''' </summary>
    Private Shared Function GetX(ByVal T As Double, ByVal Rh As Double) As Double
        Dim pd As Double = Rh / 100 * 610.78 * Math.Exp(T / (T + 238.3) * 17.2964)
        Return 0.622 * pd / (DRUCK - pd)
    End Function

End Class
