''' <summary>
''' Integer enum with one member, NotIncluded, at 0, the default.
''' </summary>
Public Enum VerbalCommentStatus As Integer
    NotIncluded = 0
End Enum
