''' <summary>
''' The SDK's SliderType uses the same numbers.
''' </summary>
Public Enum SliderType As Integer
    TypeA = 0
    TypeB
    TypeC
End Enum
