''' <summary>
''' Integer enum defining only Normal, at 0, the value of an unset field.
''' </summary>
Public Enum PriorityStatus As Integer
    Normal = 0
End Enum
