''' <summary>
''' ClassicDss is 0 and DssPro is 1, numbered implicitly from zero.
''' </summary>
Public Enum DSSMode As Integer
    ClassicDss = 0
    DssPro
End Enum
