Imports olydvmgr
#Region "structure"
''' <summary>
''' Data structure that holds the information for the music playback state.
''' </summary>
''' <remarks>
''' The data buffer that is returned should use the MusicDisplayInfo structure.
''' </remarks>
Public Class MusicDisplayInfo
    ''' <summary>
    ''' Version number.
    ''' </summary>
    Public version As UInteger = 0
    '''  <summary>
    ''' Change what is displayed on the LCD screen upper and lower area of the LCD while in play mode.
    '''  </summary>
    Public modePlay As DispModePlay = DispModePlay.PlaybackTime
End Class
#End Region
