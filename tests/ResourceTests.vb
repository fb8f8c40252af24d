Public Class ResourceTests
    Implements IDisposable

    Private ReadOnly m_oRes As CFRessourcenmanager = CFRessourcenmanager.GetInstance()

    ' The manager is one shared instance: hand it back in the constructor's language.
    Public Sub Dispose() Implements IDisposable.Dispose
        m_oRes.SetLanguage(CFRessourcenmanager.ESprache.German)
    End Sub

    <Fact>
    Public Sub GetTextFallsBackForMissingTextsAndEmptyIds()
        Assert.Equal("strID is empty (not defined?)", m_oRes.GetText("", CFRessourcenmanager.EResourceTypes.ResText))
        m_oRes.SetLanguage("DE")
        Assert.Equal("Nicht verfügbar", m_oRes.GetText("XX", CFRessourcenmanager.EResourceTypes.ResOutputControl))
        Assert.Equal("TechDataXX(DE not found in ressource 'ResOutputTechnicalData')", m_oRes.GetText("TechDataXX", CFRessourcenmanager.EResourceTypes.ResOutputTechnicalData))
        ' A language without texts shows the id with its shortcut.
        m_oRes.SetLanguage(CFRessourcenmanager.ESprache.Italian)
        Assert.Equal("(?IT)BnBerechnen", m_oRes.GetText("BnBerechnen", CFRessourcenmanager.EResourceTypes.ResText))
    End Sub

End Class
