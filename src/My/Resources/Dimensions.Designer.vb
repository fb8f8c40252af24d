Namespace My.Resources
    
    '''<summary>
    '''   Eine stark typisierte Ressourcenklasse zum Suchen von lokalisierten Zeichenfolgen usw.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "15.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Class Dimensions
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        Friend Sub New()
            MyBase.New()
        End Sub
        
        '''<summary>
        '''   Gibt die zwischengespeicherte ResourceManager-Instanz zurück, die von dieser Klasse verwendet wird.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Milazo.RenteRa.Dimensions", GetType(Dimensions).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''   Überschreibt die CurrentUICulture-Eigenschaft des aktuellen Threads für alle
        '''   Ressourcenzuordnungen, die diese stark typisierte Ressourcenklasse verwenden.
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
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property CC_6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CC_6", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property CC_9() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CC_9", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property CH_6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CH_6", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property CH_9() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CH_9", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property CHC_6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CHC_6", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property CHC_9() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CHC_9", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property CP_6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CP_6", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property CP_6P() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CP_6P", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property CP_9() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CP_9", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property CP_9P() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CP_9P", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property CP_9Q() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CP_9Q", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property DHV_NHV_6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DHV_NHV_6", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property DHV_NHV_9() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DHV_NHV_9", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property DKV_6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DKV_6", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property DKV_9_C() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DKV_9_C", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property DKV_9_D() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DKV_9_D", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property GA_9_60() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GA_9_60", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property GV_3_30() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GV_3_30", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property GV_5_50() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GV_5_50", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property MilazoLogo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MilazoLogo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property KC_6C_K1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("KC_6C_K1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property KC_9C_K1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("KC_9C_K1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property KC_9D_K1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("KC_9D_K1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property KG_9Z_K1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("KG_9Z_K1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property KH_6A_B_C_K1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("KH_6A_B_C_K1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property KH_9A_B_C_K1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("KH_9A_B_C_K1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property KHC_6AC_BC_CC_K1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("KHC_6AC_BC_CC_K1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property KHC_9AC_BC_CC_K1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("KHC_9AC_BC_CC_K1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property KHC_9AD_BD_CD_K1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("KHC_9AD_BD_CD_K1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property LHW_11_F00_F25_F50() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LHW_11_F00_F25_F50", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property LHW_9_F00_F25_F50() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LHW_9_F00_F25_F50", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property LKW_11_F00_F25_F50() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LKW_11_F00_F25_F50", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property LKW_9_F00_F25_F50() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LKW_9_F00_F25_F50", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property MC_6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MC_6", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property MC_9C() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MC_9C", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property MC_9D() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MC_9D", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property MG_6F() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MG_6F", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property MG_9H() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MG_9H", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property MH_6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MH_6", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property MH_9() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MH_9", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property MHC_6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MHC_6", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property MHC_9ABC_C() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MHC_9ABC_C", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property MHC_9ABC_D() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MHC_9ABC_D", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property MK_6_C() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MK_6_C", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property MK_9_C() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MK_9_C", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property MK_9_D() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MK_9_D", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property MP_6J_L() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MP_6J_L", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property MP_6P() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MP_6P", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property MP_9L() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MP_9L", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property MP_9N() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MP_9N", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property MP_9P() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MP_9P", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property MP_9Q() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MP_9Q", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property NA() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NA", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property PV_10_ABC_K1_AH() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PV_10_ABC_K1_AH", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property PV_10_ABC_K1_AS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PV_10_ABC_K1_AS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property R_6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("R_6", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property R_9() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("R_9", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property RC_6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RC_6", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property RC_9_C() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RC_9_C", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property RC_9_D() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RC_9_D", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property RG_9Z_K1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RG_9Z_K1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property RH_6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RH_6", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property RH_9_C() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RH_9_C", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property RH_9_D() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RH_9_D", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property RHC_6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RHC_6", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property RHC_9_BC_C() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RHC_9_BC_C", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property RHC_9_BC_D() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RHC_9_BC_D", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property RHC_9_D_C() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RHC_9_D_C", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property RHC_9_D_D() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RHC_9_D_D", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property RP_6J() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RP_6J", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property RP_6L() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RP_6L", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property RP_6P() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RP_6P", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property RP_9L() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RP_9L", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property RP_9N() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RP_9N", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property RP_9P() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RP_9P", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property RP_9Q() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RP_9Q", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property SC_6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SC_6", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property SC_9() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SC_9", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property SH_6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SH_6", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property SH_9() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SH_9", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property SHC_6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SHC_6", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property SHC_9() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SHC_9", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property SP_6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SP_6", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property SP_6P() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SP_6P", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property SP_9() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SP_9", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property SP_9P() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SP_9P", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property SP_9Q() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SP_9Q", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property TC_6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TC_6", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property TC_9C() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TC_9C", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property TC_9D() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TC_9D", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property TG_6F() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TG_6F", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property TG_9H() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TG_9H", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property TH_6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TH_6", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property TH_9() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TH_9", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property THC_6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("THC_6", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property THC_9AC_BC_CC() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("THC_9AC_BC_CC", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property THC_9AD_BD_CD() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("THC_9AD_BD_CD", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property TP_6J_L() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TP_6J_L", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property TP_6P() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TP_6P", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property TP_9L() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TP_9L", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property TP_9N() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TP_9N", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property TP_9P() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TP_9P", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property TP_9Q() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TP_9Q", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property TV_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TV_2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property TV_4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TV_4", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property TV_5() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TV_5", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property TW_Pro_150_0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TW_Pro_150_0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property TW_Pro_150_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TW_Pro_150_1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property TW_Pro_150_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TW_Pro_150_2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property TW_Pro_200_0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TW_Pro_200_0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property TW_Pro_200_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TW_Pro_200_1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''   Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property TW_Pro_200_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TW_Pro_200_2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Class
End Namespace
