Option Strict Off
Option Explicit On

' The rows of dicValuesRaw are placeholders, not measured product data.
Partial Public Class CFDataTWraw

    ''' <summary>
    ''' Keys must not be Nothing; each key maps to one array. Placeholder rows: one per heating
    ''' register at the panel defaults (room 5 °C, water, flow/return 40/20) and the unit's nominal
    ''' air flow; any other combination finds no row.
    ''' </summary>
    Private dicValuesRaw As New Dictionary(Of String, Object()) From {
        {"W150-1_5_0_40/20", {"W150-1", 7900, 5, 20.0, 12.6, 0.859, 8.0, 0, "40/20", 20}},
        {"W150-2_5_0_40/20", {"W150-2", 7300, 5, 28.0, 16.4, 1.203, 12.0, 0, "40/20", 20}},
        {"W200-1_5_0_40/20", {"W200-1", 11900, 5, 27.0, 11.8, 1.16, 10.0, 0, "40/20", 20}},
        {"W200-2_5_0_40/20", {"W200-2", 10700, 5, 38.0, 15.6, 1.632, 14.0, 0, "40/20", 20}}
    }

End Class
