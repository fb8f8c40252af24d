''' <summary>
''' Electrical power of a gas unit at its air flow. The fan power and the power per pascal of
''' external pressure both run in a straight line from their values at V_min (Pel_min, k_Pel_min)
''' to those at V_Nenn (Pel_nominal, k_Pel_Nenn), following the range factor, which is 0 at V_min
''' and 1 at V_Nenn. The range factor already places the flow, so the air volume factor is not
''' used. Pel is in kW, the k values in W per Pa.
''' </summary>
Public Class CFElektrischeLeistungTopVentGas
    Inherits CFCalculateResults

    Public Sub New(ByVal i_dicResults As CDictObject, ByVal i_oData As IData)
        MyBase.New(i_dicResults, i_oData)
    End Sub

    ''' <summary>
    ''' No external pressure (GV).
    ''' </summary>
    Public Overloads Sub Calculate(ByVal Luftvolumenfaktor As Double, ByVal LuftvolumenBereichsfaktor As Double, ByVal i_strElektrischeLeistung As String)
        CalculatePel(0, LuftvolumenBereichsfaktor, i_strElektrischeLeistung)
    End Sub

    ''' <summary>
    ''' External pressure, limited to dp_ZUL_Max_Optionen (MG).
    ''' </summary>
    Public Overloads Sub Calculate(ByVal dP_ZUL As Double, ByVal Luftvolumenfaktor As Double, ByVal LuftvolumenBereichsfaktor As Double, ByVal i_strElektrischeLeistung As String)
        CalculatePel(Begrenzen(dP_ZUL), LuftvolumenBereichsfaktor, i_strElektrischeLeistung)
    End Sub

    ''' <summary>
    ''' External pressure plus the pressure drop of the filter and silencer chosen (TG).
    ''' </summary>
    Public Overloads Sub Calculate(ByVal dP_ZUL As Double, ByVal Filter As CCommon.EFilter, ByVal Schalldaempfer As Boolean, ByVal Luftvolumenfaktor As Double, ByVal LuftvolumenBereichsfaktor As Double, ByVal i_strElektrischeLeistung As String)
        Dim dp_Filter As Double = 0
        Select Case Filter
            Case CCommon.EFilter.Filter : dp_Filter = DataAsDbl("dp_Filterung_FK")
            Case CCommon.EFilter.FlatFilter : dp_Filter = DataAsDbl("dp_Filterung_FFK")
        End Select
        Dim dp_SD As Double = 0
        If Schalldaempfer Then dp_SD = DataAsDbl("dp_SD")

        Add("dp_Filter", dp_Filter)
        Add("dp_SD", dp_SD)
        CalculatePel(Begrenzen(dP_ZUL) + dp_Filter + dp_SD, LuftvolumenBereichsfaktor, i_strElektrischeLeistung)
    End Sub

    ''' <summary>
    ''' Limits the external pressure as the other units do, with the HinweisZUL_Max note.
    ''' </summary>
    Private Function Begrenzen(ByVal dP_ZUL As Double) As Double
        Dim dp_ZUL_Max_Optionen As Double = DataAsDbl("dp_ZUL_Max_Optionen")
        Dim dP_ZUL_Begrenzt As Double = dP_ZUL
        If Math.Round(dP_ZUL, 1) > Math.Round(dp_ZUL_Max_Optionen, 1) Then
            dP_ZUL_Begrenzt = dp_ZUL_Max_Optionen
            AddHinweis("HinweisZUL_Max", CFormatHelper.Format(dp_ZUL_Max_Optionen, CFormatHelper.EStdFormat.Strom))
        End If
        Add("dp_ZUL_Max_Optionen", dp_ZUL_Max_Optionen)
        Add("dp_Zul_Optionen", dP_ZUL_Begrenzt)
        Return dP_ZUL_Begrenzt
    End Function

    Private Sub CalculatePel(ByVal dp As Double, ByVal fb As Double, ByVal i_strElektrischeLeistung As String)
        Dim Pel_min As Double = DataAsDbl("Pel_min")
        Dim Pel_nominal As Double = DataAsDbl("Pel_nominal")
        Dim k_Pel_min As Double = DataAsDbl("k_Pel_min")
        Dim k_Pel_Nenn As Double = DataAsDbl("k_Pel_Nenn")

        Dim Pel_Ventilator As Double = Pel_min + fb * (Pel_nominal - Pel_min)
        Dim k_Pel As Double = k_Pel_min + fb * (k_Pel_Nenn - k_Pel_min)
        Dim dPel As Double = k_Pel * dp / 1000
        Dim Pel As Double = Pel_Ventilator + dPel

        Add(i_strElektrischeLeistung, Pel)
        Add("Pel_Ventilator_Real", Pel_Ventilator)
        Add("k_Pel", k_Pel)
        Add("dPel", dPel)
        Add("Pel", Pel)
    End Sub

End Class
