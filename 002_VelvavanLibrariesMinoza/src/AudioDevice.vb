Option Strict On
Imports System
Imports System.Runtime.InteropServices

''' <summary>
''' An AudioDevice instance represents the audio control interface (IOLDMAudioControl2) of a device.
''' </summary>
''' <remarks></remarks>
Public Class AudioDevice
    Implements IDisposable

    ''' <summary>
    ''' Audio function interface.
    ''' </summary>
    ''' <remarks></remarks>
    Private audioControlInterface As olydvmgr.IOLDMAudioControl2 = Nothing
    Private deviceType As DeviceTypeKind = DeviceTypeKind.MinozaDVR

    ''' <summary>
    ''' Initializes a new instance of the AudioDevice class.
    ''' </summary>
    Public Sub New(ByVal audioInterface As olydvmgr.IOLDMAudioControl2, ByVal type As DeviceTypeKind)
        ' Dispose releases this COM object, so the caller should not use the interface again
        ' once this instance is disposed.
        audioControlInterface = audioInterface
        deviceType = type
    End Sub

    ''' <summary>
    ''' Get device's audio information, This includes MicSense, LEDControlMode and LEDSwitchCondition.
    ''' </summary>
    ''' <returns>A ResultCode enumeration value.</returns>
    ''' <remarks></remarks>
    Public Function GetAudioInformation(ByRef audioInfo As AudioInformation) As ResultCode
        'Initializes the code value to be returned.
        audioInfo = Nothing
        If audioControlInterface Is Nothing Then
            'No device interface in OLDMAudioControl2 mode.
            Return ResultCode.ErrorNoData
        End If
        audioInfo = New AudioInformation()
        Dim code As ResultCode
        ' Every read runs even after one fails, so one bad property does not hide the others.
        ' Any failure becomes ErrorGetAnyData, which does not say which read failed.
        Dim errFlag As Boolean = False

        'Get microphone sensitivity.
        code = Me.GetMicSense(audioInfo.MicSense)
        If code <> ResultCode.Success Then errFlag = True

        ' Directrec devices skip the LED reads and report UnSupport without asking the device,
        ' so those fields never count as errors here.
        If deviceType = DeviceTypeKind.MinozaDirectrec Then
            audioInfo.LEDMode = LEDControlMode.UnSupport
            audioInfo.LEDSwitch = LEDSwitchCondition.UnSupport
        Else
            'Get LED's control mode.
            code = Me.GetLEDControlMode(audioInfo.LEDMode)
            If code <> ResultCode.Success Then errFlag = True

            'Get the light switch conditions of LED.
            code = Me.GetLEDSwitchCondition(audioInfo.LEDSwitch)
            If code <> ResultCode.Success Then errFlag = True
        End If

        If errFlag = True Then
            Return ResultCode.ErrorGetAnyData
        End If
        Return ResultCode.Success
    End Function

    ''' <summary>
    ''' Set device's audio information, This includes MicSense, LEDControlMode and LEDSwitchCondition.
    ''' </summary>
    ''' <returns>A ResultCode enumeration value.</returns>
    ''' <remarks></remarks>
    Public Function SetAudioInformation(ByVal audioInfo As AudioInformation) As ResultCode
        ' This check comes before the interface check, so a null argument gives
        ' ErrorArgumentIsNull even on a disposed instance.
        If audioInfo Is Nothing Then Return ResultCode.ErrorArgumentIsNull
        If audioControlInterface Is Nothing Then
            'No device interface in OLDMAudioControl2 mode.
            Return ResultCode.ErrorNoData
        End If
        Dim code As ResultCode
        ' Later writes still run after a failed one, and values already written stay on the
        ' device. Nothing is rolled back.
        Dim errFlag As Boolean = False

        'Set sensitivity of microphone.
        code = Me.SetMicSense(audioInfo.MicSense)
        If code <> ResultCode.Success Then errFlag = True

        ' On Directrec devices the LEDMode and LEDSwitch fields are ignored, and only MicSense
        ' is written.
        If deviceType <> DeviceTypeKind.MinozaDirectrec Then
            'Set LED's control mode.
            code = Me.SetLEDControlMode(audioInfo.LEDMode)
            If code <> ResultCode.Success Then errFlag = True

            'Set Light switch conditions of LED.
            code = Me.SetLEDSwitchCondition(audioInfo.LEDSwitch)
            If code <> ResultCode.Success Then errFlag = True
        End If

        If errFlag = True Then
            Return ResultCode.ErrorSetAnyData
        End If
        Return ResultCode.Success
    End Function


    ''' <summary>
    ''' Get current microphone sensitivity value of operating device.
    ''' </summary>
    ''' <returns>A ResultCode enumeration value.</returns>
    ''' <remarks></remarks>
    Public Function GetMicSense(ByRef micSense As AudioRecSense) As ResultCode
        'Initializes the code value to be returned.
        micSense = AudioRecSense.UnSupport
        If audioControlInterface Is Nothing Then
            'No device interface in OLDMAudioControl2 mode.
            Return ResultCode.ErrorNoData
        End If
        ' A COM failure, or any other exception, becomes ResError and its details are
        ' discarded.
        Try
            'Get microphone sensitivity.
            micSense = CType(audioControlInterface.MicSense, AudioRecSense)
        Catch ex As Exception
            'Get property error.
            Return ResultCode.ResError
        End Try
        'Complete successfully.
        Return ResultCode.Success
    End Function

    ''' <summary>
    ''' Set microphone sensitivity of operating device.
    ''' </summary>
    ''' <returns>A ResultCode enumeration value.</returns>
    ''' <remarks></remarks>
    Public Function SetMicSense(ByVal micSense As AudioRecSense) As ResultCode
        If audioControlInterface Is Nothing Then
            'No device interface in OLDMAudioControl2 mode.
            Return ResultCode.ErrorNoData
        End If
        Try
            'Set microphone sensitivity.
            audioControlInterface.MicSense = CUInt(micSense)
        Catch ex As Exception
            'Set property error.
            Return ResultCode.ResError
        End Try
        'Complete successfully.
        Return ResultCode.Success
    End Function

    ''' <summary>
    ''' Get LED's current control mode of operating device.
    ''' </summary>
    ''' <returns>A ResultCode enumeration value.</returns>
    ''' <remarks></remarks>
    Public Function GetLEDControlMode(ByRef ledMode As LEDControlMode) As ResultCode
        'Initializes the code value to be returned.
        ledMode = LEDControlMode.UnSupport
        If audioControlInterface Is Nothing Then
            'No device interface in OLDMAudioControl2 mode.
            Return ResultCode.ErrorNoData
        End If
        Try
            'Get LED's control mode.
            ledMode = CType(audioControlInterface.LEDCtrlMode, LEDControlMode)
        Catch ex As Exception
            'Get property error.
            Return ResultCode.ResError
        End Try
        'Complete successfully.
        Return ResultCode.Success
    End Function

    ''' <summary>
    ''' Set LED's control mode of operating device.
    ''' </summary>
    ''' <returns>A ResultCode enumeration value.</returns>
    ''' <remarks></remarks>
    Public Function SetLEDControlMode(ByVal ledMode As LEDControlMode) As ResultCode
        If audioControlInterface Is Nothing Then
            'No device interface in OLDMAudioControl2 mode.
            Return ResultCode.ErrorNoData
        End If
        Try
            'Set LED's control mode.
            audioControlInterface.LEDCtrlMode = CUInt(ledMode)
        Catch ex As Exception
            'Set property error.
            Return ResultCode.ResError
        End Try
        'Complete successfully.
        Return ResultCode.Success
    End Function

    ''' <summary>
    ''' Get current settings of the light switch conditions of LED of operating device.
    ''' </summary>
    ''' <returns>A ResultCode enumeration value.</returns>
    ''' <remarks></remarks>
    Public Function GetLEDSwitchCondition(ByRef ledSwitch As LEDSwitchCondition) As ResultCode
        'Initializes the code value to be returned.
        ledSwitch = LEDSwitchCondition.UnSupport
        If audioControlInterface Is Nothing Then
            'No device interface in OLDMAudioControl2 mode.
            Return ResultCode.ErrorNoData
        End If
        ' Directrec devices report UnSupport with ErrorNoSupport. GetAudioInformation avoids
        ' this call for them so it is not counted as a failure.
        If deviceType = DeviceTypeKind.MinozaDirectrec Then
            ledSwitch = LEDSwitchCondition.UnSupport
            Return ResultCode.ErrorNoSupport
        End If
        Try
            'Get the Light switch conditions of LED.
            ledSwitch = CType(audioControlInterface.LEDSwitch, LEDSwitchCondition)
        Catch ex As Exception
            'Get property error.
            Return ResultCode.ResError
        End Try
        'Complete successfully.
        Return ResultCode.Success
    End Function

    ''' <summary>
    ''' Set the light switch conditions of LED of operating device.
    ''' </summary>
    ''' <returns>A ResultCode enumeration value.</returns>
    ''' <remarks></remarks>
    Public Function SetLEDSwitchCondition(ByVal ledSwitch As LEDSwitchCondition) As ResultCode
        If audioControlInterface Is Nothing Then
            'No device interface in OLDMAudioControl2 mode.
            Return ResultCode.ErrorNoData
        End If
        ' The device is not touched for Directrec devices.
        If deviceType = DeviceTypeKind.MinozaDirectrec Then
            'Do not support setting in Minoza Directrec.
            Return ResultCode.ErrorNoSupport
        End If
        Try
            'Set the Light switch conditions of LED.
            audioControlInterface.LEDSwitch = CUInt(ledSwitch)
        Catch ex As Exception
            'Set property error.
            Return ResultCode.ResError
        End Try
        'Complete successfully.
        Return ResultCode.Success
    End Function

#If Not OLY_SLIM Then
    ''' <summary>
    ''' Set lamp color and LED ON/OFF status during recording or playback (F770,F750)
    ''' </summary>
    ''' <returns>Result code.</returns>
    '''<param name="color">Color to set</param>
    '''<param name="status">LED status</param>
    ''' <remarks></remarks>
    Public Function SetDrRecLED(ByVal color As DrLEDColor, ByVal status As DrLEDSwitchStatus) As ResultCode
        If audioControlInterface Is Nothing Then
            'No device interface in OLDMAudioControl2 mode.
            Return ResultCode.ErrorNoData
        End If
        ' These LED calls work only on Directrec devices, the reverse of the LEDSwitch
        ' methods.
        If deviceType <> DeviceTypeKind.MinozaDirectrec Then
            'Not in a Minoza Directrec
            Return ResultCode.ErrorNoSupport
        End If
        Try
            'Set the lamp color and operation.
            audioControlInterface.DrRecLED(CUInt(color)) = CUInt(status)
        Catch ex As Exception
            'Set property error.
            Return ResultCode.ResError
        End Try
        'Complete successfully.
        Return ResultCode.Success
    End Function

    ''' <summary>
    ''' Set LED operation on/off when an external device is connected or disconnected to a digital recorder. (F770,F750)
    ''' </summary>
    ''' <returns>Result code.</returns>
    '''<param name="status">LED status</param>
    ''' <remarks></remarks>
    Public Function SetDrInsertLED(ByVal status As DrLEDSwitchStatus) As ResultCode
        If audioControlInterface Is Nothing Then
            'No device interface in OLDMAudioControl2 mode.
            Return ResultCode.ErrorNoData
        End If
        If deviceType <> DeviceTypeKind.MinozaDirectrec Then
            'Not in a Minoza Directrec
            Return ResultCode.ErrorNoSupport
        End If
        Try
            'Set LED operation on/off when an external device is connected or disconnected
            audioControlInterface.DrInsertLED = CUInt(status)
        Catch ex As Exception
            'Set property error.
            Return ResultCode.ResError
        End Try
        'Complete successfully.
        Return ResultCode.Success
    End Function
#End If


#Region "IDisposable Support"
    ''' <summary>
    ''' Releases the resources used by this AudioDevice instance.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Setting the field to Nothing makes a second Dispose do nothing. After Dispose every
        ' method returns ErrorNoData.
        If audioControlInterface IsNot Nothing Then
            ' ReleaseComObject lowers the wrapper's reference count, so other holders of the
            ' same interface may lose the object.
            Marshal.ReleaseComObject(audioControlInterface)
            audioControlInterface = Nothing
        End If
    End Sub
#End Region
End Class
