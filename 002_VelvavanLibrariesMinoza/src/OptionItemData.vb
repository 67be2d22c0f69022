Imports olydvmgr
#Region "structure"
''' <summary>
''' Implements an option item, including an associated barcode.
''' </summary>
''' <remarks>
''' Each entry in the <paramref name="labelList" /> array must have the same index in all of the other arrays. Validation of the input member arrays and their values is handled by the owning object and thus should always succeed in returning the correct data.
''' </remarks>
Public Class OptionItemData
    ''' <summary>
    ''' An array of descriptive text for a barcode label.
    ''' </summary>
    ''' <remarks>
    ''' An array of option label text buffers. Each option label can be up to 64 characters in a string format.
    ''' <para>Required buffer size is 10 x 64 = 640 characters.</para>
    ''' </remarks>
    Public labelList(9) As String
    ''' <summary>
    ''' An array of Option item input values.
    ''' </summary>
    Public inputList(9) As OnOffSetting
    ''' <summary>
    ''' An array of Option item input default values.
    ''' </summary>
    Public inputButtonDefaultList(9) As InputButtonDefault
    ''' <summary>
    ''' An array of Option item input start barcode digits.
    ''' </summary>
    Public barcordStartDigitsList(9) As Byte
    ''' <summary>
    ''' An array of Option item input stop barcode digits.
    ''' </summary>
    Public barcordStopDigitsList(9) As Byte
    ''' <summary>
    ''' An array of Option delimit symbol.
    ''' </summary>
    Public defaultList(9) As String
End Class
#End Region
