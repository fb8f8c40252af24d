Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "15.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Class HXDiagram

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        Friend Sub New()
            MyBase.New()
        End Sub

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Milazo.RenteRa.HXDiagram", GetType(HXDiagram).Assembly)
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
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property hxdiagram() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("hxdiagram", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Class

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "15.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Class BG_Specification

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        Friend Sub New()
            MyBase.New()
        End Sub

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Milazo.RenteRa.BG_Specification", GetType(BG_Specification).Assembly)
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

        Friend Shared ReadOnly Property _Titel() As String
            Get
                Return ResourceManager.GetString("_Titel", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CC() As String
            Get
                Return ResourceManager.GetString("CC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CH() As String
            Get
                Return ResourceManager.GetString("CH", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CHC() As String
            Get
                Return ResourceManager.GetString("CHC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CP() As String
            Get
                Return ResourceManager.GetString("CP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property GV() As String
            Get
                Return ResourceManager.GetString("GV", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property KC() As String
            Get
                Return ResourceManager.GetString("KC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property KG() As String
            Get
                Return ResourceManager.GetString("KG", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property KH() As String
            Get
                Return ResourceManager.GetString("KH", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property KHC() As String
            Get
                Return ResourceManager.GetString("KHC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MC() As String
            Get
                Return ResourceManager.GetString("MC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MG() As String
            Get
                Return ResourceManager.GetString("MG", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MH() As String
            Get
                Return ResourceManager.GetString("MH", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MHC() As String
            Get
                Return ResourceManager.GetString("MHC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MP() As String
            Get
                Return ResourceManager.GetString("MP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PV() As String
            Get
                Return ResourceManager.GetString("PV", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PVC() As String
            Get
                Return ResourceManager.GetString("PVC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PVH() As String
            Get
                Return ResourceManager.GetString("PVH", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property R() As String
            Get
                Return ResourceManager.GetString("R", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RC() As String
            Get
                Return ResourceManager.GetString("RC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RG() As String
            Get
                Return ResourceManager.GetString("RG", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RH() As String
            Get
                Return ResourceManager.GetString("RH", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RHC() As String
            Get
                Return ResourceManager.GetString("RHC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RP() As String
            Get
                Return ResourceManager.GetString("RP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SC() As String
            Get
                Return ResourceManager.GetString("SC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SH() As String
            Get
                Return ResourceManager.GetString("SH", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SHC() As String
            Get
                Return ResourceManager.GetString("SHC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SP() As String
            Get
                Return ResourceManager.GetString("SP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TC() As String
            Get
                Return ResourceManager.GetString("TC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TG() As String
            Get
                Return ResourceManager.GetString("TG", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TH() As String
            Get
                Return ResourceManager.GetString("TH", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property THC() As String
            Get
                Return ResourceManager.GetString("THC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TP() As String
            Get
                Return ResourceManager.GetString("TP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TV() As String
            Get
                Return ResourceManager.GetString("TV", resourceCulture)
            End Get
        End Property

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
    Friend Class CS_Control

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        Friend Sub New()
            MyBase.New()
        End Sub

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Milazo.RenteRa.CS_Control", GetType(CS_Control).Assembly)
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

        Friend Shared ReadOnly Property _Titel() As String
            Get
                Return ResourceManager.GetString("_Titel", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CC() As String
            Get
                Return ResourceManager.GetString("CC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CH() As String
            Get
                Return ResourceManager.GetString("CH", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CHC() As String
            Get
                Return ResourceManager.GetString("CHC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CP() As String
            Get
                Return ResourceManager.GetString("CP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property GV() As String
            Get
                Return ResourceManager.GetString("GV", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property KC() As String
            Get
                Return ResourceManager.GetString("KC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property KG() As String
            Get
                Return ResourceManager.GetString("KG", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property KH() As String
            Get
                Return ResourceManager.GetString("KH", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property KHC() As String
            Get
                Return ResourceManager.GetString("KHC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MC() As String
            Get
                Return ResourceManager.GetString("MC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MG() As String
            Get
                Return ResourceManager.GetString("MG", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MH() As String
            Get
                Return ResourceManager.GetString("MH", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MHC() As String
            Get
                Return ResourceManager.GetString("MHC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MP() As String
            Get
                Return ResourceManager.GetString("MP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PV() As String
            Get
                Return ResourceManager.GetString("PV", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PVC() As String
            Get
                Return ResourceManager.GetString("PVC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PVH() As String
            Get
                Return ResourceManager.GetString("PVH", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property R() As String
            Get
                Return ResourceManager.GetString("R", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RC() As String
            Get
                Return ResourceManager.GetString("RC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RG() As String
            Get
                Return ResourceManager.GetString("RG", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RH() As String
            Get
                Return ResourceManager.GetString("RH", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RHC() As String
            Get
                Return ResourceManager.GetString("RHC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RP() As String
            Get
                Return ResourceManager.GetString("RP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SC() As String
            Get
                Return ResourceManager.GetString("SC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SH() As String
            Get
                Return ResourceManager.GetString("SH", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SHC() As String
            Get
                Return ResourceManager.GetString("SHC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SP() As String
            Get
                Return ResourceManager.GetString("SP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TC() As String
            Get
                Return ResourceManager.GetString("TC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TG() As String
            Get
                Return ResourceManager.GetString("TG", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TH() As String
            Get
                Return ResourceManager.GetString("TH", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property THC() As String
            Get
                Return ResourceManager.GetString("THC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TP() As String
            Get
                Return ResourceManager.GetString("TP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TV() As String
            Get
                Return ResourceManager.GetString("TV", resourceCulture)
            End Get
        End Property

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
    Friend Class CS_Options

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        Friend Sub New()
            MyBase.New()
        End Sub

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Milazo.RenteRa.CS_Options", GetType(CS_Options).Assembly)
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

        Friend Shared ReadOnly Property _Titel() As String
            Get
                Return ResourceManager.GetString("_Titel", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CC() As String
            Get
                Return ResourceManager.GetString("CC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CH() As String
            Get
                Return ResourceManager.GetString("CH", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CHC() As String
            Get
                Return ResourceManager.GetString("CHC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CP() As String
            Get
                Return ResourceManager.GetString("CP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property GV() As String
            Get
                Return ResourceManager.GetString("GV", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property KC() As String
            Get
                Return ResourceManager.GetString("KC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property KG() As String
            Get
                Return ResourceManager.GetString("KG", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property KH() As String
            Get
                Return ResourceManager.GetString("KH", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property KHC() As String
            Get
                Return ResourceManager.GetString("KHC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MC() As String
            Get
                Return ResourceManager.GetString("MC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MG() As String
            Get
                Return ResourceManager.GetString("MG", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MH() As String
            Get
                Return ResourceManager.GetString("MH", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MHC() As String
            Get
                Return ResourceManager.GetString("MHC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MP() As String
            Get
                Return ResourceManager.GetString("MP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PV() As String
            Get
                Return ResourceManager.GetString("PV", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PVC() As String
            Get
                Return ResourceManager.GetString("PVC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PVH() As String
            Get
                Return ResourceManager.GetString("PVH", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property R() As String
            Get
                Return ResourceManager.GetString("R", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RC() As String
            Get
                Return ResourceManager.GetString("RC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RG() As String
            Get
                Return ResourceManager.GetString("RG", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RH() As String
            Get
                Return ResourceManager.GetString("RH", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RHC() As String
            Get
                Return ResourceManager.GetString("RHC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RP() As String
            Get
                Return ResourceManager.GetString("RP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SC() As String
            Get
                Return ResourceManager.GetString("SC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SH() As String
            Get
                Return ResourceManager.GetString("SH", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SHC() As String
            Get
                Return ResourceManager.GetString("SHC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SP() As String
            Get
                Return ResourceManager.GetString("SP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TC() As String
            Get
                Return ResourceManager.GetString("TC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TG() As String
            Get
                Return ResourceManager.GetString("TG", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TH() As String
            Get
                Return ResourceManager.GetString("TH", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property THC() As String
            Get
                Return ResourceManager.GetString("THC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TP() As String
            Get
                Return ResourceManager.GetString("TP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TV() As String
            Get
                Return ResourceManager.GetString("TV", resourceCulture)
            End Get
        End Property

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
    Friend Class CS_Specification

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        Friend Sub New()
            MyBase.New()
        End Sub

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Milazo.RenteRa.CS_Specification", GetType(CS_Specification).Assembly)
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

        Friend Shared ReadOnly Property _Titel() As String
            Get
                Return ResourceManager.GetString("_Titel", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CC() As String
            Get
                Return ResourceManager.GetString("CC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CH() As String
            Get
                Return ResourceManager.GetString("CH", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CHC() As String
            Get
                Return ResourceManager.GetString("CHC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CP() As String
            Get
                Return ResourceManager.GetString("CP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property GV() As String
            Get
                Return ResourceManager.GetString("GV", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property KC() As String
            Get
                Return ResourceManager.GetString("KC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property KG() As String
            Get
                Return ResourceManager.GetString("KG", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property KH() As String
            Get
                Return ResourceManager.GetString("KH", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property KHC() As String
            Get
                Return ResourceManager.GetString("KHC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MC() As String
            Get
                Return ResourceManager.GetString("MC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MG() As String
            Get
                Return ResourceManager.GetString("MG", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MH() As String
            Get
                Return ResourceManager.GetString("MH", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MHC() As String
            Get
                Return ResourceManager.GetString("MHC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MP() As String
            Get
                Return ResourceManager.GetString("MP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PV() As String
            Get
                Return ResourceManager.GetString("PV", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PVC() As String
            Get
                Return ResourceManager.GetString("PVC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PVH() As String
            Get
                Return ResourceManager.GetString("PVH", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property R() As String
            Get
                Return ResourceManager.GetString("R", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RC() As String
            Get
                Return ResourceManager.GetString("RC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RG() As String
            Get
                Return ResourceManager.GetString("RG", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RH() As String
            Get
                Return ResourceManager.GetString("RH", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RHC() As String
            Get
                Return ResourceManager.GetString("RHC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RP() As String
            Get
                Return ResourceManager.GetString("RP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SC() As String
            Get
                Return ResourceManager.GetString("SC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SH() As String
            Get
                Return ResourceManager.GetString("SH", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SHC() As String
            Get
                Return ResourceManager.GetString("SHC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SP() As String
            Get
                Return ResourceManager.GetString("SP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TC() As String
            Get
                Return ResourceManager.GetString("TC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TG() As String
            Get
                Return ResourceManager.GetString("TG", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TH() As String
            Get
                Return ResourceManager.GetString("TH", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property THC() As String
            Get
                Return ResourceManager.GetString("THC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TP() As String
            Get
                Return ResourceManager.GetString("TP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TV() As String
            Get
                Return ResourceManager.GetString("TV", resourceCulture)
            End Get
        End Property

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
    Friend Class CS_Units

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        Friend Sub New()
            MyBase.New()
        End Sub

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Milazo.RenteRa.CS_Units", GetType(CS_Units).Assembly)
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

        Friend Shared ReadOnly Property E_Druck() As String
            Get
                Return ResourceManager.GetString("E_Druck", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property E_Druck_1000() As String
            Get
                Return ResourceManager.GetString("E_Druck_1000", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property E_Euro() As String
            Get
                Return ResourceManager.GetString("E_Euro", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property E_Flaeche() As String
            Get
                Return ResourceManager.GetString("E_Flaeche", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property E_Frequenz() As String
            Get
                Return ResourceManager.GetString("E_Frequenz", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property E_Geschwindigkeit() As String
            Get
                Return ResourceManager.GetString("E_Geschwindigkeit", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property E_Gewicht() As String
            Get
                Return ResourceManager.GetString("E_Gewicht", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property E_Laenge() As String
            Get
                Return ResourceManager.GetString("E_Laenge", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property E_Leistung1000() As String
            Get
                Return ResourceManager.GetString("E_Leistung1000", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property E_LeistungProFlaeche() As String
            Get
                Return ResourceManager.GetString("E_LeistungProFlaeche", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property E_Mkondens() As String
            Get
                Return ResourceManager.GetString("E_Mkondens", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property E_Mwasser() As String
            Get
                Return ResourceManager.GetString("E_Mwasser", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property E_Prozent() As String
            Get
                Return ResourceManager.GetString("E_Prozent", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property E_RFeuchte() As String
            Get
                Return ResourceManager.GetString("E_RFeuchte", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property E_Schall() As String
            Get
                Return ResourceManager.GetString("E_Schall", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property E_Spannung() As String
            Get
                Return ResourceManager.GetString("E_Spannung", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property E_Strom() As String
            Get
                Return ResourceManager.GetString("E_Strom", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property E_Temperatur() As String
            Get
                Return ResourceManager.GetString("E_Temperatur", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property E_Volumenstrom() As String
            Get
                Return ResourceManager.GetString("E_Volumenstrom", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property E_Wasser() As String
            Get
                Return ResourceManager.GetString("E_Wasser", resourceCulture)
            End Get
        End Property
    End Class

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "15.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Class HR_Control

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        Friend Sub New()
            MyBase.New()
        End Sub

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Milazo.RenteRa.HR_Control", GetType(HR_Control).Assembly)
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

        Friend Shared ReadOnly Property _Titel() As String
            Get
                Return ResourceManager.GetString("_Titel", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CC() As String
            Get
                Return ResourceManager.GetString("CC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CH() As String
            Get
                Return ResourceManager.GetString("CH", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CHC() As String
            Get
                Return ResourceManager.GetString("CHC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CP() As String
            Get
                Return ResourceManager.GetString("CP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property GV() As String
            Get
                Return ResourceManager.GetString("GV", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property KC() As String
            Get
                Return ResourceManager.GetString("KC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property KG() As String
            Get
                Return ResourceManager.GetString("KG", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property KH() As String
            Get
                Return ResourceManager.GetString("KH", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property KHC() As String
            Get
                Return ResourceManager.GetString("KHC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MC() As String
            Get
                Return ResourceManager.GetString("MC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MG() As String
            Get
                Return ResourceManager.GetString("MG", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MH() As String
            Get
                Return ResourceManager.GetString("MH", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MHC() As String
            Get
                Return ResourceManager.GetString("MHC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MP() As String
            Get
                Return ResourceManager.GetString("MP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PV() As String
            Get
                Return ResourceManager.GetString("PV", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PVC() As String
            Get
                Return ResourceManager.GetString("PVC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PVH() As String
            Get
                Return ResourceManager.GetString("PVH", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property R() As String
            Get
                Return ResourceManager.GetString("R", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RC() As String
            Get
                Return ResourceManager.GetString("RC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RG() As String
            Get
                Return ResourceManager.GetString("RG", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RH() As String
            Get
                Return ResourceManager.GetString("RH", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RHC() As String
            Get
                Return ResourceManager.GetString("RHC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RP() As String
            Get
                Return ResourceManager.GetString("RP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SC() As String
            Get
                Return ResourceManager.GetString("SC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SH() As String
            Get
                Return ResourceManager.GetString("SH", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SHC() As String
            Get
                Return ResourceManager.GetString("SHC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SP() As String
            Get
                Return ResourceManager.GetString("SP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TC() As String
            Get
                Return ResourceManager.GetString("TC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TG() As String
            Get
                Return ResourceManager.GetString("TG", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TH() As String
            Get
                Return ResourceManager.GetString("TH", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property THC() As String
            Get
                Return ResourceManager.GetString("THC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TP() As String
            Get
                Return ResourceManager.GetString("TP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TV() As String
            Get
                Return ResourceManager.GetString("TV", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TW() As String
            Get
                Return ResourceManager.GetString("TW", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
