''' <summary>
''' Only the first button is named; the IDs of the others come from the device.
''' </summary>
Public Enum DirectrecButtonID As Integer
    Button1 = 0
End Enum
