Option Explicit On 
Imports olydvmgr
#Region "structure"
''' <summary>
''' Author profile list information.
''' </summary>
''' <remarks>
''' The data buffer that is returned should use the AuthorProfileList structure.
''' </remarks>
Public Class AuthorProfileList
    ''' <summary>
    ''' Version number.
    ''' </summary>
    Public version As UInteger = 0
    ''' <summary>
    ''' Author ID prompt enabled.
    ''' </summary>
    Public promptSetting As OnOffSetting = OnOffSetting.Off
    '''<summary>
    ''' The lock status of <paramref name="promptSetting" />.
    ''' </summary>
    Public promptLockSetting As LockSetting = LockSetting.Unlock
    ''' <summary>
    ''' Maximum number of AuthorID sets.
    ''' </summary>
    Public numOfMaxAuthorProfileList As UShort = 0
    ''' <summary>
    ''' Number of AuthorID sets.
    ''' </summary>
    Public numOfAuthorProfileList As UShort = 0
    ''' <summary>
    ''' Index of AuthorID that you want to set.
    ''' </summary>
    Public activeAuthorProfileList As UShort = &HFFFF
    ''' <summary>
    ''' activeAuthorProfileList starts at this value, so a new object reports no active author
    ''' profile. Check for this constant before using activeAuthorProfileList as an index into
    ''' authorIDList or priorityLevelList. The marker 65535 is not a real entry.
    ''' </summary>
    Public Const noActiveAuthorProfileListNumber As UShort = &HFFFF   'Specify 0xFFFF for identified the activeAuthorProfileList value of "no setting".
    '''<summary>
    ''' The lock status of <paramref name="activeAuthorProfileList" />.
    ''' </summary>
    Public authorProfileLockSetting As LockSetting = LockSetting.Unlock
    ''' <summary>
    ''' An array of author ID sets.
    ''' </summary>
    Public authorIDList() As String = Nothing
    ''' <summary>
    ''' An array of the priority levels associated with each element in the <paramref name="authorIDList" /> array.
    ''' </summary>
    Public priorityLevelList() As Byte = Nothing
End Class
#End Region
