''' <summary>
''' Beep events as single-bit flags, so several can be combined with Or.
''' </summary>
<Flags()> Public Enum BeepEventType As Integer
    UnSupport = &HFA
    [Error] = &H1
    PreEnd = &H2
    ButtonOperation = &H4
    TimeNotification = &H8
    Notification = &H10
    Recording = &H20
End Enum
