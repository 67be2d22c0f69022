''' <summary>
''' One verbal comment of a DSS file, as start and end times.
''' </summary>
Public Structure DssVerbalComment
    Public startTime As UInteger
    Public endTime As UInteger
End Structure
