Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  Eine stark typisierte Ressourcenklasse zum Suchen von lokalisierten Zeichenfolgen usw.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "15.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Class NL_Units
        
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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Milazo.RenteRa.NL_Units", GetType(NL_Units).Assembly)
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
End Namespace
