Imports olydvmgr
#Region "structure"
''' <summary>
''' Foot Pedal Setting Information information.
''' </summary>
''' <remarks>
''' The data buffer that is returned should use the FootPedalSetting structure.            
''' </remarks>
Public Class FootPedalSetting
    ''' <summary>
    ''' Version number.
    ''' </summary>
    Public version As UInteger = 0
    ''' <summary>
    ''' Set footpedal mode.
    ''' </summary>
    ''' <remarks>
    ''' Used for DS-8000BP Series
    ''' </remarks>
    Public footPedalModeSetting As FunctionID = FunctionID.Disable
    ''' <summary>
    ''' The lock status of <paramref name="footPedalModeSetting" />.
    ''' </summary>
    Public footPedalModeLockSetting As LockSetting = LockSetting.Unlock
    ''' <summary>
    ''' Foot pedal operation categories
    ''' </summary>
    Public operationType As HandsFreeOperationType = HandsFreeOperationType.UnSupport
    ''' <summary>
    ''' Functions that has been assigned on Fast Forward action of Footpedal.       
    ''' </summary>
    Public functionAtFF As FunctionID = FunctionID.Disable
    ''' <summary>
    '''  Functions that has been assigned on Listen action of Footpedal.       
    ''' </summary>
    Public functionAtListen As FunctionID = FunctionID.Disable
    ''' <summary>
    ''' Functions that has been assigned on Rewind action of Footpedal.       
    ''' </summary>
    Public functionAtREW As FunctionID = FunctionID.Disable
    ''' <summary>
    ''' Functions that has been assigned on Top action of Footpedal.       
    ''' </summary>
    Public functionAtTop As FunctionID = FunctionID.Disable
End Class
#End Region
