''' <summary>
''' The SDK reports 1 for a push-button device.
''' </summary>
Public Enum ButtonType As Integer
    UnKnown = 0
    ButtonType = 1
    SliderType = 2
End Enum
