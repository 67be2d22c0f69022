''' <summary>
''' External microphone setting; Auto, 0, is the only value defined.
''' </summary>
Public Enum ExternalMicrophone As Integer
    Auto = 0
End Enum
