Imports System.IO
Imports System.Xml.Serialization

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
    Public Sub DictionaryXmlRoundTripKeepsValuesAndDevice()
        Dim oDict As New CDictObject()
        oDict.SetValue("TAussen", -12.5)
        oDict.SetValue("Name", "Halle 3")
        oDict.SetValue("Device", New CCommon.TDeviceDescription(CCommon.GetFullPath("MP")))
        Dim oSerializer As New XmlSerializer(GetType(CDictObject))
        Dim oWriter As New StringWriter()
        oSerializer.Serialize(oWriter, oDict)
        Dim oBack As CDictObject = CType(oSerializer.Deserialize(New StringReader(oWriter.ToString())), CDictObject)
        Assert.Equal(-12.5, oBack.ValueDbl("TAussen"))
        Assert.Equal("Halle 3", oBack.ValueStr("Name"))
        Assert.Equal(CInt(CCommon.ETopVentDeviceTypes.MP), CType(oBack.Value("Device"), CCommon.TDeviceDescription).UnitType)
    End Sub

    <Fact>
    Public Sub InputLimitsTakeTheTableOfTheUnitType()
        Dim oMP As New CCommon.TDeviceDescription(CCommon.GetFullPath("MP"))
        Dim oTopVentLimits As Double() = CFInputLimits.GetLimits(New CCommon.TDeviceDescription(CCommon.GetFullPath("THC")), "TAussen")
        Assert.Equal(-25.0, CFInputLimits.GetLimits(oMP, "TAussen")(0))
        Assert.Equal(-60.0, oTopVentLimits(0))
        Assert.Throws(Of Exception)(Function() CFInputLimits.GetLimits(oMP, "NoSuchInput"))
    End Sub

    <Fact>
    Public Sub GetTextFallsBackForMissingTextsAndEmptyIds()
        Dim oRes As CFRessourcenmanager = CFRessourcenmanager.GetInstance()
        Assert.Equal("strID is empty (not defined?)", oRes.GetText("", CFRessourcenmanager.EResourceTypes.ResText))
        Dim strText As String = oRes.GetText("NoSuchKey", CFRessourcenmanager.EResourceTypes.ResImgage)
        Assert.Equal("(?" & oRes.GetLanguageAsShortCut() & ")NoSuchKey", strText)
    End Sub

End Class
