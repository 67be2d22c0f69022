''' <summary>
''' Event kinds of a button notice; None, 0, is the only value.
''' </summary>
Public Enum ButtonNotifyEventKind As Integer
    None = 0
End Enum
