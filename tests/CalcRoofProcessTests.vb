''' <summary>
''' Checks the roof and process unit calculations from input to result dictionary. Each test builds
''' through NewInput the input the main window would send, runs a CFCalculate class through
''' Calculate and reads keys from its Results. The theory creates the calculator by type name for
''' thirteen variants and checks the air balance Q = V / 3600 * RHO_CP * dT for heating and, where
''' the key exists, for cooling. The facts change one input against the defaults and compare
''' outputs: flow limits, heating output and unit type. Other facts call the wet-bulb formula, the
''' heat pump tables and the heat recovery directly.
''' </summary>
Public Class CalcRoofProcessTests

    ''' <summary>
    ''' Used with a flow divided by 3600, i.e. a flow per hour turned into a flow per second.
    ''' </summary>
    Private Const RHO_CP As Double = CConstants.DICHTE_LUFT * CConstants.WAERMEKAPAZITAET_LUFT

    ''' <summary>
    ''' The input FMain.GetInputValues builds, with the panels' default values: the common fields,
    ''' then the keys of the roof panel (UInputUnitRoofVentGas) and of the process panel
    ''' (UInputUnitProcessVent).
    ''' </summary>
    Private Shared Function NewInput(ByVal i_strUnitType As String, Optional ByVal i_nVolumenstrom As Integer = 0) As CFInput
        Dim oInput As New CFInput(New CCommon.TDeviceDescription(CCommon.GetFullPath(i_strUnitType)))
        With oInput.Input
            .Add("T_Aussenluft_Heizen", -12.0) : .Add("T_Aussenluft_Kuehlen", 32.0)
            .Add("Rh_Aussenluft_Heizen", 90.0) : .Add("Rh_Aussenluft_Kuehlen", 40.0)
            .Add("T_Raumluft_Heizen", 20.0) : .Add("T_Raumluft_Kuehlen", 26.0)
            .Add("Rh_Raumluft_Heizen", 30.0) : .Add("Rh_Raumluft_Kuehlen", 50.0)
            .Add("T_Abluft_Heizen", 22.0) : .Add("T_Abluft_Kuehlen", 28.0)
            .Add("T_Vorlauf_Heizen", 60.0) : .Add("T_Ruecklauf_Heizen", 40.0)
            .Add("T_Vorlauf_Kuehlen", 6.0) : .Add("T_Ruecklauf_Kuehlen", 12.0)
            .Add("Medium", CCommon.EMedium.Water) : .Add("Medium_Kuehlen", CCommon.EMedium.Water)
            .Add("T_Raumluft_2", 0) : .Add("T_VorRuecklauf", 0) : .Add("Medium_2", CCommon.EMedium.Water)
            .Add("dp_Zul", 20.0) : .Add("dp_Abl", 20.0)
            .Add("SchalldaempferAussen", False) : .Add("SchalldaempferInnen", False) : .Add("Vereisungsschutz", True)
            ' A flow of 0 means the nominal flow; e.g. 1000 sets the flag False and enters 1000.
            .Add("VolumenstromNominalBenutzen", i_nVolumenstrom = 0) : .Add("EingabeVolumenstrom", i_nVolumenstrom)
            .Add("GlykolAnteilNominalBenutzen", True) : .Add("EingabeGlykolAnteil", CCommon.EMedium.EthyleneGlycol30)
            .Add("AussenluftModul", CCommon.EOrientation.Vertical)
        End With
        Return oInput
    End Function

    Private Shared Function Calculate(ByVal i_oCalculate As ICalculate, ByVal i_oInput As CFInput) As CDictObject
        i_oCalculate.Calculate(i_oInput)
        ' The calculator must also be a CFCalculateResults, or this cast throws; Results is read
        ' only after Calculate has filled it.
        Return CType(i_oCalculate, CFCalculateResults).Results
    End Function

    Private Shared Function HinweisIds(ByVal i_dicResults As CDictObject) As List(Of String)
        ' The ids come in list order, so the tests can compare the whole sequence with one
        ' expected array.
        Return CType(i_dicResults.Value("Hinweis"), List(Of CFCalculateResults.CHinweis)).Select(Function(o) o.HinweisId).ToList()
    End Function

    <Theory>
    <InlineData("R", "R9RX")>
    <InlineData("RH", "RH9CRX")>
    <InlineData("RC", "RC6CRX")>
    <InlineData("RHC", "RHC9BDRX")>
    <InlineData("RP", "RP9L")>
    <InlineData("KH", "KH6B")>
    <InlineData("KC", "KC9D")>
    <InlineData("KHC", "KHC9CD")>
    <InlineData("LHW", "LHW11A")>
    <InlineData("LKW", "LKW11D")>
    <InlineData("RG", "RG9")>
    <InlineData("PV", "PV_10_HV")>
    <InlineData("PVH", "PVH_10B_SV")>
    Public Sub EveryRoofAndProcessUnitTypeCalculatesItsAirBalance(ByVal i_strUnitType As String, ByVal i_strVariant As String)
        ' The variant is appended to the CFCalculate type name in the assembly of
        ' CFCalculateResults, e.g. "RH9CRX" gives CFCalculateRH9CRX; an unknown name makes
        ' CreateInstance throw.
        Dim oCalculate As ICalculate = CType(Activator.CreateInstance(GetType(CFCalculateResults).Assembly.GetType("Milazo.RenteRa.CFCalculate" & i_strVariant)), ICalculate)
        Dim dic As CDictObject = Calculate(oCalculate, NewInput(i_strUnitType))

        Dim V As Double = dic.ValueDbl("Volumenstrom")
        ' The default input uses the nominal flow, so no limit applies here.
        Assert.Equal(dic.ValueDbl("V_Nenn"), V)
        ' Heating: the output of the coil (or heat pump, or burner) is what warms the air after the
        ' heat recovery to the supply temperature.
        Dim Q As Double = If(i_strUnitType = "RP", dic.ValueDbl("Heizleistung_WP"), dic.ValueDbl("Heizleistung"))
        ' The output must match the air balance to six decimals. E.g. V = 3600 gives Q = RHO_CP *
        ' (T_Zuluft - T_ZuluftPWT_Heizen).
        Assert.Equal(Q, V / 3600 * RHO_CP * (dic.ValueDbl("T_Zuluft") - dic.ValueDbl("T_ZuluftPWT_Heizen")), 6)
        If i_strUnitType = "R" Then
            ' No coil: no output, and no discharge height for air not warmer than the room.
            Assert.Equal(0.0, Q)
            Assert.True(Double.IsNaN(dic.ValueDbl("Ausblashoehe")))
            Assert.Empty(HinweisIds(dic))
        Else
            ' The threshold 10 just rules out a zero or near-zero output for every type that has a
            ' heat source.
            Assert.True(Q > 10, String.Format("Heizleistung {0}", Q))
        End If
        ' Only units that report a sensible cooling output are checked for cooling; the total must
        ' exceed the sensible part.
        If dic.ContainsKey("Kuehlleistung_sensibel") Then
            Dim Q_sensibel As Double = dic.ValueDbl("Kuehlleistung_sensibel")
            Assert.True(Q_sensibel > 10 AndAlso dic.ValueDbl("Kuehlleistung") > Q_sensibel, String.Format("Kuehlleistung {0}", Q_sensibel))
            Assert.Equal(Q_sensibel, V / 3600 * RHO_CP * (dic.ValueDbl("T_ZuluftPWT_Kuehlen") - dic.ValueDbl("T_Zuluft_Kuehlen")), 6)
            ' RP is left out of the pressure drop range.
            If i_strUnitType <> "RP" Then Assert.InRange(dic.ValueDbl("Druckverlust_Kuehlen"), 0.1, 100.0)
        End If
    End Sub

    <Fact>
    Public Sub RoofUnitLimitsTheAirFlowAndScalesTheOutputWithIt()
        Dim dicNominal As CDictObject = Calculate(New CFCalculateRH9CRX, NewInput("RH"))
        Dim dicLow As CDictObject = Calculate(New CFCalculateRH9CRX, NewInput("RH", 1000))
        Dim dicHigh As CDictObject = Calculate(New CFCalculateRH9CRX, NewInput("RH", 99000))

        ' A flow of 1000 lies below the minimum, so the flow is raised to V_min and one hint
        ' carries V_min in the VNenn format.
        Dim V_min As Double = dicLow.ValueDbl("V_min")
        Assert.Equal(V_min, dicLow.ValueDbl("Volumenstrom"))
        Assert.Equal({"HinweisVolumenstromMin"}, HinweisIds(dicLow))
        Assert.Equal(CFormatHelper.Format(V_min, CFormatHelper.EStdFormat.VNenn), CType(dicLow.Value("Hinweis"), List(Of CFCalculateResults.CHinweis))(0).Value)
        Assert.True(dicLow.ValueDbl("Heizleistung") < dicNominal.ValueDbl("Heizleistung"))
        Assert.True(dicLow.ValueDbl("BeaufschlagteFlaeche") < dicNominal.ValueDbl("BeaufschlagteFlaeche"))

        ' A roof unit is capped at V_Nenn, not at V_max.
        Assert.Equal(dicHigh.ValueDbl("V_Nenn"), dicHigh.ValueDbl("Volumenstrom"))
        Assert.Equal({"HinweisVolumenstromMax"}, HinweisIds(dicHigh))

        ' A process unit runs above V_Nenn up to V_max, and is limited there.
        Dim dicProcess As CDictObject = Calculate(New CFCalculatePVH_10B_SV, NewInput("PVH", 99000))
        ' For the process unit the cap is V_max, and the hint's value is V_max.
        Dim V_max As Double = dicProcess.ValueDbl("V_max")
        Assert.Equal(V_max, dicProcess.ValueDbl("Volumenstrom"))
        Assert.Equal(CFormatHelper.Format(V_max, CFormatHelper.EStdFormat.VNenn), CType(dicProcess.Value("Hinweis"), List(Of CFCalculateResults.CHinweis))(0).Value)
    End Sub

    <Fact>
    Public Sub HeatingOutputFollowsFlowTemperatureMediumAndOptions()
        Dim dicBase As CDictObject = Calculate(New CFCalculateRH9CRX, NewInput("RH"))
        ' Each copy changes one input against the defaults, so each comparison shows the effect of
        ' that input alone.
        Dim oHot As CFInput = NewInput("RH")
        oHot.Input("T_Vorlauf_Heizen") = 80.0
        Dim oGlycol As CFInput = NewInput("RH")
        oGlycol.Input("Medium") = CCommon.EMedium.EthyleneGlycol30
        Dim oSilencers As CFInput = NewInput("RH")
        oSilencers.Input("SchalldaempferAussen") = True
        oSilencers.Input("SchalldaempferInnen") = True
        Dim dicHot As CDictObject = Calculate(New CFCalculateRH9CRX, oHot)
        Dim dicGlycol As CDictObject = Calculate(New CFCalculateRH9CRX, oGlycol)
        Dim dicSilencers As CDictObject = Calculate(New CFCalculateRH9CRX, oSilencers)

        Assert.True(dicHot.ValueDbl("Heizleistung") > dicBase.ValueDbl("Heizleistung"))
        ' Glycol carries heat worse and holds less of it: less output, more water per kW.
        Assert.True(dicGlycol.ValueDbl("Heizleistung") < dicBase.ValueDbl("Heizleistung"))
        Assert.True(dicGlycol.ValueDbl("Wassermenge_Heizen") / dicGlycol.ValueDbl("Heizleistung") > dicBase.ValueDbl("Wassermenge_Heizen") / dicBase.ValueDbl("Heizleistung"))
        ' Same size, ratio and coil type as the RH9CRX calculator, so its silencer values are the
        ' ones the calculation adds.
        Dim oData As New CFDataRH(CFDataRoofVent.EGeraeteGroessen.GROESSE_9, CFDataRoofVent.ERueckwaermzahl.GROESSE_RX, CFDataRoofVent.ERegisterTyp.TYP_C)
        ' Both silencers add exactly their two table values to G_Gesamt.
        Assert.Equal(dicBase.ValueDbl("G_Gesamt") + oData.ValueDbl("G_SD_aussen") + oData.ValueDbl("G_SD_innen"), dicSilencers.ValueDbl("G_Gesamt"))
    End Sub

    <Fact>
    Public Sub ProcessUnitTakesItsTypeFromTheOutdoorAirModule()
        Dim oInput As CFInput = NewInput("PVH")
        oInput.Input("AussenluftModul") = CCommon.EOrientation.Horizontal
        Dim dic As CDictObject = Calculate(New CFCalculatePVH_10B_SV, oInput)
        ' Horizontal gives the suffix "AH" and the default Vertical gives "AS".
        Assert.Equal("PVH-10B-SV-AH", dic.ValueStr("Gtyp"))
        Assert.Equal("PVH-10B-SV-AS", Calculate(New CFCalculatePVH_10B_SV, NewInput("PVH")).ValueStr("Gtyp"))
    End Sub

    <Fact>
    Public Sub WetBulbTemperature()
        ' At 20 and 50 the result must round to 13.7.
        Assert.Equal(13.7, CFFeuchtkugeltemperatur.Calculate(50, 20), 1)
        ' At 99 the result stays near 25, since the wet-bulb temperature approaches the dry-bulb
        ' temperature at saturation.
        Assert.InRange(CFFeuchtkugeltemperatur.Calculate(99, 25), 24.5, 25.3)
        Assert.True(CFFeuchtkugeltemperatur.Calculate(20, 30) < CFFeuchtkugeltemperatur.Calculate(60, 30))
    End Sub

    <Fact>
    Public Sub HeatPumpTablesClampToTheirModelsRange()
        Dim oVRF As New CFRegisterWP(New CDictObject, Nothing, CFDataRoofVent.EWPTyp.TYP_J)
        Dim oLG As New CFRegisterWP(New CDictObject, Nothing, CFDataRoofVent.EWPTyp.TYP_Q_BG9)

        Assert.True(oVRF.Heizleistung(-25, 20) > 0)
        ' The TYP_J table gives the same result at -25 and -40, and the TYP_Q_BG9 table the same
        ' at -30 and -40. TYP_Q_BG9 still changes between -30 and -25, so the two tables end at
        ' different points.
        Assert.Equal(oVRF.Heizleistung(-25, 20), oVRF.Heizleistung(-40, 20))
        Assert.Equal(oLG.Heizleistung(-30, 20), oLG.Heizleistung(-40, 20))
        Assert.NotEqual(oLG.Heizleistung(-30, 20), oLG.Heizleistung(-25, 20))
        ' Each pair lies past a table edge, so the clamped value is returned for both.
        Assert.Equal(oVRF.Heizleistung(0, 24), oVRF.Heizleistung(0, 30))
        Assert.Equal(oVRF.LeistungsaufnahmeHeizen(0, 11), oVRF.LeistungsaufnahmeHeizen(0, 5))
        Assert.Equal(oVRF.Kuehlleistung(48, 19), oVRF.Kuehlleistung(55, 19))
        Assert.Equal(oLG.LeistungsaufnahmeKuehlen(10, 14), oLG.LeistungsaufnahmeKuehlen(0, 10))
        ' Within the range the output still rises with the first argument, so clamping has not
        ' flattened the whole table.
        Assert.True(oVRF.Heizleistung(15, 20) > oVRF.Heizleistung(-10, 20))
    End Sub

    <Fact>
    Public Sub CondensationCorrectsTheHeatRecoveryRatio()
        Dim oData As New CFDataRH(CFDataRoofVent.EGeraeteGroessen.GROESSE_9, CFDataRoofVent.ERueckwaermzahl.GROESSE_RX, CFDataRoofVent.ERegisterTyp.TYP_C)
        Dim dic As New CDictObject
        Dim oHeating As New CFPWTHeating(dic, oData)
        ' Only the sixth argument changes between the two calls: at 5 the correction is 0, at 50
        ' it lies between 0.01 and 0.1.
        oHeating.CalculateNoFreezing(8000, 0.78, 0.75, -12, 22, 5, 8000, 20, "T", "RWZ_Nom", "RWZ", "WRG")
        Assert.Equal(0.0, dic.ValueDbl("PWT_dRWZ_H_Tabelle"))
        oHeating.CalculateNoFreezing(8000, 0.78, 0.75, -12, 22, 50, 8000, 20, "T", "RWZ_Nom", "RWZ", "WRG")
        Assert.InRange(dic.ValueDbl("PWT_dRWZ_H_Tabelle"), 0.01, 0.1)

        Dim oCooling As New CFPWTCooling(dic, oData)
        ' Both objects write into the same dictionary, so each assertion reads the key left by the
        ' call just before it.
        oCooling.Calculate(8000, 0.78, 0.75, 32, 40, 26, 8000, "T", "x", "Rh", "RWZ", "WRG")
        Assert.Equal(0.0, dic.ValueDbl("dRWZ_K_Tabelle"))
        ' The fifth argument rises from 40 to 95 and the sixth falls from 26 to 22, and the
        ' cooling correction turns negative.
        oCooling.Calculate(8000, 0.78, 0.75, 32, 95, 22, 8000, "T", "x", "Rh", "RWZ", "WRG")
        Assert.True(dic.ValueDbl("dRWZ_K_Tabelle") < 0)
    End Sub

End Class
