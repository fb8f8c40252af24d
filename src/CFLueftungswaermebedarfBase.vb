''' <summary>
''' Ventilation heat demand of a gas unit: the heat that brings the air the unit takes in up to
''' room temperature. It lies between 0 (intake at or above room temperature) and the unit's heat
''' output Q, which is all the unit can spend on it.
''' </summary>
Public Class CFLueftungswaermebedarfBase
    Inherits CFCalculateResults

    Public Sub New(ByVal i_dicResults As CDictObject, ByVal i_oData As IData)
        MyBase.New(i_dicResults, i_oData)
    End Sub

    ''' <summary>
    ''' Mixed air: only the outdoor-air share x (in percent) of the flow V has to be heated from
    ''' T_AUL. Example: 7000 at 10 % from -12 to 20 gives 7000/3600 · 0.1 · 1.2 · 1.01 · 32 ≈ 7.5.
    ''' </summary>
    Public Overridable Overloads Sub Calculate(ByVal V As Double, ByVal x As Double, ByVal T_Raum As Double, ByVal T_AUL As Double, ByVal Q As Double, ByVal i_strLueftungswaermebedarf As String)
        Dim Q_Lueftung As Double = V / 3600 * (x / 100) * CConstants.DICHTE_LUFT * CConstants.WAERMEKAPAZITAET_LUFT * (T_Raum - T_AUL)
        Add(i_strLueftungswaermebedarf, Math.Max(0, Math.Min(Q, Q_Lueftung)))
    End Sub

    ''' <summary>
    ''' Recirculation: the whole flow enters at the extract air temperature T_ABL.
    ''' </summary>
    Public Overridable Overloads Sub Calculate(ByVal V As Double, ByVal T_Raum As Double, ByVal T_ABL As Double, ByVal Q As Double, ByVal i_strLueftungswaermebedarf As String)
        Calculate(V, 100, T_Raum, T_ABL, Q, i_strLueftungswaermebedarf)
    End Sub

End Class
