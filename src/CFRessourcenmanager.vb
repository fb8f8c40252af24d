' Loads localized strings and dimension images from resources embedded in the assembly, through
' one shared instance obtained from GetInstance. Selecting a language rebuilds one ResourceManager
' per text kind from the language's two-letter code and raises LanguageChanged so listeners can
' refresh. GetText picks the manager by resource type and turns missing keys or failing lookups
' into marker strings instead of exceptions. Images come from a single resource set that does not
' change with the language, and ResizeBild scales an image to a target width.
Imports System.Resources
Imports System.Reflection

Public Class CFRessourcenmanager

    ''' <summary>
    ''' ResImgage has no case in GetText, so asking for it there yields the "(?DE)id" style marker.
    ''' Images are read through Image instead.
    ''' </summary>
    Public Enum EResourceTypes
        ResOutputControl
        ResOutputDimensions
        ResOutputInputData
        ResOutputOptions
        ResOutputProjectData
        ResOutputSpecification
        ResOutputTechnicalData
        ResText
        ResUnit
        ResImgage
    End Enum

    Public Enum ESprache
        German
        English
        Italian
        French
        Polish
        Czech
        Serbian
        Bulgarian
        Ukrainian
        Russian
        Croatian
        Romanian
        Hungarian
        Nederlands
        Lithuanian
        Slowenian
    End Enum

    Public Enum ESubLanguage
        [Default]
        DE
        AT
        CH
    End Enum

    ''' <summary>
    ''' A new dictionary is built on each call, so a caller may change its copy without affecting
    ''' other callers.
    ''' </summary>
    Public Shared Function GetSubLanguageList() As Dictionary(Of ESubLanguage, String)
        Dim dicSubLanguages As New Dictionary(Of ESubLanguage, String)()
        dicSubLanguages.Add(ESubLanguage.[Default], "Default")
        dicSubLanguages.Add(ESubLanguage.DE, "DE")
        dicSubLanguages.Add(ESubLanguage.AT, "AT")
        dicSubLanguages.Add(ESubLanguage.CH, "CH")
        Return dicSubLanguages
    End Function

    ''' <summary>
    ''' Keys use the default case-sensitive comparer, so "de" is not found. Each ESprache value has
    ''' exactly one key here, which LanguageToShortCut relies on for the reverse lookup.
    ''' </summary>
    Public Shared dicLanguages As New Dictionary(Of String, ESprache)() From {
        {"DE", ESprache.German},
        {"EN", ESprache.English},
        {"IT", ESprache.Italian},
        {"FR", ESprache.French},
        {"PL", ESprache.Polish},
        {"CS", ESprache.Czech},
        {"SR", ESprache.Serbian},
        {"BG", ESprache.Bulgarian},
        {"UA", ESprache.Ukrainian},
        {"RU", ESprache.Russian},
        {"HR", ESprache.Croatian},
        {"RO", ESprache.Romanian},
        {"HU", ESprache.Hungarian},
        {"NL", ESprache.Nederlands},
        {"LT", ESprache.Lithuanian},
        {"SI", ESprache.Slowenian}
    }

#Region "Member"
    Private m_oResOutput As ResourceManager
    Private m_oResControl As ResourceManager
    Private m_oResOptions As ResourceManager
    Private m_oResText As ResourceManager
    Private m_oResUnits As ResourceManager
    Private m_oResSpecification As ResourceManager
    Private m_oResDimensions As ResourceManager
    ''' <summary>
    ''' German is the starting language, so the constructor loads the DE resource sets.
    ''' </summary>
    Private m_eCurrentLanguage As ESprache = ESprache.German
    Private m_oCurrentObject As Object
    Private Const RES_OUTPUT As String = "Output"
    Private Const RES_OPTIONS As String = "Options"
    Private Const RES_CONTROL As String = "Control"
    Private Const RES_TEXT As String = "Text"
    Private Const RES_UNITS As String = "Units"
    Private Const RES_SPECIFICATION As String = "Specification"
    Private Const RES_DIMENSIONS As String = "Dimensions"


    Public Event LanguageChanged(ByRef e As EventArgs)
    Private Shared m_oInstance As CFRessourcenmanager = Nothing

    Private Sub New()
        SetResultatManager()
        RaiseEvent LanguageChanged(New EventArgs())
    End Sub
#End Region

    ''' <summary>
    ''' Creates the instance on the first call and returns that same instance on every later call.
    ''' </summary>
    Public Shared Function GetInstance() As CFRessourcenmanager
        If IsNothing(m_oInstance) Then
            m_oInstance = New CFRessourcenmanager()
        End If
        Return m_oInstance
    End Function

    Public Sub SetLanguage(ByVal i_eSprache As ESprache)
        ' Rebuilding and the event happen only when the language actually changes, so repeating
        ' the current language reloads nothing and notifies nobody.
        If Not i_eSprache = m_eCurrentLanguage Then
            m_eCurrentLanguage = i_eSprache
            SetResultatManager()
            RaiseEvent LanguageChanged(New EventArgs())
        End If
    End Sub

    Public Sub SetLanguage(ByVal i_strSprache As String)
        ' ShortCutToLanguage throws KeyNotFoundException for an unknown code, so this overload
        ' fails before the current language is touched.
        Dim eSprache As ESprache = ShortCutToLanguage(i_strSprache)
        If Not eSprache = m_eCurrentLanguage Then
            m_eCurrentLanguage = eSprache
            SetResultatManager()
            RaiseEvent LanguageChanged(New EventArgs())
        End If
    End Sub

    Public Function GetLanguage() As ESprache
        Return m_eCurrentLanguage
    End Function

    Public Function GetLanguageAsShortCut() As String
        Return LanguageToShortCut(m_eCurrentLanguage)
    End Function

    ''' <summary>
    ''' Performs a reverse lookup by scanning the map. "EN" is returned only for a value with no
    ''' key, such as an integer cast outside the enum.
    ''' </summary>
    Public Shared Function LanguageToShortCut(ByVal i_eLanguage As ESprache) As String
        For Each strSprache As String In dicLanguages.Keys
            If dicLanguages(strSprache) = i_eLanguage Then
                Return strSprache
            End If
        Next

        Return "EN"
    End Function

    Public Shared Function ShortCutToLanguage(ByVal i_strShortCut As String) As ESprache
        Return dicLanguages(i_strShortCut)
    End Function

    ''' <summary>
    ''' Builds base names as "&lt;namespace&gt;.&lt;shortcut&gt;_&lt;kind&gt;". For example, German
    ''' texts use "Milazo.RenteRa.DE_Text".
    ''' </summary>
    Private Sub SetResultatManager()
        ' For Czech, strA is "CS", so the text manager's base name ends in "CS_Text".
        Dim strA As String = LanguageToShortCut(m_eCurrentLanguage)

        Dim strRessourcenDateiOutput As String = String.Format("{0}.{1}_{2}", GetType(CFRessourcenmanager).Namespace, strA, RES_OUTPUT)
        Dim strRessourcenDateiControl As String = String.Format("{0}.{1}_{2}", GetType(CFRessourcenmanager).Namespace, strA, RES_CONTROL)
        Dim strRessourcenDateiOptions As String = String.Format("{0}.{1}_{2}", GetType(CFRessourcenmanager).Namespace, strA, RES_OPTIONS)
        Dim strRessourcenDateiText As String = String.Format("{0}.{1}_{2}", GetType(CFRessourcenmanager).Namespace, strA, RES_TEXT)
        Dim strRessourcenDateiUnits As String = String.Format("{0}.{1}_{2}", GetType(CFRessourcenmanager).Namespace, strA, RES_UNITS)
        Dim strRessourcenDateiSpecification As String = String.Format("{0}.{1}_{2}", GetType(CFRessourcenmanager).Namespace, strA, RES_SPECIFICATION)

        ' ResourceManager loads lazily, so a missing resource set is only noticed at the first
        ' GetString, where GetText catches it.
        m_oResOutput = New ResourceManager(strRessourcenDateiOutput, GetType(CFRessourcenmanager).Assembly)
        m_oResControl = New ResourceManager(strRessourcenDateiControl, GetType(CFRessourcenmanager).Assembly)
        m_oResOptions = New ResourceManager(strRessourcenDateiOptions, GetType(CFRessourcenmanager).Assembly)
        m_oResText = New ResourceManager(strRessourcenDateiText, GetType(CFRessourcenmanager).Assembly)
        m_oResUnits = New ResourceManager(strRessourcenDateiUnits, GetType(CFRessourcenmanager).Assembly)
        m_oResSpecification = New ResourceManager(strRessourcenDateiSpecification, GetType(CFRessourcenmanager).Assembly)

        ' Bilder
        Dim strDateiDimensions As String = String.Format("{0}.{1}", GetType(CFRessourcenmanager).Namespace, RES_DIMENSIONS)
        ' All languages share the one picture resource "Milazo.RenteRa.Dimensions".
        m_oResDimensions = New ResourceManager(strDateiDimensions, GetType(CFRessourcenmanager).Assembly)

    End Sub

    Public Function GetText(ByVal i_strID As String, ByVal i_eResType As EResourceTypes) As String
        Dim strText As String = Nothing

        ' An empty ID returns a fixed English notice without any lookup.
        If (i_strID.Length = 0) Then
            Return "strID is empty (not defined?)"
        End If

        Try

            Select Case i_eResType
                ' The four output sub-kinds all share the Output resource set.
                Case EResourceTypes.ResOutputDimensions, EResourceTypes.ResOutputInputData, EResourceTypes.ResOutputProjectData, EResourceTypes.ResOutputTechnicalData
                    strText = m_oResOutput.GetString(i_strID)
                Case EResourceTypes.ResOutputControl
                    strText = m_oResControl.GetString(i_strID)
                Case EResourceTypes.ResOutputOptions
                    strText = m_oResOptions.GetString(i_strID)
                Case EResourceTypes.ResText
                    strText = m_oResText.GetString(i_strID)
                Case EResourceTypes.ResUnit
                    strText = m_oResUnits.GetString(i_strID)
                Case EResourceTypes.ResOutputSpecification
                    strText = m_oResSpecification.GetString(i_strID)
                Case Else
                    strText = ""
            End Select

        Catch ex As Exception
            ' A missing resource set throws on lookup. Turning that into an empty string routes it
            ' to the "(?code)id" marker below rather than to the not-found text.
            strText = ""
        End Try

        ' GetString returns Nothing when the set exists but lacks the key. Control, option and
        ' specification texts then fall back to the Output entry HinweisNichtVerfuegbar. Other
        ' kinds show the ID with a note, for example "Foo(DE not found in ressource 'ResText')".
        If IsNothing(strText) Then

            Select Case i_eResType
                Case EResourceTypes.ResOutputControl, EResourceTypes.ResOutputOptions, EResourceTypes.ResOutputSpecification
                    strText = m_oResOutput.GetString("HinweisNichtVerfuegbar")
                Case Else
                    strText = String.Format("{0}({1} not found in ressource '{2}')", i_strID, LanguageToShortCut(m_eCurrentLanguage), i_eResType.ToString())
            End Select

        End If

        ' For example, with German active and no Text resource set, the ID "Foo" ends up as
        ' "(?DE)Foo".
        If (strText.Length = 0) Then
            strText = String.Format("(?{0}){1}", LanguageToShortCut(m_eCurrentLanguage), i_strID)
        End If

        Return strText
    End Function

    Public Function Image(ByVal i_strID As String) As Image
        Try
            ' GetObject returns Nothing for an unknown ID, and a non-image entry makes the cast
            ' throw. Both cases end as Nothing, so callers must check the result.
            Return CType(m_oResDimensions.GetObject(i_strID), Image)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Shared Function ResizeBild(ByVal i_oImage As Image, ByVal i_nWidth As Integer) As Image
        ' Resize the bmp
        Dim scale As Double = CDbl(i_nWidth) / CDbl(i_oImage.Size.Width)
        ' Height keeps the aspect ratio: resizing a 400 by 300 image to width 200 gives scale 0.5
        ' and height 150. The result is a new Bitmap drawn from the input, which is not modified.
        Dim bmpnew As New Bitmap(i_oImage, New Size(i_nWidth, CInt(i_oImage.Size.Height * scale)))
        Return bmpnew
    End Function

End Class
