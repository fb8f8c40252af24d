''' <summary>
''' Wet-bulb temperature of moist air at normal pressure.
''' </summary>
Public Class CFFeuchtkugeltemperatur

    ''' <summary>
    ''' Wet-bulb temperature in °C from the relative humidity in % and the dry-bulb temperature in
    ''' °C, by the empirical fit of Stull (2011), valid for about 5-99 % and -20..50 °C (within
    ''' about 0.3 K); at 100 % it gives about the dry-bulb temperature.
    ''' </summary>
    Public Shared Function Calculate(ByVal RH As Double, ByVal T As Double) As Double
        Return T * Math.Atan(0.151977 * Math.Sqrt(RH + 8.313659)) + Math.Atan(T + RH) - Math.Atan(RH - 1.676331) _
            + 0.00391838 * RH ^ 1.5 * Math.Atan(0.023101 * RH) - 4.686035
    End Function

End Class
