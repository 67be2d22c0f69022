''' <summary>
''' Values are the indexes of the Rec Function combo items.
''' </summary>
Public Enum RecFunction As Integer
    OverWrite = 0
    Append
    Insert
End Enum
