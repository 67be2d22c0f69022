''' <summary>
''' Recording sense modes numbered 0 to 3, with UnSupport held apart at &amp;HFA.
''' </summary>
Public Enum AudioRecSense As Integer
    UnSupport = &HFA
    Dictation = 0
    Conference
    Variable
    VoiceRecognition
End Enum
