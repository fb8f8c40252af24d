Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  Eine stark typisierte Ressourcenklasse zum Suchen von lokalisierten Zeichenfolgen usw.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "15.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Class LT_Text
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Gibt die zwischengespeicherte ResourceManager-Instanz zurück, die von dieser Klasse verwendet wird.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Milazo.RenteRa.LT_Text", GetType(LT_Text).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Überschreibt die CurrentUICulture-Eigenschaft des aktuellen Threads für alle
        '''  Ressourcenzuordnungen, die diese stark typisierte Ressourcenklasse verwenden.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend Shared ReadOnly Property _Language() As String
            Get
                Return ResourceManager.GetString("_Language", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _LanguageDate() As String
            Get
                Return ResourceManager.GetString("_LanguageDate", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _LanguageDE() As String
            Get
                Return ResourceManager.GetString("_LanguageDE", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _LanguageEN() As String
            Get
                Return ResourceManager.GetString("_LanguageEN", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _LanguageISO() As String
            Get
                Return ResourceManager.GetString("_LanguageISO", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property BnAbbrechen() As String
            Get
                Return ResourceManager.GetString("BnAbbrechen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property BnBerechnen() As String
            Get
                Return ResourceManager.GetString("BnBerechnen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property BnClose() As String
            Get
                Return ResourceManager.GetString("BnClose", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property BnExportAllToClipBoard() As String
            Get
                Return ResourceManager.GetString("BnExportAllToClipBoard", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property BnExportFiles() As String
            Get
                Return ResourceManager.GetString("BnExportFiles", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property BnExportToClipBoard() As String
            Get
                Return ResourceManager.GetString("BnExportToClipBoard", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property BnExportToDXFFile() As String
            Get
                Return ResourceManager.GetString("BnExportToDXFFile", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property BnOK() As String
            Get
                Return ResourceManager.GetString("BnOK", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property BnReset() As String
            Get
                Return ResourceManager.GetString("BnReset", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property BnShowPDF() As String
            Get
                Return ResourceManager.GetString("BnShowPDF", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property BnStandardwerte() As String
            Get
                Return ResourceManager.GetString("BnStandardwerte", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property BnUnlockPortfolio() As String
            Get
                Return ResourceManager.GetString("BnUnlockPortfolio", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property BnValidateKey() As String
            Get
                Return ResourceManager.GetString("BnValidateKey", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ChkBIM() As String
            Get
                Return ResourceManager.GetString("ChkBIM", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ChkDXF() As String
            Get
                Return ResourceManager.GetString("ChkDXF", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ChkPDF() As String
            Get
                Return ResourceManager.GetString("ChkPDF", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ChkSTP() As String
            Get
                Return ResourceManager.GetString("ChkSTP", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ColDrehzahl() As String
            Get
                Return ResourceManager.GetString("ColDrehzahl", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ColHints() As String
            Get
                Return ResourceManager.GetString("ColHints", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ColIndex() As String
            Get
                Return ResourceManager.GetString("ColIndex", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ColMaxHeight() As String
            Get
                Return ResourceManager.GetString("ColMaxHeight", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ColMaxReach() As String
            Get
                Return ResourceManager.GetString("ColMaxReach", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ColNmbUnits() As String
            Get
                Return ResourceManager.GetString("ColNmbUnits", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ColQCool() As String
            Get
                Return ResourceManager.GetString("ColQCool", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ColQHeat() As String
            Get
                Return ResourceManager.GetString("ColQHeat", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ColUnitType() As String
            Get
                Return ResourceManager.GetString("ColUnitType", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property EAirHandling_RecirculationUnits() As String
            Get
                Return ResourceManager.GetString("EAirHandling_RecirculationUnits", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property EAirHandling_SupplyAirUnits() As String
            Get
                Return ResourceManager.GetString("EAirHandling_SupplyAirUnits", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property EAirHandling_SupplyAndExtractingAirHandlingUnits() As String
            Get
                Return ResourceManager.GetString("EAirHandling_SupplyAndExtractingAirHandlingUnits", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property EEnergy_AdiabaticCooling() As String
            Get
                Return ResourceManager.GetString("EEnergy_AdiabaticCooling", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property EEnergy_Central() As String
            Get
                Return ResourceManager.GetString("EEnergy_Central", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property EEnergy_GasFired() As String
            Get
                Return ResourceManager.GetString("EEnergy_GasFired", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property EEnergy_HeatPump() As String
            Get
                Return ResourceManager.GetString("EEnergy_HeatPump", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property EEnergy_ProcessVent() As String
            Get
                Return ResourceManager.GetString("EEnergy_ProcessVent", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property EFanSpeed_Speed1() As String
            Get
                Return ResourceManager.GetString("EFanSpeed_Speed1", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property EFanSpeed_Speed1and2() As String
            Get
                Return ResourceManager.GetString("EFanSpeed_Speed1and2", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property EFanSpeed_Speed2() As String
            Get
                Return ResourceManager.GetString("EFanSpeed_Speed2", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property EFanSpeed_Speed3() As String
            Get
                Return ResourceManager.GetString("EFanSpeed_Speed3", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property EFilter_Filter() As String
            Get
                Return ResourceManager.GetString("EFilter_Filter", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property EFilter_FlatFilter() As String
            Get
                Return ResourceManager.GetString("EFilter_FlatFilter", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property EFilter_None() As String
            Get
                Return ResourceManager.GetString("EFilter_None", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property EFilter_Standard() As String
            Get
                Return ResourceManager.GetString("EFilter_Standard", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property EMedium_EthyleneGlycol00() As String
            Get
                Return ResourceManager.GetString("EMedium_EthyleneGlycol00", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property EMedium_EthyleneGlycol10() As String
            Get
                Return ResourceManager.GetString("EMedium_EthyleneGlycol10", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property EMedium_EthyleneGlycol15() As String
            Get
                Return ResourceManager.GetString("EMedium_EthyleneGlycol15", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property EMedium_EthyleneGlycol20() As String
            Get
                Return ResourceManager.GetString("EMedium_EthyleneGlycol20", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property EMedium_EthyleneGlycol25() As String
            Get
                Return ResourceManager.GetString("EMedium_EthyleneGlycol25", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property EMedium_EthyleneGlycol30() As String
            Get
                Return ResourceManager.GetString("EMedium_EthyleneGlycol30", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property EMedium_EthyleneGlycol35() As String
            Get
                Return ResourceManager.GetString("EMedium_EthyleneGlycol35", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property EMedium_EthyleneGlycol40() As String
            Get
                Return ResourceManager.GetString("EMedium_EthyleneGlycol40", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property EMedium_EthyleneGlycol44() As String
            Get
                Return ResourceManager.GetString("EMedium_EthyleneGlycol44", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property EMedium_Water() As String
            Get
                Return ResourceManager.GetString("EMedium_Water", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property EMounting_Ceiling() As String
            Get
                Return ResourceManager.GetString("EMounting_Ceiling", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property EMounting_Wall() As String
            Get
                Return ResourceManager.GetString("EMounting_Wall", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property EOrientation_Horizontal() As String
            Get
                Return ResourceManager.GetString("EOrientation_Horizontal", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property EOrientation_Vertical() As String
            Get
                Return ResourceManager.GetString("EOrientation_Vertical", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FrmAbout() As String
            Get
                Return ResourceManager.GetString("FrmAbout", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FrmExportFiles() As String
            Get
                Return ResourceManager.GetString("FrmExportFiles", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FrmProjectData() As String
            Get
                Return ResourceManager.GetString("FrmProjectData", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FrmUnlockPortfolio() As String
            Get
                Return ResourceManager.GetString("FrmUnlockPortfolio", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property GrbAdresse() As String
            Get
                Return ResourceManager.GetString("GrbAdresse", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property GrbBauherr() As String
            Get
                Return ResourceManager.GetString("GrbBauherr", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property GrbFileTypes() As String
            Get
                Return ResourceManager.GetString("GrbFileTypes", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property GrbPlaner() As String
            Get
                Return ResourceManager.GetString("GrbPlaner", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property GrbProjekt() As String
            Get
                Return ResourceManager.GetString("GrbProjekt", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LblAblufttemperatur() As String
            Get
                Return ResourceManager.GetString("LblAblufttemperatur", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LblAnsprechpartner() As String
            Get
                Return ResourceManager.GetString("LblAnsprechpartner", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LblAussenluftmodul() As String
            Get
                Return ResourceManager.GetString("LblAussenluftmodul", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LblAussenlufttemperatur() As String
            Get
                Return ResourceManager.GetString("LblAussenlufttemperatur", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LblDatum() As String
            Get
                Return ResourceManager.GetString("LblDatum", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LblDrehzahl() As String
            Get
                Return ResourceManager.GetString("LblDrehzahl", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LblEffVolumenstrom() As String
            Get
                Return ResourceManager.GetString("LblEffVolumenstrom", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LblEMail() As String
            Get
                Return ResourceManager.GetString("LblEMail", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LblFax() As String
            Get
                Return ResourceManager.GetString("LblFax", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LblFilter() As String
            Get
                Return ResourceManager.GetString("LblFilter", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LblFirma() As String
            Get
                Return ResourceManager.GetString("LblFirma", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LblGeraeteauswahl() As String
            Get
                Return ResourceManager.GetString("LblGeraeteauswahl", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LblHeizen() As String
            Get
                Return ResourceManager.GetString("LblHeizen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LblHydraulikbaugruppe() As String
            Get
                Return ResourceManager.GetString("LblHydraulikbaugruppe", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LblInformation() As String
            Get
                Return ResourceManager.GetString("LblInformation", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LblKuehlen() As String
            Get
                Return ResourceManager.GetString("LblKuehlen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LblLand() As String
            Get
                Return ResourceManager.GetString("LblLand", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LblMedium() As String
            Get
                Return ResourceManager.GetString("LblMedium", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LblMediumHeizen() As String
            Get
                Return ResourceManager.GetString("LblMediumHeizen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LblMediumKuehlen() As String
            Get
                Return ResourceManager.GetString("LblMediumKuehlen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LblMindestAussenluftMenge() As String
            Get
                Return ResourceManager.GetString("LblMindestAussenluftMenge", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LblMischluft() As String
            Get
                Return ResourceManager.GetString("LblMischluft", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LblMontage() As String
            Get
                Return ResourceManager.GetString("LblMontage", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LblNominalGlykolAnteil() As String
            Get
                Return ResourceManager.GetString("LblNominalGlykolAnteil", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LblNominalVolumenstromBenutzen() As String
            Get
                Return ResourceManager.GetString("LblNominalVolumenstromBenutzen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LblOrt() As String
            Get
                Return ResourceManager.GetString("LblOrt", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LblPLZ() As String
            Get
                Return ResourceManager.GetString("LblPLZ", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LblPortfolio() As String
            Get
                Return ResourceManager.GetString("LblPortfolio", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LblPortfolioKeyEingeben() As String
            Get
                Return ResourceManager.GetString("LblPortfolioKeyEingeben", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LblProjektname() As String
            Get
                Return ResourceManager.GetString("LblProjektname", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LblProjektnummer() As String
            Get
                Return ResourceManager.GetString("LblProjektnummer", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LblRaumlufttemperatur() As String
            Get
                Return ResourceManager.GetString("LblRaumlufttemperatur", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LblRelativeAbluftfeuchte() As String
            Get
                Return ResourceManager.GetString("LblRelativeAbluftfeuchte", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LblRelativeAussenfeuchte() As String
            Get
                Return ResourceManager.GetString("LblRelativeAussenfeuchte", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LblRelativeRaumfeuchte() As String
            Get
                Return ResourceManager.GetString("LblRelativeRaumfeuchte", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LblRuecklauf() As String
            Get
                Return ResourceManager.GetString("LblRuecklauf", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LblSchalldaempfer() As String
            Get
                Return ResourceManager.GetString("LblSchalldaempfer", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LblSchalldaempferAussen() As String
            Get
                Return ResourceManager.GetString("LblSchalldaempferAussen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LblSchalldaempferInnen() As String
            Get
                Return ResourceManager.GetString("LblSchalldaempferInnen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LblSeehoehe() As String
            Get
                Return ResourceManager.GetString("LblSeehoehe", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LblSelectDevice() As String
            Get
                Return ResourceManager.GetString("LblSelectDevice", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LblStrasse() As String
            Get
                Return ResourceManager.GetString("LblStrasse", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LblTelefon() As String
            Get
                Return ResourceManager.GetString("LblTelefon", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LblTorbreite() As String
            Get
                Return ResourceManager.GetString("LblTorbreite", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LblTorhoehe() As String
            Get
                Return ResourceManager.GetString("LblTorhoehe", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LblValueRange() As String
            Get
                Return ResourceManager.GetString("LblValueRange", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LblVereisungsschutz() As String
            Get
                Return ResourceManager.GetString("LblVereisungsschutz", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LblVersion() As String
            Get
                Return ResourceManager.GetString("LblVersion", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LblVorlauf() As String
            Get
                Return ResourceManager.GetString("LblVorlauf", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LblVorRuecklauf() As String
            Get
                Return ResourceManager.GetString("LblVorRuecklauf", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LblWindgeschwindigkeit() As String
            Get
                Return ResourceManager.GetString("LblWindgeschwindigkeit", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LblZusDruckverlustAbluft() As String
            Get
                Return ResourceManager.GetString("LblZusDruckverlustAbluft", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LblZusDruckverlustZuluft() As String
            Get
                Return ResourceManager.GetString("LblZusDruckverlustZuluft", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LblZusRegister() As String
            Get
                Return ResourceManager.GetString("LblZusRegister", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LblZusRegisterEL() As String
            Get
                Return ResourceManager.GetString("LblZusRegisterEL", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MnuDatei() As String
            Get
                Return ResourceManager.GetString("MnuDatei", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MnuDateiBeenden() As String
            Get
                Return ResourceManager.GetString("MnuDateiBeenden", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MnuDateiNeu() As String
            Get
                Return ResourceManager.GetString("MnuDateiNeu", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MnuDateiOeffnen() As String
            Get
                Return ResourceManager.GetString("MnuDateiOeffnen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MnuDateiSpeichern() As String
            Get
                Return ResourceManager.GetString("MnuDateiSpeichern", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MnuDateiSpeichernUnter() As String
            Get
                Return ResourceManager.GetString("MnuDateiSpeichernUnter", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MnuHilfe() As String
            Get
                Return ResourceManager.GetString("MnuHilfe", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MnuHilfeManual() As String
            Get
                Return ResourceManager.GetString("MnuHilfeManual", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MnuPreis() As String
            Get
                Return ResourceManager.GetString("MnuPreis", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MnuPreisPreisdateiLaden() As String
            Get
                Return ResourceManager.GetString("MnuPreisPreisdateiLaden", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MnuPreisVerkaufspreise() As String
            Get
                Return ResourceManager.GetString("MnuPreisVerkaufspreise", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MnuProjekt() As String
            Get
                Return ResourceManager.GetString("MnuProjekt", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MnuProjektDaten() As String
            Get
                Return ResourceManager.GetString("MnuProjektDaten", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MnuSprachen() As String
            Get
                Return ResourceManager.GetString("MnuSprachen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MnuSprachenDeutsch() As String
            Get
                Return ResourceManager.GetString("MnuSprachenDeutsch", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MnuSprachenEnglisch() As String
            Get
                Return ResourceManager.GetString("MnuSprachenEnglisch", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MsgAblaufdatumAbgelaufen() As String
            Get
                Return ResourceManager.GetString("MsgAblaufdatumAbgelaufen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MsgAblaufdatumWarnung() As String
            Get
                Return ResourceManager.GetString("MsgAblaufdatumWarnung", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MsgAboutCopyright() As String
            Get
                Return ResourceManager.GetString("MsgAboutCopyright", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MsgAboutEmailundTelefon() As String
            Get
                Return ResourceManager.GetString("MsgAboutEmailundTelefon", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MsgAboutInternet() As String
            Get
                Return ResourceManager.GetString("MsgAboutInternet", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MsgAboutKontakt() As String
            Get
                Return ResourceManager.GetString("MsgAboutKontakt", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MsgAboutTechAenderungen() As String
            Get
                Return ResourceManager.GetString("MsgAboutTechAenderungen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MsgAboutTitel() As String
            Get
                Return ResourceManager.GetString("MsgAboutTitel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MsgAboutVersion() As String
            Get
                Return ResourceManager.GetString("MsgAboutVersion", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MsgCalulationInProgress() As String
            Get
                Return ResourceManager.GetString("MsgCalulationInProgress", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MsgDokuNotFound() As String
            Get
                Return ResourceManager.GetString("MsgDokuNotFound", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MsgErrorCreateFile() As String
            Get
                Return ResourceManager.GetString("MsgErrorCreateFile", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MsgErrorFileNotFound() As String
            Get
                Return ResourceManager.GetString("MsgErrorFileNotFound", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MsgErrorLoadProject() As String
            Get
                Return ResourceManager.GetString("MsgErrorLoadProject", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MsgErrorPath() As String
            Get
                Return ResourceManager.GetString("MsgErrorPath", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MsgErrorSaveProject() As String
            Get
                Return ResourceManager.GetString("MsgErrorSaveProject", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MsgErrorShowDoku() As String
            Get
                Return ResourceManager.GetString("MsgErrorShowDoku", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MsgFalscheTempheiz() As String
            Get
                Return ResourceManager.GetString("MsgFalscheTempheiz", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MsgFalscheTempkuehl() As String
            Get
                Return ResourceManager.GetString("MsgFalscheTempkuehl", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MsgKeineLösung() As String
            Get
                Return ResourceManager.GetString("MsgKeineLösung", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MsgKeineLösungWandmontage() As String
            Get
                Return ResourceManager.GetString("MsgKeineLösungWandmontage", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MsgNotImplemented() As String
            Get
                Return ResourceManager.GetString("MsgNotImplemented", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MsgPDFNotFound() As String
            Get
                Return ResourceManager.GetString("MsgPDFNotFound", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MsgProjektDatenSpeichern() As String
            Get
                Return ResourceManager.GetString("MsgProjektDatenSpeichern", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MsgUngueltigeEingabe() As String
            Get
                Return ResourceManager.GetString("MsgUngueltigeEingabe", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MsgVersionSaveDatafalsch() As String
            Get
                Return ResourceManager.GetString("MsgVersionSaveDatafalsch", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MsgWarningOverwrite() As String
            Get
                Return ResourceManager.GetString("MsgWarningOverwrite", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property TitelAblaufdatum() As String
            Get
                Return ResourceManager.GetString("TitelAblaufdatum", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property TitelDokuNotFound() As String
            Get
                Return ResourceManager.GetString("TitelDokuNotFound", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property TitelErrorShowDoku() As String
            Get
                Return ResourceManager.GetString("TitelErrorShowDoku", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property TitelProgramm() As String
            Get
                Return ResourceManager.GetString("TitelProgramm", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property TitelProjektDatem() As String
            Get
                Return ResourceManager.GetString("TitelProjektDatem", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property TitelProjektDatenSpeichern() As String
            Get
                Return ResourceManager.GetString("TitelProjektDatenSpeichern", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property TitleMsgErrorPath() As String
            Get
                Return ResourceManager.GetString("TitleMsgErrorPath", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property TpAusschreibungstext() As String
            Get
                Return ResourceManager.GetString("TpAusschreibungstext", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property TpCommon() As String
            Get
                Return ResourceManager.GetString("TpCommon", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property TpDimensionen() As String
            Get
                Return ResourceManager.GetString("TpDimensionen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property TpEingabe() As String
            Get
                Return ResourceManager.GetString("TpEingabe", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property TpOptionen() As String
            Get
                Return ResourceManager.GetString("TpOptionen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property TpPDF() As String
            Get
                Return ResourceManager.GetString("TpPDF", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property TpProjektdaten() As String
            Get
                Return ResourceManager.GetString("TpProjektdaten", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property TpRegelungSteuerung() As String
            Get
                Return ResourceManager.GetString("TpRegelungSteuerung", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property TpTechnischeDaten() As String
            Get
                Return ResourceManager.GetString("TpTechnischeDaten", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property TpUnitSpecific() As String
            Get
                Return ResourceManager.GetString("TpUnitSpecific", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
