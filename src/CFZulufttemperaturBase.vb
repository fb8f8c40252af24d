' Computes the supply air temperature from Q, air flow and a mix of two air temperatures, stores
' it under a caller key, and adds a hint when the result rounds above 60.
#Region "Imports"

Imports Milazo.RenteRa.CFormatHelper.EStdFormat

#End Region

Public Class CFZulufttemperaturBase
    Inherits CFCalculateResults

    ''' <summary>
    ''' Only triggers a hint; the stored temperature is not capped.
    ''' </summary>
    Private Const LIMIT_MAX_T_ZUL As Double = 60

#Region "Constructor"

    Public Sub New(ByVal i_dicResults As CDictObject, ByVal i_oData As IData)
        MyBase.New(i_dicResults, i_oData)
    End Sub

#End Region

    ' Zulufttemperatur berechnen (Heizen, Recycling)
    Public Overridable Overloads Sub Calculate(ByVal V As Double, ByVal Q As Double, ByVal x As Double, ByVal T_AUL As Double, ByVal T_ABL As Double, ByVal i_strZulufttemperatur As String)

        ' The mix term weights T_AUL by x percent and T_ABL by the rest, so x 20, T_AUL -10 and
        ' T_ABL 20 give 14. The Q term divides by V/3600 times air density and heat capacity, and
        ' V of zero divides by zero.
        Dim T_ZUL As Double = Q / ((V / 3600) * CConstants.DICHTE_LUFT * CConstants.WAERMEKAPAZITAET_LUFT) + (T_ABL * (100 - x) / 100 + T_AUL * x / 100)

        If Math.Round(T_ZUL, 1) > Math.Round(LIMIT_MAX_T_ZUL, 1) Then
            Me.AddHinweis("HinweisZuluft_Heizen", CFormatHelper.Format(LIMIT_MAX_T_ZUL, CFormatHelper.EStdFormat.Strom))
        End If

        Me.Add(i_strZulufttemperatur, T_ZUL)
    End Sub

    ' Zulufttemperatur berechnen (Heizen, Recycling)
    Public Overridable Overloads Sub Calculate(ByVal V As Double, ByVal Q As Double, ByVal T_ABL As Double, ByVal i_strZulufttemperatur As String)
        ' Passes x = 0, so T_AUL drops out and the result is T_ABL plus the Q term.
        Calculate(V, Q, 0, 0, T_ABL, i_strZulufttemperatur)
    End Sub

End Class
