Option Explicit On
Option Strict On


Imports System
Imports System.Collections.Generic
Imports System.Runtime.InteropServices

''' <summary>
''' This class provides the Directrec device interface.
''' </summary>
''' <remarks></remarks>
Public Class DirectrecDevice
	Implements IDisposable
	' ============================================================================
	' Private data
	' ============================================================================
	''' <summary>
	'''  Directrec interface
	''' </summary>
	''' <remarks></remarks>
	Private directrecInterface As olydvmgr.IOLDMDirectrecConfiguration2 = Nothing
	''' <summary>
	''' Max nomber of button ID.
	''' </summary>
	Private Const MaxNumOfButtonIDs As UInt32 = 32
	''' <summary>
	''' Max nomber of supported function.
	''' </summary>
	Private Const MaxNumOfFunctionIDs As UInt32 = 64


	' ========================================================================
	' Delegate
	' ========================================================================
	'''<summary>
	'''  AuthorIDChangeNotify event delegate
	'''</summary>
	'''<param name="sender">Event notifier</param>
	'''<param name="e">Event arguments</param>
	'''<remarks>This event occurs whenever the AuthorID is changed.</remarks>
	Public Delegate Sub DelegateAuthorIDChangeNotify(ByVal sender As Object, ByVal e As AuthorIDChangeEventArgs)
	''' <summary>
	''' The event definition about "Author ID Change Notification".
	''' </summary>
	Public Event AuthorIDChangeNotify As DelegateAuthorIDChangeNotify

	''' <summary>
	''' Constructor.
	''' </summary>
	''' <param name="directrecInfo">Directrec interface</param>
	Public Sub New(ByVal directrecInfo As olydvmgr.IOLDMDirectrecConfiguration2)

		' This object takes over the reference: Dispose calls ReleaseComObject on it, so the
		' caller must not use it afterwards. A Nothing argument is accepted and makes every
		' method return ErrorNoData.
		directrecInterface = directrecInfo

	End Sub

	''' <summary>
	''' Handles the COM release
	''' </summary>
	''' <remarks></remarks>
	Private Sub ReleaseProcess()
		' The field is cleared so a second call does nothing and every other method then
		' returns ErrorNoData.
		If directrecInterface IsNot Nothing Then
			System.Runtime.InteropServices.Marshal.ReleaseComObject(directrecInterface)
			directrecInterface = Nothing
		End If
	End Sub

	''' <summary>
	''' Gets the AuthorID.
	''' </summary>
	''' <param name="authorID">The AuthorID</param>
	''' <returns>The functions's return value</returns>
	Public Function GetAuthorID(ByRef authorID As String) As ResultCode
		' Cleared first so every failure path leaves the caller an empty string, not an
		' earlier value.
		authorID = ""

		If directrecInterface Is Nothing Then
			Return ResultCode.ErrorNoData
		End If

		Try
			' A Nothing UserID is reported as ErrorNoData. An exception from the property is
			' reported separately as ResError.
			If directrecInterface.UserID Is Nothing Then
				Return ResultCode.ErrorNoData
			Else
				authorID = directrecInterface.UserID
			End If
		Catch ex As Exception
			Return ResultCode.ResError
		End Try

		' UserID is read a second time above, so the result is checked again rather than
		' relying on the earlier test.
		If Not authorID Is Nothing Then
			' TrimEnd with Nothing removes trailing white space, so "AB12  " is returned as
			' "AB12".
			authorID = authorID.TrimEnd(Nothing)
		Else
			authorID = ""
		End If

		Return ResultCode.Success
	End Function
	''' <summary>
	''' Sets the AuthorID.
	''' </summary>
	''' <param name="authorID"></param>
	''' <returns>The functions's return value</returns>
	Public Function SetAuthorID(ByVal authorID As String) As ResultCode
		Dim ret As Boolean
		' The ID is validated before the device is touched. A rejected ID returns
		' ErrorInvalidArgument even when no interface is attached.
		ret = Device.CheckAuthorID(authorID)
		If ret = False Then
			Return ResultCode.ErrorInvalidArgument
		End If

		If directrecInterface Is Nothing Then
			Return ResultCode.ErrorNoData
		End If

		Dim eventArg As AuthorIDChangeEventArgs
		Dim getAuthorIDResult As String = ""

		Try
			' When the device reports no UserID, nothing is written and ErrorNoData is
			' returned.
			If directrecInterface.UserID Is Nothing Then
				Return ResultCode.ErrorNoData
			Else
				directrecInterface.UserID = authorID
			End If
		Catch ex As Exception
			Return ResultCode.ResError
		End Try

		' The value is read back to confirm the write. This read is outside the Try, so an
		' exception here reaches the caller.
		getAuthorIDResult = directrecInterface.UserID
		If Not getAuthorIDResult Is Nothing Then
			getAuthorIDResult = getAuthorIDResult.TrimEnd(Nothing)
		End If

		' Both sides are compared without trailing white space, so writing "AB12 " and reading
		' back "AB12" is a match. Any other difference returns ResError and raises no event.
		If getAuthorIDResult <> authorID.TrimEnd(Nothing) Then
			Return ResultCode.ResError
		End If

		' The event carries the value read from the device, not the argument, and is raised
		' only after the read-back check passes.
		eventArg = New AuthorIDChangeEventArgs(getAuthorIDResult)
		RaiseEvent AuthorIDChangeNotify(Me, eventArg)

		Return ResultCode.Success
	End Function

	''' <summary>
	''' Gets all of the Directrec configuration information.
	''' </summary>
	''' <param name="directrecConf">Directrec configuration information</param>
	''' <returns>The functions's return value</returns>
	''' <remarks></remarks>
	Public Function GetDirectrecConfigurationInfo(ByRef directrecConf As DirectrecConfigurationInfo) As ResultCode
		' With no interface the result is Nothing. Otherwise a new object is returned even
		' when some reads fail.
		directrecConf = Nothing

		If directrecInterface Is Nothing Then
			Return ResultCode.ErrorNoData
		End If

		Dim retErrorFlag As Boolean = False
		directrecConf = New DirectrecConfigurationInfo()

		' Every getter runs even after an earlier one fails. A failed field keeps that
		' getter's default ("", UnSupport, False or 250), and the caller learns only that at
		' least one read failed.
		If GetAuthorID(directrecConf.userID) <> ResultCode.Success Then
			retErrorFlag = True
		End If
		If GetBeepSound(directrecConf.beepSound) <> ResultCode.Success Then
			retErrorFlag = True
		End If
		If GetButtonClickSuppression(directrecConf.buttonClick) <> ResultCode.Success Then
			retErrorFlag = True
		End If
		If GetVolumeControl(directrecConf.volumeControl) <> ResultCode.Success Then
			retErrorFlag = True
		End If
		If GetPowerMode(directrecConf.powerMode) <> ResultCode.Success Then
			retErrorFlag = True
		End If
		If GetTrackBall(directrecConf.trackBall) <> ResultCode.Success Then
			retErrorFlag = True
		End If
		If GetTrackBallSensitivity(directrecConf.trackBallSensitivity) <> ResultCode.Success Then
			retErrorFlag = True
		End If

		'---- Method's error conditions ------
		If retErrorFlag = True Then
			Return ResultCode.ErrorGetAnyData
		End If

		Return ResultCode.Success
	End Function
	''' <summary>
	''' Sets all of the Directrec configuration information.
	''' </summary>
	''' <param name="directrecConf">Directrec configuration information</param>
	''' <returns>The functions's return value</returns>
	''' <remarks></remarks>
	Public Function SetDirectrecConfigurationInfo(ByVal directrecConf As DirectrecConfigurationInfo) As ResultCode
		If directrecConf Is Nothing Then
			Return ResultCode.ErrorArgumentIsNull
		End If
		If directrecInterface Is Nothing Then
			Return ResultCode.ErrorNoData
		End If

		Dim retErrorFlag As Boolean = False

		' Each setter is tried whatever earlier ones returned, and nothing is rolled back, so
		' ErrorSetAnyData can mean some settings were applied. SetAuthorID raises
		' AuthorIDChangeNotify when it succeeds. Button mapping is not part of this set.
		If SetAuthorID(directrecConf.userID) <> ResultCode.Success Then
			retErrorFlag = True
		End If
		If SetBeepSound(directrecConf.beepSound) <> ResultCode.Success Then
			retErrorFlag = True
		End If
		If SetButtonClickSuppression(directrecConf.buttonClick) <> ResultCode.Success Then
			retErrorFlag = True
		End If
		If SetVolumeControl(directrecConf.volumeControl) <> ResultCode.Success Then
			retErrorFlag = True
		End If
		If SetPowerMode(directrecConf.powerMode) <> ResultCode.Success Then
			retErrorFlag = True
		End If
		If SetTrackBall(directrecConf.trackBall) <> ResultCode.Success Then
			retErrorFlag = True
		End If
		If SetTrackBallSensitivity(directrecConf.trackBallSensitivity) <> ResultCode.Success Then
			retErrorFlag = True
		End If

		'---- Method's error conditions ------
		If retErrorFlag = True Then
			Return ResultCode.ErrorSetAnyData
		End If

		Return ResultCode.Success
	End Function

	''' <summary>
	''' Gets the BeepSound on Directrec device.
	''' </summary>
	''' <param name="beep">The Beep sound on Directrec</param>
	''' <returns>The functions's return value</returns>
	''' <remarks></remarks>
	Public Function GetBeepSound(ByRef beep As BeepSound) As ResultCode
		' UnSupport is what the caller sees whenever this returns an error.
		beep = BeepSound.UnSupport
		If (directrecInterface Is Nothing) Then
			Return ResultCode.ErrorNoData
		End If

		Try
			' CType does not check the value, so a number with no BeepSound member comes
			' through as an undefined enum value.
			beep = CType(directrecInterface.BeepSound, BeepSound)
		Catch ex As Exception
			Return ResultCode.ResError
		End Try

		Return ResultCode.Success
	End Function
	''' <summary>
	''' Sets the BeepSound on Directrec device.
	''' </summary>
	''' <param name="beep">The Beep sound on Directrec</param>
	''' <returns>The functions's return value</returns>
	''' <remarks></remarks>
	Public Function SetBeepSound(ByVal beep As BeepSound) As ResultCode
		'------------------------------
		'---- Check NULL member. ------
		'------------------------------
		If (directrecInterface Is Nothing) Then
			Return ResultCode.ErrorNoData
		End If

		Try
			' The enum's underlying value is written as is, and the device decides whether it
			' is accepted.
			directrecInterface.BeepSound = CUInt(beep)
		Catch ex As Exception
			Return ResultCode.ResError
		End Try

		Return ResultCode.Success
	End Function

	''' <summary>
	''' Gets the Button Click Suppression on Directrec device.
	''' </summary>
	''' <param name="buttonClickCheck">The Button Click Suppression status on Directrec device(TRUE is valid)</param>
	''' <returns>The functions's return value</returns>
	''' <remarks></remarks>
	Public Function GetButtonClickSuppression(ByRef buttonClickCheck As Boolean) As ResultCode

		buttonClickCheck = False
		'------------------------------
		'---- Check NULL member. ------
		'------------------------------
		If (directrecInterface Is Nothing) Then
			Return ResultCode.ErrorNoData
		End If

		'------------------------------
		'---- Action
		'------------------------------
		Try
			' Only 1 counts as enabled. A 0 or any other value yields False.
			If directrecInterface.ButtonClickSuppression = 1 Then
				buttonClickCheck = True
			End If
		Catch ex As Exception
			Return ResultCode.ResError
		End Try

		Return ResultCode.Success
	End Function
	''' <summary>
	''' Sets the Button Click Suppression on Directrec device.
	''' </summary>
	''' <param name="buttonClickCheck">The Button Click Suppression status on Directrec device(TRUE is valid)</param>
	''' <returns>The functions's return value</returns>
	''' <remarks></remarks>
	Public Function SetButtonClickSuppression(ByVal buttonClickCheck As Boolean) As ResultCode
		'------------------------------
		'---- Check NULL member. ------
		'------------------------------
		If (directrecInterface Is Nothing) Then
			Return ResultCode.ErrorNoData
		End If

		Try
			If (buttonClickCheck) Then
				directrecInterface.ButtonClickSuppression = 1
			Else
				directrecInterface.ButtonClickSuppression = 0
			End If
		Catch ex As Exception
			Return ResultCode.ResError
		End Try

		Return ResultCode.Success
	End Function

	''' <summary>
	''' Gets the custom button ID to given function(ID) about Directrec button
	''' </summary>
	''' <param name="button">Target ButtonID</param>
	''' <param name="function">Function number set to the Directrec button</param>
	''' <returns>The functions's return value</returns>
	''' <remarks></remarks>
	Public Function GetCustomButtonID(ByVal button As DirectrecButtonID, ByRef [function] As DirectrecFunctionID) As ResultCode
		'--- Sets default value ---
		[function] = DirectrecFunctionID.Disable

		'------------------------------
		'---- Check NULL member. ------
		'------------------------------
		If (directrecInterface Is Nothing) Then
			Return ResultCode.ErrorNoData
		End If

		'------------------------------
		'---- Action
		'------------------------------
		Dim funcID As Byte = 0
		Try
			' CByte throws OverflowException for a button value outside 0 to 255. That happens
			' inside the Try and is returned as ResError.
			funcID = directrecInterface.CustomButtonID(CByte(button))
		Catch ex As Exception
			Return ResultCode.ResError
		End Try

		' The byte is cast without checking, so an ID with no DirectrecFunctionID member
		' passes through unchanged.
		[function] = CType(funcID, DirectrecFunctionID)

		Return ResultCode.Success
	End Function
	''' <summary>
	''' Sets the custom button ID to given function(ID) about Directrec button
	''' </summary>
	''' <param name="button">Target ButtonID</param>
	''' <param name="function">Setting function number to the Directrec button</param>
	''' <returns>The functions's return value</returns>
	''' <remarks></remarks>
	Public Function SetCustomButtonID(ByVal button As DirectrecButtonID, ByVal [function] As DirectrecFunctionID) As ResultCode
		'------------------------------
		'---- Check NULL member. ------
		'------------------------------
		If (directrecInterface Is Nothing) Then
			Return ResultCode.ErrorNoData
		End If

		'------------------------------
		'---- Action
		'------------------------------
		Try
			' Both conversions are inside the Try, so a button or function value outside 0 to
			' 255 returns ResError without writing.
			directrecInterface.CustomButtonID(CByte(button)) = CByte([function])
		Catch ex As Exception
			Return ResultCode.ResError
		End Try

		Return ResultCode.Success
	End Function

	''' <summary>
	''' Gets the Customizable buttons on Directrec device.
	''' </summary>
	''' <param name="buttonArray">Customizable buttons to be checked to the Directrec</param>
	''' <returns>The functions's return value</returns>
	''' <remarks></remarks>
	Public Function GetCustomizableButtons(ByRef buttonArray() As DirectrecButtonID) As ResultCode
		'--- Sets default value ---
		buttonArray = Nothing

		'------------------------------
		'---- Check NULL member. ------
		'------------------------------
		If (directrecInterface Is Nothing) Then
			Return ResultCode.ErrorNoData
		End If

		'------------------------------
		'---- COM API call ------------
		'------------------------------
		Dim COMStatus As UInt32
		' MaxNumOfButtonIDs (32) is passed below as the capacity. This allocation is replaced
		' by the array the device returns.
		Dim btnArray() As Byte = New Byte(MaxNumOfButtonIDs - 1) {}
		Dim tempButtonArray As Object = Nothing
		COMStatus = 0

		Try
			directrecInterface.GetCustomizableButtons(tempButtonArray, _
							MaxNumOfButtonIDs, _
							COMStatus)
		Catch ex As Exception
			Return ResultCode.ResError
		End Try

		' This cast is outside the Try, so a returned value that is not a Byte array throws
		' InvalidCastException to the caller instead of returning ResError.
		btnArray = DirectCast(tempButtonArray, Byte())

		' COMStatus holds how many entries the device wrote. With COMStatus = 5 the array gets
		' indexes 0 to 4, and only those bytes of the returned buffer are read.
		ReDim buttonArray(CInt(COMStatus - 1))

		Dim i As Integer
		For i = 0 To Convert.ToInt16(COMStatus - 1)
			buttonArray(i) = CType(btnArray(i), DirectrecButtonID)
		Next i

		Return ResultCode.Success
	End Function

	''' <summary>
	''' Gets the supported functions.
	''' </summary>
	''' <param name="functionArray">Target functions</param>
	''' <returns>The functions's return value</returns>
	''' <remarks></remarks>
	Public Function GetSupportFunctions(ByRef functionArray() As DirectrecFunctionID) As ResultCode
		'--- Sets default value ---
		functionArray = Nothing

		'------------------------------
		'---- Check NULL member. ------
		'------------------------------
		If (directrecInterface Is Nothing) Then
			Return ResultCode.ErrorNoData
		End If

		'------------------------------
		'---- COM API call ------------
		'------------------------------
		Dim COMStatus As UInt32
		' MaxNumOfFunctionIDs (64) is passed below as the capacity. This allocation is
		' replaced by the returned array.
		Dim funcArray() As Byte = New Byte(MaxNumOfFunctionIDs - 1) {}
		Dim tempFunctionlist As Object = Nothing
		COMStatus = 0

		Try
			directrecInterface.GetSupportFunctions(tempFunctionlist, _
							MaxNumOfFunctionIDs, _
							COMStatus)
		Catch ex As Exception
			Return ResultCode.ResError
		End Try

		' As with the button list, this cast is outside the Try, so a result that is not a
		' Byte array throws to the caller.
		funcArray = DirectCast(tempFunctionlist, Byte())

		Try
			Dim resultFunctionArray As New List(Of DirectrecFunctionID)()
			Dim function_id_sdk As Array = [Enum].GetValues(GetType(DirectrecFunctionID))
			Dim i As Integer
			For i = 0 To Convert.ToInt16(COMStatus - 1)
				' Enum.GetValues returns a DirectrecFunctionID array, which implements
				' IList(Of DirectrecFunctionID). A byte with no matching member is dropped, so
				' if the device returns {3, 200} and 200 is not a member, only 3 is kept. The
				' result can therefore be shorter than COMStatus, but it keeps the device's
				' order.
				If DirectCast(function_id_sdk, IList(Of DirectrecFunctionID)).Contains(CType(funcArray(i), DirectrecFunctionID)) Then
					resultFunctionArray.Add(CType(funcArray(i), DirectrecFunctionID))
				End If
			Next i
			functionArray = resultFunctionArray.ToArray()
		Catch ex As Exception
			Return ResultCode.ResError
		End Try

		Return ResultCode.Success
	End Function
	''' <summary>
	''' Reset all of the Custom Button ID to default function (ID).
	''' </summary>
	''' <returns>The functions's return value</returns>
	''' <remarks></remarks>
	Public Function ResetButtonCustomize() As ResultCode
		'------------------------------
		'---- Check NULL member. ------
		'------------------------------
		If (directrecInterface Is Nothing) Then
			Return ResultCode.ErrorNoData
		End If

		'------------------------------
		'---- Action
		'------------------------------
		Try
			directrecInterface.ResetButtonCustomize()
		Catch ex As Exception
			Return ResultCode.ResError
		End Try

		Return ResultCode.Success
	End Function
	''' <summary>
	''' Gets the VolumeControl on Directrec device.
	''' </summary>
	''' <param name="volumeCtrlCheck">The VolumeControl status on Directrec device(TRUE is valid)</param>
	''' <returns>The functions's return value</returns>
	''' <remarks></remarks>
	Public Function GetVolumeControl(ByRef volumeCtrlCheck As Boolean) As ResultCode
		volumeCtrlCheck = False

		'------------------------------
		'---- Check NULL member. ------
		'------------------------------
		If (directrecInterface Is Nothing) Then
			Return ResultCode.ErrorNoData
		End If

		'------------------------------
		'---- Action
		'------------------------------
		Try
			' As with click suppression, only 1 means enabled.
			If directrecInterface.VolumeControl = 1 Then
				volumeCtrlCheck = True
			End If
		Catch ex As Exception
			Return ResultCode.ResError
		End Try

		Return ResultCode.Success
	End Function
	''' <summary>
	''' Sets the VolumeControl on Directrec device.
	''' </summary>
	''' <param name="volumeCtrlCheck">The VolumeControl status on Directrec device(TRUE is valid)</param>
	''' <returns>The functions's return value</returns>
	''' <remarks></remarks>
	Public Function SetVolumeControl(ByVal volumeCtrlCheck As Boolean) As ResultCode
		'------------------------------
		'---- Check NULL member. ------
		'------------------------------
		If (directrecInterface Is Nothing) Then
			Return ResultCode.ErrorNoData
		End If

		'------------------------------
		'---- Action
		'------------------------------
		Try
			If volumeCtrlCheck = True Then
				directrecInterface.VolumeControl = 1
			Else
				directrecInterface.VolumeControl = 0
			End If
		Catch ex As Exception
			Return ResultCode.ResError
		End Try

		Return ResultCode.Success
	End Function

	''' <summary>
	''' Gets the power mode on Directrec device.
	''' </summary>
	''' <param name="power">The power mode on Directrec</param>
	''' <returns>The functions's return value</returns>
	''' <remarks></remarks>
	Public Function GetPowerMode(ByRef power As PowerMode) As ResultCode
		power = PowerMode.UnSupport
		If directrecInterface Is Nothing Then
			Return ResultCode.ErrorNoData
		End If

		Try
			power = CType(directrecInterface.PowerMode, PowerMode)
		Catch ex As Exception
			Return ResultCode.ResError
		End Try

		Return ResultCode.Success
	End Function
	''' <summary>
	''' Sets the power mode on Directrec device.
	''' </summary>
	''' <param name="power">The power mode on Directrec</param>
	''' <returns>The functions's return value</returns>
	''' <remarks></remarks>
	Public Function SetPowerMode(ByVal power As PowerMode) As ResultCode
		If directrecInterface Is Nothing Then
			Return ResultCode.ErrorNoData
		End If

		Try
			directrecInterface.PowerMode = CUInt(power)
		Catch ex As Exception
			Return ResultCode.ResError
		End Try

		Return ResultCode.Success
	End Function

	''' <summary>
	''' Gets the Track Ball on Directrec device.
	''' </summary>
	''' <param name="trackBallCheck">The Track Ball status on Directrec device(TRUE is valid)</param>
	''' <returns>The functions's return value</returns>
	''' <remarks></remarks>
	Public Function GetTrackBall(ByRef trackBallCheck As Boolean) As ResultCode
		trackBallCheck = False

		'------------------------------
		'---- Check NULL member. ------
		'------------------------------
		If (directrecInterface Is Nothing) Then
			Return ResultCode.ErrorNoData
		End If

		'------------------------------
		'---- Action
		'------------------------------
		Try
			' Only 1 means enabled; any other value yields False.
			If (directrecInterface.TrackBall = 1) Then
				trackBallCheck = True
			End If
		Catch ex As Exception
			Return ResultCode.ResError
		End Try

		Return ResultCode.Success
	End Function
	''' <summary>
	''' Sets the Track Ball on Directrec device.
	''' </summary>
	''' <param name="trackBallCheck">The Track Ball status on Directrec device(TRUE is valid)</param>
	''' <returns>The functions's return value</returns>
	''' <remarks></remarks>
	Public Function SetTrackBall(ByVal trackBallCheck As Boolean) As ResultCode
		'------------------------------
		'---- Check NULL member. ------
		'------------------------------
		If (directrecInterface Is Nothing) Then
			Return ResultCode.ErrorNoData
		End If

		'------------------------------
		'---- Action
		'------------------------------
		Try
			If (trackBallCheck = True) Then
				directrecInterface.TrackBall = 1
			Else
				directrecInterface.TrackBall = 0
			End If
		Catch ex As Exception
			Return ResultCode.ResError
		End Try

		Return ResultCode.Success
	End Function

	''' <summary>
	''' Gets the track ball sensitivity on Directrec device.
	''' </summary>
	''' <param name="sensitivity">The track ball sensitivity status on Directrec device.</param>
	''' <returns>The functions's return value</returns>
	''' <remarks></remarks>
	Public Function GetTrackBallSensitivity(ByRef sensitivity As UInt32) As ResultCode
		' 250 is what the caller gets whenever an error is returned, so check the result code
		' before using the value.
		sensitivity = 250

		'------------------------------
		'---- Check NULL member. ------
		'------------------------------
		If directrecInterface Is Nothing Then
			Return ResultCode.ErrorNoData
		End If

		'------------------------------
		'---- Action
		'------------------------------
		Try
			sensitivity = directrecInterface.TrackBallSensitivity
		Catch ex As Exception
			Return ResultCode.ResError
		End Try

		Return ResultCode.Success
	End Function
	''' <summary>
	''' Sets the track ball sensitivity on Directrec device.
	''' </summary>
	''' <param name="sensitivity">The track ball sensitivity status on Directrec device.</param>
	''' <returns>The functions's return value</returns>
	''' <remarks></remarks>
	Public Function SetTrackBallSensitivity(ByVal sensitivity As UInt32) As ResultCode
		If directrecInterface Is Nothing Then
			Return ResultCode.ErrorNoData
		End If

		Try
			' No range check is done here; the value goes straight to the device.
			directrecInterface.TrackBallSensitivity = sensitivity
		Catch ex As Exception
			Return ResultCode.ResError
		End Try

		Return ResultCode.Success
	End Function

	''' <summary>
	''' Dispose this class
	''' </summary>
	''' <remarks></remarks>
	Public Sub Dispose() Implements IDisposable.Dispose
		ReleaseProcess()
	End Sub

End Class
