''' <summary>
''' Directrec button functions; Disable is 0, as Disable is in FunctionID.
''' </summary>
Public Enum DirectrecFunctionID As Integer
    Disable = 0
End Enum
