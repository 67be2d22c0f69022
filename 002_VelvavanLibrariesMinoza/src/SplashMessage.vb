''' <summary>
''' TimeDayGreeting is 0 and CustomMessage, numbered implicitly, is 1.
''' </summary>
Public Enum SplashMessage As Integer
    TimeDayGreeting = 0
    CustomMessage
End Enum
