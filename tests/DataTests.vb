Imports TV = Milazo.RenteRa.CFDataTopVent
Imports RV = Milazo.RenteRa.CFDataRoofVent

Public Class DataTests

    ''' <summary>
    ''' Sets Index2 to the fan speed's integer value and returns the same object, so a speed can be
    ''' chosen inline; it changes its argument, which is why oTH can be read at speed 1 and then at
    ''' speed 2.
    ''' </summary>
    Private Shared Function Speed(ByVal i_oData As IData, ByVal i_eSpeed As CCommon.EFanSpeed) As IData
        i_oData.Index2 = CInt(i_eSpeed)
        Return i_oData
    End Function

    <Fact>
    Public Sub TopVentValueTakesTheColumnOfSizeRegistersAndFanSpeed()
        ' The same size-9, register-B data gives different nominal air flows at speed 2 and speed
        ' 1, so Index2 picks the column together with the size and registers given to the
        ' constructor.
        Assert.Equal(8700, Speed(New CFDataDHV(TV.EGeraeteGroessen.GROESSE_9, TV.ERegisterTyp.TYP_B), CCommon.EFanSpeed.Speed2).Value("V_Nenn"))
        Assert.Equal(6600, Speed(New CFDataDHV(TV.EGeraeteGroessen.GROESSE_9, TV.ERegisterTyp.TYP_B), CCommon.EFanSpeed.Speed1).Value("V_Nenn"))
        Assert.Equal("CH-9C", Speed(New CFDataCH(TV.EGeraeteGroessen.GROESSE_9, TV.ERegisterTyp.TYP_C), CCommon.EFanSpeed.Speed2).Value("Gtyp"))
        Assert.Equal("CHC-9BD", Speed(New CFDataCHC(TV.EGeraeteGroessen.GROESSE_9, TV.ERegisterTyp.TYP_B, TV.ERegisterTyp.TYP_D), CCommon.EFanSpeed.Speed2).Value("Gtyp"))
        ' TP and SP take a heat-pump variant instead of a register type and are read without
        ' setting Index2.
        Dim oTP As IData = New CFDataTP(TV.EGeraeteGroessen.GROESSE_9, TV.EWPTyp.TYP_N)
        Assert.Equal("TP-9-N", oTP.Value("Gtyp"))
        Assert.Equal("SP-6-P (SH33)", CType(New CFDataSP(TV.EGeraeteGroessen.GROESSE_6, TV.EWPTyp.TYP_SH33_BG6), IData).Value("Gtyp"))
        ' TH reads through the base ValueDbl, which must reach the class's own table.
        Dim oTH As IData = New CFDataTH(TV.EGeraeteGroessen.GROESSE_6, TV.ERegisterTyp.TYP_B)
        Assert.Equal(4500.0, Speed(oTH, CCommon.EFanSpeed.Speed1).ValueDbl("V_Nenn"))
        Assert.Equal(6000.0, Speed(oTH, CCommon.EFanSpeed.Speed2).ValueDbl("V_Nenn"))
        Assert.Equal("SHC-9CD", Speed(New CFDataSHC(TV.EGeraeteGroessen.GROESSE_9, TV.ERegisterTyp.TYP_C, TV.ERegisterTyp.TYP_D), CCommon.EFanSpeed.Speed2).Value("Gtyp"))
    End Sub

    <Fact>
    Public Sub RoofVentGasAndProcessValueTakeTheClassOwnTable()
        ' These classes are read through IData without a speed call; the expected strings are
        ' compared literally, including the double dash in KG's type.
        Assert.Equal(11000, CType(New CFDataKH(RV.EGeraeteGroessen.GROESSE_9, RV.ERueckwaermzahl.GROESSE_K1, RV.ERegisterTyp.TYP_B), IData).Value("V_Nenn"))
        Assert.Equal("LKW-11D", CType(New CFDataLKW(RV.EGeraeteGroessen.GROESSE_11, RV.ERueckwaermzahl.GROESSE_K1, RV.ERegisterTyp.TYP_D), IData).Value("Gtyp"))
        Assert.Equal("KHC-9BD-K1", CType(New CFDataKHC(RV.EGeraeteGroessen.GROESSE_9, RV.ERueckwaermzahl.GROESSE_K1, RV.ERegisterTyp.TYP_B, RV.ERegisterTyp.TYP_D), IData).Value("Gtyp"))
        Assert.Equal("RP-9-N", CType(New CFDataRP(RV.EGeraeteGroessen.GROESSE_9, RV.EWPTyp.TYP_N), IData).Value("Gtyp"))
        Assert.Equal("RH-9C-RX", CType(New CFDataRH(RV.EGeraeteGroessen.GROESSE_9, RV.ERueckwaermzahl.GROESSE_RX, RV.ERegisterTyp.TYP_C), IData).Value("Gtyp"))
        Assert.Equal(18.1, CType(New CFDataRC(RV.EGeraeteGroessen.GROESSE_9, RV.ERueckwaermzahl.GROESSE_RX, RV.ERegisterTyp.TYP_D), IData).ValueDbl("Wasserinhalt_Register"))
        Assert.Equal("KG-9Z--K1", CType(New CFDataKG(RV.EGeraeteGroessen.GROESSE_9, RV.ERueckwaermzahl.GROESSE_K1), IData).Value("Gtyp"))
        Assert.Equal("MG-9", CType(New CFDataMG(CFDataTopVentGas.EGeraeteGroessen.GROESSE_9), IData).Value("Gtyp"))
        Assert.Equal(7000.0, CType(New CFDataGV(CFDataTopVentGas.EGeraeteGroessen.GROESSE_5), IData).ValueDbl("V_Nenn"))
        ' PVC is checked on a separate Gtyp_AS key rather than on Gtyp.
        Dim oPVC As IData = New CFDataPVC(CFDataProcessVent.EGeraeteGroessen.GROESSE_HV, CFDataProcessVent.ERegisterTyp.TYP_D)
        Assert.Equal("PVC-10D-HV-AS", oPVC.Value("Gtyp_AS"))
    End Sub

    <Fact>
    Public Sub UnknownKeyAndUnmatchedConfigurationThrowTheWrappedMessage()
        ' The message starts with the key and the column index in use, so an unknown key on a
        ' matched column reports Index 2, while a configuration that matches no column reports
        ' Index -1.
        Dim oKey As Exception = Assert.Throws(Of Exception)(Function() CType(New CFDataKC(RV.EGeraeteGroessen.GROESSE_9, RV.ERueckwaermzahl.GROESSE_K1, RV.ERegisterTyp.TYP_D), IData).Value("NoSuchKey"))
        Assert.StartsWith("Value('NoSuchKey'), Index:'2', Exc:", oKey.Message)
        ' MH lists Speed2 only, so Speed1 matches no column.
        Dim oMH As IData = Speed(New CFDataMH(TV.EGeraeteGroessen.GROESSE_6, TV.ERegisterTyp.TYP_A), CCommon.EFanSpeed.Speed1)
        Assert.StartsWith("Value('Gtyp'), Index:'-1', Exc:", Assert.Throws(Of Exception)(Function() oMH.Value("Gtyp")).Message)
        ' For these size combinations the same Index -1 failure is expected whether the key is
        ' read through Value or ValueDbl.
        Dim oRoof As IData = New CFDataR(RV.EGeraeteGroessen.GROESSE_11, RV.ERueckwaermzahl.GROESSE_RX)
        Assert.StartsWith("Value('V_Nenn'), Index:'-1', Exc:", Assert.Throws(Of Exception)(Function() oRoof.ValueDbl("V_Nenn")).Message)
        Dim oTG As IData = New CFDataTG(CFDataTopVentGas.EGeraeteGroessen.GROESSE_3)
        Assert.StartsWith("Value('Gtyp'), Index:'-1', Exc:", Assert.Throws(Of Exception)(Function() oTG.Value("Gtyp")).Message)
    End Sub

End Class
