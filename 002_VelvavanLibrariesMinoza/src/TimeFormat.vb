''' <summary>
''' Time12 is 0 and Time24, following it, gets 1 implicitly.
''' </summary>
Public Enum TimeFormat As Integer
    Time12 = 0
    Time24
End Enum
