''' <summary>
''' Device status codes as Integer; Ready, 0, is the only value.
''' </summary>
Public Enum DeviceStatus As Integer
    Ready = 0
End Enum
