''' <summary>
''' The SDK's RecMode uses the same numbers.
''' </summary>
Public Enum RecMode As Integer
    DssSP = 0
    DssQP
End Enum
