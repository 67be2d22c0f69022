''' <summary>
''' Values are the indexes of the Dim Light combo items.
''' </summary>
Public Enum DimLightTimeSetting As Integer
    Sec30 = 0
    Min1
    Min2
    Min5
    AlwaysOn
End Enum
