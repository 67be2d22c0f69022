''' <summary>
''' Stored as UInt32, because the file lists call Enum.IsDefined with UInt32 values. Unknown is 0.
''' </summary>
Public Enum CompressionMode As UInteger
    Unknown = 0
    SP
    LP
    mLP
    QP
End Enum
