''' <summary>
''' Works out the air volume flow used by later steps and stores it, with derived factors, in the
''' results under caller-chosen keys. Each overload reads V_Nenn and limits from the data, may clamp
''' the requested flow and add a hint, and divides by V_Nenn for the flow factor.
''' </summary>
Public Class CFVolumenstromBase
    Inherits CFCalculateResults

    Public Sub New(ByVal i_dicResults As CDictObject, ByVal i_oData As IData)
        MyBase.New(i_dicResults, i_oData)
    End Sub

    Public Overridable Overloads Sub Calculate(ByVal i_strVolumenstrom As String)
        Dim dblVNenn As Double = DataAsDbl("V_Nenn")
        Me.Add(i_strVolumenstrom, dblVNenn)
    End Sub

    ''' <summary>
    ''' Clamps to the range V_min to V_Nenn, comparing the rounded request rather than V. With
    ''' V_Nenn 6000 and V_min 3500, a request of 3000 stores 3500 and factor 0.583, and 7000 stores
    ''' 6000 and factor 1. A request of 6000.4 rounds to 6000, passes, and gives a factor just above
    ''' 1.
    ''' </summary>
    Public Overridable Overloads Sub Calculate(ByVal V_input As Double, ByVal Use_V_Nenn As Boolean, _
                                               ByVal i_strVolumenstrom As String, ByVal i_strLuftvolumenfaktor As String)

        Dim V_Nenn As Double = DataAsDbl("V_Nenn")
        Dim V_min As Double = DataAsDbl("V_min")

        Dim V As Double
        If Use_V_Nenn Then
            V = V_Nenn
        Else
            V = V_input
            If Math.Round(V_input, 0) < Math.Round(V_min, 0) Then
                Me.AddHinweis("HinweisVolumenstromMin", CFormatHelper.Format(V_min, CFormatHelper.EStdFormat.VNenn))
                V = V_min
            End If

            ' Runs after the lower-bound check, so if V_min exceeds V_Nenn and both hints fire, V
            ' ends at V_Nenn.
            If Math.Round(V_input, 0) > Math.Round(V_Nenn, 0) Then
                Me.AddHinweis("HinweisVolumenstromMax", CFormatHelper.Format(V_Nenn, CFormatHelper.EStdFormat.VNenn))
                V = V_Nenn
            End If
        End If
        ' A V_Nenn of zero gives an infinite or NaN factor, since Double division does not throw.
        Dim f As Double = V / V_Nenn
        Me.Add(i_strVolumenstrom, V)
        Me.Add(i_strLuftvolumenfaktor, f)
        Me.Add("V_min", V_min)
    End Sub

    ''' <summary>
    ''' Clamps only when Limit_V_Nenn is set, and against V_max rather than V_Nenn. The factor is
    ''' still taken against V_Nenn, so it can exceed 1: with V_Nenn 6000, V_max 7500 and a request
    ''' of 7000, it is 1.1667.
    ''' </summary>
    Public Overridable Overloads Sub Calculate(ByVal V_input As Double, ByVal Use_V_Nenn As Boolean, ByVal Limit_V_Nenn As Boolean, _
                                               ByVal i_strVolumenstrom As String, ByVal i_strLuftvolumenfaktor As String)

        Dim V_Nenn As Double = DataAsDbl("V_Nenn")
        Dim V_min As Double = DataAsDbl("V_min")
        Dim V_max As Double = DataAsDbl("V_max")

        Dim V As Double
        If Use_V_Nenn Then
            V = V_Nenn
        Else
            V = V_input

            If Limit_V_Nenn Then
                If Math.Round(V_input, 0) < Math.Round(V_min, 0) Then
                    Me.AddHinweis("HinweisVolumenstromMin", CFormatHelper.Format(V_min, CFormatHelper.EStdFormat.VNenn))
                    V = V_min
                End If

                If Math.Round(V_input, 0) > Math.Round(V_max, 0) Then
                    Me.AddHinweis("HinweisVolumenstromMax", CFormatHelper.Format(V_max, CFormatHelper.EStdFormat.VNenn))
                    V = V_max
                End If
            End If
        End If
        Dim f As Double = V / V_Nenn
        Me.Add(i_strVolumenstrom, V)
        Me.Add(i_strLuftvolumenfaktor, f)
        Me.Add("V_min", V_min)
        Me.Add("V_max", V_max)
    End Sub

    ''' <summary>
    ''' Clamps to V_min and V_Nenn as the two-key overload does, but only when Limit_V_Nenn is set.
    ''' </summary>
    Public Overridable Overloads Sub Calculate(ByVal V_input As Double, ByVal Use_V_Nenn As Boolean, ByVal Limit_V_Nenn As Boolean, _
                                               ByVal i_strVolumenstrom As String, ByVal i_strLuftvolumenfaktor As String, ByVal i_strLuftvolumenBereichsfaktor As String)

        Dim V_Nenn As Double = DataAsDbl("V_Nenn")
        Dim V_min As Double = DataAsDbl("V_min")

        Dim V As Double
        If Use_V_Nenn Then
            V = V_Nenn
        Else
            V = V_input

            If Limit_V_Nenn Then
                If Math.Round(V_input, 0) < Math.Round(V_min, 0) Then
                    Me.AddHinweis("HinweisVolumenstromMin", CFormatHelper.Format(V_min, CFormatHelper.EStdFormat.VNenn))
                    V = V_min
                End If

                If Math.Round(V_input, 0) > Math.Round(V_Nenn, 0) Then
                    Me.AddHinweis("HinweisVolumenstromMax", CFormatHelper.Format(V_Nenn, CFormatHelper.EStdFormat.VNenn))
                    V = V_Nenn
                End If
            End If
        End If
        Dim f As Double = V / V_Nenn
        ' Maps V linearly so that V_min gives 0 and V_Nenn gives 1: V_min 3000, V_Nenn 6000 and V
        ' 4500 give 0.5. An unclamped request below V_min gives a negative value, and V_min equal
        ' to V_Nenn divides by zero.
        Dim fb As Double = (V - V_min) / (V_Nenn - V_min)

        Me.Add(i_strVolumenstrom, V)
        Me.Add(i_strLuftvolumenfaktor, f)
        Me.Add(i_strLuftvolumenBereichsfaktor, fb)
        Me.Add("V_min", V_min)
    End Sub

    ''' <summary>
    ''' Lowers the given flow linearly with dp, using FaktorZusDruckverlust from the data: a factor
    ''' of 2, dp 100 and V_Nenn 6000 give 5800. The factor is also stored under the fixed key k.
    ''' </summary>
    Public Overridable Overloads Sub Calculate(ByVal V_Nenn As Double, ByVal dp As Double, ByVal i_strV_ext As String)
        Dim dblfaktorZusDruckverlust As Double = DataAsDbl("FaktorZusDruckverlust")
        Dim V_ext As Double = V_Nenn - dblfaktorZusDruckverlust * dp
        Me.Add(i_strV_ext, V_ext)
        Me.Add("k", dblfaktorZusDruckverlust)
    End Sub

End Class
