''' <summary>
''' Wraps a storage-operation COM interface and a DVR-configuration COM interface, plus an ODIDevice
''' built from a third interface, and turns their property reads, writes and exceptions into
''' ResultCode or FileDownloadSDKResult values. The constructor stores the first two interfaces and
''' creates the ODIDevice only when all three are supplied. Whether odiDev, its systemInfo and its
''' system3Info exist then decides which features answer ErrorNoSupport and which folder-name length
''' limit applies. Events raised by the ODIDevice are re-raised to subscribers, with a missing
''' volume index or author ID filled in from this class's own getters. GetStorageOperation,
''' GetDVRConfiguration and SetDVRConfiguration build on the single-value methods and report partial
''' failure as ErrorGetAnyData or ErrorSetAnyData, while the Fd methods forward handle-based file
''' calls to the storage interface and pass progress back through ProgressUpdateEvent.
''' </summary>
Public Class StorageDevice
    Implements IDisposable

    ''' <summary>
    ''' Maximum trimmed folder-name lengths used by SetFolderName: 16 when odiDev has a system3Info,
    ''' 12 when odiDev exists without one, and 8 when no odiDev was created.
    ''' </summary>
    Public Const ODI_V3_FOLDER_NAME_LEN As UInteger = 16
    Public Const ODI_FOLDER_NAME_LEN As UInteger = 12
    Public Const DVR_FOLDER_NAME_LEN As UInteger = 8


    ''' <summary>
    ''' Source of volume data and the target of the Fd file calls; when Nothing, the volume methods
    ''' return ErrorNoData and most Fd methods return FD_E_NO_INTERFACE. Dispose releases it and
    ''' sets it back to Nothing.
    ''' </summary>
    Private storageOperationInterface As olydvmgr.IOLDMStorageOperation7 = Nothing
    ''' <summary>
    ''' Source of the author ID, folder names, date, job number, serial ID and download progress;
    ''' released and cleared by Dispose.
    ''' </summary>
    Private dvrInterface As olydvmgr.IOLDMDVRConfiguration = Nothing

    ''' <summary>
    ''' Set only by the constructor when all three interfaces were supplied; a Nothing value here
    ''' makes the system3Info-gated methods fail early.
    ''' </summary>
    Private odiDevClass As ODIDevice = Nothing

    ''' <summary>
    ''' Read-only access to the ODIDevice. Callers must check it for Nothing, since the constructor
    ''' may skip creating it.
    ''' </summary>
    Public ReadOnly Property odiDev() As ODIDevice
        Get
            Return odiDevClass
        End Get
    End Property

    ''' <summary>
    ''' Signature for file-transfer progress. The last argument is ByRef, so a subscriber that
    ''' assigns it passes the value back through progressNotify_UpdateProgressEvent to the
    ''' ProgressNotification that raised the callback.
    ''' </summary>
    Public Delegate Sub ProgressUpdateDlg(ByVal toFile As String, ByVal fromFile As String, ByVal totalFileSize As ULong, ByVal totalBytesTransferred As ULong, ByVal title As String, ByVal notify As Integer, ByVal isEnd As Boolean, ByRef calcelFlag As Integer)

    ''' <summary>
    ''' Raised from progressNotify_UpdateProgressEvent while SaveAsWavFile runs, with the arguments
    ''' passed through unchanged.
    ''' </summary>
    Public Event ProgressUpdateEvent As ProgressUpdateDlg

    ''' <summary>
    ''' The two interfaces are stored even when the third argument is Nothing, so the DVR and
    ''' storage methods can still work without an ODIDevice. The ODIDevice and its event hookups
    ''' exist only when all three arguments are non-null.
    ''' </summary>
    Public Sub New(ByVal storageInfo As olydvmgr.IOLDMStorageOperation7, ByVal dvrInfo As olydvmgr.IOLDMDVRConfiguration, ByVal minozaInfo As olydvmgr.IOLDMMinozaDeviceInfo)
        storageOperationInterface = storageInfo
        dvrInterface = dvrInfo

        ' Without this check the ODIDevice would be built from a null interface. Skipping it
        ' leaves odiDevClass as Nothing, so its events never reach this class.
        If storageOperationInterface Is Nothing = False AndAlso dvrInterface Is Nothing = False AndAlso minozaInfo Is Nothing = False Then
            odiDevClass = New ODIDevice(minozaInfo)
            AddHandler odiDevClass.AuthorIDChangeNotify, AddressOf OnChangeAuthorID
            AddHandler odiDevClass.ActiveMediaChangeNotify, AddressOf OnChangeActiveMedia
        End If
    End Sub

    ''' <summary>
    ''' Handler signature for the re-raised active-media event. The sender passed on is this
    ''' StorageDevice, not the ODIDevice.
    ''' </summary>
    Public Delegate Sub DelegateChangeActiveMedia(ByVal sender As Object, ByVal e As ActiveMediaChangeEventArgs)

    Public Event ActiveMediaChangeNotify As DelegateChangeActiveMedia

    ''' <summary>
    ''' Relays an active-media change from the ODIDevice. An index of -1 means the device gave no
    ''' volume index, so one is looked up before the event is raised.
    ''' </summary>
    Private Sub OnChangeActiveMedia(ByVal sender As Object, ByVal e As ActiveMediaChangeEventArgs)
        If e.activeMediaIndex = -1 Then
            ' device no notice the active volume index
            Dim notice As ActiveMediaChangeEventArgs = Nothing
            Dim volumeIndex As Integer = 0
            ' GetActiveVolumeIndex reads the active media from system3Info and checks it against
            ' the volume count. On failure it leaves volumeIndex at -1.
            Dim res As ResultCode = Me.GetActiveVolumeIndex(volumeIndex)
            ' When the lookup finds no data, the event is dropped and subscribers hear nothing.
            ' Any other failure, such as ResError, still raises the event, and the index it
            ' carries is -1.
            If res = Minoza.ResultCode.ErrorNoData Then
                Return
            End If
            ' The original media setting is kept, and only the index is replaced with the value
            ' just looked up.
            notice = New ActiveMediaChangeEventArgs(e.activeMediaSetting, volumeIndex)
            RaiseEvent ActiveMediaChangeNotify(Me, notice)
        Else
            RaiseEvent ActiveMediaChangeNotify(Me, e)
        End If
    End Sub

    Public Delegate Sub DelegateAuthorIDChangeNotify(ByVal sender As Object, ByVal e As AuthorIDChangeEventArgs)

    Public Event AuthorIDChangeNotify As DelegateAuthorIDChangeNotify

    ''' <summary>
    ''' Relays an author-ID change from the ODIDevice. An empty ID means the device gave none, so
    ''' the current UserID is read from the DVR interface instead.
    ''' </summary>
    Private Sub OnChangeAuthorID(ByVal sender As Object, ByVal e As AuthorIDChangeEventArgs)
        ' Example: the device reports "" while UserID holds "AB  ". Subscribers then receive "AB".
        ' If the DVR interface or its UserID is missing, they receive "" instead.
        If e.authorID = "" Then
            ' device no notice the id
            Dim notice As AuthorIDChangeEventArgs = Nothing
            Dim deviceID As String = ""
            If dvrInterface Is Nothing = False AndAlso dvrInterface.UserID Is Nothing = False Then
                deviceID = dvrInterface.UserID
                If deviceID Is Nothing = False Then
                    deviceID = deviceID.TrimEnd()
                Else
                    deviceID = ""
                End If
            End If
            ' A replacement event is raised in the empty-ID case even when no ID could be read, so
            ' subscribers see the change with an empty ID rather than missing it.
            notice = New AuthorIDChangeEventArgs(deviceID)
            RaiseEvent AuthorIDChangeNotify(Me, notice)
        Else
            RaiseEvent AuthorIDChangeNotify(Me, e)
        End If
    End Sub


    '
    '   GetAuthorID
    '
    Public Function GetAuthorID(ByRef authorID As String) As ResultCode

        ' The output is set to "" first, so callers get an empty string, never Nothing, on the
        ' ErrorNoData paths. On success the returned UserID has trailing spaces removed, and
        ' leading spaces are kept.
        authorID = ""

        If dvrInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        If dvrInterface.UserID Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        authorID = dvrInterface.UserID
        If authorID Is Nothing = False Then
            authorID = authorID.TrimEnd()
        Else
            authorID = ""
        End If

        Return ResultCode.Success

    End Function


    '
    '   SetAuthorID
    '
    Public Function SetAuthorID(ByVal authorID As String, ByVal flush As Boolean) As ResultCode

        ' Validation by Device.CheckAuthorID runs before the interface checks, so an invalid ID
        ' returns ErrorInvalidArgument even when no DVR interface exists.
        Dim is_valid_id As Boolean = Device.CheckAuthorID(authorID)
        If is_valid_id = False Then
            Return ResultCode.ErrorInvalidArgument
        End If

        If dvrInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        ' A null current UserID is treated as the property being unavailable, and nothing is
        ' written.
        If dvrInterface.UserID Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        Dim resultCode_ As ResultCode = Minoza.ResultCode.Success
        Try
            ' A thrown write is reported as ResError. In that case no event is raised and the
            ' value on the device is unknown.
            dvrInterface.UserID = authorID
        Catch ex As Exception
            Return ResultCode.ResError
        End Try

        ' The written value is read back to confirm the device accepted it. Both sides are
        ' compared after trimming trailing spaces. Example: writing "AB" and reading back "AB
        ' " counts as a match. A device that shortens or changes the ID gives ResError, with no
        ' event.
        Dim tmp_str As String = dvrInterface.UserID
        If tmp_str Is Nothing = False Then
            tmp_str = tmp_str.TrimEnd()
        End If
        If tmp_str <> authorID.TrimEnd() Then
            Return ResultCode.ResError
        End If

        ' Listeners are told of the change only after the read-back matches, and they receive the
        ' trimmed device value.
        Dim e As AuthorIDChangeEventArgs = New AuthorIDChangeEventArgs(tmp_str)
        RaiseEvent AuthorIDChangeNotify(Me, e)

        Return resultCode_
    End Function

    '
    '   GetVolumeNum
    '
    Public Function GetVolumeNum(ByRef volumeNum As UInteger) As ResultCode

        ' The count comes straight from NumOfMaxVolume. It is 0 whenever the storage interface is
        ' missing, and GetActiveVolumeIndex and SetActiveVolumeIndex use it as their upper bound.
        volumeNum = 0

        If storageOperationInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        volumeNum = storageOperationInterface.NumOfMaxVolume
        Return ResultCode.Success

    End Function

    ''' <summary>
    ''' Reports the active media setting as a zero-based volume index. activeIndex stays -1 on every
    ''' failure path, and OnChangeActiveMedia relies on that.
    ''' </summary>
    Public Function GetActiveVolumeIndex(ByRef activeIndex As Integer) As ResultCode

        activeIndex = -1

        If odiDev Is Nothing Then
            Return ResultCode.ErrorNoData
        End If
        If odiDev.systemInfo Is Nothing Then
            Return ResultCode.ErrorNoData
        End If
        If odiDev.systemInfo.system3Info Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        Dim activeMedia As MediaSetting
        ' A missing or failed system3Info read is folded into ErrorNoData, so callers cannot tell
        ' it apart from a missing ODIDevice.
        Dim resultCode_ As ResultCode = odiDev.systemInfo.system3Info.GetActiveMedia(activeMedia)
        If resultCode_ <> ResultCode.Success Then
            Return ResultCode.ErrorNoData
        End If

        ' UnSupport is rejected before the numeric range check, so its underlying value is never
        ' returned as an index.
        If activeMedia = MediaSetting.UnSupport Then
            Return ResultCode.ErrorNoData
        End If

        Dim volume_max As UInteger = 0

        resultCode_ = Me.GetVolumeNum(volume_max)
        If resultCode_ <> ResultCode.Success Then
            Return ResultCode.ResError
        End If

        ' The media setting's numeric value is treated as the index and must be below the volume
        ' count. Example: with 2 volumes, a setting of value 1 gives index 1, and a setting of
        ' value 2 gives ResError.
        If volume_max <= activeMedia Then
            Return ResultCode.ResError
        End If

        activeIndex = activeMedia

        Return ResultCode.Success

    End Function


    ''' <summary>
    ''' Checks are done in order: the ODIDevice chain (ErrorNoData), then the volume count
    ''' (ResError), then the index range (ErrorInvalidArgument). So a negative index still returns
    ''' ResError when the count cannot be read.
    ''' </summary>
    Public Function SetActiveVolumeIndex(ByVal activeIndex As Integer) As ResultCode

        If odiDev Is Nothing Then
            Return ResultCode.ErrorNoData
        End If
        If odiDev.systemInfo Is Nothing Then
            Return ResultCode.ErrorNoData
        End If
        If odiDev.systemInfo.system3Info Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        Dim resultCode_ As ResultCode
        Dim volume_max As UInteger = 0

        resultCode_ = Me.GetVolumeNum(volume_max)
        If resultCode_ <> ResultCode.Success Then
            Return ResultCode.ResError
        End If

        If activeIndex < 0 Then
            Return ResultCode.ErrorInvalidArgument
        End If

        ' Valid indexes are 0 to count minus 1. Example: with volume_max 2, index 2 is rejected
        ' and index 1 is passed on.
        If volume_max <= activeIndex Then
            Return ResultCode.ErrorInvalidArgument
        End If

        ' The integer index is converted directly to a MediaSetting, which mirrors the numeric
        ' reading in GetActiveVolumeIndex. The device's own result code is returned unchanged.
        Dim activeMedia As MediaSetting = activeIndex

        resultCode_ = odiDev.systemInfo.system3Info.SetActiveMedia(activeMedia)

        Return resultCode_

    End Function

    '
    '   GetVolumeName
    '
    Public Function GetVolumeName(ByRef name() As String) As ResultCode
        ' name is Nothing, not an empty array, when there is no interface or the count is 0.
        ' GetStorageOperation treats that as a failed read.
        name = Nothing
        If storageOperationInterface Is Nothing OrElse storageOperationInterface.NumOfMaxVolume = 0 Then
            Return ResultCode.ErrorNoData
        End If

        Dim get_error As Boolean = False
        Dim volumeNum As UInteger = storageOperationInterface.NumOfMaxVolume
        Dim nameList As New List(Of String)

        ' A single Try surrounds the whole loop, so the first LogicalVolume failure stops it.
        ' Example: with 3 volumes where the second read throws, name holds only the first entry
        ' and the result is ErrorGetAnyData.
        Try
            For index As UInteger = 0 To volumeNum - 1
                Dim volume As String = storageOperationInterface.LogicalVolume(index)
                nameList.Add(volume)
            Next
        Catch ex As Exception
            get_error = True
        End Try

        name = nameList.ToArray()

        If get_error Then
            Return ResultCode.ErrorGetAnyData
        End If

        Return ResultCode.Success

    End Function

    '
    '   GetFolderName
    '
    Public Function GetFolderName(ByVal folderNo As DeviceVoiceFolderNo, ByRef name As String) As ResultCode
        ' Valid folder numbers are 1 to 7. When the device's folder property list can be read, a
        ' number above its numOfEntry is also rejected. Example: with 5 entries, folder 6 returns
        ' ErrorInvalidArgument.
        name = ""
        If dvrInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        If folderNo < 1 OrElse 7 < folderNo Then
            Return ResultCode.ErrorInvalidArgument
        End If

        If Me.odiDev Is Nothing = False Then
            If Me.odiDev.systemInfo Is Nothing = False Then
                If Me.odiDev.systemInfo.system3Info Is Nothing = False Then

                    Dim resultCode_ As ResultCode
                    Dim folderList As FolderPropertyList = Nothing
                    ' If the property-list read fails, the entry-count check is skipped and only
                    ' the 1 to 7 range applies.
                    resultCode_ = Me.odiDev.systemInfo.system3Info.GetFolderPropertyList(folderList)
                    If resultCode_ = Minoza.ResultCode.Success AndAlso CType(folderList.numOfEntry, UInteger) < CType(folderNo, UInteger) Then
                        Return ResultCode.ErrorInvalidArgument
                    End If
                End If
            End If
        End If

        Try
            ' A null name is turned into "" before trimming, so TrimEnd cannot fail on Nothing.
            name = dvrInterface.FolderName(CType(folderNo, Byte))
            If name Is Nothing Then
                name = ""
            End If
            name = name.TrimEnd()
        Catch ex As Exception
            Return ResultCode.ResError
        End Try

        ' A blank folder name counts as a failure. GetDVRConfiguration therefore treats it like an
        ' unreadable folder.
        If name = "" Then
            Return ResultCode.ResError
        End If

        Return ResultCode.Success
    End Function

    '
    '   SetFolderName
    '
    Public Function SetFolderName(ByVal folderNo As DeviceVoiceFolderNo, ByVal name As String) As ResultCode
        ' Validation order matters for the codes returned: a null name gives ErrorArgumentIsNull,
        ' a missing interface gives ErrorNoData, a folder outside 1 to 7 gives ErrorOverData, a
        ' blank name gives ErrorInvalidArgument, and a name that is too long gives ErrorOverData.
        If name Is Nothing Then
            Return ResultCode.ErrorArgumentIsNull
        End If

        If dvrInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        If folderNo < 1 OrElse 7 < folderNo Then
            Return ResultCode.ErrorOverData
        End If

        ' Both ends are trimmed before the length check, and the trimmed text is what gets
        ' written. Example: "  Meetings  " becomes "Meetings" (8 characters), which passes all
        ' three limits.
        Dim folder As String = name.Trim()
        If folder = "" Then
            Return ResultCode.ErrorInvalidArgument
        End If

        ' The limit depends on how much of the ODIDevice chain exists: 16 with system3Info, 12
        ' with an ODIDevice but no system3Info, and 8 with no ODIDevice at all. Example: a
        ' 10-character name fails only when there is no ODIDevice.
        If Me.odiDev Is Nothing = False Then
            If Me.odiDev.systemInfo Is Nothing = False AndAlso Me.odiDev.systemInfo.system3Info Is Nothing = False Then
                If folder.Length > ODI_V3_FOLDER_NAME_LEN Then
                    Return ResultCode.ErrorOverData
                End If
            Else
                If folder.Length > ODI_FOLDER_NAME_LEN Then
                    Return ResultCode.ErrorOverData
                End If
            End If
        Else
            If folder.Length > DVR_FOLDER_NAME_LEN Then
                Return ResultCode.ErrorOverData
            End If
        End If


        Try
            dvrInterface.FolderName(CType(folderNo, Byte)) = folder
        Catch ex As Exception
            Return ResultCode.ResError
        End Try

        Return ResultCode.Success
    End Function

    '
    '   SetDate
    '
    Public Function SetDate(ByVal pcDateTime As Date) As ResultCode
        ' Writes the given date and time to the DVR interface as is. A thrown write is reported as
        ' ResError.
        If dvrInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        Try
            dvrInterface.DateAndTime = pcDateTime
        Catch ex As Exception
            Return ResultCode.ResError
        End Try

        Return ResultCode.Success
    End Function

    '
    '   GetJobNumber
    '
    Public Function GetJobNumber(ByRef jobNumber As UInteger) As ResultCode
        ' The output starts as all bits set, so a caller can tell "not read" apart from a real job
        ' number 0. The job number is read only when the full ODIDevice chain exists, and
        ' otherwise the result is ErrorNoSupport.
        jobNumber = &HFFFFFFFFUI
        If dvrInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        If odiDev Is Nothing Then
            Return ResultCode.ErrorNoSupport
        End If

        If odiDev.systemInfo Is Nothing Then
            Return ResultCode.ErrorNoSupport
        End If

        If odiDev.systemInfo.system3Info Is Nothing Then
            Return ResultCode.ErrorNoSupport
        End If

        jobNumber = dvrInterface.JobNumber
        Return ResultCode.Success
    End Function

    '
    '   SetJobNumber
    '
    Public Function SetJobNumber(ByVal jobNumber As UInteger) As ResultCode
        ' Uses the same gating as GetJobNumber: ErrorNoData without the DVR interface, and
        ' ErrorNoSupport without the ODIDevice, systemInfo or system3Info. A thrown write is
        ' ResError.
        If dvrInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        If odiDev Is Nothing Then
            Return ResultCode.ErrorNoSupport
        End If

        If odiDev.systemInfo Is Nothing Then
            Return ResultCode.ErrorNoSupport
        End If

        If odiDev.systemInfo.system3Info Is Nothing Then
            Return ResultCode.ErrorNoSupport
        End If

        Try
            dvrInterface.JobNumber = jobNumber
        Catch ex As Exception
            Return ResultCode.ResError
        End Try

        Return ResultCode.Success
    End Function

    '
    '   GetSerialNumber
    '
    Public Function GetSerialNumber() As String
        ' Returns SerialID untrimmed, or "" when there is no DVR interface. No result code is
        ' returned, so an empty string is the only sign that nothing was read.
        If dvrInterface Is Nothing = False Then
            Return dvrInterface.SerialID
        End If

        Return ""
    End Function

    '
    '   SetDownloadProgress
    '
    Public Function SetDownloadProgress(ByVal progress As Byte) As ResultCode
        ' The progress byte is written only when the full ODIDevice chain exists.
        ' SetDVRConfiguration calls this only under the same condition.
        If dvrInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        If odiDev Is Nothing Then
            Return ResultCode.ErrorNoSupport
        End If

        If odiDev.systemInfo Is Nothing Then
            Return ResultCode.ErrorNoSupport
        End If

        If odiDev.systemInfo.system3Info Is Nothing Then
            Return ResultCode.ErrorNoSupport
        End If

        Try
            dvrInterface.DownloadProgress = progress
        Catch ex As Exception
            Return ResultCode.ResError
        End Try

        Return ResultCode.Success
    End Function

    ''' <summary>
    ''' Conversion format codes stored as UInteger, numbered 0 to 5 with Default at 0.
    ''' </summary>
    Public Enum AudioFormats As UInteger
        [Default] = 0
        PCM_8x16 = 1
        PCM_11x16 = 2
        PCM_16x16 = 3
        PCM_32x16 = 4
        NoConversion = 5
    End Enum

    '
    '   GetStorageOperation
    '
    Public Function GetStorageOperation(ByRef storageOpeInfo As StorageOperation) As ResultCode
        ' A new StorageOperation is returned whenever the storage interface exists, even if parts
        ' of it could not be read. Failed parts are left as 0 or Nothing, and the result is then
        ' ErrorGetAnyData.
        storageOpeInfo = Nothing
        If storageOperationInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        storageOpeInfo = New StorageOperation

        Dim get_error As Boolean = False
        Dim resultCode_ As ResultCode
        Dim volumeNum As UInteger
        resultCode_ = GetVolumeNum(volumeNum)
        If resultCode_ = Minoza.ResultCode.Success Then
            storageOpeInfo.maxVolume = volumeNum
        Else
            storageOpeInfo.maxVolume = 0
            get_error = True
        End If

        Dim nameList As String() = Nothing
        ' A partial name list from GetVolumeName is dropped here: any non-Success result stores
        ' Nothing rather than the names that were read.
        resultCode_ = GetVolumeName(nameList)
        If resultCode_ = Minoza.ResultCode.Success Then
            storageOpeInfo.volumeNameList = nameList
        Else
            storageOpeInfo.volumeNameList = Nothing
            get_error = True
        End If

        ' The format and card status are copied straight from the interface and do not affect
        ' get_error.
        storageOpeInfo.supportFormat = storageOperationInterface.SupportFormat
        storageOpeInfo.cardStat = storageOperationInterface.CardStatus

        If get_error Then
            Return ResultCode.ErrorGetAnyData
        End If

        Return ResultCode.Success
    End Function

    '
    '   GetDVRConfiguration
    '
    Public Function GetDVRConfiguration(ByRef dvrConfInfo As DVRConfiguration) As ResultCode
        ' As with GetStorageOperation, a populated object is returned whenever the DVR interface
        ' exists. A failed author-ID read or a gap among the folder names makes the result
        ' ErrorGetAnyData.
        dvrConfInfo = Nothing
        If dvrInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If
        dvrConfInfo = New DVRConfiguration

        Dim get_error As Boolean = False
        Dim resultCode_ As ResultCode

        Dim authorId As String = Nothing

        resultCode_ = GetAuthorID(authorId)
        If resultCode_ = Minoza.ResultCode.Success Then
            dvrConfInfo.userID = authorId
        Else
            dvrConfInfo.userID = ""
            get_error = True
        End If

        dvrConfInfo.serialID = dvrInterface.SerialID

        Dim folderNameList As List(Of String) = New List(Of String)
        ' Folder names are collected in order while reads succeed. After the first folder that
        ' fails, each later success pads with empty placeholders up to its folder position and
        ' then appends the name, and the overall result becomes ErrorGetAnyData. Example:
        ' folders 1 and 2 read as A and B, folder 3 fails, folder 4 reads as D, and folders 5 to
        ' 7 fail. The list is then A, B, empty, D.
        Dim getFolderName_onlyListA As Boolean = True
        ' Each GetFolderName call applies its own checks, including the folder property list's
        ' entry count. Folders past that count fail and, when they come at the end, are left off
        ' the list rather than padded.
        For folderNo As Integer = 1 To 7
            Dim folderName As String = ""
            resultCode_ = GetFolderName(CType(folderNo, DeviceVoiceFolderNo), folderName)
            If getFolderName_onlyListA Then
                If resultCode_ = Minoza.ResultCode.Success Then
                    folderNameList.Add(folderName)
                Else
                    getFolderName_onlyListA = False
                End If
            Else
                If resultCode_ = Minoza.ResultCode.Success Then
                    ' avoid index shift
                    Do While folderNameList.Count < folderNo - 1
                        folderNameList.Add("")
                    Loop
                    folderNameList.Add(folderName)
                    get_error = True
                End If

            End If
        Next
        dvrConfInfo.folderNameList = folderNameList.ToArray()

        ' The all-bits-set marker stays in place when there is no system3Info. The GetJobNumber
        ' result is not added to get_error.
        dvrConfInfo.jobNumber = &HFFFFFFFFUI

        If Me.odiDev Is Nothing = False Then
            If Me.odiDev.systemInfo Is Nothing = False AndAlso Me.odiDev.systemInfo.system3Info Is Nothing = False Then
                resultCode_ = GetJobNumber(dvrConfInfo.jobNumber)
            End If
        End If

        If get_error Then
            Return ResultCode.ErrorGetAnyData
        End If

        Return ResultCode.Success
    End Function

    '
    '   SetDVRConfiguration
    '
    Public Function SetDVRConfiguration(ByVal dvrConfInfo As DVRConfiguration) As ResultCode

        ' The steps are the author ID, then the folder names, then the job number and download
        ' progress when system3Info exists. Each step runs even if an earlier one failed, and any
        ' failure turns the result into ErrorSetAnyData.
        If dvrConfInfo Is Nothing Then
            Return ResultCode.ErrorArgumentIsNull
        End If
        If dvrInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        Dim set_error As Boolean = False

        Dim resultCode_ As ResultCode

        Dim i As Integer
        Dim j As Integer

        ' An ID rejected by SetAuthorID still lets the folder writes go ahead.
        resultCode_ = SetAuthorID(dvrConfInfo.userID, True)
        If resultCode_ <> ResultCode.Success Then
            set_error = True
        End If

        i = 1
        j = 0
        ' Array entry j is written to folder j+1. The loop stops at folder 7 or at the end of the
        ' array, whichever comes first. Example: three names set folders 1 to 3 and leave 4 to 7
        ' unchanged. An empty placeholder produced by GetDVRConfiguration fails SetFolderName's
        ' blank check and sets set_error, but later folders are still written.
        Do While i <= 7 AndAlso j < dvrConfInfo.folderNameList.Length

            resultCode_ = SetFolderName(CType(i, DeviceVoiceFolderNo), dvrConfInfo.folderNameList(j))
            If resultCode_ <> ResultCode.Success Then
                set_error = True

            End If
            i += 1
            j += 1
        Loop

        If Me.odiDev Is Nothing = False Then
            If Me.odiDev.systemInfo Is Nothing = False AndAlso Me.odiDev.systemInfo.system3Info Is Nothing = False Then
                ' Both writes are attempted only when system3Info exists. Without it the job
                ' number and progress in dvrConfInfo are ignored, and no error is recorded.
                resultCode_ = SetJobNumber(dvrConfInfo.jobNumber)
                If resultCode_ <> ResultCode.Success Then
                    set_error = True
                End If

                resultCode_ = SetDownloadProgress(dvrConfInfo.downloadProgress)
                If resultCode_ <> ResultCode.Success Then
                    set_error = True
                End If

            End If
        End If

        If set_error Then
            Return ResultCode.ErrorSetAnyData
        End If

        Return ResultCode.Success
    End Function

    ''' <summary>
    ''' Bridges the ProgressNotification callback to ProgressUpdateEvent. eventResult is passed
    ''' ByRef, so a value assigned by a subscriber goes back to the notifier.
    ''' </summary>
    Private Sub progressNotify_UpdateProgressEvent(ByVal toFile As String, ByVal fromFile As String, ByVal totalFileSize As ULong, ByVal totalBytesTransferred As ULong, ByVal title As String, ByVal notify As Integer, ByVal isEnd As Boolean, ByRef eventResult As Integer)
        RaiseEvent ProgressUpdateEvent(toFile, fromFile, totalFileSize, totalBytesTransferred, title, notify, isEnd, eventResult)
    End Sub

    ''' <summary>
    ''' COMException codes are converted straight into FileDownloadSDKResult with Enum.ToObject, so
    ''' an HRESULT without a named member still comes back as that numeric value. Any other
    ''' exception becomes FD_E_FAIL. The other Fd methods use the same conversion.
    ''' </summary>
    Public Function FdInitialize() As FileDownloadSDKResult
        '   If FileDownloadAPIWrapperClass is not created, return FD_E_NO_INTERFACE
        If storageOperationInterface Is Nothing Then
            Return FileDownloadSDKResult.FD_E_NO_INTERFACE
        End If

        Try
            storageOperationInterface.FdInitialize()
        Catch comExcp As System.Runtime.InteropServices.COMException
            Return CType([Enum].ToObject(GetType(FileDownloadSDKResult), comExcp.ErrorCode), FileDownloadSDKResult)
        Catch ex As Exception
            Return FileDownloadSDKResult.FD_E_FAIL
        End Try

        Return FileDownloadSDKResult.FD_S_OK
    End Function

    ''' <summary>
    ''' Uses the same error conversion as FdInitialize. It returns FD_S_OK only when the interface
    ''' call completes without throwing.
    ''' </summary>
    Public Function FdUninitialize() As FileDownloadSDKResult
        '   If FileDownloadAPIWrapperClass is not created, return FD_E_NO_INTERFACE
        If storageOperationInterface Is Nothing Then
            Return FileDownloadSDKResult.FD_E_NO_INTERFACE
        End If

        Try
            storageOperationInterface.FdUninitialize()
        Catch comExcp As System.Runtime.InteropServices.COMException
            Return CType([Enum].ToObject(GetType(FileDownloadSDKResult), comExcp.ErrorCode), FileDownloadSDKResult)
        Catch ex As Exception
            Return FileDownloadSDKResult.FD_E_FAIL
        End Try

        Return FileDownloadSDKResult.FD_S_OK
    End Function

    ''' <summary>
    ''' DSSプレーヤーで表示されるファイル選択機能に等しい機能。
    ''' ファイルを選択すると、ファイルハンドルが返ります。
    ''' </summary>
    Public Function FdSelectFile(ByRef handle As UInteger, ByVal path As String) As FileDownloadSDKResult
        ' The handle is cleared first so that a caller cannot mistake an earlier value for a valid
        ' one when the call fails.
        handle = 0

        '   If FileDownloadAPIWrapperClass is not created, return FD_E_NO_INTERFACE
        If storageOperationInterface Is Nothing Then
            Return FileDownloadSDKResult.FD_E_NO_INTERFACE
        End If

        Try
            handle = storageOperationInterface.FdSelectDssFile(path)
        Catch comExcp As System.Runtime.InteropServices.COMException
            Return CType([Enum].ToObject(GetType(FileDownloadSDKResult), comExcp.ErrorCode), FileDownloadSDKResult)
        Catch ex As Exception
            Return FileDownloadSDKResult.FD_E_FAIL
        End Try

        Return FileDownloadSDKResult.FD_S_OK

    End Function


    ''' <summary>
    ''' ファイルハンドルを閉じます。
    ''' </summary>
    Public Function FdCloseHandle(ByVal handle As UInteger) As FileDownloadSDKResult
        '   If FileDownloadAPIWrapperClass is not created, return FD_E_NO_INTERFACE
        If storageOperationInterface Is Nothing Then
            ' Releases the given handle on the storage interface and reports COM failures with the
            ' shared conversion.
            Return FileDownloadSDKResult.FD_E_NO_INTERFACE
        End If

        Try
            storageOperationInterface.FdCloseHandle(handle)
        Catch comExcp As System.Runtime.InteropServices.COMException
            Return CType([Enum].ToObject(GetType(FileDownloadSDKResult), comExcp.ErrorCode), FileDownloadSDKResult)
        Catch ex As Exception
            Return FileDownloadSDKResult.FD_E_FAIL
        End Try

        Return FileDownloadSDKResult.FD_S_OK


    End Function

    ''' <summary>
    ''' On failure the output stays NotEncrypted. Enum.ToObject accepts any returned number, even
    ''' one that is not a named EncryptionStatus member.
    ''' </summary>
    Public Function FdDssGetEncryptStatus(ByVal handle As UInteger, ByRef encrypt As EncryptionStatus) As FileDownloadSDKResult
        encrypt = EncryptionStatus.NotEncrypted

        '   If FileDownloadAPIWrapperClass is not created, return FD_E_NO_INTERFACE
        If storageOperationInterface Is Nothing Then
            Return FileDownloadSDKResult.FD_E_NO_INTERFACE
        End If

        Try
            Dim encryptStatus As UInteger = storageOperationInterface.FdDssGetEncryptStatus(handle)
            encrypt = CType([Enum].ToObject(GetType(EncryptionStatus), encryptStatus), EncryptionStatus)
        Catch comExcp As System.Runtime.InteropServices.COMException
            Return CType([Enum].ToObject(GetType(FileDownloadSDKResult), comExcp.ErrorCode), FileDownloadSDKResult)
        Catch ex As Exception
            Return FileDownloadSDKResult.FD_E_FAIL
        End Try

        Return FileDownloadSDKResult.FD_S_OK
    End Function

    ''' <summary>
    ''' On failure the output stays NotIncluded. The raw status number is converted without checking
    ''' it against the named members.
    ''' </summary>
    Public Function FdDssGetVerbalCommentStatus(ByVal handle As UInteger, ByRef verbalStatus As VerbalCommentStatus) As FileDownloadSDKResult
        verbalStatus = VerbalCommentStatus.NotIncluded

        '   If FileDownloadAPIWrapperClass is not created, return FD_E_NO_INTERFACE
        If storageOperationInterface Is Nothing Then
            Return FileDownloadSDKResult.FD_E_NO_INTERFACE
        End If

        Try
            Dim commentStatus As UInteger = storageOperationInterface.FdDssGetVerbalCommentStatus(handle)
            verbalStatus = CType([Enum].ToObject(GetType(VerbalCommentStatus), commentStatus), VerbalCommentStatus)
        Catch comExcp As System.Runtime.InteropServices.COMException
            Return CType([Enum].ToObject(GetType(FileDownloadSDKResult), comExcp.ErrorCode), FileDownloadSDKResult)
        Catch ex As Exception
            Return FileDownloadSDKResult.FD_E_FAIL
        End Try

        Return FileDownloadSDKResult.FD_S_OK
    End Function


    ''' <summary>
    ''' The password string is passed to the interface as is; the only outcome reported is whether
    ''' the call threw.
    ''' </summary>
    Public Function FdDssSetPassword(ByVal handle As UInteger, ByVal password As String) As FileDownloadSDKResult
        '   If FileDownloadAPIWrapperClass is not created, return FD_E_NO_INTERFACE
        If storageOperationInterface Is Nothing Then
            Return FileDownloadSDKResult.FD_E_NO_INTERFACE
        End If

        Try
            storageOperationInterface.FdDssSetPassword(handle, password)
        Catch comExcp As System.Runtime.InteropServices.COMException
            Return CType([Enum].ToObject(GetType(FileDownloadSDKResult), comExcp.ErrorCode), FileDownloadSDKResult)
        Catch ex As Exception
            Return FileDownloadSDKResult.FD_E_FAIL
        End Try

        Return FileDownloadSDKResult.FD_S_OK
    End Function

    ''' <summary>
    ''' Numeric identifiers matching the values returned by FdDssGetLicenseID. 0 is used as the
    ''' default when the read fails.
    ''' </summary>
    Public Enum LicenseID As UInteger
        Unknown = 0
        Minoza = 1
        Philips = 2
        Grundig = 3
    End Enum

    ''' <summary>
    ''' A returned number outside the named members still converts into a LicenseID value, so
    ''' callers should not assume it matches one of the four names.
    ''' </summary>
    Public Function FdDssGetLicenseID(ByVal handle As UInteger, ByRef licenseID As LicenseID) As FileDownloadSDKResult
        licenseID = LicenseID.Unknown

        '   If FileDownloadAPIWrapperClass is not created, return FD_E_NO_INTERFACE
        If storageOperationInterface Is Nothing Then
            Return FileDownloadSDKResult.FD_E_NO_INTERFACE
        End If

        Try
            Dim id As UInteger = storageOperationInterface.FdDssGetLicenseID(handle)
            licenseID = CType([Enum].ToObject(GetType(LicenseID), id), LicenseID)
        Catch comExcp As System.Runtime.InteropServices.COMException
            Return CType([Enum].ToObject(GetType(FileDownloadSDKResult), comExcp.ErrorCode), FileDownloadSDKResult)
        Catch ex As Exception
            Return FileDownloadSDKResult.FD_E_FAIL
        End Try

        Return FileDownloadSDKResult.FD_S_OK
    End Function

    ' With regard to file compression conversion, it's set
    ' without when the format of the playback file  is ODMF,
    ' DS2 ( MIC QP  ) and DS2 ( MIC SP  ).
    Public Function FdDssGetCompressionMode(ByVal handle As UInteger, ByRef compression As CompressionMode) As FileDownloadSDKResult
        compression = CompressionMode.Unknown

        '   If FileDownloadAPIWrapperClass is not created, return FD_E_NO_INTERFACE
        If storageOperationInterface Is Nothing Then
            Return FileDownloadSDKResult.FD_E_NO_INTERFACE
        End If

        Try
            ' Raw codes are grouped in pairs onto one mode each. Example: 0 or 1 gives SP, 4 or 5
            ' gives mLP, and 8 gives Unknown.
            Select Case storageOperationInterface.FdDssGetCompressionMode(handle)
                Case 0, 1
                    compression = CompressionMode.SP
                Case 2, 3
                    compression = CompressionMode.LP
                Case 4, 5
                    compression = CompressionMode.mLP
                Case 6, 7
                    compression = CompressionMode.QP
                Case Else
                    compression = CompressionMode.Unknown
                    ' Exit Try only leaves the Try block, so an unrecognised code still returns
                    ' FD_S_OK, with the output set to Unknown.
                    Exit Try
            End Select
        Catch comExcp As System.Runtime.InteropServices.COMException
            Return CType([Enum].ToObject(GetType(FileDownloadSDKResult), comExcp.ErrorCode), FileDownloadSDKResult)
        Catch ex As Exception
            Return FileDownloadSDKResult.FD_E_FAIL
        End Try

        Return FileDownloadSDKResult.FD_S_OK
    End Function

    ''' <summary>
    ''' The author ID string is returned exactly as the interface gives it, without the trimming
    ''' that GetAuthorID applies.
    ''' </summary>
    Public Function FdDssGetAuthorID(ByVal handle As UInteger, ByRef authorID As String) As FileDownloadSDKResult
        authorID = ""

        '   If FileDownloadAPIWrapperClass is not created, return FD_E_NO_INTERFACE
        If storageOperationInterface Is Nothing Then
            Return FileDownloadSDKResult.FD_E_NO_INTERFACE
        End If

        Try
            authorID = storageOperationInterface.FdDssGetAuthorID(handle)
        Catch comExcp As System.Runtime.InteropServices.COMException
            Return CType([Enum].ToObject(GetType(FileDownloadSDKResult), comExcp.ErrorCode), FileDownloadSDKResult)
        Catch ex As Exception
            Return FileDownloadSDKResult.FD_E_FAIL
        End Try

        Return FileDownloadSDKResult.FD_S_OK
    End Function


    ''' <summary>
    ''' number is 0 after any failure, including a missing interface.
    ''' </summary>
    Public Function FdDssGetJobNumber(ByVal handle As UInteger, ByRef number As UInteger) As FileDownloadSDKResult
        number = 0

        '   If FileDownloadAPIWrapperClass is not created, return FD_E_NO_INTERFACE
        If storageOperationInterface Is Nothing Then
            Return FileDownloadSDKResult.FD_E_NO_INTERFACE
        End If

        Try
            number = storageOperationInterface.FdDssGetJobNumber(handle)
        Catch comExcp As System.Runtime.InteropServices.COMException
            Return CType([Enum].ToObject(GetType(FileDownloadSDKResult), comExcp.ErrorCode), FileDownloadSDKResult)
        Catch ex As Exception
            Return FileDownloadSDKResult.FD_E_FAIL
        End Try

        Return FileDownloadSDKResult.FD_S_OK
    End Function


    ''' <summary>
    ''' Status values for a file handle, converted from the raw number returned by
    ''' FdDssGetStatusWord.
    ''' </summary>
    Public Enum StatusWord As UInteger
        NoStatus = 0 'No Status
        Pending = 1 'Initial State (Pending state when it cannot output)
        InProgress = 2 'In Progress/Processing Job File
        Interrupted = 3 'Interrupted
        Finished = 4 'Finished
    End Enum

    ''' <summary>
    ''' On failure the output stays NoStatus. Unnamed raw values still convert through
    ''' Enum.ToObject.
    ''' </summary>
    Public Function FdDssGetStatusWord(ByVal handle As UInteger, ByRef statusWord As StatusWord) As FileDownloadSDKResult
        statusWord = StatusWord.NoStatus

        '   If FileDownloadAPIWrapperClass is not created, return FD_E_NO_INTERFACE
        If storageOperationInterface Is Nothing Then
            Return FileDownloadSDKResult.FD_E_NO_INTERFACE
        End If

        Try
            Dim sWord As UInteger = storageOperationInterface.FdDssGetStatusWord(handle)
            statusWord = CType([Enum].ToObject(GetType(StatusWord), sWord), StatusWord)
        Catch comExcp As System.Runtime.InteropServices.COMException
            Return CType([Enum].ToObject(GetType(FileDownloadSDKResult), comExcp.ErrorCode), FileDownloadSDKResult)
        Catch ex As Exception
            Return FileDownloadSDKResult.FD_E_FAIL
        End Try

        Return FileDownloadSDKResult.FD_S_OK
    End Function


    ''' <summary>
    ''' Date.MinValue is left in place on failure, so callers can detect a missing recording start
    ''' time.
    ''' </summary>
    Public Function FdDssGetRecStartDateTime(ByVal handle As UInteger, ByRef time As Date) As FileDownloadSDKResult
        time = Date.MinValue

        '   If FileDownloadAPIWrapperClass is not created, return FD_E_NO_INTERFACE
        If storageOperationInterface Is Nothing Then
            Return FileDownloadSDKResult.FD_E_NO_INTERFACE
        End If

        Try
            time = storageOperationInterface.FdDssGetRecStartDateTime(handle)
        Catch comExcp As System.Runtime.InteropServices.COMException
            Return CType([Enum].ToObject(GetType(FileDownloadSDKResult), comExcp.ErrorCode), FileDownloadSDKResult)
        Catch ex As Exception
            Return FileDownloadSDKResult.FD_E_FAIL
        End Try

        Return FileDownloadSDKResult.FD_S_OK
    End Function


    ''' <summary>
    ''' Works like FdDssGetRecStartDateTime, with Date.MinValue left in place on failure.
    ''' </summary>
    Public Function FdDssGetRecEndDateTime(ByVal handle As UInteger, ByRef time As Date) As FileDownloadSDKResult
        time = Date.MinValue

        '   If FileDownloadAPIWrapperClass is not created, return FD_E_NO_INTERFACE
        If storageOperationInterface Is Nothing Then
            Return FileDownloadSDKResult.FD_E_NO_INTERFACE
        End If

        Try
            time = storageOperationInterface.FdDssGetRecEndDateTime(handle)
        Catch comExcp As System.Runtime.InteropServices.COMException
            Return CType([Enum].ToObject(GetType(FileDownloadSDKResult), comExcp.ErrorCode), FileDownloadSDKResult)
        Catch ex As Exception
            Return FileDownloadSDKResult.FD_E_FAIL
        End Try

        Return FileDownloadSDKResult.FD_S_OK
    End Function


    ''' <summary>
    ''' The raw length number is returned unchanged; it is 0 on failure.
    ''' </summary>
    Public Function FdDssGetRecTimeLength(ByVal handle As UInteger, ByRef length As UInteger) As FileDownloadSDKResult
        length = 0

        '   If FileDownloadAPIWrapperClass is not created, return FD_E_NO_INTERFACE
        If storageOperationInterface Is Nothing Then
            Return FileDownloadSDKResult.FD_E_NO_INTERFACE
        End If

        Try
            length = storageOperationInterface.FdDssGetRecTimeLength(handle)
        Catch comExcp As System.Runtime.InteropServices.COMException
            Return CType([Enum].ToObject(GetType(FileDownloadSDKResult), comExcp.ErrorCode), FileDownloadSDKResult)
        Catch ex As Exception
            Return FileDownloadSDKResult.FD_E_FAIL
        End Try

        Return FileDownloadSDKResult.FD_S_OK
    End Function


    ''' <summary>
    ''' The raw priority number is returned as a UInteger; it is 0 on failure.
    ''' </summary>
    Public Function FdDssGetPriorityLevel(ByVal handle As UInteger, ByRef level As UInteger) As FileDownloadSDKResult
        level = 0

        '   If FileDownloadAPIWrapperClass is not created, return FD_E_NO_INTERFACE
        If storageOperationInterface Is Nothing Then
            Return FileDownloadSDKResult.FD_E_NO_INTERFACE
        End If

        Try
            level = storageOperationInterface.FdDssGetPriorityLevel(handle)
        Catch comExcp As System.Runtime.InteropServices.COMException
            Return CType([Enum].ToObject(GetType(FileDownloadSDKResult), comExcp.ErrorCode), FileDownloadSDKResult)
        Catch ex As Exception
            Return FileDownloadSDKResult.FD_E_FAIL
        End Try

        Return FileDownloadSDKResult.FD_S_OK
    End Function


    ''' <summary>
    ''' The typist ID string is returned untrimmed, and it is "" on failure.
    ''' </summary>
    Public Function FdDssGetTypistID(ByVal handle As UInteger, ByRef typistID As String) As FileDownloadSDKResult
        typistID = ""

        '   If FileDownloadAPIWrapperClass is not created, return FD_E_NO_INTERFACE
        If storageOperationInterface Is Nothing Then
            Return FileDownloadSDKResult.FD_E_NO_INTERFACE
        End If

        Try
            typistID = storageOperationInterface.FdDssGetTypistID(handle)
        Catch comExcp As System.Runtime.InteropServices.COMException
            Return CType([Enum].ToObject(GetType(FileDownloadSDKResult), comExcp.ErrorCode), FileDownloadSDKResult)
        Catch ex As Exception
            Return FileDownloadSDKResult.FD_E_FAIL
        End Try

        Return FileDownloadSDKResult.FD_S_OK
    End Function


    ''' <summary>
    ''' CType converts the raw number without checking it against the named members. Unknown is left
    ''' in place only when the call throws.
    ''' </summary>
    Public Function FdDssGetObjectWord(ByVal handle As UInteger, ByRef word As ObjectWord) As FileDownloadSDKResult
        word = ObjectWord.Unknown

        '   If FileDownloadAPIWrapperClass is not created, return FD_E_NO_INTERFACE
        If storageOperationInterface Is Nothing Then
            Return FileDownloadSDKResult.FD_E_NO_INTERFACE
        End If


        Try
            Dim objWord As UInteger = storageOperationInterface.FdDssGetObjectWord(handle)
            word = CType(objWord, ObjectWord)

        Catch comExcp As System.Runtime.InteropServices.COMException
            Return CType([Enum].ToObject(GetType(FileDownloadSDKResult), comExcp.ErrorCode), FileDownloadSDKResult)
        Catch ex As Exception
            Return FileDownloadSDKResult.FD_E_FAIL
        End Try

        Return FileDownloadSDKResult.FD_S_OK
    End Function

    ''' <summary>
    ''' Same conversion as FdDssGetObjectWord. A failure leaves ProcessWord.Unknown.
    ''' </summary>
    Public Function FdDssGetProcessWord(ByVal handle As UInteger, ByRef process As ProcessWord) As FileDownloadSDKResult
        process = ProcessWord.Unknown

        '   If FileDownloadAPIWrapperClass is not created, return FD_E_NO_INTERFACE
        If storageOperationInterface Is Nothing Then
            Return FileDownloadSDKResult.FD_E_NO_INTERFACE
        End If

        Try
            Dim processValue As UInteger = storageOperationInterface.FdDssGetProcessWord(handle)
            process = CType(processValue, ProcessWord)
        Catch comExcp As System.Runtime.InteropServices.COMException
            Return CType([Enum].ToObject(GetType(FileDownloadSDKResult), comExcp.ErrorCode), FileDownloadSDKResult)
        Catch ex As Exception
            Return FileDownloadSDKResult.FD_E_FAIL
        End Try

        Return FileDownloadSDKResult.FD_S_OK
    End Function

    ''' <summary>
    ''' A failed read leaves the flag at Writable, so callers must check the result code before
    ''' relying on the flag.
    ''' </summary>
    Public Function FdDssGetAttributeFlag(ByVal handle As UInteger, ByRef flag As AttributeFlag) As FileDownloadSDKResult
        flag = AttributeFlag.Writable

        '   If FileDownloadAPIWrapperClass is not created, return FD_E_NO_INTERFACE
        If storageOperationInterface Is Nothing Then
            Return FileDownloadSDKResult.FD_E_NO_INTERFACE
        End If

        Try
            Dim flagValue As UInteger = storageOperationInterface.FdDssGetAttributeFlag(handle)
            flag = CType(flagValue, AttributeFlag)
        Catch comExcp As System.Runtime.InteropServices.COMException
            Return CType([Enum].ToObject(GetType(FileDownloadSDKResult), comExcp.ErrorCode), FileDownloadSDKResult)
        Catch ex As Exception
            Return FileDownloadSDKResult.FD_E_FAIL
        End Try

        Return FileDownloadSDKResult.FD_S_OK
    End Function


    ''' <summary>
    ''' Returns how many index marks the file can hold. FdDssGetIndexMarks uses this as the buffer
    ''' size for its request.
    ''' </summary>
    Public Function FdDssGetIndexMarkCapacity(ByVal handle As UInteger, ByRef capacity As UInteger) As FileDownloadSDKResult
        capacity = 0

        '   If FileDownloadAPIWrapperClass is not created, return FD_E_NO_INTERFACE
        If storageOperationInterface Is Nothing Then
            Return FileDownloadSDKResult.FD_E_NO_INTERFACE
        End If

        Try
            capacity = storageOperationInterface.FdDssGetIndexMarkCapacity(handle)
        Catch comExcp As System.Runtime.InteropServices.COMException
            Return CType([Enum].ToObject(GetType(FileDownloadSDKResult), comExcp.ErrorCode), FileDownloadSDKResult)
        Catch ex As Exception
            Return FileDownloadSDKResult.FD_E_FAIL
        End Try

        Return FileDownloadSDKResult.FD_S_OK
    End Function


    ''' <summary>
    ''' A two-step read: the capacity comes first, then the marks are requested with that capacity.
    ''' If the capacity read fails, its code is returned and indexmarks stays an empty array.
    ''' </summary>
    Public Function FdDssGetIndexMarks(ByVal handle As UInteger, ByRef indexmarks() As UInteger) As FileDownloadSDKResult
        indexmarks = New UInteger() {}

        '   If FileDownloadAPIWrapperClass is not created, return FD_E_NO_INTERFACE
        If storageOperationInterface Is Nothing Then
            Return FileDownloadSDKResult.FD_E_NO_INTERFACE
        End If

        Dim capacity As UInteger = 0
        Dim result As FileDownloadSDKResult
        result = FdDssGetIndexMarkCapacity(handle, capacity)
        If result <> FileDownloadSDKResult.FD_S_OK Then
            Return result
        End If

        Try
            Dim ptr As Object = Nothing
            Dim size As UInteger = 0
            ' The marks come back in ptr as a variant array, and size holds how many are valid.
            storageOperationInterface.FdDssGetIndexMarks(handle, ptr, size, capacity)

            Dim tmp(capacity - 1) As UInteger
            ' The cast replaces the array allocated on the previous line, so tmp takes the length
            ' of the returned array.
            tmp = CType(ptr, UInteger())

            ' Only the first size entries are copied. Example: capacity 10 and size 3 give a
            ' three-element result, and size 0 gives an empty array.
            ReDim indexmarks(size - 1)
            Array.Copy(tmp, indexmarks, size)

        Catch comExcp As System.Runtime.InteropServices.COMException
            Return CType([Enum].ToObject(GetType(FileDownloadSDKResult), comExcp.ErrorCode), FileDownloadSDKResult)
        Catch ex As Exception
            Return FileDownloadSDKResult.FD_E_FAIL
        End Try

        Return FileDownloadSDKResult.FD_S_OK
    End Function


    ''' <summary>
    ''' The raw quality number is returned; it is 0 on failure.
    ''' </summary>
    Public Function FdDssGetQuality(ByVal handle As UInteger, ByRef quality As UInteger) As FileDownloadSDKResult

        quality = 0

        '   If FileDownloadAPIWrapperClass is not created, return FD_E_NO_INTERFACE
        If storageOperationInterface Is Nothing Then
            Return FileDownloadSDKResult.FD_E_NO_INTERFACE
        End If

        Try
            quality = storageOperationInterface.FdDssGetQuality(handle)
        Catch comExcp As System.Runtime.InteropServices.COMException
            Return CType([Enum].ToObject(GetType(FileDownloadSDKResult), comExcp.ErrorCode), FileDownloadSDKResult)
        Catch ex As Exception
            Return FileDownloadSDKResult.FD_E_FAIL
        End Try

        Return FileDownloadSDKResult.FD_S_OK
    End Function


    ''' <summary>
    ''' The work type ID string is returned untrimmed, unlike the option items, whose fields are
    ''' trimmed.
    ''' </summary>
    Public Function FdDssGetWorkTypeID(ByVal handle As UInteger, ByRef worktypeID As String) As FileDownloadSDKResult
        worktypeID = ""

        '   If FileDownloadAPIWrapperClass is not created, return FD_E_NO_INTERFACE
        If storageOperationInterface Is Nothing Then
            Return FileDownloadSDKResult.FD_E_NO_INTERFACE
        End If

        Try
            worktypeID = storageOperationInterface.FdDssGetWorkTypeID(handle)
        Catch comExcp As System.Runtime.InteropServices.COMException
            Return CType([Enum].ToObject(GetType(FileDownloadSDKResult), comExcp.ErrorCode), FileDownloadSDKResult)
        Catch ex As Exception
            Return FileDownloadSDKResult.FD_E_FAIL
        End Try

        Return FileDownloadSDKResult.FD_S_OK
    End Function


    ''' <summary>
    ''' Returns the number of option items the file can hold. FdDssGetOptionItems uses it to size
    ''' its request.
    ''' </summary>
    Public Function FdDssGetOptionItemCapacity(ByVal handle As UInteger, ByRef capacity As UInteger) As FileDownloadSDKResult

        capacity = 0

        '   If FileDownloadAPIWrapperClass is not created, return FD_E_NO_INTERFACE
        If storageOperationInterface Is Nothing Then
            Return FileDownloadSDKResult.FD_E_NO_INTERFACE
        End If

        Try
            capacity = storageOperationInterface.FdDssGetOptionItemCapacity(handle)
        Catch comExcp As System.Runtime.InteropServices.COMException
            Return CType([Enum].ToObject(GetType(FileDownloadSDKResult), comExcp.ErrorCode), FileDownloadSDKResult)
        Catch ex As Exception
            Return FileDownloadSDKResult.FD_E_FAIL
        End Try

        Return FileDownloadSDKResult.FD_S_OK
    End Function

    ''' <summary>
    ''' optionItems is an empty array until the items are filled, so every early return leaves the
    ''' caller with a usable empty array.
    ''' </summary>
    Public Function FdDssGetOptionItems(ByVal handle As UInteger, ByRef optionItems() As DssOptionItem) As FileDownloadSDKResult

        optionItems = New DssOptionItem() {}

        '   If FileDownloadAPIWrapperClass is not created, return FD_E_NO_INTERFACE
        If storageOperationInterface Is Nothing Then
            Return FileDownloadSDKResult.FD_E_NO_INTERFACE
        End If

        Dim capacity As UInteger = 0
        Dim result As FileDownloadSDKResult
        ' A failed capacity read is returned as is, and the item request is not made.
        result = FdDssGetOptionItemCapacity(handle, capacity)
        If result <> FileDownloadSDKResult.FD_S_OK Then
            Return result
        End If


        Try
            Dim nameArray As Object = Nothing
            Dim idArray As Object = Nothing
            Dim numOfEntry As UInteger = 0

            ' Names and IDs come back as two parallel string arrays, and numOfEntry holds how many
            ' are valid.
            storageOperationInterface.FdDssGetOptionItems(handle, nameArray, idArray, numOfEntry, capacity)

            Dim name() As String = CType(nameArray, String())
            Dim id() As String = CType(idArray, String())

            ' Entry i combines name(i) and id(i), each with trailing spaces removed. Example:
            ' numOfEntry 2 gives two items. numOfEntry 0 gives ReDim to -1, which is an empty
            ' array.
            ReDim optionItems(CInt(numOfEntry) - 1)

            For i As Integer = 0 To CInt(numOfEntry) - 1
                optionItems(i).name = name(i).TrimEnd()
                optionItems(i).id = id(i).TrimEnd()
            Next

        Catch comExcp As System.Runtime.InteropServices.COMException
            Return CType([Enum].ToObject(GetType(FileDownloadSDKResult), comExcp.ErrorCode), FileDownloadSDKResult)
        Catch ex As Exception
            Return FileDownloadSDKResult.FD_E_FAIL
        End Try

        Return FileDownloadSDKResult.FD_S_OK
    End Function


    ''' <summary>
    ''' On failure the output stays Normal. The raw value is converted with CType, without checking
    ''' it against the named members.
    ''' </summary>
    Public Function FdDssGetPriorityStatus(ByVal handle As UInteger, ByRef priority As PriorityStatus) As FileDownloadSDKResult
        priority = PriorityStatus.Normal

        '   If FileDownloadAPIWrapperClass is not created, return FD_E_NO_INTERFACE
        If storageOperationInterface Is Nothing Then
            Return FileDownloadSDKResult.FD_E_NO_INTERFACE
        End If

        Try
            Dim statusValue As UInteger = storageOperationInterface.FdDssGetPriorityStatus(handle)
            priority = CType(statusValue, PriorityStatus)
        Catch comExcp As System.Runtime.InteropServices.COMException
            Return CType([Enum].ToObject(GetType(FileDownloadSDKResult), comExcp.ErrorCode), FileDownloadSDKResult)
        Catch ex As Exception
            Return FileDownloadSDKResult.FD_E_FAIL
        End Try

        Return FileDownloadSDKResult.FD_S_OK
    End Function

    ''' <summary>
    ''' The raw playback position is returned; it is 0 on failure.
    ''' </summary>
    Public Function FdDssGetPlaybackPosition(ByVal handle As UInteger, ByRef playbackPosition As UInteger) As FileDownloadSDKResult
        playbackPosition = 0

        '   If FileDownloadAPIWrapperClass is not created, return FD_E_NO_INTERFACE
        If storageOperationInterface Is Nothing Then
            Return FileDownloadSDKResult.FD_E_NO_INTERFACE
        End If

        Try
            playbackPosition = storageOperationInterface.FdDssGetPlaybackPosition(handle)
        Catch comExcp As System.Runtime.InteropServices.COMException
            Return CType([Enum].ToObject(GetType(FileDownloadSDKResult), comExcp.ErrorCode), FileDownloadSDKResult)
        Catch ex As Exception
            Return FileDownloadSDKResult.FD_E_FAIL
        End Try

        Return FileDownloadSDKResult.FD_S_OK
    End Function


    ''' <summary>
    ''' The notes text is returned as given, and it is "" on failure.
    ''' </summary>
    Public Function FdDssGetNotes(ByVal handle As UInteger, ByRef notes As String) As FileDownloadSDKResult
        notes = ""

        '   If FileDownloadAPIWrapperClass is not created, return FD_E_NO_INTERFACE
        If storageOperationInterface Is Nothing Then
            Return FileDownloadSDKResult.FD_E_NO_INTERFACE
        End If

        Try
            notes = storageOperationInterface.FdDssGetNotes(handle)
        Catch comExcp As System.Runtime.InteropServices.COMException
            Return CType([Enum].ToObject(GetType(FileDownloadSDKResult), comExcp.ErrorCode), FileDownloadSDKResult)
        Catch ex As Exception
            Return FileDownloadSDKResult.FD_E_FAIL
        End Try

        Return FileDownloadSDKResult.FD_S_OK
    End Function

    ''' <summary>
    ''' Returns the number of verbal comments the file can hold. FdDssGetVerbalComments uses it to
    ''' size its request.
    ''' </summary>
    Public Function FdDssGetVerbalCommentCapacity(ByVal handle As UInteger, ByRef capacity As UInteger) As FileDownloadSDKResult
        capacity = 0

        '   If FileDownloadAPIWrapperClass is not created, return FD_E_NO_INTERFACE
        If storageOperationInterface Is Nothing Then
            Return FileDownloadSDKResult.FD_E_NO_INTERFACE
        End If


        Try
            capacity = storageOperationInterface.FdDssGetVerbalCommentCapacity(handle)
        Catch comExcp As System.Runtime.InteropServices.COMException
            Return CType([Enum].ToObject(GetType(FileDownloadSDKResult), comExcp.ErrorCode), FileDownloadSDKResult)
        Catch ex As Exception
            Return FileDownloadSDKResult.FD_E_FAIL
        End Try

        Return FileDownloadSDKResult.FD_S_OK
    End Function

    ''' <summary>
    ''' Works like FdDssGetOptionItems: the capacity is read first, then two parallel arrays of
    ''' start and end times are paired by index into the result.
    ''' </summary>
    Public Function FdDssGetVerbalComments(ByVal handle As UInteger, ByRef verbalComments() As DssVerbalComment) As FileDownloadSDKResult

        verbalComments = New DssVerbalComment() {}

        '   If FileDownloadAPIWrapperClass is not created, return FD_E_NO_INTERFACE
        If storageOperationInterface Is Nothing Then
            Return FileDownloadSDKResult.FD_E_NO_INTERFACE
        End If

        Dim capacity As UInteger = 0
        Dim result As FileDownloadSDKResult
        result = FdDssGetVerbalCommentCapacity(handle, capacity)
        If result <> FileDownloadSDKResult.FD_S_OK Then
            Return result
        End If

        Try
            Dim arrayStartTime As Object = Nothing
            Dim arrayEndTime As Object = Nothing
            Dim numOfEntry As UInteger = 0

            ' numOfEntry gives how many start and end times are valid. Entry i takes startTime(i)
            ' and endTime(i).
            storageOperationInterface.FdDssGetVerbalComments(handle, arrayStartTime, arrayEndTime, numOfEntry, capacity)

            Dim startTime() As UInteger = CType(arrayStartTime, UInteger())
            Dim endTime() As UInteger = CType(arrayEndTime, UInteger())

            ReDim verbalComments(CInt(numOfEntry) - 1)

            For i As Integer = 0 To CInt(numOfEntry) - 1
                verbalComments(i).startTime = startTime(i)
                verbalComments(i).endTime = endTime(i)
            Next


        Catch comExcp As System.Runtime.InteropServices.COMException
            Return CType([Enum].ToObject(GetType(FileDownloadSDKResult), comExcp.ErrorCode), FileDownloadSDKResult)
        Catch ex As Exception
            Return FileDownloadSDKResult.FD_E_FAIL
        End Try

        Return FileDownloadSDKResult.FD_S_OK
    End Function


    ''' <summary>
    ''' The file's serial number is returned untrimmed. Unlike GetSerialNumber, it is read through a
    ''' file handle, not from the DVR interface.
    ''' </summary>
    Public Function FdDssGetSerialNumber(ByVal handle As UInteger, ByRef serialNumber As String) As FileDownloadSDKResult
        serialNumber = ""

        '   If FileDownloadAPIWrapperClass is not created, return FD_E_NO_INTERFACE
        If storageOperationInterface Is Nothing Then
            Return FileDownloadSDKResult.FD_E_NO_INTERFACE
        End If

        Try
            serialNumber = storageOperationInterface.FdDssGetSerialNumber(handle)
        Catch comExcp As System.Runtime.InteropServices.COMException
            Return CType([Enum].ToObject(GetType(FileDownloadSDKResult), comExcp.ErrorCode), FileDownloadSDKResult)
        Catch ex As Exception
            Return FileDownloadSDKResult.FD_E_FAIL
        End Try

        Return FileDownloadSDKResult.FD_S_OK
    End Function


    ''' <summary>
    ''' Unlike the other Fd methods, this one returns FD_E_FAIL rather than FD_E_NO_INTERFACE when
    ''' the storage interface is missing.
    ''' </summary>
    Public Function SaveAsWavFile(ByVal handle As UInteger, ByVal newFileName1 As String, ByVal newFileName2 As String, ByVal newAudioFormat As UInteger, ByVal failIfExists As UInteger) As FileDownloadSDKResult
        If storageOperationInterface Is Nothing Then
            Return FileDownloadSDKResult.FD_E_FAIL
        End If

        ' A new notifier is created for each call and wired to progressNotify_UpdateProgressEvent,
        ' so progress and cancel values flow through ProgressUpdateEvent while the conversion
        ' runs.
        Dim progressNotify As ProgressNotification = New ProgressNotification

        AddHandler progressNotify.pbUpdateProgressEvent, AddressOf progressNotify_UpdateProgressEvent

        progressNotify.ToFileName = newFileName1
        progressNotify.Title = "Save as wav file"

        Try
            ' An empty second name chooses the single-file save. Any other value chooses the call
            ' that writes the verbal comments to a separate second file. In VB a Nothing string
            ' also equals "", so Nothing takes the single-file path.
            If newFileName2 = "" Then
                storageOperationInterface.FdSaveAsWavFile(handle, newFileName1, newAudioFormat, failIfExists, progressNotify)
            Else
                storageOperationInterface.FdSaveAsWavFileAndSeparateVerbalComment(handle, newFileName1, newFileName2, newAudioFormat, failIfExists, progressNotify)
            End If
        Catch comExcp As System.Runtime.InteropServices.COMException
            Return CType([Enum].ToObject(GetType(FileDownloadSDKResult), comExcp.ErrorCode), FileDownloadSDKResult)
        Catch ex As Exception
            Return FileDownloadSDKResult.FD_E_FAIL
        End Try

        Return FileDownloadSDKResult.FD_S_OK
    End Function

    ''' <summary>
    ''' The ODIDevice is disposed first, then both COM interfaces are released. Each field is set to
    ''' Nothing, so a second Dispose does nothing. Later calls get ErrorNoData, ErrorNoSupport or
    ''' FD_E_NO_INTERFACE instead of reaching released objects.
    ''' </summary>
    Public Sub Dispose() Implements System.IDisposable.Dispose
        If Me.odiDevClass Is Nothing = False Then
            Me.odiDevClass.Dispose()
            Me.odiDevClass = Nothing
        End If

        If Me.storageOperationInterface Is Nothing = False Then

            ' ReleaseComObject lowers the runtime wrapper's reference count on the COM object
            ' rather than waiting for garbage collection.
            System.Runtime.InteropServices.Marshal.ReleaseComObject(Me.storageOperationInterface)
            Me.storageOperationInterface = Nothing
        End If

        If Me.dvrInterface Is Nothing = False Then

            System.Runtime.InteropServices.Marshal.ReleaseComObject(Me.dvrInterface)
            Me.dvrInterface = Nothing
        End If

    End Sub


End Class
