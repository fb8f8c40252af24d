''' <summary>
''' Form whose caption follows the program language (TextId, else TextDef).
''' </summary>
Public Class UForm
    Inherits System.Windows.Forms.Form
    Implements ILanguage

    ''' <summary>
    ''' Initialised to empty strings so UpdateLanguage never passes Nothing to CHelper.GetText.
    ''' </summary>
    Private m_strTextId As String = ""
    Private m_strTextDef As String = ""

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
        ' Replaces the caption set in the designer; it has to run again after each language change
        ' for the caption to follow.
        Text = CHelper.GetText(m_strTextId, m_strTextDef)
    End Sub

End Class
