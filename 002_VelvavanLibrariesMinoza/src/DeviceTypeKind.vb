''' <summary>
''' MinozaDVR, MinozaDirectrec and MinozaFootSwitch are the SDK DeviceType values 0 to 2. MinozaODI
''' and NotMinoza are set only by the library.
''' </summary>
Public Enum DeviceTypeKind As Integer
    MinozaDVR = 0
    MinozaDirectrec = 1
    MinozaFootSwitch = 2
    MinozaODI = 3
    NotMinoza = 4
End Enum
