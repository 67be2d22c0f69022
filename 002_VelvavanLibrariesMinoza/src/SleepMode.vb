''' <summary>
''' Off is 0; Min5 through Hour1 take 1 to 4 implicitly.
''' </summary>
Public Enum SleepMode As Integer
    [Off] = 0
    Min5
    Min10
    Min30
    Hour1
End Enum
