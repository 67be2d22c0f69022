''' <summary>
''' The function buttons F1 to F3, in the order of the function lists of FunctionButtonSetting.
''' </summary>
Public Enum ButtonID As Integer
    F1 = 0
    F2
    F3
End Enum
