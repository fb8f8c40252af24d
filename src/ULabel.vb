''' <summary>
''' Shows a label whose text is either looked up by resource id or taken from a fixed default, and
''' refreshes it when the language changes.
''' </summary>
Public Class ULabel
    Implements ILanguage

    Private m_strTextId As String = ""
    Private m_strTextDef As String = ""

#Region " ILanguage "
    Public Property TextDef() As String Implements ILanguage.TextDef
        Get
            Return m_strTextDef
        End Get
        Set(ByVal value As String)
            m_strTextDef = value
        End Set
    End Property

    Public Property TextId() As String Implements ILanguage.TextId
        Get
            Return m_strTextId
        End Get
        Set(ByVal value As String)
            m_strTextId = value
        End Set
    End Property

    Public Sub UpdateLanguage() Implements ILanguage.UpdateLanguage
        ' A non-empty TextId reads the text in the current language from the resource manager.
        ' Without one, TextDef is shown as it is.
        If m_strTextId <> "" Then
            Text = CFRessourcenmanager.GetInstance.GetText(m_strTextId, CFRessourcenmanager.EResourceTypes.ResText)
        Else
            Text = m_strTextDef
        End If
    End Sub
#End Region

End Class
