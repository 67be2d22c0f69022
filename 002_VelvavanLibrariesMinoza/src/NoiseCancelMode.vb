''' <summary>
''' Integer enum whose only member, Off, has the value 0.
''' </summary>
Public Enum NoiseCancelMode As Integer
    [Off] = 0
End Enum
