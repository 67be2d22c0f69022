''' <summary>
''' Values are the indexes of the Light Time combo items.
''' </summary>
Public Enum LightingTimeSetting As Integer
    Sec5 = 0
    Sec10
    Sec30
    Min1
End Enum
