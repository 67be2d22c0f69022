''' <summary>
''' Three alarm sounds numbered consecutively from zero, so Sound3 is 2.
''' </summary>
Public Enum AlarmSoundKind As Integer
    Sound1 = 0
    Sound2
    Sound3
End Enum
