''' <summary>
''' Integer enum with one member, Off, at 0, its default value.
''' </summary>
Public Enum PowerSaveTimer As Integer
    [Off] = 0
End Enum
