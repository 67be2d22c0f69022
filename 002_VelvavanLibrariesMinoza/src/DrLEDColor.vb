''' <summary>
''' LED colours as Integer values; Red, 0, is the only value defined.
''' </summary>
Public Enum DrLEDColor As Integer
    Red = 0
End Enum
