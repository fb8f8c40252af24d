''' <summary>
''' Dialog that edits the project data: the project and the addresses of the customer, the owner
''' and the planner. OK and Cancel close it; only the caller takes GetProjectData on OK.
''' </summary>
Public Class FProjectData

    Private Sub FProjectData_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CHelper.UpdateLanguage(Me)
        ' Group boxes are no ILanguage controls, so their texts are set here.
        grbProjekt.Text = CFRessourcenmanager.GetInstance.GetText("GrbProjekt", CFRessourcenmanager.EResourceTypes.ResText)
        grbKunde.Text = CFRessourcenmanager.GetInstance.GetText("GrbAdresse", CFRessourcenmanager.EResourceTypes.ResText)
        grbBauherr.Text = CFRessourcenmanager.GetInstance.GetText("GrbBauherr", CFRessourcenmanager.EResourceTypes.ResText)
        grbPlaner.Text = CFRessourcenmanager.GetInstance.GetText("GrbPlaner", CFRessourcenmanager.EResourceTypes.ResText)
    End Sub

    ''' <summary>
    ''' Shows the given data. The object itself is not kept, so Cancel leaves it unchanged.
    ''' </summary>
    Public Sub SetProjectData(ByVal i_oProjectData As CFProjectData)
        txtProjektName.Text = i_oProjectData.ProjektInfo.Name
        txtProjektNummer.Text = i_oProjectData.ProjektInfo.Nummer
        txtProjektDatum.Text = i_oProjectData.ProjektInfo.Datum
        txtProjektInformation.Text = i_oProjectData.ProjektInfo.Information
        SetAdresse(i_oProjectData.Kunde, txtKundeFirma, txtKundeAnsprechpartner, txtKundeStrasse, txtKundePLZ, txtKundeOrt, txtKundeLand, txtKundeTelefon, txtKundeFax, txtKundeEmail)
        SetAdresse(i_oProjectData.Bauherr, txtBauherrFirma, txtBauherrAnsprechpartner, txtBauherrStrasse, txtBauherrPLZ, txtBauherrOrt, txtBauherrLand, txtBauherrTelefon, txtBauherrFax, txtBauherrEmail)
        SetAdresse(i_oProjectData.Planer, txtPlanerFirma, txtPlanerAnsprechpartner, txtPlanerStrasse, txtPlanerPLZ, txtPlanerOrt, txtPlanerLand, txtPlanerTelefon, txtPlanerFax, txtPlanerEmail)
    End Sub

    ''' <summary>
    ''' A new object with the texts as they stand in the dialog.
    ''' </summary>
    Public Function GetProjectData() As CFProjectData
        Dim oProjectData As New CFProjectData
        oProjectData.ProjektInfo.Name = txtProjektName.Text
        oProjectData.ProjektInfo.Nummer = txtProjektNummer.Text
        oProjectData.ProjektInfo.Datum = txtProjektDatum.Text
        oProjectData.ProjektInfo.Information = txtProjektInformation.Text
        GetAdresse(oProjectData.Kunde, txtKundeFirma, txtKundeAnsprechpartner, txtKundeStrasse, txtKundePLZ, txtKundeOrt, txtKundeLand, txtKundeTelefon, txtKundeFax, txtKundeEmail)
        GetAdresse(oProjectData.Bauherr, txtBauherrFirma, txtBauherrAnsprechpartner, txtBauherrStrasse, txtBauherrPLZ, txtBauherrOrt, txtBauherrLand, txtBauherrTelefon, txtBauherrFax, txtBauherrEmail)
        GetAdresse(oProjectData.Planer, txtPlanerFirma, txtPlanerAnsprechpartner, txtPlanerStrasse, txtPlanerPLZ, txtPlanerOrt, txtPlanerLand, txtPlanerTelefon, txtPlanerFax, txtPlanerEmail)
        Return oProjectData
    End Function

    ''' <summary>
    ''' The text boxes come in the field order of CFProjectData.CAdresse.
    ''' </summary>
    Private Shared Sub SetAdresse(ByVal i_oAdresse As CFProjectData.CAdresse, ByVal ParamArray i_arBoxes() As TextBox)
        i_arBoxes(0).Text = i_oAdresse.Firma
        i_arBoxes(1).Text = i_oAdresse.Ansprechpartner
        i_arBoxes(2).Text = i_oAdresse.Strasse
        i_arBoxes(3).Text = i_oAdresse.PLZ
        i_arBoxes(4).Text = i_oAdresse.Ort
        i_arBoxes(5).Text = i_oAdresse.Land
        i_arBoxes(6).Text = i_oAdresse.Telefon
        i_arBoxes(7).Text = i_oAdresse.Fax
        i_arBoxes(8).Text = i_oAdresse.Email
    End Sub

    Private Shared Sub GetAdresse(ByVal o_oAdresse As CFProjectData.CAdresse, ByVal ParamArray i_arBoxes() As TextBox)
        o_oAdresse.Firma = i_arBoxes(0).Text
        o_oAdresse.Ansprechpartner = i_arBoxes(1).Text
        o_oAdresse.Strasse = i_arBoxes(2).Text
        o_oAdresse.PLZ = i_arBoxes(3).Text
        o_oAdresse.Ort = i_arBoxes(4).Text
        o_oAdresse.Land = i_arBoxes(5).Text
        o_oAdresse.Telefon = i_arBoxes(6).Text
        o_oAdresse.Fax = i_arBoxes(7).Text
        o_oAdresse.Email = i_arBoxes(8).Text
    End Sub

End Class
