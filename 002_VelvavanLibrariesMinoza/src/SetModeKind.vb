''' <summary>
''' Device.SetMode writes the value as the SDK Mode (1 storage, 2 HID and audio, 4 composite), so
''' keep these values. The ODI USBModeSetting is one lower.
''' </summary>
Public Enum SetModeKind As Integer
    Storage = 1
    HIDAudio = 2
    Composite = 4
End Enum
