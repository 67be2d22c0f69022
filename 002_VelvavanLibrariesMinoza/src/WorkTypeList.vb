Imports olydvmgr
#Region "structure"
''' <summary>
''' Work type list information.
''' </summary>
''' <remarks>
''' The data buffer that is returned should use the WorkTypeList structure.
''' </remarks>
Public Class WorkTypeList
    ''' <summary>
    ''' Version number.
    ''' </summary>
    Public version As UInteger = 0
    ''' <summary>
    ''' LCD screen language.
    ''' </summary>
    Public promptSetting As OnOffSetting = OnOffSetting.Off
    '''<summary>
    ''' The lock status of <paramref name="promptSetting" />.
    ''' </summary>
    Public promptLockSetting As LockSetting = LockSetting.Unlock
    ''' <summary>
    ''' Maximum number of device work types.
    ''' </summary>
    Public maxWorkTypeList As UShort = 0
    ''' <summary>
    ''' Number of device work types available for you to select from.
    ''' </summary>
    Public workTypeListEntry As UShort = 0
    ''' <summary>
    ''' The index of the <paramref name="workTypeNameList" /> element. It specifies the activated work type name.
    ''' </summary>
    Public activeWorkTypeList As UShort = &HFFFF
    ''' <summary>
    ''' activeWorkTypeList starts at this value, so a new object reports no active work type until
    ''' an index is assigned. Compare activeWorkTypeList with this constant before using it as an
    ''' index into workTypeNameList. Otherwise the "no setting" marker would be read as element
    ''' 65535 and fall outside the array.
    ''' </summary>
    Public Const noActiveWorkTypeListNumber As UShort = &HFFFF  'Specifies 0xFFFF for identified the <paramref name="activeWorkTypeList" /> value of "no setting".
    '''<summary>
    ''' The lock status of <paramref name="activeWorkTypeList" />.
    ''' </summary>
    Public workTypeLockSetting As LockSetting = LockSetting.Unlock
    ''' <summary>
    ''' An array of the device's work type to display and select from.
    ''' </summary>
    Public workTypeNameList() As String = Nothing
    ''' <summary>
    ''' The definition of barcodes to use for work types.
    ''' </summary>
    Public barcodeOptionList() As BarcodeOption = Nothing
    ''' <summary>
    ''' The definition of the option items to use for work type.
    ''' </summary>
    Public optionItemDataList() As OptionItemData = Nothing
End Class
#End Region
