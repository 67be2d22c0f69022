Option Explicit On

Imports System
Imports System.Runtime.InteropServices
Imports olydvmgr
Imports System.Windows.Forms


''' <summary>
''' This class provides the HID device interface.
''' </summary>
''' <remarks></remarks>
Public Class HIDDevice
	Implements IDisposable
	' ============================================================================
	' Private data
	' ============================================================================
	''' <summary>
	''' HID interface
	''' </summary>
	''' <remarks></remarks>
	Private hidInterface As IOLDMHIDOperation2 = Nothing
	''' <summary>
	''' DirectrecDevice class object
	''' </summary>
	Private directrecDevClass As DirectrecDevice = Nothing
	''' <summary>
	''' ButtonNotification class object
	''' </summary>
	''' <remarks></remarks>
	Private buttonNotify As ButtonNotification = Nothing
	''' <summary>
	''' Advise Cookie.
	''' </summary>
	Private cookieAdvise As UInt32 = 0


	' ========================================================================
	' Public member
	' ========================================================================
	''' <summary>
	''' The method definition about DirectrecDevice class
	''' </summary>
	''' <remarks></remarks>
	Public ReadOnly Property directrecDev() As DirectrecDevice
		Get
			' Nothing when either interface was missing at construction, and after Dispose.
			Return directrecDevClass
		End Get
	End Property


	' ========================================================================
	' Delegates
	' ========================================================================
	''' <summary>
	''' ButtonEventNotify event delegate
	''' </summary>
	''' <param name="sender">Event notifier</param>
	''' <param name="e">Event arguments</param>
	Public Delegate Sub DelegateButtonEventNotification(ByVal sender As Object, ByVal e As ButtonEventArgs)
	''' <summary>
	''' Event handler for the ButtonNotify event we input.
	''' </summary>
	Public Event ButtonEventNotify As DelegateButtonEventNotification
	''' <summary>
	''' Raises the ButtonEventNotify event.
	''' </summary>
	''' <param name="sender">The objet which handles this event.</param>
	''' <param name="e">This object have information of this event.</param>
	Private Sub OnButtonEventNotify(ByVal sender As Object, ByVal e As ButtonEventArgs)
		' Re-raised with this HIDDevice as sender, so subscribers never see the inner
		' ButtonNotification.
		RaiseEvent ButtonEventNotify(Me, e)
	End Sub

	Public Delegate Sub DelegateAuthorIDChangeNotify(ByVal sender As Object, ByVal e As AuthorIDChangeEventArgs)
	''' <summary>
	'''Event handler for the AuthorIDChangeNotify event we input.
	''' </summary>
	Public Event AuthorIDChangeNotify As DelegateAuthorIDChangeNotify
	''' <summary>
	''' Raises the AuthorIDChangeNotify event.
	''' </summary>
	''' <param name="sender">The objet which handles this event.</param>
	''' <param name="e">This object have information of this event.</param>
	Private Sub OnChangeAuthorID(ByVal sender As Object, ByVal e As AuthorIDChangeEventArgs)
		' Subscribers see this HIDDevice as sender, not the DirectrecDevice.
		RaiseEvent AuthorIDChangeNotify(Me, e)
	End Sub

	' ========================================================================
	' Delegates for cross thread layers
	' ========================================================================
	Public Delegate Sub DelegateButtonEventNotificationBridge(ByVal e As ButtonEventArgs)


	' ========================================================================
	' Constructor / Destructor
	' ========================================================================
	''' <summary>
	''' Constructor.
	''' </summary>
	''' <param name="hidInfo">HID interface</param>
	''' <param name="directrecInfo">Directrec interface</param>
	''' <remarks></remarks>
	Public Sub New(ByVal hidInfo As IOLDMHIDOperation2, ByVal directrecInfo As IOLDMDirectrecConfiguration2)
		hidInterface = hidInfo

		' A DirectrecDevice is created only when both interfaces are given. If hidInfo is
		' Nothing, directrecInfo is neither wrapped nor released by this class.
		If Not hidInterface Is Nothing AndAlso Not directrecInfo Is Nothing Then
			' Creates DirectrecDevice class object
			directrecDevClass = New DirectrecDevice(directrecInfo)
			' Creates context for calling the event.
			AddHandler directrecDevClass.AuthorIDChangeNotify, AddressOf OnChangeAuthorID
		End If

		' Created even without an HID interface, so the control's handle is always bound to
		' the constructing thread.
		buttonNotify = New ButtonNotification()
		AddHandler buttonNotify.ButtonEventNotify, AddressOf OnButtonEventNotify

		If Not hidInterface Is Nothing Then
			'----- Button Notification ---------
			'Initialization of button event notification.
			Advise()
		End If

	End Sub

	''' <summary>
	''' Registers the device to receive the event message.
	''' </summary>
	''' <remarks></remarks>
	Public Sub Advise()

		If hidInterface Is Nothing Then
			Return
		End If
		Try
			Dim adviseFlag As AdviseOption = AdviseOption.Default
			If directrecDev IsNot Nothing Then
				' NotifyDrFunc is requested only when a DirectrecDevice exists.
				adviseFlag = adviseFlag Or AdviseOption.NotifyDrFunc
			End If

			' Unadvise later needs the cookie returned here. A second Advise overwrites it, so
			' call Unadvise first. Exceptions are ignored and the cookie is left unchanged.
			hidInterface.Advise(buttonNotify, cookieAdvise, CUInt(adviseFlag))
		Catch ex As Exception
		End Try
	End Sub
	''' <summary>
	''' Deletes the register for receiving the event.
	''' </summary>
	''' <remarks></remarks>
	Public Sub Unadvise()

		If hidInterface Is Nothing Then
			Return
		End If
		If buttonNotify Is Nothing Then
			Return
		End If

		' A cookie of 0 means nothing is registered. It is cleared after a successful
		' Unadvise, so repeated calls do nothing.
		If cookieAdvise <> 0 Then
			Try
				hidInterface.Unadvise(cookieAdvise)
				cookieAdvise = 0
			Catch ex As Exception
			End Try
		End If
	End Sub

	''' <summary>
	''' Handles the COM release
	''' </summary>
	''' <remarks></remarks>
	Private Sub ReleaseProcess()
		If Not hidInterface Is Nothing Then
			' Unadvise is attempted whatever the cookie holds. Its failure is ignored so the
			' release below always runs.
			If buttonNotify IsNot Nothing Then
				Try
					' Unadvise process
					hidInterface.Unadvise(cookieAdvise)
				Catch ex As Exception
				End Try
			End If

			' Released only after Unadvise, which still needs this interface.
			System.Runtime.InteropServices.Marshal.ReleaseComObject(hidInterface)
			hidInterface = Nothing
		End If
	End Sub

	''' <summary>
	''' Gets the information about Button Operation.
	''' </summary>
	''' <param name="hidOpeInfo">The information about Button Operation</param>
	''' <returns>The functions's return value</returns>
	''' <remarks></remarks>
	Public Function GetHIDOperation(ByRef hidOpeInfo As HIDOperation) As ResultCode
		hidOpeInfo = Nothing

		If hidInterface Is Nothing Then
			Return ResultCode.ErrorNoData
		End If

		' A new HIDOperation is returned even when GetButtonType fails, and its buttonType is
		' then UnKnown.
		hidOpeInfo = New HIDOperation()

		' Aggregates information of HID Buttons.
		Dim ret As ResultCode = GetButtonType(hidOpeInfo.buttonType)
		Return ret
	End Function

	''' <summary>
	''' Sets the Button notification kind on Motion Pad device.
	''' </summary>
	''' <param name="customizeButton">True - unnecessary the mode and application start/end button of Directrec(Spec change),
	'''	 False - Necessary the mode and application start/end button of Directrec</param>
	''' <returns>The functions's return value</returns>
	Public Function SetButtonNotifyKind(ByVal customizeButton As Boolean) As ResultCode

		If hidInterface Is Nothing Then
			Return ResultCode.ErrorNoData
		End If

		If buttonNotify Is Nothing Then
			Return ResultCode.ResError
		End If

		'Unadvise
		Try
			' The current registration is dropped before re-registering with the new flags. If
			' Advise then throws, no notifications are registered and ResError is returned.
			' Here NotifyDrFunc follows the argument, not whether a DirectrecDevice exists.
			hidInterface.Unadvise(cookieAdvise)

			' Do advise process
			Dim adviseFlag As AdviseOption = AdviseOption.Default
			If customizeButton = True Then
				adviseFlag = adviseFlag Or AdviseOption.NotifyDrFunc
			End If

			hidInterface.Advise(buttonNotify, cookieAdvise, CUInt(adviseFlag))
		Catch ex As Exception
			Return ResultCode.ResError
		End Try

		Return ResultCode.Success
	End Function

	''' <summary>
	''' Button type
	''' </summary>
	''' <param name="button">Target button</param>
	''' <returns>The functions's return value</returns>
	Public Function GetButtonType(ByRef button As ButtonType) As ResultCode
		button = ButtonType.UnKnown

		If hidInterface Is Nothing Then
			Return ResultCode.ErrorNoData
		End If

		Try
			' The cast does not check the value, so an unknown type comes through as an
			' undefined ButtonType value.
			button = CType(hidInterface.ButtonType, ButtonType)
		Catch ex As Exception
			Return ResultCode.ResError
		End Try

		Return ResultCode.Success
	End Function

	''' <summary>
	''' Gets the Event mode on Foot Pedal.
	''' </summary>
	''' <param name="eventMode">The status Event mode on Foot Pedal</param>
	''' <returns>The functions's return value</returns>
	''' <remarks></remarks>
	Public Function GetFootPedalEventMode(ByRef eventMode As PedalEventMode) As ResultCode
		eventMode = PedalEventMode.UnKnown

		If hidInterface Is Nothing Then
			Return ResultCode.ErrorNoData
		End If

		Try
			eventMode = CType(hidInterface.FootPedalEventMode, PedalEventMode)
		Catch ex As Exception
			Return ResultCode.ResError
		End Try

		Return ResultCode.Success
	End Function
	''' <summary>
	''' Sets the on Foot Pedal.
	''' </summary>
	''' <param name="eventMode">The status Event mode on Foot Pedal</param>
	''' <returns>The functions's return value</returns>
	''' <remarks></remarks>
	Public Function SetFootPedalEventMode(ByVal eventMode As PedalEventMode) As ResultCode
		If hidInterface Is Nothing Then
			Return ResultCode.ErrorNoData
		End If

		Try
			hidInterface.FootPedalEventMode = CUInt(eventMode)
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
		' The DirectrecDevice releases its own COM interface. Both fields are cleared, so a
		' second Dispose does nothing.
		If Not directrecDevClass Is Nothing Then
			directrecDevClass.Dispose()
			directrecDevClass = Nothing
		End If

		ReleaseProcess()

		' Released after ReleaseProcess, whose Unadvise still needs buttonNotify.
		If buttonNotify IsNot Nothing Then
			RemoveHandler buttonNotify.ButtonEventNotify, AddressOf OnButtonEventNotify
			buttonNotify.ReleaseControl()
			buttonNotify = Nothing
		End If
	End Sub

	''' <summary>
	''' The COM event handler
	''' </summary>
	''' <remarks></remarks>
	Private Class ButtonNotification
		Implements IOLDMButtonNotification
		' ========================================================================
		' Enumeration declare
		' ========================================================================
		''' <summary>
		''' This value classifies the start and end events.
		''' </summary>
		Private Enum ButtonNotifyStartEndKind
			''' <summary>
			''' Start event
			''' </summary>
			Start = 1
			''' <summary>
			''' End event
			''' </summary>
			[End] = 2
		End Enum


		' ========================================================================
		' Members of managed EventServer side
		' ========================================================================
		''' <summary>
		''' The method definition about "Button Event Notification".
		''' </summary>
		''' <param name="sender"></param>
		''' <param name="e"></param>
		''' <remarks></remarks>
		Public Delegate Sub DelegateButtonEventNotification(ByVal sender As Object, ByVal e As ButtonEventArgs)
		''' <summary>
		''' The event definition about "Button Event Notification".
		''' </summary>
		''' <remarks></remarks>
		Public Event ButtonEventNotify As DelegateButtonEventNotification

		' ========================================================================
		' Members of managed client side
		' ========================================================================
		''' <summary>
		''' Control Object for cross-thread calling
		''' </summary>
		Private invokeControl As Control = Nothing

		' ========================================================================
		' Constructor / Destructor
		' ========================================================================
		' Constructor
		Public Sub New()
			' The control's handle is created here, on the thread that constructs the
			' HIDDevice. Invoke needs that handle, and that thread must pump Windows messages
			' or each button callback blocks.
			invokeControl = New Control()
			invokeControl.CreateControl()
		End Sub

		''' <summary>
		''' Disposes the control used for cross-thread calling.
		''' </summary>
		Public Sub ReleaseControl()
			If invokeControl IsNot Nothing Then
				invokeControl.Dispose()
				invokeControl = Nothing
			End If
		End Sub

		''' <summary>
		''' Target of the bridge delegate, so it runs on the thread that owns invokeControl.
		''' </summary>
		Public Sub RaiseButtonNotify(ByVal e As ButtonEventArgs)
			RaiseEvent ButtonEventNotify(Me, e)
		End Sub

		' ========================================================================
		' IOLDMButtonNotification Interface
		' ========================================================================
		Public Sub OnButtonChange(ByVal Param1 As UInt32, ByVal Param2 As UInt32, ByVal Param3 As UInt32) Implements IOLDMButtonNotification.OnButtonChange
			Try
				If invokeControl IsNot Nothing Then

					' Param1 is taken as the button and Param2 as the event kind. The casts do
					' not check the values, and Param3 is not used.
					Dim buttonArgs As New ButtonEventArgs(CType(Param1, ButtonNotifyButtonKind), CType(Param2, ButtonNotifyEventKind))

					' Invoke runs RaiseButtonNotify on the thread that created invokeControl.
					' It blocks this COM callback until every handler has finished, and a
					' handler's exception comes back through Invoke and is swallowed by the
					' Catch below.
					invokeControl.Invoke(New DelegateButtonEventNotificationBridge(AddressOf RaiseButtonNotify), buttonArgs)
				End If
			Catch ex As Exception
			End Try
		End Sub

	End Class

	''' <summary>
	''' The flag of advice
	''' </summary>
	<Flags()> _
	Private Enum AdviseOption As UInt32
		''' <summary>
		''' Default
		''' </summary>
		[Default] = &H0
		''' <summary>
		''' Directrec function run.
		''' </summary>
		NotifyDrFunc = &H1
		''' <summary>
		''' Sending both an event to directrec function and invoking another event.
		''' </summary>
		NotifyToOther = &H2

	End Enum

End Class
