Imports olydvmgr
#Region "structure"
''' <summary>
''' Folder property information.
''' </summary>
''' <remarks>
''' The data buffer that is returned should use the FolderPropertyList structure.
''' </remarks>
Public Class FolderPropertyList
    ''' <summary>
    ''' Version number.
    ''' </summary>
    Public version As UInteger = 0
    ''' <summary>
    ''' Number of available folders.
    ''' </summary>
    Public numOfEntry As UShort = 0
    ''' <summary>
    ''' Folder property.
    ''' </summary>
    Public folderPropertyList() As olydvmgr.EnableSetting = Nothing
    ''' <summary>
    ''' The lock stats of <paramref name="folderPropertyList" />.
    ''' </summary>
    Public folderPropertyLockSettingList() As olydvmgr.LockSetting = Nothing
    ''' <summary>
    '''Folder name.
    ''' </summary>
    ''' <remarks>Folder name must be 255 - 2 - folder symbol byte size room with multi byte character latter.</remarks>
    Public folderNameList() As String = Nothing
    ''' <summary>
    '''  Assigned work type ID number.
    ''' </summary>
    Public assignedWorkTypeList() As Byte = Nothing
    ''' <summary>
    '''Deletion enable/disable.
    ''' </summary>
    Public deleteLockFlgList() As olydvmgr.LockSetting = Nothing
    '''<summary>
    '''  Enable/disable encryption
    ''' </summary>
    Public encryptionflgList() As olydvmgr.OnOffSetting = Nothing
    ''' <summary>
    ''' Encryption format
    ''' </summary>
    Public encryptionFormatList() As olydvmgr.EncryptionFormat = Nothing
    '''<summary>
    ''' Password for encrypted files.
    ''' </summary>
    ''' <remarks>Password must be 12 letters and lower case alphabet.</remarks>
    Public encryptionPasswardList() As String = Nothing

End Class
#End Region
