''' <summary>
''' An input field with a heating column (1) and a cooling column (2), as the input tables hold
''' them.
''' </summary>
Public Interface IInput
    Property Show1() As Boolean
    Property Show2() As Boolean
    Property UnitDef() As String
    Property UnitId() As String
    Sub EnableEdit(ByVal i_bEnable As Boolean, ByVal i_bMust As Boolean, Optional ByVal i_bHideWhenDisabled As Boolean = False)
    Function ValidateInput() As Boolean
    Function SetDefault() As Boolean
End Interface
