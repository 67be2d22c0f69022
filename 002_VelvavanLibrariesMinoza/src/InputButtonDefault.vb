''' <summary>
''' Values run 0 to 2 in the order of the Initial Value combo items.
''' </summary>
Public Enum InputButtonDefault As Integer
    [Default] = 0
    Blank
    Prev
End Enum
