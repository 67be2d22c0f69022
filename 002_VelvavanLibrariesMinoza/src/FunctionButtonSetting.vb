Imports olydvmgr
#Region "structure"
''' <summary>
''' Function button setting information.
''' </summary>
''' <remarks>
''' The data buffer that is returned should use the FunctionButtonSetting structure.            
''' </remarks>
Public Class FunctionButtonSetting
    ''' <summary>
    ''' Version number.
    ''' </summary>
    Public version As UInteger = 0
    ''' <summary>
    ''' Sets slide button type.
    ''' </summary>
    Public slideButtonTypeSetting As SliderType = olydvmgr.SliderType.TypeA
    '''<summary>
    ''' The lock status of <paramref name="slideButtonTypeSetting" />.
    ''' </summary>
    Public slideButtonTypeLockSetting As LockSetting = LockSetting.Unlock
    ''' <summary>
    ''' Sets Rec button type.
    ''' </summary>
    Public recButtonModeSetting As RecButtonMode = olydvmgr.RecButtonMode.UnSupport
    '''<summary>
    ''' The lock status of <paramref name="recButtonModeSetting" />.
    ''' </summary>
    Public recButtonModeLockSetting As LockSetting = LockSetting.UnSupport
    ''' <summary>
    ''' The number of function button to send.
    ''' </summary>
    Public numOfFunctionButton As Byte = 0
    ''' <summary>
    ''' The lock status of <paramref name="buttonIDList" />.
    ''' </summary>
    Public functionButtonListLockSetting As LockSetting = LockSetting.Unlock
    ''' <summary>
    ''' Up to 30 function buttons, can be sent.
    ''' </summary>
    Public buttonIDList() As ButtonID = Nothing
    ''' <summary>
    ''' Each function ID corresponds to the buttonId ID that executed function in New Mode.
    ''' </summary>
    Public functionAtNewModeList() As FunctionID = Nothing
    ''' <summary>
    ''' Each function ID corresponds to the buttonId ID that executed function in Stop Mode.
    ''' </summary>
    Public functionAtStopModeList() As FunctionID = Nothing
    ''' <summary>
    ''' Each function ID corresponds to the buttonId ID that executed function in Recording Mode.
    ''' </summary>
    Public functionAtRecModeList() As FunctionID = Nothing
    ''' <summary>
    ''' Each function ID corresponds to the buttonId ID that executed function in Playback Mode.
    ''' </summary>
    Public functionAtPlayModeList() As FunctionID = Nothing

End Class
#End Region
