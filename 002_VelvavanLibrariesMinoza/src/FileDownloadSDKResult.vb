''' <summary>
''' Values are the HRESULTs the SDK puts in COMException.ErrorCode.
''' </summary>
Public Enum FileDownloadSDKResult As Integer
    FD_S_OK = 0
    FD_E_NO_INTERFACE = &H80004002
    FD_E_FAIL = &H80004005
End Enum
