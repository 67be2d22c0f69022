Option Explicit On 
Imports olydvmgr
#Region "structure"
''' <summary>
''' Dictation setting information.
''' </summary>
''' <remarks>
''' The data buffer that is returned should use the DictationSetting structure.
''' </remarks>
Public Class DictationSetting
    ''' <summary>
    ''' Version number.
    ''' </summary>
    Public version As UInteger = 0
    ''' <summary>
    ''' Digital Speech System setting.
    ''' </summary>
    Public dssModeSetting As DSSMode = DSSMode.ClassicDss
    '''<summary>
    ''' The lock status of <paramref name="dssModeSetting" />.
    ''' </summary>
    Public dssModeLockSetting As LockSetting = LockSetting.Unlock
    '''<summary>
    ''' Sets the Recording mode.
    ''' </summary>
    Public recordingModeSetting As RecFunction = RecFunction.OverWrite
    '''<summary>
    ''' The lock status of <paramref name="recordingModeSetting" />.
    ''' </summary>
    Public recordingModeLockSetting As LockSetting = LockSetting.Unlock
    ''' <summary>
    ''' Sets the Download setting.
    ''' </summary>
    Public downloadFileSetting As DownloadSetting = DownloadSetting.AllFiles
    '''<summary>
    ''' The lock status of <paramref name="downloadFileSetting" />.
    ''' </summary>
    Public downloadFileLockSetting As LockSetting = LockSetting.Unlock
    ''' <summary>
    ''' Set the Document mode attribute for processing a file. 
    ''' </summary>
    ''' <remarks>To print a file on the dictation manager, you need to set the Document mode of the file to the Complete state. This state is abbreviated as to the 'COMPLETE' state in the SDK documentation.</remarks>
    Public endModeSetting As EndMode = EndMode.Finish
    '''<summary>
    ''' The lock status of <paramref name="endModeSetting" />.
    ''' </summary>
    Public endModeLockSetting As LockSetting = LockSetting.Unlock
End Class
#End Region
