''' <summary>
''' A unit-specific input panel. Input gives its values as a key/value set and restores them.
''' </summary>
Public Interface IInputUnit
    Property Input() As CDictObject
End Interface
