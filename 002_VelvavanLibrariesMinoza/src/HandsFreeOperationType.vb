''' <summary>
''' Hands-free modes numbered from 0, with UnSupport apart at &amp;HFA.
''' </summary>
Public Enum HandsFreeOperationType As Integer
    UnSupport = &HFA
    Dictation = 0
    Transcription
End Enum
