''' <summary>
''' Tab page whose caption follows the program language (TextId, else TextDef).
''' </summary>
Public Class UTabPage
    Inherits System.Windows.Forms.TabPage
    Implements ILanguage

    Private m_strTextId As String = ""
    Private m_strTextDef As String = ""

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        ' MyClass.New runs this class's parameterless constructor; the container, when given, then
        ' holds the page among its components.
        MyClass.New()
        If (container IsNot Nothing) Then
            container.Add(Me)
        End If
    End Sub

    Public Property TextDef() As String Implements ILanguage.TextDef
        Get
            Return m_strTextDef
        End Get
        Set(ByVal value As String)
            ' Setting TextDef or TextId does not change the caption; it changes at the next
            ' UpdateLanguage.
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
        ' TextId is tried first and TextDef is passed as the fallback, so the caption shows even
        ' without a resource entry.
        Text = CHelper.GetText(m_strTextId, m_strTextDef)
    End Sub

End Class
