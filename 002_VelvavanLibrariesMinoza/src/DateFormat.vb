''' <summary>
''' Values are the indexes of the Date Format combo items.
''' </summary>
Public Enum DateFormat As Integer
    ymd = 0
    mdy
    dmy
End Enum
