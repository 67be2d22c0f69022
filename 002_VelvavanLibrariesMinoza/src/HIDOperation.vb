Option Explicit On

Imports olydvmgr

''' <summary>
''' This class provides the Button Operation interface.
''' </summary>
''' <remarks></remarks>
Public Class HIDOperation

	''' <summary>
	''' Button Kind
	''' </summary>
	''' <remarks></remarks>
	Public buttonType As ButtonType = ButtonType.ButtonType

End Class
