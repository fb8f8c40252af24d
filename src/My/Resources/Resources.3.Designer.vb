Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "15.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Class NL_Specification
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Milazo.RenteRa.NL_Specification", GetType(NL_Specification).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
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
        
        '''<summary>
        '''  Looks up a localized string similar to Milazo HK-Select.
        '''</summary>
        Friend Shared ReadOnly Property _Titel() As String
            Get
                Return ResourceManager.GetString("_Titel", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to CC.
        '''</summary>
        Friend Shared ReadOnly Property CC() As String
            Get
                Return ResourceManager.GetString("CC", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to CH.
        '''</summary>
        Friend Shared ReadOnly Property CH() As String
            Get
                Return ResourceManager.GetString("CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to CHC.
        '''</summary>
        Friend Shared ReadOnly Property CHC() As String
            Get
                Return ResourceManager.GetString("CHC", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to CP.
        '''</summary>
        Friend Shared ReadOnly Property CP() As String
            Get
                Return ResourceManager.GetString("CP", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to GV.
        '''</summary>
        Friend Shared ReadOnly Property GV() As String
            Get
                Return ResourceManager.GetString("GV", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to KC.
        '''</summary>
        Friend Shared ReadOnly Property KC() As String
            Get
                Return ResourceManager.GetString("KC", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to KG.
        '''</summary>
        Friend Shared ReadOnly Property KG() As String
            Get
                Return ResourceManager.GetString("KG", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to KH.
        '''</summary>
        Friend Shared ReadOnly Property KH() As String
            Get
                Return ResourceManager.GetString("KH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to KHC.
        '''</summary>
        Friend Shared ReadOnly Property KHC() As String
            Get
                Return ResourceManager.GetString("KHC", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to MC.
        '''</summary>
        Friend Shared ReadOnly Property MC() As String
            Get
                Return ResourceManager.GetString("MC", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to MG.
        '''</summary>
        Friend Shared ReadOnly Property MG() As String
            Get
                Return ResourceManager.GetString("MG", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to MH.
        '''</summary>
        Friend Shared ReadOnly Property MH() As String
            Get
                Return ResourceManager.GetString("MH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to MHC.
        '''</summary>
        Friend Shared ReadOnly Property MHC() As String
            Get
                Return ResourceManager.GetString("MHC", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to MP.
        '''</summary>
        Friend Shared ReadOnly Property MP() As String
            Get
                Return ResourceManager.GetString("MP", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to PV.
        '''</summary>
        Friend Shared ReadOnly Property PV() As String
            Get
                Return ResourceManager.GetString("PV", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to PVC.
        '''</summary>
        Friend Shared ReadOnly Property PVC() As String
            Get
                Return ResourceManager.GetString("PVC", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to PVH.
        '''</summary>
        Friend Shared ReadOnly Property PVH() As String
            Get
                Return ResourceManager.GetString("PVH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to R.
        '''</summary>
        Friend Shared ReadOnly Property R() As String
            Get
                Return ResourceManager.GetString("R", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to RC.
        '''</summary>
        Friend Shared ReadOnly Property RC() As String
            Get
                Return ResourceManager.GetString("RC", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to RG.
        '''</summary>
        Friend Shared ReadOnly Property RG() As String
            Get
                Return ResourceManager.GetString("RG", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to RH.
        '''</summary>
        Friend Shared ReadOnly Property RH() As String
            Get
                Return ResourceManager.GetString("RH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to RHC.
        '''</summary>
        Friend Shared ReadOnly Property RHC() As String
            Get
                Return ResourceManager.GetString("RHC", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to RP.
        '''</summary>
        Friend Shared ReadOnly Property RP() As String
            Get
                Return ResourceManager.GetString("RP", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to SC.
        '''</summary>
        Friend Shared ReadOnly Property SC() As String
            Get
                Return ResourceManager.GetString("SC", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to SH.
        '''</summary>
        Friend Shared ReadOnly Property SH() As String
            Get
                Return ResourceManager.GetString("SH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to SHC.
        '''</summary>
        Friend Shared ReadOnly Property SHC() As String
            Get
                Return ResourceManager.GetString("SHC", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to SP.
        '''</summary>
        Friend Shared ReadOnly Property SP() As String
            Get
                Return ResourceManager.GetString("SP", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to TC.
        '''</summary>
        Friend Shared ReadOnly Property TC() As String
            Get
                Return ResourceManager.GetString("TC", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to TG.
        '''</summary>
        Friend Shared ReadOnly Property TG() As String
            Get
                Return ResourceManager.GetString("TG", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to TH.
        '''</summary>
        Friend Shared ReadOnly Property TH() As String
            Get
                Return ResourceManager.GetString("TH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to THC.
        '''</summary>
        Friend Shared ReadOnly Property THC() As String
            Get
                Return ResourceManager.GetString("THC", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to TP.
        '''</summary>
        Friend Shared ReadOnly Property TP() As String
            Get
                Return ResourceManager.GetString("TP", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to TV.
        '''</summary>
        Friend Shared ReadOnly Property TV() As String
            Get
                Return ResourceManager.GetString("TV", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to TW.
        '''</summary>
        Friend Shared ReadOnly Property TW() As String
            Get
                Return ResourceManager.GetString("TW", resourceCulture)
            End Get
        End Property
    End Class
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "15.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Class NL_Text
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Milazo.RenteRa.NL_Text", GetType(NL_Text).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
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
        
        '''<summary>
        '''  Looks up a localized string similar to NL.
        '''</summary>
        Friend Shared ReadOnly Property _Language() As String
            Get
                Return ResourceManager.GetString("_Language", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Datum.
        '''</summary>
        Friend Shared ReadOnly Property _LanguageDate() As String
            Get
                Return ResourceManager.GetString("_LanguageDate", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to NL.
        '''</summary>
        Friend Shared ReadOnly Property _LanguageDE() As String
            Get
                Return ResourceManager.GetString("_LanguageDE", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to NL.
        '''</summary>
        Friend Shared ReadOnly Property _LanguageEN() As String
            Get
                Return ResourceManager.GetString("_LanguageEN", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to nl_NL.
        '''</summary>
        Friend Shared ReadOnly Property _LanguageISO() As String
            Get
                Return ResourceManager.GetString("_LanguageISO", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Abbrechen.
        '''</summary>
        Friend Shared ReadOnly Property BnAbbrechen() As String
            Get
                Return ResourceManager.GetString("BnAbbrechen", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Berechnen.
        '''</summary>
        Friend Shared ReadOnly Property BnBerechnen() As String
            Get
                Return ResourceManager.GetString("BnBerechnen", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Close.
        '''</summary>
        Friend Shared ReadOnly Property BnClose() As String
            Get
                Return ResourceManager.GetString("BnClose", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Daten in Zwischenablage exportieren.
        '''</summary>
        Friend Shared ReadOnly Property BnExportAllToClipBoard() As String
            Get
                Return ResourceManager.GetString("BnExportAllToClipBoard", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Export Dateien.
        '''</summary>
        Friend Shared ReadOnly Property BnExportFiles() As String
            Get
                Return ResourceManager.GetString("BnExportFiles", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Inhalte in die Zwischenablage kopieren.
        '''</summary>
        Friend Shared ReadOnly Property BnExportToClipBoard() As String
            Get
                Return ResourceManager.GetString("BnExportToClipBoard", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Als DXF-Datei exportieren....
        '''</summary>
        Friend Shared ReadOnly Property BnExportToDXFFile() As String
            Get
                Return ResourceManager.GetString("BnExportToDXFFile", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to OK.
        '''</summary>
        Friend Shared ReadOnly Property BnOK() As String
            Get
                Return ResourceManager.GetString("BnOK", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Reset.
        '''</summary>
        Friend Shared ReadOnly Property BnReset() As String
            Get
                Return ResourceManager.GetString("BnReset", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to PDF anzeigen.
        '''</summary>
        Friend Shared ReadOnly Property BnShowPDF() As String
            Get
                Return ResourceManager.GetString("BnShowPDF", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Standardwerte.
        '''</summary>
        Friend Shared ReadOnly Property BnStandardwerte() As String
            Get
                Return ResourceManager.GetString("BnStandardwerte", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Portfolio freischalten.
        '''</summary>
        Friend Shared ReadOnly Property BnUnlockPortfolio() As String
            Get
                Return ResourceManager.GetString("BnUnlockPortfolio", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Key Prüfung.
        '''</summary>
        Friend Shared ReadOnly Property BnValidateKey() As String
            Get
                Return ResourceManager.GetString("BnValidateKey", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to BIM-Element (Revit).
        '''</summary>
        Friend Shared ReadOnly Property ChkBIM() As String
            Get
                Return ResourceManager.GetString("ChkBIM", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to DXF-Datei (nur bei den Dachventilatoren).
        '''</summary>
        Friend Shared ReadOnly Property ChkDXF() As String
            Get
                Return ResourceManager.GetString("ChkDXF", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to PDF-Datei.
        '''</summary>
        Friend Shared ReadOnly Property ChkPDF() As String
            Get
                Return ResourceManager.GetString("ChkPDF", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Step File.
        '''</summary>
        Friend Shared ReadOnly Property ChkSTP() As String
            Get
                Return ResourceManager.GetString("ChkSTP", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Drehzahl {min}.
        '''</summary>
        Friend Shared ReadOnly Property ColDrehzahl() As String
            Get
                Return ResourceManager.GetString("ColDrehzahl", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Bemerkung.
        '''</summary>
        Friend Shared ReadOnly Property ColHints() As String
            Get
                Return ResourceManager.GetString("ColHints", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Index.
        '''</summary>
        Friend Shared ReadOnly Property ColIndex() As String
            Get
                Return ResourceManager.GetString("ColIndex", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to max. Höhe [m].
        '''</summary>
        Friend Shared ReadOnly Property ColMaxHeight() As String
            Get
                Return ResourceManager.GetString("ColMaxHeight", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to max. Wurfweite [m].
        '''</summary>
        Friend Shared ReadOnly Property ColMaxReach() As String
            Get
                Return ResourceManager.GetString("ColMaxReach", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Anzahl Geräte.
        '''</summary>
        Friend Shared ReadOnly Property ColNmbUnits() As String
            Get
                Return ResourceManager.GetString("ColNmbUnits", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Q Kühl [kW].
        '''</summary>
        Friend Shared ReadOnly Property ColQCool() As String
            Get
                Return ResourceManager.GetString("ColQCool", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Q Heiz [kW].
        '''</summary>
        Friend Shared ReadOnly Property ColQHeat() As String
            Get
                Return ResourceManager.GetString("ColQHeat", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Gerät.
        '''</summary>
        Friend Shared ReadOnly Property ColUnitType() As String
            Get
                Return ResourceManager.GetString("ColUnitType", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Abluftanlagen.
        '''</summary>
        Friend Shared ReadOnly Property EAirHandling_RecirculationUnits() As String
            Get
                Return ResourceManager.GetString("EAirHandling_RecirculationUnits", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Zuluftanlagen.
        '''</summary>
        Friend Shared ReadOnly Property EAirHandling_SupplyAirUnits() As String
            Get
                Return ResourceManager.GetString("EAirHandling_SupplyAirUnits", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Zu- und Abluftanlagen.
        '''</summary>
        Friend Shared ReadOnly Property EAirHandling_SupplyAndExtractingAirHandlingUnits() As String
            Get
                Return ResourceManager.GetString("EAirHandling_SupplyAndExtractingAirHandlingUnits", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Verdampfende Kühlung.
        '''</summary>
        Friend Shared ReadOnly Property EEnergy_AdiabaticCooling() As String
            Get
                Return ResourceManager.GetString("EEnergy_AdiabaticCooling", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Zentralheizung.
        '''</summary>
        Friend Shared ReadOnly Property EEnergy_Central() As String
            Get
                Return ResourceManager.GetString("EEnergy_Central", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Brenner.
        '''</summary>
        Friend Shared ReadOnly Property EEnergy_GasFired() As String
            Get
                Return ResourceManager.GetString("EEnergy_GasFired", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Wärmepumpe.
        '''</summary>
        Friend Shared ReadOnly Property EEnergy_HeatPump() As String
            Get
                Return ResourceManager.GetString("EEnergy_HeatPump", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Prozesslufterhitzung.
        '''</summary>
        Friend Shared ReadOnly Property EEnergy_ProcessVent() As String
            Get
                Return ResourceManager.GetString("EEnergy_ProcessVent", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Drehzahl 1.
        '''</summary>
        Friend Shared ReadOnly Property EFanSpeed_Speed1() As String
            Get
                Return ResourceManager.GetString("EFanSpeed_Speed1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Drehzahl 1 und 2.
        '''</summary>
        Friend Shared ReadOnly Property EFanSpeed_Speed1and2() As String
            Get
                Return ResourceManager.GetString("EFanSpeed_Speed1and2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Drehzahl 2.
        '''</summary>
        Friend Shared ReadOnly Property EFanSpeed_Speed2() As String
            Get
                Return ResourceManager.GetString("EFanSpeed_Speed2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Drehzahl 3.
        '''</summary>
        Friend Shared ReadOnly Property EFanSpeed_Speed3() As String
            Get
                Return ResourceManager.GetString("EFanSpeed_Speed3", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Filter.
        '''</summary>
        Friend Shared ReadOnly Property EFilter_Filter() As String
            Get
                Return ResourceManager.GetString("EFilter_Filter", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Flächenfilter.
        '''</summary>
        Friend Shared ReadOnly Property EFilter_FlatFilter() As String
            Get
                Return ResourceManager.GetString("EFilter_FlatFilter", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Kein Filter.
        '''</summary>
        Friend Shared ReadOnly Property EFilter_None() As String
            Get
                Return ResourceManager.GetString("EFilter_None", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Standard Filter.
        '''</summary>
        Friend Shared ReadOnly Property EFilter_Standard() As String
            Get
                Return ResourceManager.GetString("EFilter_Standard", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Äthylenglykol 0,0%.
        '''</summary>
        Friend Shared ReadOnly Property EMedium_EthyleneGlycol00() As String
            Get
                Return ResourceManager.GetString("EMedium_EthyleneGlycol00", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Äthylenglykol 10,0%.
        '''</summary>
        Friend Shared ReadOnly Property EMedium_EthyleneGlycol10() As String
            Get
                Return ResourceManager.GetString("EMedium_EthyleneGlycol10", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Äthylenglykol 15,0%.
        '''</summary>
        Friend Shared ReadOnly Property EMedium_EthyleneGlycol15() As String
            Get
                Return ResourceManager.GetString("EMedium_EthyleneGlycol15", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Äthylenglykol 20,0%.
        '''</summary>
        Friend Shared ReadOnly Property EMedium_EthyleneGlycol20() As String
            Get
                Return ResourceManager.GetString("EMedium_EthyleneGlycol20", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Äthylenglykol 25,0%.
        '''</summary>
        Friend Shared ReadOnly Property EMedium_EthyleneGlycol25() As String
            Get
                Return ResourceManager.GetString("EMedium_EthyleneGlycol25", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Äthylenglykol 30,0%.
        '''</summary>
        Friend Shared ReadOnly Property EMedium_EthyleneGlycol30() As String
            Get
                Return ResourceManager.GetString("EMedium_EthyleneGlycol30", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Äthylenglykol 35,0%.
        '''</summary>
        Friend Shared ReadOnly Property EMedium_EthyleneGlycol35() As String
            Get
                Return ResourceManager.GetString("EMedium_EthyleneGlycol35", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Äthylenglykol 40,0%.
        '''</summary>
        Friend Shared ReadOnly Property EMedium_EthyleneGlycol40() As String
            Get
                Return ResourceManager.GetString("EMedium_EthyleneGlycol40", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Äthylenglykol 44,0%.
        '''</summary>
        Friend Shared ReadOnly Property EMedium_EthyleneGlycol44() As String
            Get
                Return ResourceManager.GetString("EMedium_EthyleneGlycol44", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Wasser.
        '''</summary>
        Friend Shared ReadOnly Property EMedium_Water() As String
            Get
                Return ResourceManager.GetString("EMedium_Water", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to horizontal.
        '''</summary>
        Friend Shared ReadOnly Property EMounting_Ceiling() As String
            Get
                Return ResourceManager.GetString("EMounting_Ceiling", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to vertikal.
        '''</summary>
        Friend Shared ReadOnly Property EMounting_Wall() As String
            Get
                Return ResourceManager.GetString("EMounting_Wall", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to negatives/ansaugendes Lochfeld.
        '''</summary>
        Friend Shared ReadOnly Property EOrientation_Horizontal() As String
            Get
                Return ResourceManager.GetString("EOrientation_Horizontal", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to positives/ausblasendes Lochfeld.
        '''</summary>
        Friend Shared ReadOnly Property EOrientation_Vertical() As String
            Get
                Return ResourceManager.GetString("EOrientation_Vertical", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Über.
        '''</summary>
        Friend Shared ReadOnly Property FrmAbout() As String
            Get
                Return ResourceManager.GetString("FrmAbout", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Exportieren der Dateien.
        '''</summary>
        Friend Shared ReadOnly Property FrmExportFiles() As String
            Get
                Return ResourceManager.GetString("FrmExportFiles", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Projektdaten.
        '''</summary>
        Friend Shared ReadOnly Property FrmProjectData() As String
            Get
                Return ResourceManager.GetString("FrmProjectData", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Portfolio Preislisten freischalten.
        '''</summary>
        Friend Shared ReadOnly Property FrmUnlockPortfolio() As String
            Get
                Return ResourceManager.GetString("FrmUnlockPortfolio", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Adresse:.
        '''</summary>
        Friend Shared ReadOnly Property GrbAdresse() As String
            Get
                Return ResourceManager.GetString("GrbAdresse", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Bauherr:.
        '''</summary>
        Friend Shared ReadOnly Property GrbBauherr() As String
            Get
                Return ResourceManager.GetString("GrbBauherr", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Exportieren als.
        '''</summary>
        Friend Shared ReadOnly Property GrbFileTypes() As String
            Get
                Return ResourceManager.GetString("GrbFileTypes", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Planer.
        '''</summary>
        Friend Shared ReadOnly Property GrbPlaner() As String
            Get
                Return ResourceManager.GetString("GrbPlaner", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Projekt.
        '''</summary>
        Friend Shared ReadOnly Property GrbProjekt() As String
            Get
                Return ResourceManager.GetString("GrbProjekt", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Ablufttemperatur [°C].
        '''</summary>
        Friend Shared ReadOnly Property LblAblufttemperatur() As String
            Get
                Return ResourceManager.GetString("LblAblufttemperatur", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Ansprechpartner.
        '''</summary>
        Friend Shared ReadOnly Property LblAnsprechpartner() As String
            Get
                Return ResourceManager.GetString("LblAnsprechpartner", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Außenluftmodul.
        '''</summary>
        Friend Shared ReadOnly Property LblAussenluftmodul() As String
            Get
                Return ResourceManager.GetString("LblAussenluftmodul", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Außenlufttemperatur [°C].
        '''</summary>
        Friend Shared ReadOnly Property LblAussenlufttemperatur() As String
            Get
                Return ResourceManager.GetString("LblAussenlufttemperatur", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Datum:.
        '''</summary>
        Friend Shared ReadOnly Property LblDatum() As String
            Get
                Return ResourceManager.GetString("LblDatum", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Drehzahl.
        '''</summary>
        Friend Shared ReadOnly Property LblDrehzahl() As String
            Get
                Return ResourceManager.GetString("LblDrehzahl", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Eff. Volumenstrom [m³/h].
        '''</summary>
        Friend Shared ReadOnly Property LblEffVolumenstrom() As String
            Get
                Return ResourceManager.GetString("LblEffVolumenstrom", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to EMail:.
        '''</summary>
        Friend Shared ReadOnly Property LblEMail() As String
            Get
                Return ResourceManager.GetString("LblEMail", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Fax:.
        '''</summary>
        Friend Shared ReadOnly Property LblFax() As String
            Get
                Return ResourceManager.GetString("LblFax", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Filter.
        '''</summary>
        Friend Shared ReadOnly Property LblFilter() As String
            Get
                Return ResourceManager.GetString("LblFilter", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Firma:.
        '''</summary>
        Friend Shared ReadOnly Property LblFirma() As String
            Get
                Return ResourceManager.GetString("LblFirma", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Geräteauswahl.
        '''</summary>
        Friend Shared ReadOnly Property LblGeraeteauswahl() As String
            Get
                Return ResourceManager.GetString("LblGeraeteauswahl", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Heizfunktion.
        '''</summary>
        Friend Shared ReadOnly Property LblHeizen() As String
            Get
                Return ResourceManager.GetString("LblHeizen", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Hydraulikbaugruppe.
        '''</summary>
        Friend Shared ReadOnly Property LblHydraulikbaugruppe() As String
            Get
                Return ResourceManager.GetString("LblHydraulikbaugruppe", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Information.
        '''</summary>
        Friend Shared ReadOnly Property LblInformation() As String
            Get
                Return ResourceManager.GetString("LblInformation", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Kühlfunktion.
        '''</summary>
        Friend Shared ReadOnly Property LblKuehlen() As String
            Get
                Return ResourceManager.GetString("LblKuehlen", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Land:.
        '''</summary>
        Friend Shared ReadOnly Property LblLand() As String
            Get
                Return ResourceManager.GetString("LblLand", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Medium.
        '''</summary>
        Friend Shared ReadOnly Property LblMedium() As String
            Get
                Return ResourceManager.GetString("LblMedium", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Medium Heizen.
        '''</summary>
        Friend Shared ReadOnly Property LblMediumHeizen() As String
            Get
                Return ResourceManager.GetString("LblMediumHeizen", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Medium Kühlen.
        '''</summary>
        Friend Shared ReadOnly Property LblMediumKuehlen() As String
            Get
                Return ResourceManager.GetString("LblMediumKuehlen", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Min. Außenluftmenge [m³/h].
        '''</summary>
        Friend Shared ReadOnly Property LblMindestAussenluftMenge() As String
            Get
                Return ResourceManager.GetString("LblMindestAussenluftMenge", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Mischluftmodul.
        '''</summary>
        Friend Shared ReadOnly Property LblMischluft() As String
            Get
                Return ResourceManager.GetString("LblMischluft", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Montage.
        '''</summary>
        Friend Shared ReadOnly Property LblMontage() As String
            Get
                Return ResourceManager.GetString("LblMontage", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to nom./vorh. Glykolanteil.
        '''</summary>
        Friend Shared ReadOnly Property LblNominalGlykolAnteil() As String
            Get
                Return ResourceManager.GetString("LblNominalGlykolAnteil", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Nom. Volumenstrom verwenden.
        '''</summary>
        Friend Shared ReadOnly Property LblNominalVolumenstromBenutzen() As String
            Get
                Return ResourceManager.GetString("LblNominalVolumenstromBenutzen", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Ort:.
        '''</summary>
        Friend Shared ReadOnly Property LblOrt() As String
            Get
                Return ResourceManager.GetString("LblOrt", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to PLZ:.
        '''</summary>
        Friend Shared ReadOnly Property LblPLZ() As String
            Get
                Return ResourceManager.GetString("LblPLZ", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Portfolio freischalten.
        '''</summary>
        Friend Shared ReadOnly Property LblPortfolio() As String
            Get
                Return ResourceManager.GetString("LblPortfolio", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Portfolio key eingeben.
        '''</summary>
        Friend Shared ReadOnly Property LblPortfolioKeyEingeben() As String
            Get
                Return ResourceManager.GetString("LblPortfolioKeyEingeben", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Projektname:.
        '''</summary>
        Friend Shared ReadOnly Property LblProjektname() As String
            Get
                Return ResourceManager.GetString("LblProjektname", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Projektnummer:.
        '''</summary>
        Friend Shared ReadOnly Property LblProjektnummer() As String
            Get
                Return ResourceManager.GetString("LblProjektnummer", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Raumlufttemperatur [°C].
        '''</summary>
        Friend Shared ReadOnly Property LblRaumlufttemperatur() As String
            Get
                Return ResourceManager.GetString("LblRaumlufttemperatur", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to rel. Abluftfeuchte [%].
        '''</summary>
        Friend Shared ReadOnly Property LblRelativeAbluftfeuchte() As String
            Get
                Return ResourceManager.GetString("LblRelativeAbluftfeuchte", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to rel. Außenluftfeuchte [%].
        '''</summary>
        Friend Shared ReadOnly Property LblRelativeAussenfeuchte() As String
            Get
                Return ResourceManager.GetString("LblRelativeAussenfeuchte", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to rel. Raumluftfeuchte [%].
        '''</summary>
        Friend Shared ReadOnly Property LblRelativeRaumfeuchte() As String
            Get
                Return ResourceManager.GetString("LblRelativeRaumfeuchte", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Rücklauf.
        '''</summary>
        Friend Shared ReadOnly Property LblRuecklauf() As String
            Get
                Return ResourceManager.GetString("LblRuecklauf", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Schalldämpfer (Außen-/Innenschalldämpfer).
        '''</summary>
        Friend Shared ReadOnly Property LblSchalldaempfer() As String
            Get
                Return ResourceManager.GetString("LblSchalldaempfer", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Schalldämpferbox.
        '''</summary>
        Friend Shared ReadOnly Property LblSchalldaempferAussen() As String
            Get
                Return ResourceManager.GetString("LblSchalldaempferAussen", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Schalldämpferbox.
        '''</summary>
        Friend Shared ReadOnly Property LblSchalldaempferInnen() As String
            Get
                Return ResourceManager.GetString("LblSchalldaempferInnen", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Seehöhe [m].
        '''</summary>
        Friend Shared ReadOnly Property LblSeehoehe() As String
            Get
                Return ResourceManager.GetString("LblSeehoehe", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Gerätetype.
        '''</summary>
        Friend Shared ReadOnly Property LblSelectDevice() As String
            Get
                Return ResourceManager.GetString("LblSelectDevice", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Strasse:.
        '''</summary>
        Friend Shared ReadOnly Property LblStrasse() As String
            Get
                Return ResourceManager.GetString("LblStrasse", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Telefon:.
        '''</summary>
        Friend Shared ReadOnly Property LblTelefon() As String
            Get
                Return ResourceManager.GetString("LblTelefon", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Torbreite:.
        '''</summary>
        Friend Shared ReadOnly Property LblTorbreite() As String
            Get
                Return ResourceManager.GetString("LblTorbreite", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Torhöhe.
        '''</summary>
        Friend Shared ReadOnly Property LblTorhoehe() As String
            Get
                Return ResourceManager.GetString("LblTorhoehe", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Wertebereich.
        '''</summary>
        Friend Shared ReadOnly Property LblValueRange() As String
            Get
                Return ResourceManager.GetString("LblValueRange", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Vereisungsschutz.
        '''</summary>
        Friend Shared ReadOnly Property LblVereisungsschutz() As String
            Get
                Return ResourceManager.GetString("LblVereisungsschutz", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Version:.
        '''</summary>
        Friend Shared ReadOnly Property LblVersion() As String
            Get
                Return ResourceManager.GetString("LblVersion", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Vorlauf.
        '''</summary>
        Friend Shared ReadOnly Property LblVorlauf() As String
            Get
                Return ResourceManager.GetString("LblVorlauf", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Vor/Rücklauf.
        '''</summary>
        Friend Shared ReadOnly Property LblVorRuecklauf() As String
            Get
                Return ResourceManager.GetString("LblVorRuecklauf", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Windgeschwindigkeit.
        '''</summary>
        Friend Shared ReadOnly Property LblWindgeschwindigkeit() As String
            Get
                Return ResourceManager.GetString("LblWindgeschwindigkeit", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to zus. Druckverlust Abluft [Pa].
        '''</summary>
        Friend Shared ReadOnly Property LblZusDruckverlustAbluft() As String
            Get
                Return ResourceManager.GetString("LblZusDruckverlustAbluft", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to zus. Druckverlust Zuluft [Pa].
        '''</summary>
        Friend Shared ReadOnly Property LblZusDruckverlustZuluft() As String
            Get
                Return ResourceManager.GetString("LblZusDruckverlustZuluft", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Eltavent (nur Gasbrennheizung).
        '''</summary>
        Friend Shared ReadOnly Property LblZusRegister() As String
            Get
                Return ResourceManager.GetString("LblZusRegister", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Eltavent nachgeschaltet.
        '''</summary>
        Friend Shared ReadOnly Property LblZusRegisterEL() As String
            Get
                Return ResourceManager.GetString("LblZusRegisterEL", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Datei.
        '''</summary>
        Friend Shared ReadOnly Property MnuDatei() As String
            Get
                Return ResourceManager.GetString("MnuDatei", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Beenden.
        '''</summary>
        Friend Shared ReadOnly Property MnuDateiBeenden() As String
            Get
                Return ResourceManager.GetString("MnuDateiBeenden", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Neues Angebot.
        '''</summary>
        Friend Shared ReadOnly Property MnuDateiNeu() As String
            Get
                Return ResourceManager.GetString("MnuDateiNeu", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Öffnen....
        '''</summary>
        Friend Shared ReadOnly Property MnuDateiOeffnen() As String
            Get
                Return ResourceManager.GetString("MnuDateiOeffnen", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Speichern.
        '''</summary>
        Friend Shared ReadOnly Property MnuDateiSpeichern() As String
            Get
                Return ResourceManager.GetString("MnuDateiSpeichern", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Speichern unter....
        '''</summary>
        Friend Shared ReadOnly Property MnuDateiSpeichernUnter() As String
            Get
                Return ResourceManager.GetString("MnuDateiSpeichernUnter", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Hilfe.
        '''</summary>
        Friend Shared ReadOnly Property MnuHilfe() As String
            Get
                Return ResourceManager.GetString("MnuHilfe", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Benutzerhandbuch.
        '''</summary>
        Friend Shared ReadOnly Property MnuHilfeManual() As String
            Get
                Return ResourceManager.GetString("MnuHilfeManual", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Preise.
        '''</summary>
        Friend Shared ReadOnly Property MnuPreis() As String
            Get
                Return ResourceManager.GetString("MnuPreis", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Preisdatei laden....
        '''</summary>
        Friend Shared ReadOnly Property MnuPreisPreisdateiLaden() As String
            Get
                Return ResourceManager.GetString("MnuPreisPreisdateiLaden", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Verkaufspreise anzeigen.
        '''</summary>
        Friend Shared ReadOnly Property MnuPreisVerkaufspreise() As String
            Get
                Return ResourceManager.GetString("MnuPreisVerkaufspreise", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Projekt.
        '''</summary>
        Friend Shared ReadOnly Property MnuProjekt() As String
            Get
                Return ResourceManager.GetString("MnuProjekt", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Projektdaten....
        '''</summary>
        Friend Shared ReadOnly Property MnuProjektDaten() As String
            Get
                Return ResourceManager.GetString("MnuProjektDaten", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Sprache.
        '''</summary>
        Friend Shared ReadOnly Property MnuSprachen() As String
            Get
                Return ResourceManager.GetString("MnuSprachen", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Deutsch.
        '''</summary>
        Friend Shared ReadOnly Property MnuSprachenDeutsch() As String
            Get
                Return ResourceManager.GetString("MnuSprachenDeutsch", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Englich.
        '''</summary>
        Friend Shared ReadOnly Property MnuSprachenEnglisch() As String
            Get
                Return ResourceManager.GetString("MnuSprachenEnglisch", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Ihre Version ist abgelaufen. Bitte laden Sie eine neue Version aus dem Support-Bereich der Webseite über den Eintrag unter „Hilfe/ÜBER“ herunter.
        '''</summary>
        Friend Shared ReadOnly Property MsgAblaufdatumAbgelaufen() As String
            Get
                Return ResourceManager.GetString("MsgAblaufdatumAbgelaufen", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Soll das Ablaufdatum {0} nicht angezeigt werden?.
        '''</summary>
        Friend Shared ReadOnly Property MsgAblaufdatumWarnung() As String
            Get
                Return ResourceManager.GetString("MsgAblaufdatumWarnung", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Alle Rechte vorbehalten.
        '''</summary>
        Friend Shared ReadOnly Property MsgAboutCopyright() As String
            Get
                Return ResourceManager.GetString("MsgAboutCopyright", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string for the contact line of the about box.
        '''</summary>
        Friend Shared ReadOnly Property MsgAboutEmailundTelefon() As String
            Get
                Return ResourceManager.GetString("MsgAboutEmailundTelefon", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string for the web address of the about box.
        '''</summary>
        Friend Shared ReadOnly Property MsgAboutInternet() As String
            Get
                Return ResourceManager.GetString("MsgAboutInternet", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Die rechtlich verbindlichen Ausführungen entnehmen Sie bitte dem aktuell gültigen Typenblatt.
        '''</summary>
        Friend Shared ReadOnly Property MsgAboutKontakt() As String
            Get
                Return ResourceManager.GetString("MsgAboutKontakt", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Änderungen der technischen Daten, der Ausführung und Ausstattung vorbehalten.
        '''</summary>
        Friend Shared ReadOnly Property MsgAboutTechAenderungen() As String
            Get
                Return ResourceManager.GetString("MsgAboutTechAenderungen", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to HK-Select.
        '''</summary>
        Friend Shared ReadOnly Property MsgAboutTitel() As String
            Get
                Return ResourceManager.GetString("MsgAboutTitel", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Version.
        '''</summary>
        Friend Shared ReadOnly Property MsgAboutVersion() As String
            Get
                Return ResourceManager.GetString("MsgAboutVersion", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Berechnung wurde bereits gestartet.
        '''</summary>
        Friend Shared ReadOnly Property MsgCalulationInProgress() As String
            Get
                Return ResourceManager.GetString("MsgCalulationInProgress", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Die Dokumentation konnte nicht gefunden werden - Bitte prüfen Sie die Installation.
        '''</summary>
        Friend Shared ReadOnly Property MsgDokuNotFound() As String
            Get
                Return ResourceManager.GetString("MsgDokuNotFound", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Fehler beim Erzeugen der Datei.
        '''</summary>
        Friend Shared ReadOnly Property MsgErrorCreateFile() As String
            Get
                Return ResourceManager.GetString("MsgErrorCreateFile", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Warnung während des Lesens der Datei.
        '''</summary>
        Friend Shared ReadOnly Property MsgErrorFileNotFound() As String
            Get
                Return ResourceManager.GetString("MsgErrorFileNotFound", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Warnung während des Ladens der Projektdaten.
        '''</summary>
        Friend Shared ReadOnly Property MsgErrorLoadProject() As String
            Get
                Return ResourceManager.GetString("MsgErrorLoadProject", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Der angegebene Pfad ist nicht gültig!.
        '''</summary>
        Friend Shared ReadOnly Property MsgErrorPath() As String
            Get
                Return ResourceManager.GetString("MsgErrorPath", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Warnung während des Speicherns der Projektdaten.
        '''</summary>
        Friend Shared ReadOnly Property MsgErrorSaveProject() As String
            Get
                Return ResourceManager.GetString("MsgErrorSaveProject", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Warnung während des Öffnens der pdf-Datei.
        '''</summary>
        Friend Shared ReadOnly Property MsgErrorShowDoku() As String
            Get
                Return ResourceManager.GetString("MsgErrorShowDoku", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Die Json-Datei enthält für die Ausgabe der Technischen Daten unzulässige Leerzeichen in einer Konstanten (sollen unterbunden werden).
        '''</summary>
        Friend Shared ReadOnly Property MsgFalscheTempheiz() As String
            Get
                Return ResourceManager.GetString("MsgFalscheTempheiz", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to In der aktuell geladenen Preisdatei sind die Kosten für einen Kühlregister RKC nicht enthalten!.
        '''</summary>
        Friend Shared ReadOnly Property MsgFalscheTempkuehl() As String
            Get
                Return ResourceManager.GetString("MsgFalscheTempkuehl", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Es wurde für die gewählten Parameter Volumenstrom-Temperaturen kein Kombi- bzw. Mischluftgerät gefunden, bitte wählen Sie einen Bereich in der Nähe der angezeigten Vorschläge..
        '''</summary>
        Friend Shared ReadOnly Property MsgKeineLösung() As String
            Get
                Return ResourceManager.GetString("MsgKeineLösung", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Für die gewählten Parameter wurde keine Lösung mit Gerätemontage Decke gefunden..
        '''</summary>
        Friend Shared ReadOnly Property MsgKeineLösungWandmontage() As String
            Get
                Return ResourceManager.GetString("MsgKeineLösungWandmontage", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Diese Funktion ist noch nicht implementiert!.
        '''</summary>
        Friend Shared ReadOnly Property MsgNotImplemented() As String
            Get
                Return ResourceManager.GetString("MsgNotImplemented", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Die PDF-Datei konnte nicht erzeugt werden.
        '''</summary>
        Friend Shared ReadOnly Property MsgPDFNotFound() As String
            Get
                Return ResourceManager.GetString("MsgPDFNotFound", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Die Projektdaten wurden modifiziert. Sollen diese Daten gespeichert werden?.
        '''</summary>
        Friend Shared ReadOnly Property MsgProjektDatenSpeichern() As String
            Get
                Return ResourceManager.GetString("MsgProjektDatenSpeichern", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Fehleingabe in {0} ({1}).
        '''</summary>
        Friend Shared ReadOnly Property MsgUngueltigeEingabe() As String
            Get
                Return ResourceManager.GetString("MsgUngueltigeEingabe", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Die Version der Projektdaten passt nicht zur aktuell geladenen Preisdatei.
        '''</summary>
        Friend Shared ReadOnly Property MsgVersionSaveDatafalsch() As String
            Get
                Return ResourceManager.GetString("MsgVersionSaveDatafalsch", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Es besteht mindestens eine neuere Datenversion, diese könnte überschrieben werden.
        '''
        '''Sollen trotzdem die aktuellen Daten gespeichert werden?.
        '''</summary>
        Friend Shared ReadOnly Property MsgWarningOverwrite() As String
            Get
                Return ResourceManager.GetString("MsgWarningOverwrite", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Ablaufdatum.
        '''</summary>
        Friend Shared ReadOnly Property TitelAblaufdatum() As String
            Get
                Return ResourceManager.GetString("TitelAblaufdatum", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dokumentation nicht gefunden.
        '''</summary>
        Friend Shared ReadOnly Property TitelDokuNotFound() As String
            Get
                Return ResourceManager.GetString("TitelDokuNotFound", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Warnung.
        '''</summary>
        Friend Shared ReadOnly Property TitelErrorShowDoku() As String
            Get
                Return ResourceManager.GetString("TitelErrorShowDoku", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to HK-Select.
        '''</summary>
        Friend Shared ReadOnly Property TitelProgramm() As String
            Get
                Return ResourceManager.GetString("TitelProgramm", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Projektdatem.
        '''</summary>
        Friend Shared ReadOnly Property TitelProjektDatem() As String
            Get
                Return ResourceManager.GetString("TitelProjektDatem", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Daten Prüfung.
        '''</summary>
        Friend Shared ReadOnly Property TitelProjektDatenSpeichern() As String
            Get
                Return ResourceManager.GetString("TitelProjektDatenSpeichern", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Fehlerhafter Pfad!.
        '''</summary>
        Friend Shared ReadOnly Property TitleMsgErrorPath() As String
            Get
                Return ResourceManager.GetString("TitleMsgErrorPath", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Ausschreibungstext.
        '''</summary>
        Friend Shared ReadOnly Property TpAusschreibungstext() As String
            Get
                Return ResourceManager.GetString("TpAusschreibungstext", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Common.
        '''</summary>
        Friend Shared ReadOnly Property TpCommon() As String
            Get
                Return ResourceManager.GetString("TpCommon", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Dimensionen.
        '''</summary>
        Friend Shared ReadOnly Property TpDimensionen() As String
            Get
                Return ResourceManager.GetString("TpDimensionen", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Eingabe.
        '''</summary>
        Friend Shared ReadOnly Property TpEingabe() As String
            Get
                Return ResourceManager.GetString("TpEingabe", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Optionen.
        '''</summary>
        Friend Shared ReadOnly Property TpOptionen() As String
            Get
                Return ResourceManager.GetString("TpOptionen", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to PDF-Datei.
        '''</summary>
        Friend Shared ReadOnly Property TpPDF() As String
            Get
                Return ResourceManager.GetString("TpPDF", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Projektdaten.
        '''</summary>
        Friend Shared ReadOnly Property TpProjektdaten() As String
            Get
                Return ResourceManager.GetString("TpProjektdaten", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Regelung Steuerung.
        '''</summary>
        Friend Shared ReadOnly Property TpRegelungSteuerung() As String
            Get
                Return ResourceManager.GetString("TpRegelungSteuerung", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Technische Daten.
        '''</summary>
        Friend Shared ReadOnly Property TpTechnischeDaten() As String
            Get
                Return ResourceManager.GetString("TpTechnischeDaten", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Gerätespezifisch.
        '''</summary>
        Friend Shared ReadOnly Property TpUnitSpecific() As String
            Get
                Return ResourceManager.GetString("TpUnitSpecific", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
