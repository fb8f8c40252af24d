Imports System.Drawing
Imports System.Resources

Public Class ResourceTests
    Implements IDisposable

    Private ReadOnly m_oRes As CFRessourcenmanager = CFRessourcenmanager.GetInstance()

    ' The manager is one shared instance: hand it back in the constructor's language.
    Public Sub Dispose() Implements IDisposable.Dispose
        m_oRes.SetLanguage(CFRessourcenmanager.ESprache.German)
    End Sub

    <Fact>
    Public Sub GetTextReadsEveryKindInEnglishAndGerman()
        m_oRes.SetLanguage("EN")
        Assert.Equal("Calculate", m_oRes.GetText("BnBerechnen", CFRessourcenmanager.EResourceTypes.ResText))
        Assert.Equal("Air flow\t{0}\tm³/h", m_oRes.GetText("TechDataVolumenstrom", CFRessourcenmanager.EResourceTypes.ResOutputTechnicalData))
        Assert.Equal("°C", m_oRes.GetText("E_Temperatur", CFRessourcenmanager.EResourceTypes.ResUnit))
        Assert.Equal("Options of unit type MP", m_oRes.GetText("MP", CFRessourcenmanager.EResourceTypes.ResOutputOptions))
        Assert.Equal("Control of unit type TH", m_oRes.GetText("TH", CFRessourcenmanager.EResourceTypes.ResOutputControl))
        Assert.Equal("Specification", m_oRes.GetText("_Titel", CFRessourcenmanager.EResourceTypes.ResOutputSpecification))

        m_oRes.SetLanguage("DE")
        Assert.Equal("Berechnen", m_oRes.GetText("BnBerechnen", CFRessourcenmanager.EResourceTypes.ResText))
        Assert.Equal("Projekt", m_oRes.GetText("ProjektTitel", CFRessourcenmanager.EResourceTypes.ResOutputProjectData))
        Assert.Equal("m³/h", m_oRes.GetText("E_Volumenstrom", CFRessourcenmanager.EResourceTypes.ResUnit))
        Assert.Equal("Optionen des Gerätetyps MP", m_oRes.GetText("MP", CFRessourcenmanager.EResourceTypes.ResOutputOptions))
        Assert.Equal("Regelung und Steuerung des Gerätetyps TH", m_oRes.GetText("TH", CFRessourcenmanager.EResourceTypes.ResOutputControl))
        Assert.Equal("Ausschreibungstext des Gerätetyps RP", m_oRes.GetText("RP", CFRessourcenmanager.EResourceTypes.ResOutputSpecification))
        ' A panel label that no Designer class lists.
        Assert.Equal("Niedriger Komfortanspruch", m_oRes.GetText("LblNiedrigerKomfortanspruch", CFRessourcenmanager.EResourceTypes.ResText))
    End Sub

    <Fact>
    Public Sub ValueRowsFormatWithTheirValues()
        m_oRes.SetLanguage("EN")
        Dim strRow As String = m_oRes.GetText("TechDataKaeltemittelmengeWP", CFRessourcenmanager.EResourceTypes.ResOutputTechnicalData)
        Assert.Equal("Refrigerant R410A\t2x3.5\tkg", String.Format(strRow, "R410A", "2x", "3.5"))
        Dim strHint As String = m_oRes.GetText("HinweisVolumenstromMin", CFRessourcenmanager.EResourceTypes.ResOutputTechnicalData)
        Assert.Equal("Air flow raised to the minimum of 4000 m³/h", String.Format(strHint, "4000"))
    End Sub

    <Fact>
    Public Sub MissingTypeTextFallsBackToNotAvailable()
        m_oRes.SetLanguage("DE")
        Assert.Equal("Nicht verfügbar", m_oRes.GetText("XX", CFRessourcenmanager.EResourceTypes.ResOutputControl))
        Assert.Equal("TechDataXX(DE not found in ressource 'ResOutputTechnicalData')", m_oRes.GetText("TechDataXX", CFRessourcenmanager.EResourceTypes.ResOutputTechnicalData))
    End Sub

    <Fact>
    Public Sub PicturesAreReadUnderMono()
        Assert.NotNull(m_oRes.Image("NA"))
        Assert.NotNull(m_oRes.Image("TW_Pro_200_1"))
        Assert.Null(m_oRes.Image("NoSuchPicture"))
        ' The debug HX tab draws onto its diagram.
        Dim oMgr As New ResourceManager("Milazo.RenteRa.HXDiagram", GetType(CFRessourcenmanager).Assembly)
        Dim oImage As Image = CType(oMgr.GetObject("hxdiagram"), Image)
        Using g As Graphics = Graphics.FromImage(oImage)
            g.DrawLine(Pens.Red, 300, 300, 300, 600)
        End Using
    End Sub

    <Fact>
    Public Sub LanguagesWithoutTextsKeepTheFallback()
        m_oRes.SetLanguage(CFRessourcenmanager.ESprache.Italian)
        Assert.Equal("(?IT)BnBerechnen", m_oRes.GetText("BnBerechnen", CFRessourcenmanager.EResourceTypes.ResText))
        Assert.Equal("(?IT)MP", m_oRes.GetText("MP", CFRessourcenmanager.EResourceTypes.ResOutputOptions))
        ' Dutch has the texts and the specification of the first commit, but no output texts.
        m_oRes.SetLanguage(CFRessourcenmanager.ESprache.Nederlands)
        Assert.Equal("Berechnen", m_oRes.GetText("BnBerechnen", CFRessourcenmanager.EResourceTypes.ResText))
        Assert.Equal("Milazo RenteRa", m_oRes.GetText("_Titel", CFRessourcenmanager.EResourceTypes.ResOutputSpecification))
        Assert.Equal("(?NL)TechDataGtyp", m_oRes.GetText("TechDataGtyp", CFRessourcenmanager.EResourceTypes.ResOutputTechnicalData))
    End Sub

End Class
