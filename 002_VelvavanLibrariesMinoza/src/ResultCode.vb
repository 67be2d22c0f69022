''' <summary>
''' Success is 0; the ten error codes after it take 1 through 10.
''' </summary>
Public Enum ResultCode As Integer
    Success = 0
    ResError
    ErrorNoData
    ErrorNoSupport
    ErrorInvalidArgument
    ErrorArgumentIsNull
    ErrorGetAnyData
    ErrorSetAnyData
    ErrorFlush
    ErrorModeChanging
    ErrorOverData
End Enum
