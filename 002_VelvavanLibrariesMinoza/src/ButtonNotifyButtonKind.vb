''' <summary>
''' Button kinds of a button notice; StatusNotify, 0, is the only value.
''' </summary>
Public Enum ButtonNotifyButtonKind As Integer
    StatusNotify = 0
End Enum
