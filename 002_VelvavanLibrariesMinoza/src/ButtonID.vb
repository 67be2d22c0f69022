''' <summary>
''' Only F1 is named; the IDs of the other function buttons come from the device.
''' </summary>
Public Enum ButtonID As Integer
    F1 = 0
End Enum
