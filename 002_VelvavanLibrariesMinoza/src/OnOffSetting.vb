''' <summary>
''' Keep Off = 0 and On = 1: ucWorkTypeList converts True and False to 1 and 0, and the SDK's
''' OnOffSetting uses the same numbers.
''' </summary>
Public Enum OnOffSetting As Integer
    [Off] = 0
    [On] = 1
End Enum
