Option Explicit On 
Imports olydvmgr
#Region "structure"
''' <summary>
''' Advanced display setting information.
''' </summary>
''' <remarks>
''' The data buffer that is returned should use the AdvancedDisplaySetting structure.
''' <para>Advanced display setting group is set of device advanced control informations.</para>
''' </remarks>
Public Class AdvancedDisplaySetting
    ''' <summary>
    ''' Version number.
    ''' </summary>
    Public version As UInteger = 0
    ''' <summary>
    ''' Set indicator icon display which displayed on the LCD upper area.
    ''' </summary>
    Public upperAreaSetting As DisplayAreaSetting = DisplayAreaSetting.UnSupport
    '''<summary>
    ''' The lock status of <paramref name="upperAreaSetting" />.
    ''' </summary>
    Public upperAreaLockSetting As LockSetting = LockSetting.UnSupport
    ''' <summary>
    ''' Set indicator icon display which displayed on the LCD lower area.
    ''' </summary>
    Public lowerAreaSetting As DisplayAreaSetting = DisplayAreaSetting.UnSupport
    '''<summary>
    ''' The lock status of <paramref name="lowerAreaSetting" />.
    ''' </summary>
    Public lowerAreaLockSetting As LockSetting = LockSetting.UnSupport
    ''' <summary>
    ''' Set indicator icon display which displayed on the LCD middle area.
    ''' </summary>
    Public middleAreaSetting As DisplayAreaSetting = DisplayAreaSetting.UnSupport
    '''<summary>
    ''' The lock status of <paramref name="middleAreaSetting" />.
    ''' </summary>
    Public middleAreaLockSetting As LockSetting = LockSetting.UnSupport
End Class
#End Region
