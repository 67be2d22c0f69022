Imports olydvmgr
#Region "structure"
''' <summary>
''' Voicewriter display information.
''' </summary>
''' <remarks>
''' The data buffer that is returned should use the VoiceDisplayInfo structure.
''' </remarks>
Public Class VoiceDisplayInfo
    ''' <summary>
    ''' Version number.
    ''' </summary>
    Public version As UInteger = 0
    ''' <summary>
    ''' Change what is displayed on the LCD screen upper and lower area in play mode.
    ''' </summary>
    Public modePlay As DispModePlay = DispModePlay.PlaybackTime
    ''' <summary>
    ''' Change what is displayed on the LCD screen upper and lower area in record mode.
    ''' </summary>
    Public modeRec As DispModeRec = DispModeRec.LevelMeter 
   End Class


#End Region
