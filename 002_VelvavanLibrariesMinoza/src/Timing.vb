''' <summary>
''' PowerOn is 0; PowerOnAndSleepOut, next in order, takes 1.
''' </summary>
Public Enum Timing As Integer
    PowerOn = 0
    PowerOnAndSleepOut
End Enum
