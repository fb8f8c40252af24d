''' <summary>
''' Calculations through CFCalculate as FMain runs them: New CFCalculate(input), Calculate and
''' GetResults, with the input FMain.GetInputValues builds from the panels at their defaults.
''' </summary>
Public Class CalculateTests
    Implements IDisposable

    ''' <summary>
    ''' The common panel's defaults (heating, cooling) and the unit panel's Input for the family.
    ''' </summary>
    Friend Shared Function NewInput(ByVal i_strUnit As String) As CFInput
        Dim oDevice As New CCommon.TDeviceDescription(CCommon.GetFullPath(i_strUnit))
        Dim oInput As New CFInput(oDevice)
        Dim d As CDictObject = oInput.Input
        d.Add("T_Aussenluft_Heizen", -12.0) : d.Add("T_Aussenluft_Kuehlen", 32.0)
        d.Add("Rh_Aussenluft_Heizen", 90.0) : d.Add("Rh_Aussenluft_Kuehlen", 40.0)
        d.Add("T_Raumluft_Heizen", 20.0) : d.Add("T_Raumluft_Kuehlen", 26.0)
        d.Add("Rh_Raumluft_Heizen", 30.0) : d.Add("Rh_Raumluft_Kuehlen", 50.0)
        d.Add("T_Abluft_Heizen", 22.0) : d.Add("T_Abluft_Kuehlen", 28.0)
        d.Add("T_Vorlauf_Heizen", 60.0) : d.Add("T_Ruecklauf_Heizen", 40.0)
        d.Add("T_Vorlauf_Kuehlen", 6.0) : d.Add("T_Ruecklauf_Kuehlen", 12.0)
        d.Add("Medium", CCommon.EMedium.Water) : d.Add("Medium_Kuehlen", CCommon.EMedium.Water)
        d.Add("T_Raumluft_2", 0) : d.Add("T_VorRuecklauf", 0) : d.Add("Medium_2", CCommon.EMedium.Water)
        d.Add("dp_Zul", 0.0)
        d.Add("VolumenstromNominalBenutzen", True) : d.Add("EingabeVolumenstrom", 0)
        Select Case oDevice.Family
            Case CCommon.EFamilies.TopVent
                d.Add("MindestAussenluftMenge", 0.0) : d.Add("AbfrageMindestAussenluftMenge", True)
                d.Add("Schalldaempfer", False) : d.Add("Hydraulikbaugruppe", False)
                d.Add("Filter", CCommon.EFilter.None) : d.Add("Drehzahl", CCommon.EFanSpeed.Speed2)
                d.Add("NiedrigerKomfortanspruch", False) : d.Add("AdiabateKuehlung", False)
                d.Add("T_Mischluft", 0.0) : d.Add("Rh_Mischluft", 0.0)
                d.Add("ZusRegisterEL", False) : d.Add("ZusRegister", False)
            Case CCommon.EFamilies.TopVentGas
                d.Add("MindestAussenluftMenge", 0.0) : d.Add("AbfrageMindestAussenluftMenge", True)
                d.Add("Filter", CCommon.EFilter.None) : d.Add("Schalldaempfer", False)
                d.Add("NiedrigerKomfortanspruch", False) : d.Add("Montage", CCommon.EMounting.Ceiling)
            Case CCommon.EFamilies.RoofVent
                d.Add("dp_Abl", 0.0) : d.Add("SchalldaempferAussen", False) : d.Add("SchalldaempferInnen", False)
                d.Add("Vereisungsschutz", False)
                d.Add("GlykolAnteilNominalBenutzen", True) : d.Add("EingabeGlykolAnteil", CCommon.EMedium.EthyleneGlycol30)
            Case CCommon.EFamilies.ProcessVent
                d.Add("AussenluftModul", CCommon.EOrientation.Vertical)
        End Select
        Return oInput
    End Function

    Friend Shared Function Calculate(ByVal i_oInput As CFInput) As List(Of CFCalculate.TResult)
        Dim oCalculate As New CFCalculate(i_oInput)
        oCalculate.Calculate()
        Return oCalculate.GetResults()
    End Function

    Private Shared Function Hinweise(ByVal i_oResult As CFCalculate.TResult) As List(Of String)
        Return CType(i_oResult.oResults.Value("Hinweis"), List(Of CFCalculateResults.CHinweis)).Select(Function(h) h.HinweisId).ToList()
    End Function

    Private Shared Sub AssertNumberedFromOne(ByVal i_oResults As List(Of CFCalculate.TResult))
        Assert.Equal(Enumerable.Range(1, i_oResults.Count), i_oResults.Select(Function(r) r.nIndex))
    End Sub

    Public Sub New()
        CFPortfolioManager.GetInstance.SetPortFolio(CFPortfolioManager.EPortfolio.EU, False, False)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CFPortfolioManager.GetInstance.SetPortFolio(CFPortfolioManager.EPortfolio.EU, False, False)
    End Sub

    <Fact>
    Public Sub EveryUnitTypeCalculatesWithThePanelDefaults()
        For Each oDevice As CCommon.TDeviceDescription In CCommon.DEVICES
            Dim oResults As List(Of CFCalculate.TResult) = Calculate(NewInput(oDevice.Description))
            Assert.True(oResults.Count > 0, oDevice.Description)
            AssertNumberedFromOne(oResults)
            Assert.All(oResults, Sub(r) Assert.False(String.IsNullOrEmpty(r.oResults.ValueStr("Gtyp")), oDevice.Description))
        Next
    End Sub

    <Fact>
    Public Sub FanSpeedsGiveOneRowSetEach()
        ' TH with both speeds: speed 1 rows, then speed 2 rows, numbered on; the choice is kept.
        Dim oInput As CFInput = NewInput("TH")
        oInput.Input.SetValue("Drehzahl", CCommon.EFanSpeed.Speed1and2)
        Dim oResults As List(Of CFCalculate.TResult) = Calculate(oInput)
        Assert.Equal(12, oResults.Count)
        AssertNumberedFromOne(oResults)
        Assert.All(oResults.Take(6), Sub(r) Assert.Equal(CCommon.EFanSpeed.Speed1, r.oResults.Value("Drehzahl")))
        Assert.All(oResults.Skip(6), Sub(r) Assert.Equal(CCommon.EFanSpeed.Speed2, r.oResults.Value("Drehzahl")))
        Assert.Equal(oResults(0).oResults.ValueStr("Gtyp"), oResults(6).oResults.ValueStr("Gtyp"))
        Assert.Equal(CCommon.EFanSpeed.Speed1and2, oInput.Input.Value("Drehzahl"))

        ' A single speed fills one row set.
        Assert.Equal(6, Calculate(NewInput("TH")).Count)

        ' TV runs all three speeds whatever is chosen.
        oResults = Calculate(NewInput("TV"))
        Assert.Equal(9, oResults.Count)
        AssertNumberedFromOne(oResults)
        Assert.Equal(New CCommon.EFanSpeed() {CCommon.EFanSpeed.Speed1, CCommon.EFanSpeed.Speed2, CCommon.EFanSpeed.Speed3},
                     oResults.Select(Function(r) CType(r.oResults.Value("Drehzahl"), CCommon.EFanSpeed)).Distinct().ToArray())
    End Sub

    <Fact>
    Public Sub PortfolioLeavesOutVariantsItDoesNotList()
        ' The J, L, N and SH heat-pump variants list the Milazo portfolio only.
        Dim oResults As List(Of CFCalculate.TResult) = Calculate(NewInput("SP"))
        Assert.Equal(3, oResults.Count)
        AssertNumberedFromOne(oResults)
        CFPortfolioManager.GetInstance.SetPortFolio(CFPortfolioManager.EPortfolio.Milazo, False, False)
        oResults = Calculate(NewInput("SP"))
        Assert.Equal(9, oResults.Count)
        ' The SH56 variant has the fan of its sister SP-9-P.
        Assert.Equal(oResults(5).oResults.ValueDbl("ElektrischeLeistung"), oResults(8).oResults.ValueDbl("ElektrischeLeistung"))
    End Sub

    <Fact>
    Public Sub CeilingUnitResultsFollowTheInput()
        Dim oWarm As CFInput = NewInput("CH")
        oWarm.Input.SetValue("T_Vorlauf_Heizen", 80.0)
        oWarm.Input.SetValue("T_Ruecklauf_Heizen", 60.0)
        Dim oNormal As List(Of CFCalculate.TResult) = Calculate(NewInput("CH"))
        Dim oHot As List(Of CFCalculate.TResult) = Calculate(oWarm)
        For i As Integer = 0 To oNormal.Count - 1
            Assert.True(oHot(i).oResults.ValueDbl("Heizleistung") > oNormal(i).oResults.ValueDbl("Heizleistung"))
            Assert.True(oHot(i).oResults.ValueDbl("T_Zuluft") > oNormal(i).oResults.ValueDbl("T_Zuluft"))
        Next

        ' Adiabatic cooling (SH, size 9 only) keeps each variant's own coil and mixed-air setting.
        Dim oAdiabat As CFInput = NewInput("SH")
        oAdiabat.Input.SetValue("AdiabateKuehlung", True)
        oAdiabat.Input.SetValue("T_Mischluft", 30.0)
        oAdiabat.Input.SetValue("Rh_Mischluft", 40.0)
        Dim oSize9 As List(Of CDictObject) = Calculate(oAdiabat).Skip(3).Select(Function(r) r.oResults).ToList()
        Assert.All(oSize9, Sub(r) Assert.True(r.ValueBool("MischluftBerechnung")))
        Assert.True(oSize9(0).ValueDbl("Heizleistung") < oSize9(2).ValueDbl("Heizleistung"))
        Assert.True(oSize9(0).ValueDbl("Kuehlleistung_sensibel") > 0)
        ' Mixed air that the panel accepts but the cooler's model does not cover gives no cooling
        ' figures instead of an error.
        oAdiabat.Input.SetValue("T_Mischluft", 55.0)
        Assert.All(Calculate(oAdiabat).Skip(3), Sub(r) Assert.True(Double.IsNaN(r.oResults.ValueDbl("Kuehlleistung_sensibel"))))

        ' The heat pump's coil takes in the outdoor air's moisture with its share.
        Dim oOutdoor As CFInput = NewInput("SP")
        oOutdoor.Input.SetValue("MindestAussenluftMenge", 30.0)
        For Each oResult As CFCalculate.TResult In Calculate(oOutdoor)
            Assert.True(oResult.oResults.ValueDbl("x_In_Register_Kuehlen") > oResult.oResults.ValueDbl("x_Raumluft_Kuehlen"))
        Next

        ' An air flow below V_min is raised to it, with a note.
        Dim oLow As CFInput = NewInput("CC")
        oLow.Input.SetValue("VolumenstromNominalBenutzen", False)
        oLow.Input.SetValue("EingabeVolumenstrom", 100)
        For Each oResult As CFCalculate.TResult In Calculate(oLow)
            Assert.Equal(oResult.oResults.ValueDbl("V_min"), oResult.oResults.ValueDbl("Volumenstrom"))
            Assert.Contains("HinweisVolumenstromMin", Hinweise(oResult))
        Next
    End Sub

    <Fact>
    Public Sub GasUnitResultsFollowTheInput()
        Dim oInput As CFInput = NewInput("TG")
        oInput.Input.SetValue("MindestAussenluftMenge", 20.0)
        oInput.Input.SetValue("dp_Zul", 1000.0)
        For Each oResult As CFCalculate.TResult In Calculate(oInput)
            Dim r As CDictObject = oResult.oResults
            ' 20 % outdoor air from -12 °C to 20 °C, the rest left for transmission.
            Dim dblLueftung As Double = r.ValueDbl("Volumenstrom") / 3600 * 0.2 * 1.2 * 1.01 * 32
            Assert.Equal(dblLueftung, r.ValueDbl("Lüftungswärmebedarf"), 6)
            Assert.Equal(r.ValueDbl("Nennwärmeleistung") - dblLueftung, r.ValueDbl("DeckungTransmission"), 6)
            Assert.Equal(r.ValueDbl("V_Nenn") * r.ValueDbl("k_FL") + r.ValueDbl("f_FL"), r.ValueDbl("BeaufschlagteFlaeche"), 6)
            ' The external pressure is limited, with a note; the fan draws more than at 0 Pa.
            Assert.Contains("HinweisZUL_Max", Hinweise(oResult))
            Assert.Equal(r.ValueDbl("dp_ZUL_Max_Optionen"), r.ValueDbl("dp_Zul_Optionen"))
            Assert.True(r.ValueDbl("ElektrischeLeistung") > r.ValueDbl("Pel_nominal"))
        Next

        ' At V_min the fan draws Pel_min, and warm extract air pushes the supply air past 60 °C.
        oInput = NewInput("MG")
        oInput.Input.SetValue("VolumenstromNominalBenutzen", False)
        oInput.Input.SetValue("EingabeVolumenstrom", 100)
        oInput.Input.SetValue("T_Abluft_Heizen", 45.0)
        For Each oResult As CFCalculate.TResult In Calculate(oInput)
            Assert.Equal(oResult.oResults.ValueDbl("Pel_min"), oResult.oResults.ValueDbl("ElektrischeLeistung"), 6)
            Assert.True(oResult.oResults.ValueDbl("T_Zuluft") > 60)
            Assert.Contains("HinweisZuluft_Heizen", Hinweise(oResult))
            ' Recirculated air warmer than the room needs no ventilation heat.
            Assert.Equal(0.0, oResult.oResults.ValueDbl("Lüftungswärmebedarf"))
        Next
    End Sub

End Class
