Option Strict On

''' <summary>
''' Holds the audio settings of a device: MicSense, LEDControlMode and LEDSwitchCondition.
''' </summary>
''' <remarks></remarks>
Public Class AudioInformation
    ''' <summary>
    ''' Each field starts as UnSupport, so a value never read from the device stays UnSupport.
    ''' </summary>
    Public micSense As AudioRecSense = AudioRecSense.UnSupport
    Public ledMode As LEDControlMode = LEDControlMode.UnSupport
    Public ledSwitch As LEDSwitchCondition = LEDSwitchCondition.UnSupport
End Class
