''' <summary>
''' Checks that a device path built from energy, air handling, family and unit type parses back
''' through TDeviceDescription and matches the short-name lookup, that malformed, empty or unknown
''' paths stay invalid, and that input limits are looked up per unit type and throw for an unknown
''' input name.
''' </summary>
Public Class CommonTests

    <Fact>
    Public Sub DevicePathParsesBackToTheSameDevice()
        Dim strPath As String = CCommon.GetFullPath(CCommon.EEnergy.HeatPump, CCommon.EAirHandling.SupplyAirUnits, CCommon.EFamilies.TopVent, CCommon.ETopVentDeviceTypes.MP)
        Dim oDevice As New CCommon.TDeviceDescription(strPath)
        Assert.True(oDevice.Valid)
        Assert.Equal(CCommon.EFamilies.TopVent, oDevice.Family)
        Assert.Equal(CInt(CCommon.ETopVentDeviceTypes.MP), oDevice.UnitType)
        Assert.Equal(strPath, CCommon.GetFullPath("MP"))
    End Sub

    <Fact>
    Public Sub DevicePathWithUnknownTypeStaysInvalid()
        Dim strPath As String = CCommon.GetFullPath("MP")
        Assert.False(New CCommon.TDeviceDescription(strPath & "X").Valid)
        Assert.False(New CCommon.TDeviceDescription("").Valid)
        Assert.Equal("", CCommon.GetFullPath("no such unit"))
    End Sub

    <Fact>
    Public Sub InputLimitsTakeTheTableOfTheUnitType()
        Dim oMP As New CCommon.TDeviceDescription(CCommon.GetFullPath("MP"))
        Dim oTopVentLimits As Double() = CFInputLimits.GetLimits(New CCommon.TDeviceDescription(CCommon.GetFullPath("THC")), "TAussen")
        ' MP and THC give different lower bounds for the same input name, so the limits table is
        ' chosen by unit type and not by the input name alone.
        Assert.Equal(-25.0, CFInputLimits.GetLimits(oMP, "TAussen")(0))
        Assert.Equal(-60.0, oTopVentLimits(0))
        Assert.Throws(Of Exception)(Function() CFInputLimits.GetLimits(oMP, "NoSuchInput"))
    End Sub

End Class
