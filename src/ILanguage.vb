''' <summary>
''' A control whose text follows the program language. A non-empty TextId is looked up in the
''' resource texts; otherwise TextDef is shown.
''' </summary>
Public Interface ILanguage
    Property TextId() As String
    Property TextDef() As String
    Sub UpdateLanguage()
End Interface
