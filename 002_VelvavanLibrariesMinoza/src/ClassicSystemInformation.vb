' Wraps one recorder's groups of settings behind Get, Set and Reset methods that return a
' ResultCode, and reaches each group through its own device object. The constructor stores the
' device object, the general menu object and a RecorderInformation, then queries the device object
' once for every other group. A group whose query fails keeps a Nothing field, and its methods
' return ErrorNoData. Each Get copies device properties into a new data object, each Set hands its
' object to a private helper that assigns field by field and calls Flush only when every
' assignment succeeded, and each Reset calls the group's own Reset. Setting or resetting the
' general menu, the job database or the author ID table then raises AuthorIDChangeNotify.
Imports olydvmgr

''' <summary>
''' Holds no copies of settings values. Every Get reads the device object properties at the moment
''' of the call, and every Set writes them at the moment of the call, so the data objects returned
''' are snapshots the caller owns.
''' </summary>
Public Class ClassicSystemInformation
    Implements IDisposable

    ''' <summary>
    ''' Source of every group object except the general menu. GetInterface and GetInterfaceFromSDK
    ''' query it, and when it is Nothing both return before filling any field.
    ''' </summary>
    Dim minozaInterface As IOLDMMinozaDeviceInfo = Nothing
    ''' <summary>
    ''' Comes from the caller rather than from a query, so the general menu methods can work even
    ''' when minozaInterface is Nothing. Dispose releases this object like the queried ones.
    ''' </summary>
    Dim generalMenuInfoInterface As IOLDMGeneralMenuInfo = Nothing
    ''' <summary>
    ''' One field per group, filled by GetInterface. Each field stays Nothing when its own query
    ''' fails, and every public method of that group tests the field first. In that case it returns
    ''' ErrorNoData, or False for the display-mode list builders.
    ''' </summary>
    Dim alarmPlaybackInfoInterface As IOLDMAlarmPlaybackInfo = Nothing
    Dim voiceGuidanceInfoInterface As IOLDMVoiceGuidanceInfo = Nothing
    Dim voicePlaybackInfoInterface As IOLDMVoicePlaybackInfo = Nothing
    Dim voiceRecordInfoInterface As IOLDMVoiceRecordInfo = Nothing
    Dim voiceDispInfoInterface As IOLDMVoiceDispInfo = Nothing
    Dim timerRecordingInfoInterface As IOLDMTimerRecordingInfo = Nothing
    Dim musicPlaybackInfoInterface As IOLDMMusicPlaybackInfo = Nothing
    Dim musicDisplayInfoInterface As IOLDMMusicDispPlayInfo = Nothing
    Dim commentTableInfoInterface As IOLDMCommentTableInfo = Nothing
    Dim folderTableInfoInterface As IOLDMFolderTableInfo = Nothing
    Dim jobDatabaseInfoInterface As IOLDMJobDatabaseInfo = Nothing
    Dim authorIDTableInterface As IOLDMAuthorIDTable = Nothing
    Dim worktypeIDTableInterface As IOLDMWorktypeIDTable = Nothing
    Dim optionItemIDTableInterface As IOLDMOptionItemIDTable = Nothing

    ''' <summary>
    ''' Supplies the playback and display support information. SetVoicePlaybackInfoData fails
    ''' without it, while SetVoiceDisplayInfoData and the display-mode list builders fall back as
    ''' described at those methods.
    ''' </summary>
    Dim recorderInformationClass As RecorderInformation = Nothing

    ''' <summary>
    ''' generalMenuInfo is taken as given and is not queried through minozaInfo. If minozaInfo
    ''' is Nothing, every other group stays Nothing and only the general menu methods can
    ''' succeed. recorderInformation is needed by the voice playback Set and by the display-mode
    ''' support lists.
    ''' </summary>
    Sub New(ByVal minozaInfo As IOLDMMinozaDeviceInfo, ByVal generalMenuInfo As IOLDMGeneralMenuInfo, ByVal recorderInformation As RecorderInformation)
        minozaInterface = minozaInfo
        generalMenuInfoInterface = generalMenuInfo
        recorderInformationClass = recorderInformation
        ' Must run after minozaInterface is assigned, because GetInterface reads that field to
        ' decide whether any query is possible at all.
        GetInterface()
    End Sub

#Region "Private Method"

    ''' <summary>
    ''' Queries the fourteen groups in a fixed order, each one independently. A failed query leaves
    ''' only that field Nothing, and the next query still runs. The same ptr variable is reused for
    ''' every group, but GetInterfaceFromSDK sets it to IntPtr.Zero on entry, so a pointer from an
    ''' earlier group is never wrapped under a later group's type.
    ''' </summary>
    Private Sub GetInterface()

        If minozaInterface Is Nothing Then
            Exit Sub
        End If

        Dim ptr As IntPtr = IntPtr.Zero
        Dim result As Boolean = False

        ' The IID passed selects which group the device object hands back; the result and the
        ' pointer are both checked before the pointer is turned into a managed object.
        result = GetInterfaceFromSDK(DeviceManagerID.IID_IOLDMAlarmPlaybackInfo, ptr)
        If result = True Then
            If ptr <> IntPtr.Zero Then
                ' The runtime wrapper made by GetObjectForIUnknown keeps its own reference to the
                ' object, so the raw pointer's reference is released at once and the wrapper stays
                ' usable. The wrapper's reference is dropped later by ReleaseComObject in Dispose.
                alarmPlaybackInfoInterface = DirectCast(System.Runtime.InteropServices.Marshal.GetObjectForIUnknown(ptr), olydvmgr.IOLDMAlarmPlaybackInfo)
                System.Runtime.InteropServices.Marshal.Release(ptr)
            End If
        End If

        result = GetInterfaceFromSDK(DeviceManagerID.IID_IOLDMVoiceGuidanceInfo, ptr)
        If result = True Then
            If ptr <> IntPtr.Zero Then
                voiceGuidanceInfoInterface = DirectCast(System.Runtime.InteropServices.Marshal.GetObjectForIUnknown(ptr), olydvmgr.IOLDMVoiceGuidanceInfo)
                System.Runtime.InteropServices.Marshal.Release(ptr)
            End If
        End If

        result = GetInterfaceFromSDK(DeviceManagerID.IID_IOLDMVoicePlaybackInfo, ptr)
        If result = True Then
            If ptr <> IntPtr.Zero Then
                voicePlaybackInfoInterface = DirectCast(System.Runtime.InteropServices.Marshal.GetObjectForIUnknown(ptr), olydvmgr.IOLDMVoicePlaybackInfo)
                System.Runtime.InteropServices.Marshal.Release(ptr)
            End If
        End If

        result = GetInterfaceFromSDK(DeviceManagerID.IID_IOLDMVoiceRecordInfo, ptr)
        If result = True Then
            If ptr <> IntPtr.Zero Then
                voiceRecordInfoInterface = DirectCast(System.Runtime.InteropServices.Marshal.GetObjectForIUnknown(ptr), olydvmgr.IOLDMVoiceRecordInfo)
                System.Runtime.InteropServices.Marshal.Release(ptr)
            End If
        End If

        result = GetInterfaceFromSDK(DeviceManagerID.IID_IOLDMVoiceDispInfo, ptr)
        If result = True Then
            If ptr <> IntPtr.Zero Then
                voiceDispInfoInterface = DirectCast(System.Runtime.InteropServices.Marshal.GetObjectForIUnknown(ptr), olydvmgr.IOLDMVoiceDispInfo)
                System.Runtime.InteropServices.Marshal.Release(ptr)
            End If
        End If

        result = GetInterfaceFromSDK(DeviceManagerID.IID_IOLDMTimerRecordingInfo, ptr)
        If result = True Then
            If ptr <> IntPtr.Zero Then
                timerRecordingInfoInterface = DirectCast(System.Runtime.InteropServices.Marshal.GetObjectForIUnknown(ptr), olydvmgr.IOLDMTimerRecordingInfo)
                System.Runtime.InteropServices.Marshal.Release(ptr)
            End If
        End If

        result = GetInterfaceFromSDK(DeviceManagerID.IID_IOLDMMusicPlaybackInfo, ptr)
        If result = True Then
            If ptr <> IntPtr.Zero Then
                musicPlaybackInfoInterface = DirectCast(System.Runtime.InteropServices.Marshal.GetObjectForIUnknown(ptr), olydvmgr.IOLDMMusicPlaybackInfo)
                System.Runtime.InteropServices.Marshal.Release(ptr)
            End If
        End If

        result = GetInterfaceFromSDK(DeviceManagerID.IID_IOLDMMusicDispPlayInfo, ptr)
        If result = True Then
            If ptr <> IntPtr.Zero Then
                musicDisplayInfoInterface = DirectCast(System.Runtime.InteropServices.Marshal.GetObjectForIUnknown(ptr), olydvmgr.IOLDMMusicDispPlayInfo)
                System.Runtime.InteropServices.Marshal.Release(ptr)
            End If
        End If

        result = GetInterfaceFromSDK(DeviceManagerID.IID_IOLDMCommentTableInfo, ptr)
        If result = True Then
            If ptr <> IntPtr.Zero Then
                commentTableInfoInterface = DirectCast(System.Runtime.InteropServices.Marshal.GetObjectForIUnknown(ptr), olydvmgr.IOLDMCommentTableInfo)
                System.Runtime.InteropServices.Marshal.Release(ptr)
            End If
        End If

        result = GetInterfaceFromSDK(DeviceManagerID.IID_IOLDMFolderTableInfo, ptr)
        If result = True Then
            If ptr <> IntPtr.Zero Then
                folderTableInfoInterface = DirectCast(System.Runtime.InteropServices.Marshal.GetObjectForIUnknown(ptr), olydvmgr.IOLDMFolderTableInfo)
                System.Runtime.InteropServices.Marshal.Release(ptr)
            End If
        End If

        result = GetInterfaceFromSDK(DeviceManagerID.IID_IOLDMJobDatabaseInfo, ptr)
        If result = True Then
            If ptr <> IntPtr.Zero Then
                jobDatabaseInfoInterface = DirectCast(System.Runtime.InteropServices.Marshal.GetObjectForIUnknown(ptr), olydvmgr.IOLDMJobDatabaseInfo)
                System.Runtime.InteropServices.Marshal.Release(ptr)
            End If
        End If

        result = GetInterfaceFromSDK(DeviceManagerID.IID_IOLDMAuthorIDTable, ptr)
        If result = True Then
            If ptr <> IntPtr.Zero Then
                authorIDTableInterface = DirectCast(System.Runtime.InteropServices.Marshal.GetObjectForIUnknown(ptr), olydvmgr.IOLDMAuthorIDTable)
                System.Runtime.InteropServices.Marshal.Release(ptr)
            End If
        End If

        result = GetInterfaceFromSDK(DeviceManagerID.IID_IOLDMWorktypeIDTable, ptr)
        If result = True Then
            If ptr <> IntPtr.Zero Then
                worktypeIDTableInterface = DirectCast(System.Runtime.InteropServices.Marshal.GetObjectForIUnknown(ptr), olydvmgr.IOLDMWorktypeIDTable)
                System.Runtime.InteropServices.Marshal.Release(ptr)
            End If
        End If

        result = GetInterfaceFromSDK(DeviceManagerID.IID_IOLDMOptionItemIDTable, ptr)
        If result = True Then
            If ptr <> IntPtr.Zero Then
                optionItemIDTableInterface = DirectCast(System.Runtime.InteropServices.Marshal.GetObjectForIUnknown(ptr), olydvmgr.IOLDMOptionItemIDTable)
                System.Runtime.InteropServices.Marshal.Release(ptr)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns True only when the query ran without an exception and gave a non-zero pointer. On
    ''' every False path ptr ends as IntPtr.Zero, so the pointer always agrees with the returned
    ''' result.
    ''' </summary>
    Private Function GetInterfaceFromSDK(ByVal id As Guid, ByRef ptr As IntPtr) As Boolean

        ' Cleared before anything else so that the early Nothing return also leaves the caller's
        ' pointer at zero.
        ptr = IntPtr.Zero

        If minozaInterface Is Nothing Then
            Return False
        End If

        Try

            ' Any exception from the query is turned into False by the Catch below instead of
            ' escaping the constructor.
            minozaInterface.QueryODIInterface(id, ptr)

            If ptr = IntPtr.Zero Then
                Return False
            End If

        Catch ex As Exception
            ' Cleared again because the ByRef pointer may already have been assigned before the
            ' exception.
            ptr = IntPtr.Zero
            Return False
        End Try

        Return True
    End Function

#End Region

    ''' <summary>
    ''' Raised with an empty string, and only after the Flush or Reset call returned without an
    ''' exception. Handlers run synchronously before the raising method returns Success; with no
    ''' handler attached, RaiseEvent does nothing.
    ''' </summary>
    Delegate Sub DelegateAuthorIDChangeNotify(ByVal sender As Object, ByVal e As AuthorIDChangeEventArgs)
    Event AuthorIDChangeNotify As DelegateAuthorIDChangeNotify

#Region "General Menu Information"

    ''' <summary>
    ''' Copies every general menu property into a new GeneralMenuInfo and reports Success once the
    ''' object exists. The property reads are not wrapped in Try, so an exception from the device
    ''' object reaches the caller instead of becoming ErrorGetAnyData.
    ''' </summary>
    Public Function GetGeneralMenuInfo(ByRef generalMenu As GeneralMenuInfo) As ResultCode
        ' Cleared first so that a caller never keeps an earlier object when ErrorNoData is
        ' returned.
        generalMenu = Nothing

        If generalMenuInfoInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        generalMenu = New GeneralMenuInfo()

        generalMenu.version = generalMenuInfoInterface.Version
        ' CType turns the raw byte into the enum without checking that the number is a defined
        ' member, so a value the enum does not name is carried through as that plain number. The
        ' same holds for every enum cast in the Get methods of this class.
        generalMenu.beepSetting = CType(generalMenuInfoInterface.BeepSetting, OnOffSetting)
        generalMenu.ledSetting = CType(generalMenuInfoInterface.LEDSetting, OnOffSetting)
        generalMenu.backlightSetting = CType(generalMenuInfoInterface.BacklightSetting, OnOffSetting)
        generalMenu.lcdContrastSetting = generalMenuInfoInterface.LcdContrastSettting
        generalMenu.lcdDispLanguage = CType(generalMenuInfoInterface.LcdDispLanguage, LanguageSetting)
        generalMenu.dateDispMode = CType(generalMenuInfoInterface.DateDispMode, DateFormat)
        generalMenu.timeDispMode = CType(generalMenuInfoInterface.TimeDispMode, TimeFormat)
        generalMenu.volume = generalMenuInfoInterface.Volume
        generalMenu.clockData = generalMenuInfoInterface.ClockData
        generalMenu.usbClassSetting = CType(generalMenuInfoInterface.UsbClassSetting, SetModeKind)
        generalMenu.autoDownloadEnable = CType(generalMenuInfoInterface.AutoDownloadEnable, OnOffSetting)
        generalMenu.usbChargeEnable = CType(generalMenuInfoInterface.UsbChargeEnable, OnOffSetting)
        generalMenu.powerSaveTime = CType(generalMenuInfoInterface.PowerSaveTimerSetting, PowerSaveTimer)
        generalMenu.externalMic = CType(generalMenuInfoInterface.ExternalMic, ExternalMicrophone)
        generalMenu.authorIDSize = generalMenuInfoInterface.AuthorIDSize

        ' In Visual Basic a String compared with Nothing through <> treats Nothing as the empty
        ' string. So a Nothing or an empty AuthorID both take the Else branch and become "". A
        ' non-empty value loses its trailing spaces, for example "AB  " becomes "AB".
        If generalMenuInfoInterface.AuthorID <> Nothing Then
            generalMenu.authorID = generalMenuInfoInterface.AuthorID
            If generalMenu.authorID <> Nothing Then
                generalMenu.authorID = generalMenu.authorID.TrimEnd()
            Else
                generalMenu.authorID = ""
            End If
        Else
            generalMenu.authorID = ""
        End If

        Return ResultCode.Success
    End Function

    ''' <summary>
    ''' The steps run in a fixed order: argument check, group check, field writes, Flush, then the
    ''' event. A False result from SetGeneralMenuInfoData skips both Flush and the event, so fields
    ''' already assigned on the device object are left unflushed and no listener is told.
    ''' </summary>
    Public Function SetGeneralMenuInfo(ByVal generalMenu As GeneralMenuInfo) As ResultCode

        If generalMenu Is Nothing Then
            Return ResultCode.ErrorArgumentIsNull
        End If

        If generalMenuInfoInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        ' ErrorSetAnyData covers every kind of write failure at once, including a rejected author
        ' ID and an enum value too large for a byte; the helper keeps no record of which field
        ' failed.
        If SetGeneralMenuInfoData(generalMenu) = False Then
            Return ResultCode.ErrorSetAnyData
        End If

        Try
            ' A Flush exception yields ErrorFlush, which is distinct from ErrorSetAnyData, and it
            ' also skips the event below.
            generalMenuInfoInterface.Flush()
        Catch ex As Exception
            Return ResultCode.ErrorFlush
        End Try

        ' The argument is always the empty string, so handlers learn only that an author ID may
        ' have changed, not its new value.
        Dim e As New AuthorIDChangeEventArgs("")
        RaiseEvent AuthorIDChangeNotify(Me, e)

        Return ResultCode.Success
    End Function
    ''' <summary>
    ''' Puts each writable field in its own Try, so one rejected value does not stop the fields
    ''' after it. The result is False if any single write or the author ID check failed. version and
    ''' authorIDSize in the caller's object are never written back.
    ''' </summary>
    Private Function SetGeneralMenuInfoData(ByVal generalMenu As GeneralMenuInfo) As Boolean

        Dim isError As Boolean = False

        Try
            ' CByte on an enum value above 255 raises OverflowException, and the Catch records it
            ' the same way as a rejection by the device object.
            generalMenuInfoInterface.BeepSetting = CByte(generalMenu.beepSetting)
        Catch ex As Exception
            isError = True
        End Try

        Try
            generalMenuInfoInterface.LEDSetting = CByte(generalMenu.ledSetting)
        Catch ex As Exception
            isError = True
        End Try

        Try
            generalMenuInfoInterface.BacklightSetting = CByte(generalMenu.backlightSetting)
        Catch ex As Exception
            isError = True
        End Try

        Try
            ' Contrast, volume and clock data are assigned without conversion, so any range rule
            ' for them is enforced by the device object, and a failure there shows up only as an
            ' exception.
            generalMenuInfoInterface.LcdContrastSettting = generalMenu.lcdContrastSetting
        Catch ex As Exception
            isError = True
        End Try

        Try
            generalMenuInfoInterface.LcdDispLanguage = CByte(generalMenu.lcdDispLanguage)
        Catch ex As Exception
            isError = True
        End Try

        Try
            generalMenuInfoInterface.DateDispMode = CByte(generalMenu.dateDispMode)
        Catch ex As Exception
            isError = True
        End Try

        Try
            generalMenuInfoInterface.TimeDispMode = CByte(generalMenu.timeDispMode)
        Catch ex As Exception
            isError = True
        End Try

        Try
            generalMenuInfoInterface.Volume = generalMenu.volume
        Catch ex As Exception
            isError = True
        End Try

        Try
            generalMenuInfoInterface.ClockData = generalMenu.clockData
        Catch ex As Exception
            isError = True
        End Try

        Try
            generalMenuInfoInterface.UsbClassSetting = CByte(generalMenu.usbClassSetting)
        Catch ex As Exception
            isError = True
        End Try

        Try
            generalMenuInfoInterface.AutoDownloadEnable = CByte(generalMenu.autoDownloadEnable)
        Catch ex As Exception
            isError = True
        End Try

        Try
            generalMenuInfoInterface.UsbChargeEnable = CByte(generalMenu.usbChargeEnable)
        Catch ex As Exception
            isError = True
        End Try

        Try
            generalMenuInfoInterface.PowerSaveTimerSetting = CByte(generalMenu.powerSaveTime)
        Catch ex As Exception
            isError = True
        End Try

        Try
            generalMenuInfoInterface.ExternalMic = CByte(generalMenu.externalMic)
        Catch ex As Exception
            isError = True
        End Try

        ' The size limit is read from the device object at this moment, not from the caller's
        ' generalMenu.authorIDSize, so changing that field does not change the limit. The ID is
        ' assigned only when Device.CheckAuthorID returns True. A False result counts as a
        ' failure, and nothing is written.
        Dim retVal As Boolean = Device.CheckAuthorID(generalMenu.authorID, generalMenuInfoInterface.AuthorIDSize)
        If retVal = False Then
            isError = True
        Else
            Try
                generalMenuInfoInterface.AuthorID = generalMenu.authorID
            Catch ex As Exception
                isError = True
            End Try
        End If

        If isError = True Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' A Reset exception yields ResError, a code different from the ErrorFlush used by Set. The
    ''' event is raised only after a successful Reset, in the same way as after a successful Set.
    ''' </summary>
    Public Function ResetGeneralMenuInfo() As ResultCode
        If generalMenuInfoInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        Try
            generalMenuInfoInterface.Reset()
        Catch ex As Exception
            Return ResultCode.ResError
        End Try

        Dim e As New AuthorIDChangeEventArgs("")
        RaiseEvent AuthorIDChangeNotify(Me, e)

        Return ResultCode.Success
    End Function

#End Region

#Region "Alarm Playback Information"

    ''' <summary>
    ''' Reads the device's maximum number of alarm slots for each of eight per-alarm properties, and
    ''' puts each property in its own list. Every list has its own Try, so an exception at one index
    ''' ends only that list. The arrays can then differ in length, and the method returns
    ''' ErrorGetAnyData.
    ''' </summary>
    Public Function GetAlarmPlaybackInfo(ByRef alarmInfo As AlarmPlaybackInfo) As ResultCode

        alarmInfo = Nothing

        If alarmPlaybackInfoInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        alarmInfo = New AlarmPlaybackInfo()

        Dim isError As Boolean = False
        Dim index As UInt16
        Dim enableList As New List(Of OnOffSetting)
        Dim scheduleList As New List(Of Schedule)
        Dim setupDateList As New List(Of DateTime)
        Dim volumeList As New List(Of Byte)
        Dim kindList As New List(Of AlarmSoundKind)
        Dim playFolderList As New List(Of DeviceVoiceFolderNo)
        Dim playFileNameList As New List(Of String)
        Dim fileExtensionList As New List(Of String)

        alarmInfo.version = alarmPlaybackInfoInterface.Version
        ' This is the device's slot maximum, so every list is sized by the maximum and not by how
        ' many alarms are switched on. For example, a maximum of 3 gives three entries per list
        ' even when all three alarms are Off.
        alarmInfo.numOfAlarmSetup = alarmPlaybackInfoInterface.NumOfMaxAlarmSetup

        enableList = New List(Of OnOffSetting)
        Try
            For index = 0 To alarmInfo.numOfAlarmSetup - 1
                Dim enable As OnOffSetting = CType(alarmPlaybackInfoInterface.AlarmEnable(index), OnOffSetting)
                enableList.Add(enable)
            Next
        Catch ex As Exception
            isError = True
        End Try
        ' ToArray runs after the Try, so the entries read before an exception are kept rather than
        ' discarded.
        alarmInfo.enableList = enableList.ToArray()

        scheduleList = New List(Of Schedule)
        Try
            For index = 0 To alarmInfo.numOfAlarmSetup - 1
                Dim scheduleItem As Schedule = CType(alarmPlaybackInfoInterface.AlarmSchedule(index), Schedule)
                scheduleList.Add(scheduleItem)
            Next
        Catch ex As Exception
            isError = True
        End Try
        alarmInfo.scheduleList = scheduleList.ToArray()

        setupDateList = New List(Of DateTime)
        Try
            For index = 0 To alarmInfo.numOfAlarmSetup - 1
                Dim setupDate As DateTime = alarmPlaybackInfoInterface.AlarmSetupDate(index)
                setupDateList.Add(setupDate)
            Next
        Catch ex As Exception
            isError = True
        End Try
        alarmInfo.setupDateList = setupDateList.ToArray()

        volumeList = New List(Of Byte)
        Try
            For index = 0 To alarmInfo.numOfAlarmSetup - 1
                Dim volume As Byte = alarmPlaybackInfoInterface.AlarmVolume(index)
                volumeList.Add(volume)
            Next
        Catch ex As Exception
            isError = True
        End Try
        alarmInfo.volumeList = volumeList.ToArray()

        kindList = New List(Of AlarmSoundKind)
        Try
            For index = 0 To alarmInfo.numOfAlarmSetup - 1
                Dim kind As AlarmSoundKind = CType(alarmPlaybackInfoInterface.AlarmKindOfSound(index), AlarmSoundKind)
                kindList.Add(kind)
            Next
        Catch ex As Exception
            isError = True
        End Try
        alarmInfo.kindList = kindList.ToArray()

        playFolderList = New List(Of DeviceVoiceFolderNo)
        Try
            For index = 0 To alarmInfo.numOfAlarmSetup - 1
                Dim folder As DeviceVoiceFolderNo = CType(alarmPlaybackInfoInterface.AlarmPlayFolderNo(index), DeviceVoiceFolderNo)
                playFolderList.Add(folder)
            Next
        Catch ex As Exception
            isError = True
        End Try
        alarmInfo.playFolderList = playFolderList.ToArray()

        playFileNameList = New List(Of String)
        Try
            Dim filePath As String = ""
            For index = 0 To alarmInfo.numOfAlarmSetup - 1
                ' File names are trimmed at both ends, while extensions are kept exactly as read.
                ' A Nothing name makes Trim throw, which ends the file-name list at that slot and
                ' sets isError.
                filePath = alarmPlaybackInfoInterface.AlarmPlayFileName(index)
                filePath = filePath.Trim()
                playFileNameList.Add(filePath)
            Next
        Catch ex As Exception
            isError = True
        End Try
        alarmInfo.playFileNameList = playFileNameList.ToArray()

        fileExtensionList = New List(Of String)
        Try
            Dim ext As String = ""
            For index = 0 To alarmInfo.numOfAlarmSetup - 1
                ext = alarmPlaybackInfoInterface.AlarmPlayFileExtension(index)
                fileExtensionList.Add(ext)
            Next
        Catch ex As Exception
            isError = True
        End Try
        alarmInfo.fileExtensionList = fileExtensionList.ToArray()

        ' In both outcomes the caller receives alarmInfo filled as far as reading got, so
        ' ErrorGetAnyData does not mean the ByRef object is Nothing.
        If isError Then
            Return ResultCode.ErrorGetAnyData
        End If

        Return ResultCode.Success
    End Function

    ''' <summary>
    ''' Uses the shared Set sequence of null argument, missing group, field writes, and Flush only
    ''' when every write succeeded. No AuthorIDChangeNotify is raised for this group.
    ''' </summary>
    Public Function SetAlarmPlaybackInfo(ByVal alarmInfo As AlarmPlaybackInfo) As ResultCode

        If alarmInfo Is Nothing Then
            Return ResultCode.ErrorArgumentIsNull
        End If

        If alarmPlaybackInfoInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        If SetAlarmPlaybackInfoData(alarmInfo) = False Then
            Return ResultCode.ErrorSetAnyData
        End If

        Try
            alarmPlaybackInfoInterface.Flush()
        Catch ex As Exception
            Return ResultCode.ErrorFlush
        End Try

        Return ResultCode.Success
    End Function
    ''' <summary>
    ''' Writes each list to the device slots by index, capped at the slot maximum read from the
    ''' device. A list longer than the maximum is flagged, yet its first numOfMax entries are still
    ''' written; a shorter list leaves the remaining slots untouched. For example, with a maximum of
    ''' 4, a six-entry enableList writes slots 0 to 3 and the method returns False.
    ''' </summary>
    Private Function SetAlarmPlaybackInfoData(ByVal alarmInfo As AlarmPlaybackInfo) As Boolean

        Dim isError As Boolean = False
        Dim numOfMax As UInt16 = 0
        numOfMax = alarmPlaybackInfoInterface.NumOfMaxAlarmSetup
        Dim index As UInt16

        ' The length checks sit outside the Try blocks, so a list that is Nothing throws to the
        ' caller instead of being reported as ErrorSetAnyData.
        If alarmInfo.enableList.Length > numOfMax Then
            isError = True
        End If
        Try
            index = 0
            ' Both bounds are tested on every pass, so the loop stops at whichever is smaller: the
            ' device maximum or the list length. An exception at one slot ends this list only, and
            ' the next list still runs.
            While index < numOfMax And index < alarmInfo.enableList.Length
                alarmPlaybackInfoInterface.AlarmEnable(index) = CByte(alarmInfo.enableList(index))
                index += 1
            End While
        Catch ex As Exception
            isError = True
        End Try

        If alarmInfo.scheduleList.Length > numOfMax Then
            isError = True
        End If
        Try
            index = 0
            While index < numOfMax And index < alarmInfo.scheduleList.Length
                ' Schedule values are narrowed to a byte here, while folder numbers below are
                ' widened to UShort to fit each device property. An enum value too large for its
                ' target throws OverflowException, which the Catch flags.
                alarmPlaybackInfoInterface.AlarmSchedule(index) = CByte(alarmInfo.scheduleList(index))
                index += 1
            End While
        Catch ex As Exception
            isError = True
        End Try

        If alarmInfo.setupDateList.Length > numOfMax Then
            isError = True
        End If
        Try
            index = 0
            While index < numOfMax And index < alarmInfo.setupDateList.Length
                ' Dates are passed through as DateTime without any conversion, so the device
                ' object alone decides which dates it accepts.
                alarmPlaybackInfoInterface.AlarmSetupDate(index) = alarmInfo.setupDateList(index)
                index += 1
            End While
        Catch ex As Exception
            isError = True
        End Try

        If alarmInfo.volumeList.Length > numOfMax Then
            isError = True
        End If
        Try
            index = 0
            While index < numOfMax And index < alarmInfo.volumeList.Length
                alarmPlaybackInfoInterface.AlarmVolume(index) = alarmInfo.volumeList(index)
                index += 1
            End While
        Catch ex As Exception
            isError = True
        End Try

        If alarmInfo.kindList.Length > numOfMax Then
            isError = True
        End If
        Try
            index = 0
            While index < numOfMax And index < alarmInfo.kindList.Length
                alarmPlaybackInfoInterface.AlarmKindOfSound(index) = CByte(alarmInfo.kindList(index))
                index += 1
            End While
        Catch ex As Exception
            isError = True
        End Try

        If alarmInfo.playFolderList.Length > numOfMax Then
            isError = True
        End If
        Try
            index = 0
            While index < numOfMax And index < alarmInfo.playFolderList.Length
                ' CUShort keeps folder numbers above 255 intact, where CByte would overflow; a
                ' negative enum value still throws and is caught.
                alarmPlaybackInfoInterface.AlarmPlayFolderNo(index) = CUShort(alarmInfo.playFolderList(index))
                index += 1
            End While
        Catch ex As Exception
            isError = True
        End Try

        If alarmInfo.playFileNameList.Length > numOfMax Then
            isError = True
        End If
        Try
            index = 0
            While index < numOfMax And index < alarmInfo.playFileNameList.Length
                alarmPlaybackInfoInterface.AlarmPlayFileName(index) = alarmInfo.playFileNameList(index)
                index += 1
            End While
        Catch ex As Exception
            isError = True
        End Try

        If alarmInfo.fileExtensionList.Length > numOfMax Then
            isError = True
        End If
        Try
            index = 0
            While index < numOfMax And index < alarmInfo.fileExtensionList.Length
                alarmPlaybackInfoInterface.AlarmPlayFileExtension(index) = alarmInfo.fileExtensionList(index)
                index += 1
            End While
        Catch ex As Exception
            isError = True
        End Try

        If isError Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Unlike the general menu reset, a reset of this group raises no event.
    ''' </summary>
    Public Function ResetAlarmPlaybackInfo() As ResultCode

        If alarmPlaybackInfoInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        Try
            alarmPlaybackInfoInterface.Reset()
        Catch ex As Exception
            Return ResultCode.ResError
        End Try

        Return ResultCode.Success
    End Function

#End Region

#Region "Voice Guidance Information"

    ''' <summary>
    ''' A plain copy of version and five settings. There is no Try here, so an exception from a
    ''' property read goes to the caller, and the enum casts do not check for defined members.
    ''' </summary>
    Public Function GetVoiceGuidanceInfo(ByRef voiceGuidance As VoiceGuidanceInfo) As ResultCode
        voiceGuidance = Nothing

        If voiceGuidanceInfoInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        voiceGuidance = New VoiceGuidanceInfo()
        voiceGuidance.version = voiceGuidanceInfoInterface.Version
        ' The OnOffSetting cast uses the same raw byte the write side produces with CByte, so a
        ' value read here can be passed back to SetVoiceGuidanceInfo unchanged.
        voiceGuidance.enable = CType(voiceGuidanceInfoInterface.VoiceGuidanceEnable, OnOffSetting)
        voiceGuidance.playMode = CType(voiceGuidanceInfoInterface.VoiceGuidancePlayMode, PlaySpeedMode)
        voiceGuidance.slowPlaySpeed = CType(voiceGuidanceInfoInterface.VoiceGuidSlowPlaySpeed, PlaySpeed)
        voiceGuidance.fastPlaySpeed = CType(voiceGuidanceInfoInterface.VoiceGuidFastPlaySpeed, PlaySpeed)
        voiceGuidance.volumeLevel = CType(voiceGuidanceInfoInterface.VoiceGuidVolumeLevel, VoiceGuidVolume)

        Return ResultCode.Success
    End Function

    ''' <summary>
    ''' Uses the shared Set sequence; a False result from the helper means at least one of the five
    ''' fields was rejected, and Flush is not attempted.
    ''' </summary>
    Public Function SetVoiceGuidanceInfo(ByVal voiceGuidance As VoiceGuidanceInfo) As ResultCode

        If voiceGuidance Is Nothing Then
            Return ResultCode.ErrorArgumentIsNull
        End If

        If voiceGuidanceInfoInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        If SetVoiceGuidanceInfoData(voiceGuidance) = False Then
            Return ResultCode.ErrorSetAnyData
        End If

        Try
            voiceGuidanceInfoInterface.Flush()
        Catch ex As Exception
            Return ResultCode.ErrorFlush
        End Try

        Return ResultCode.Success
    End Function

    ''' <summary>
    ''' Each of the five writes is isolated, so a failure in one still lets the others be assigned
    ''' before False is returned.
    ''' </summary>
    Private Function SetVoiceGuidanceInfoData(ByVal voiceGuidance As VoiceGuidanceInfo) As Boolean

        Dim isError As Boolean = False

        Try
            voiceGuidanceInfoInterface.VoiceGuidanceEnable = CByte(voiceGuidance.enable)
        Catch ex As Exception
            isError = True
        End Try

        Try
            voiceGuidanceInfoInterface.VoiceGuidancePlayMode = CByte(voiceGuidance.playMode)
        Catch ex As Exception
            isError = True
        End Try

        Try
            voiceGuidanceInfoInterface.VoiceGuidSlowPlaySpeed = CByte(voiceGuidance.slowPlaySpeed)
        Catch ex As Exception
            isError = True
        End Try

        Try
            voiceGuidanceInfoInterface.VoiceGuidFastPlaySpeed = CByte(voiceGuidance.fastPlaySpeed)
        Catch ex As Exception
            isError = True
        End Try

        Try
            voiceGuidanceInfoInterface.VoiceGuidVolumeLevel = CByte(voiceGuidance.volumeLevel)
        Catch ex As Exception
            isError = True
        End Try

        If isError = True Then
            Return False
        End If

        Return True
    End Function

    Public Function ResetVoiceGuidanceInfo() As ResultCode
        If voiceGuidanceInfoInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        Try
            voiceGuidanceInfoInterface.Reset()
        Catch ex As Exception
            Return ResultCode.ResError
        End Try

        Return ResultCode.Success
    End Function

#End Region

#Region "Voice Playback Information"

    ''' <summary>
    ''' Reads every playback field whatever the recorder's support information says. That includes
    ''' both the interval form and the mode form of each skip setting; which of them matters is
    ''' decided only on the write side.
    ''' </summary>
    Public Function GetVoicePlaybackInfo(ByRef voicePlayback As VoicePlaybackInfo) As ResultCode
        voicePlayback = Nothing

        If voicePlaybackInfoInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        voicePlayback = New VoicePlaybackInfo()

        voicePlayback.version = voicePlaybackInfoInterface.Version
        ' PlayMode is the only field translated rather than cast. The device's special value
        ' &HFAFA becomes PlayMode.UnSupport, and SetVoicePlaybackInfoData turns UnSupport back
        ' into the same value, so a Get followed by a Set writes the value back unchanged.
        If voicePlaybackInfoInterface.PlayMode = &HFAFAUS Then
            voicePlayback.voicePlayMode = PlayMode.UnSupport
        Else
            voicePlayback.voicePlayMode = CType(voicePlaybackInfoInterface.PlayMode, PlayMode)
        End If
        voicePlayback.playSpeedMode = CType(voicePlaybackInfoInterface.PlaySpeedMode, PlaySpeedMode)
        voicePlayback.slowPlayMode = CType(voicePlaybackInfoInterface.SlowPlayMode, PlaySpeed)
        voicePlayback.fastPlayMode = CType(voicePlaybackInfoInterface.FastPlayMode, PlaySpeed)
        voicePlayback.backSkipInterval = voicePlaybackInfoInterface.BackSkipInterval
        voicePlayback.setRewMode = CType(voicePlaybackInfoInterface.RewMode, RewMode)
        voicePlayback.forwardSkipInterval = voicePlaybackInfoInterface.ForwardSkipInterval
        voicePlayback.maxSkipInterval = voicePlaybackInfoInterface.MaxSkipInterval
        voicePlayback.skipIntervalMode = CType(voicePlaybackInfoInterface.SkipIntervalMode, SkipInterval)
        voicePlayback.noiseCancel = CType(voicePlaybackInfoInterface.NoiseCancelMode, NoiseCancelMode)
        voicePlayback.voiceFilter = CType(voicePlaybackInfoInterface.VoiceFilter, OnOffSetting)

        Return ResultCode.Success
    End Function

    ''' <summary>
    ''' Uses the shared Set sequence; besides field rejections, a missing or failing support query
    ''' in the helper also ends here as ErrorSetAnyData.
    ''' </summary>
    Public Function SetVoicePlaybackInfo(ByVal voicePlayback As VoicePlaybackInfo) As ResultCode

        If voicePlayback Is Nothing Then
            Return ResultCode.ErrorArgumentIsNull
        End If

        If voicePlaybackInfoInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        If SetVoicePlaybackInfoData(voicePlayback) = False Then
            Return ResultCode.ErrorSetAnyData
        End If

        Try
            voicePlaybackInfoInterface.Flush()
        Catch ex As Exception
            Return ResultCode.ErrorFlush
        End Try

        Return ResultCode.Success
    End Function

    Private Function SetVoicePlaybackInfoData(ByVal voicePlayback As VoicePlaybackInfo) As Boolean

        ' The support information of recorderInformationClass decides which skip fields are
        ' written below, so nothing is written when it cannot be obtained.
        Dim isError As Boolean = False
        Dim supportInfo As PlaybackSupportInfo = Nothing
        ' Both a missing RecorderInformation and a non-Success result from it end in False, which
        ' SetVoicePlaybackInfo reports as ErrorSetAnyData without calling Flush.
        If recorderInformationClass Is Nothing Then
            Return False
        End If
        If recorderInformationClass.GetPlaybackSupportInfo(supportInfo) <> ResultCode.Success Then
            Return False
        End If

        Try
            ' Mirrors the read side. UnSupport is stored as the device's special value, and any
            ' other mode is widened to UShort.
            If voicePlayback.voicePlayMode = PlayMode.UnSupport Then
                voicePlaybackInfoInterface.PlayMode = &HFAFAUS
            Else
                voicePlaybackInfoInterface.PlayMode = CUShort(voicePlayback.voicePlayMode)
            End If
        Catch ex As Exception
            isError = True
        End Try

        Try
            voicePlaybackInfoInterface.PlaySpeedMode = CByte(voicePlayback.playSpeedMode)
        Catch ex As Exception
            isError = True
        End Try

        Try
            voicePlaybackInfoInterface.SlowPlayMode = CByte(voicePlayback.slowPlayMode)
        Catch ex As Exception
            isError = True
        End Try

        Try
            voicePlaybackInfoInterface.FastPlayMode = CByte(voicePlayback.fastPlayMode)
        Catch ex As Exception
            isError = True
        End Try

        ' The backward skip has three cases. skipSettingIndex writes the selection through
        ' RewMode; any other value except skipSettingUnSupport writes the numeric
        ' BackSkipInterval; skipSettingUnSupport writes neither. So at most one backward field
        ' changes per call, and the caller's other backward field is ignored.
        If supportInfo.backSkipSetting = PlaybackSupportInfo.skipSettingIndex Then
            Try
                voicePlaybackInfoInterface.RewMode = CByte(voicePlayback.setRewMode)
            Catch ex As Exception
                isError = True
            End Try
        ElseIf supportInfo.backSkipSetting <> PlaybackSupportInfo.skipSettingUnSupport Then
            Try
                voicePlaybackInfoInterface.BackSkipInterval = voicePlayback.backSkipInterval
            Catch ex As Exception
                isError = True
            End Try
        End If


        ' The forward skip follows the same three cases, using SkipIntervalMode and
        ' ForwardSkipInterval. maxSkipInterval, which Get fills in, is never written back.
        If supportInfo.forwardSkipSetting = PlaybackSupportInfo.skipSettingIndex Then
            Try
                voicePlaybackInfoInterface.SkipIntervalMode = CByte(voicePlayback.skipIntervalMode)
            Catch ex As Exception
                isError = True
            End Try
        ElseIf supportInfo.forwardSkipSetting <> PlaybackSupportInfo.skipSettingUnSupport Then
            Try
                voicePlaybackInfoInterface.ForwardSkipInterval = voicePlayback.forwardSkipInterval
            Catch ex As Exception
                isError = True
            End Try
        End If

        ' The noise-cancel and filter writes come after the skip writes but do not depend on the
        ' support information, so they are attempted in every case that got past the support
        ' query.
        Try
            voicePlaybackInfoInterface.NoiseCancelMode = CByte(voicePlayback.noiseCancel)
        Catch ex As Exception
            isError = True
        End Try

        Try
            voicePlaybackInfoInterface.VoiceFilter = CByte(voicePlayback.voiceFilter)
        Catch ex As Exception
            isError = True
        End Try

        If isError = True Then
            Return False
        End If

        Return True
    End Function
    Public Function ResetVoicePlaybackInfo() As ResultCode
        If voicePlaybackInfoInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        Try
            voicePlaybackInfoInterface.Reset()
        Catch ex As Exception
            Return ResultCode.ResError
        End Try

        Return ResultCode.Success
    End Function

#End Region

#Region "Voice Record Information"

    ''' <summary>
    ''' DvmSetting is read for every version, although the write side assigns it only from version
    ''' 210. A caller reading a device below that version still gets whatever the property returns.
    ''' </summary>
    Public Function GetVoiceRecordInfo(ByRef voiceRecord As VoiceRecordInfo) As ResultCode
        voiceRecord = Nothing

        If voiceRecordInfoInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        voiceRecord = New VoiceRecordInfo()
        voiceRecord.version = voiceRecordInfoInterface.Version
        ' RecMode and RecSensitivity are the same enums the timer recording lists use, so values
        ' can be copied between the two groups without conversion.
        voiceRecord.voiceRecMode = CType(voiceRecordInfoInterface.RecMode, RecMode)
        voiceRecord.recSensitivity = CType(voiceRecordInfoInterface.RecSensitivity, RecSensitivity)
        voiceRecord.vcvaMode = CType(voiceRecordInfoInterface.VcvaMode, OnOffSetting)
        voiceRecord.windFilter = CType(voiceRecordInfoInterface.WindFilter, OnOffSetting)
        voiceRecord.dvm = CType(voiceRecordInfoInterface.DvmSetting, DVMSetting)

        Return ResultCode.Success
    End Function

    Public Function SetVoiceRecordInfo(ByVal voiceRecord As VoiceRecordInfo) As ResultCode

        If voiceRecord Is Nothing Then
            Return ResultCode.ErrorArgumentIsNull
        End If

        If voiceRecordInfoInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        If SetVoiceRecordInfoData(voiceRecord) = False Then
            Return ResultCode.ErrorSetAnyData
        End If

        Try
            voiceRecordInfoInterface.Flush()
        Catch ex As Exception
            Return ResultCode.ErrorFlush
        End Try

        Return ResultCode.Success
    End Function

    Private Function SetVoiceRecordInfoData(ByVal voiceRecord As VoiceRecordInfo) As Boolean

        Dim isError As Boolean = False

        Try
            voiceRecordInfoInterface.RecMode = CByte(voiceRecord.voiceRecMode)
        Catch ex As Exception
            isError = True
        End Try

        Try
            voiceRecordInfoInterface.RecSensitivity = CByte(voiceRecord.recSensitivity)
        Catch ex As Exception
            isError = True
        End Try

        Try
            voiceRecordInfoInterface.VcvaMode = CByte(voiceRecord.vcvaMode)
        Catch ex As Exception
            isError = True
        End Try

        Try
            voiceRecordInfoInterface.WindFilter = CByte(voiceRecord.windFilter)
        Catch ex As Exception
            isError = True
        End Try

        ' DvmSetting is written only when the device object's Version is at least 210. Below that,
        ' the caller's dvm is skipped without counting as an error. For example, Version 200
        ' returns True here even if dvm differs from the device.
        If voiceRecordInfoInterface.Version >= 210 Then
            Try
                voiceRecordInfoInterface.DvmSetting = CByte(voiceRecord.dvm)
            Catch ex As Exception
                isError = True
            End Try
        End If

        If isError = True Then
            Return False
        End If

        Return True
    End Function

    Public Function ResetVoiceRecordInfo() As ResultCode

        If voiceRecordInfoInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        Try
            voiceRecordInfoInterface.Reset()
        Catch ex As Exception
            Return ResultCode.ResError
        End Try

        Return ResultCode.Success
    End Function

#End Region

#Region "Voice Display Information"

    ''' <summary>
    ''' Copies version and both display modes with unchecked enum casts. Unlike the write side,
    ''' nothing here consults the support lists.
    ''' </summary>
    Public Function GetVoiceDisplayInfo(ByRef voiceDisplay As VoiceDisplayInfo) As ResultCode

        voiceDisplay = Nothing

        If voiceDispInfoInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        voiceDisplay = New VoiceDisplayInfo()

        voiceDisplay.version = voiceDispInfoInterface.Version
        voiceDisplay.modePlay = CType(voiceDispInfoInterface.DispModePlay, DispModePlay)
        voiceDisplay.modeRec = CType(voiceDispInfoInterface.DispModeRec, DispModeRec)

        Return ResultCode.Success
    End Function

    Public Function SetVoiceDisplayInfo(ByVal voiceDisplay As VoiceDisplayInfo) As ResultCode

        If voiceDisplay Is Nothing Then
            Return ResultCode.ErrorArgumentIsNull
        End If

        If voiceDispInfoInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        If SetVoiceDisplayInfoData(voiceDisplay) = False Then
            Return ResultCode.ErrorSetAnyData
        End If

        Try
            voiceDispInfoInterface.Flush()
        Catch ex As Exception
            Return ResultCode.ErrorFlush
        End Try

        Return ResultCode.Success
    End Function

    ''' <summary>
    ''' Checks each requested mode against the list built from the recorder's display support before
    ''' writing it. When the list cannot be built, the check is skipped and the write is tried
    ''' anyway. When the list exists but lacks the mode, that mode is not written and the result is
    ''' False. The play and record checks are independent of each other.
    ''' </summary>
    Private Function SetVoiceDisplayInfoData(ByVal voiceDisplay As VoiceDisplayInfo) As Boolean

        Dim isError As Boolean = False

        Dim displayModePlayList As DispModePlay() = Nothing
        ' A False result covers three cases alike: no display group, no RecorderInformation, or a
        ' failed support query.
        Dim getDisplayModePlayResult As Boolean = GetEnableDisplayModePlay(displayModePlayList)

        Dim isFindDisplayModePlay As Boolean = False
        If getDisplayModePlayResult Then
            isFindDisplayModePlay = FindDisplayModePlay(displayModePlayList, voiceDisplay.modePlay)
        Else
            ' Treated as found, so a recorder without support information still accepts any mode
            ' here; the device object is then the only judge of the value.
            isFindDisplayModePlay = True
        End If


        If isFindDisplayModePlay Then
            Try
                voiceDispInfoInterface.DispModePlay = CByte(voiceDisplay.modePlay)
            Catch ex As Exception
                isError = True
            End Try
        Else
            ' A mode missing from a built list is flagged without any write, and the record mode
            ' below is still checked and possibly written.
            isError = True
        End If


        Dim displayModeRecList As DispModeRec() = Nothing
        Dim getDisplayModeRecResult As Boolean = GetEnableDisplayModeRec(displayModeRecList)

        Dim isFindDisplayModeRec As Boolean = False
        If getDisplayModeRecResult Then
            isFindDisplayModeRec = FindDisplayModeRec(displayModeRecList, voiceDisplay.modeRec)
        Else
            isFindDisplayModeRec = True
        End If

        If isFindDisplayModeRec Then
            Try
                voiceDispInfoInterface.DispModeRec = CByte(voiceDisplay.modeRec)
            Catch ex As Exception
                isError = True
            End Try
        Else
            isError = True
        End If

        If isError = True Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' A linear search that returns False for a Nothing list and for an empty one. The caller
    ''' passes a list only after GetEnableDisplayModePlay returned True, and in that case the array
    ''' is never Nothing.
    ''' </summary>
    Private Function FindDisplayModePlay(ByVal displayModePlayList As DispModePlay(), ByVal modePlay As DispModePlay) As Boolean
        If displayModePlayList Is Nothing Then
            Return False
        End If

        Dim isFind As Boolean = False
        For index As Integer = 0 To displayModePlayList.Length - 1
            If displayModePlayList(index) = modePlay Then
                isFind = True
                Exit For
            End If
        Next

        Return isFind
    End Function

    ''' <summary>
    ''' Same search for record modes, with the same results for Nothing and empty lists.
    ''' </summary>
    Private Function FindDisplayModeRec(ByVal displayModeRecList As DispModeRec(), ByVal modeRec As DispModeRec) As Boolean
        If displayModeRecList Is Nothing Then
            Return False
        End If

        Dim isFind As Boolean = False
        For index As Integer = 0 To displayModeRecList.Length - 1
            If displayModeRecList(index) = modeRec Then
                isFind = True
                Exit For
            End If
        Next

        Return isFind
    End Function

    ''' <summary>
    ''' Builds the play display modes the recorder accepts from the voicePlay bit field of
    ''' DisplaySupportInfo. It returns False with a Nothing list when the display group or
    ''' RecorderInformation is missing or the support query fails. Otherwise it returns True with a
    ''' non-Nothing array.
    ''' </summary>
    Public Function GetEnableDisplayModePlay(ByRef displayModePlayList As DispModePlay()) As Boolean
        displayModePlayList = Nothing

        If voiceDispInfoInterface Is Nothing Then
            Return False
        End If

        If recorderInformationClass Is Nothing Then
            Return False
        End If

        Dim supportInfo As DisplaySupportInfo = Nothing

        Dim retVal As ResultCode = recorderInformationClass.GetDisplaySupportInfo(supportInfo)
        If retVal <> ResultCode.Success Then
            Return False
        End If

        Dim list As New List(Of DispModePlay)

        ' A zero field yields the single entry UnSupport, so FindDisplayModePlay then accepts only
        ' UnSupport as the play mode.
        If supportInfo.voicePlay = 0 Then
            list.Add(DispModePlay.UnSupport)
        Else
            Dim isSupportDown As Boolean = False
            ' Bit 32768 adds no mode of its own. It makes each base mode found below be followed
            ' at once by its Down variant. For example, voicePlay = 32768 + 256 + 4 = 33028 gives
            ' Comment, DownComment, FileLength, DownFileLength in that order.
            If (supportInfo.voicePlay And 32768) > 0 Then
                isSupportDown = True
            End If

            ' The list order follows the order of these tests, not the bit values: 256, 4, 8, 1,
            ' 32, 128, 64, 512, 2, 16, 2048, 1024. A non-zero field with none of these bits, such
            ' as 32768 alone, yields an empty list rather than UnSupport.
            If (supportInfo.voicePlay And 256) > 0 Then
                list.Add(DispModePlay.Comment)
                If isSupportDown = True Then
                    list.Add(DispModePlay.DownComment)
                End If
            End If

            If (supportInfo.voicePlay And 4) > 0 Then
                list.Add(DispModePlay.FileLength)
                If isSupportDown = True Then
                    list.Add(DispModePlay.DownFileLength)
                End If
            End If

            If (supportInfo.voicePlay And 8) > 0 Then
                list.Add(DispModePlay.FileName)
                If isSupportDown = True Then
                    list.Add(DispModePlay.DownFileName)
                End If
            End If

            If (supportInfo.voicePlay And 1) > 0 Then
                list.Add(DispModePlay.PlaybackTime)
                If isSupportDown = True Then
                    list.Add(DispModePlay.DownPlaybackTime)
                End If
            End If

            If (supportInfo.voicePlay And 32) > 0 Then
                list.Add(DispModePlay.RecDate)
                If isSupportDown = True Then
                    list.Add(DispModePlay.DownRecDate)
                End If
            End If

            If (supportInfo.voicePlay And 128) > 0 Then
                list.Add(DispModePlay.RecDateTime)
                If isSupportDown = True Then
                    list.Add(DispModePlay.DownRecDateTime)
                End If
            End If

            If (supportInfo.voicePlay And 64) > 0 Then
                list.Add(DispModePlay.RecTime)
                If isSupportDown = True Then
                    list.Add(DispModePlay.DownRecTime)
                End If
            End If

            If (supportInfo.voicePlay And 512) > 0 Then
                list.Add(DispModePlay.RemainingRecordingTime)
                If isSupportDown = True Then
                    list.Add(DispModePlay.DownRemainingRecordingTime)
                End If
            End If

            If (supportInfo.voicePlay And 2) > 0 Then
                list.Add(DispModePlay.SeekBar)
                If isSupportDown = True Then
                    list.Add(DispModePlay.DownSeekBar)
                End If
            End If

            If (supportInfo.voicePlay And 16) > 0 Then
                list.Add(DispModePlay.TagInfo)
                If isSupportDown = True Then
                    list.Add(DispModePlay.DownTagInfo)
                End If
            End If

            If (supportInfo.voicePlay And 2048) > 0 Then
                list.Add(DispModePlay.TIME)
                If isSupportDown = True Then
                    list.Add(DispModePlay.DownTIME)
                End If
            End If

            If (supportInfo.voicePlay And 1024) > 0 Then
                list.Add(DispModePlay.Worktype)
                If isSupportDown = True Then
                    list.Add(DispModePlay.DownWorktype)
                End If
            End If
        End If

        displayModePlayList = list.ToArray()

        Return True
    End Function

    ''' <summary>
    ''' Same contract as the play variant, for the voiceRec field and without Down variants. Bits 1,
    ''' 2, 4 and 8 add LevelMeter, MemoryBar, RecordingTime and RemainingRecordingTime in that
    ''' order. For example, voiceRec = 5 gives LevelMeter and RecordingTime.
    ''' </summary>
    Public Function GetEnableDisplayModeRec(ByRef displayModeRecList As DispModeRec()) As Boolean
        displayModeRecList = Nothing

        If voiceDispInfoInterface Is Nothing Then
            Return False
        End If

        If recorderInformationClass Is Nothing Then
            Return False
        End If

        Dim supportInfo As DisplaySupportInfo = Nothing

        Dim retVal As ResultCode = recorderInformationClass.GetDisplaySupportInfo(supportInfo)
        If retVal <> ResultCode.Success Then
            Return False
        End If

        Dim list As New List(Of DispModeRec)

        ' A zero field again yields only UnSupport, so a recorder reporting no record display
        ' modes accepts only UnSupport in SetVoiceDisplayInfoData.
        If supportInfo.voiceRec = 0 Then
            list.Add(DispModeRec.UnSupport)
        Else
            If (supportInfo.voiceRec And 1) > 0 Then
                list.Add(DispModeRec.LevelMeter)
            End If

            If (supportInfo.voiceRec And 2) > 0 Then
                list.Add(DispModeRec.MemoryBar)
            End If

            If (supportInfo.voiceRec And 4) > 0 Then
                list.Add(DispModeRec.RecordingTime)
            End If

            If (supportInfo.voiceRec And 8) > 0 Then
                list.Add(DispModeRec.RemainingRecordingTime)
            End If
        End If

        displayModeRecList = list.ToArray()

        Return True
    End Function

    ''' <summary>
    ''' Resets only this group's device object. The support lists come from RecorderInformation and
    ''' are not affected.
    ''' </summary>
    Public Function ResetVoiceDisplayInfo() As ResultCode
        If voiceDispInfoInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        Try
            voiceDispInfoInterface.Reset()
        Catch ex As Exception
            Return ResultCode.ResError
        End Try

        Return ResultCode.Success
    End Function

#End Region

#Region "Timer Recording Information"

    ''' <summary>
    ''' Uses the same per-list pattern as the alarm read. Seven lists are each sized by the timer
    ''' slot maximum and each has its own Try, so the arrays can differ in length when a read
    ''' throws, and the method then returns ErrorGetAnyData.
    ''' </summary>
    Public Function GetTimerRecordingInfo(ByRef timerRecord As TimerRecordingInfo) As ResultCode

        timerRecord = Nothing

        If timerRecordingInfoInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        timerRecord = New TimerRecordingInfo()

        Dim isError As Boolean = False
        Dim enableList As New List(Of OnOffSetting)
        Dim timerScheduleList As New List(Of Schedule)
        Dim startTimeList As New List(Of DateTime)
        Dim stopTimeList As New List(Of DateTime)
        Dim recordModeList As New List(Of RecMode)
        Dim recSensitivityList As New List(Of RecSensitivity)
        Dim folderNoList As New List(Of DeviceVoiceFolderNo)

        timerRecord.version = timerRecordingInfoInterface.Version
        ' maxTimer holds the slot maximum, not the number of timers in use; disabled slots are
        ' still read and returned.
        timerRecord.maxTimer = timerRecordingInfoInterface.NumOfMaxTimerRecSetup

        enableList = New List(Of OnOffSetting)
        Try
            Dim index As UInt16
            ' A loop variable is declared inside each Try, so every list restarts at slot 0
            ' whatever happened to the list before it.
            For index = 0 To timerRecord.maxTimer - 1
                Dim enable As OnOffSetting = CType(timerRecordingInfoInterface.TimerEnable(index), OnOffSetting)
                enableList.Add(enable)
            Next
        Catch ex As Exception
            isError = True
        End Try
        timerRecord.enableList = enableList.ToArray()

        timerScheduleList = New List(Of Schedule)
        Try
            Dim index As UInt16
            For index = 0 To timerRecord.maxTimer - 1
                Dim scheduleItem As Schedule = CType(timerRecordingInfoInterface.TimerSchedule(index), Schedule)
                timerScheduleList.Add(scheduleItem)
            Next
        Catch ex As Exception
            isError = True
        End Try
        timerRecord.timerScheduleList = timerScheduleList.ToArray()

        startTimeList = New List(Of DateTime)
        Try
            Dim index As UInt16
            For index = 0 To timerRecord.maxTimer - 1
                Dim startTime As DateTime = timerRecordingInfoInterface.RecordStartTime(index)
                startTimeList.Add(startTime)
            Next
        Catch ex As Exception
            isError = True
        End Try
        timerRecord.startTimeList = startTimeList.ToArray()

        stopTimeList = New List(Of DateTime)
        Try
            Dim index As UInt16
            For index = 0 To timerRecord.maxTimer - 1
                Dim stopTime As DateTime = timerRecordingInfoInterface.RecordStopTime(index)
                stopTimeList.Add(stopTime)
            Next
        Catch ex As Exception
            isError = True
        End Try
        timerRecord.stopTimeList = stopTimeList.ToArray()

        recordModeList = New List(Of RecMode)
        Try
            Dim index As UInt16
            For index = 0 To timerRecord.maxTimer - 1
                Dim recordMode As RecMode = CType(timerRecordingInfoInterface.RecordMode(index), RecMode)
                recordModeList.Add(recordMode)
            Next
        Catch ex As Exception
            isError = True
        End Try
        timerRecord.recordModeList = recordModeList.ToArray()

        recSensitivityList = New List(Of RecSensitivity)
        Try
            Dim index As UInt16
            For index = 0 To timerRecord.maxTimer - 1
                Dim sensitivity As RecSensitivity = CType(timerRecordingInfoInterface.RecordSensitivity(index), RecSensitivity)
                recSensitivityList.Add(sensitivity)
            Next
        Catch ex As Exception
            isError = True
        End Try
        timerRecord.recSensitivityList = recSensitivityList.ToArray()

        folderNoList = New List(Of DeviceVoiceFolderNo)
        Try
            Dim index As UInt16
            For index = 0 To timerRecord.maxTimer - 1
                Dim folderNo As DeviceVoiceFolderNo = CType(timerRecordingInfoInterface.TimerRecFolderNo(index), DeviceVoiceFolderNo)
                folderNoList.Add(folderNo)
            Next
        Catch ex As Exception
            isError = True
        End Try
        timerRecord.folderNoList = folderNoList.ToArray()

        If isError = True Then
            Return ResultCode.ErrorGetAnyData
        End If

        Return ResultCode.Success
    End Function

    Public Function SetTimerRecordingInfo(ByVal timerRecord As TimerRecordingInfo) As ResultCode

        If timerRecord Is Nothing Then
            Return ResultCode.ErrorArgumentIsNull
        End If

        If timerRecordingInfoInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        If SetTimerRecordingInfoData(timerRecord) = False Then
            Return ResultCode.ErrorSetAnyData
        End If

        Try
            timerRecordingInfoInterface.Flush()
        Catch ex As Exception
            Return ResultCode.ErrorFlush
        End Try

        Return ResultCode.Success
    End Function

    ''' <summary>
    ''' Applies the same capping rules as the alarm write. A list longer than the slot maximum is
    ''' flagged but still written up to the maximum, and the length checks outside the Try blocks
    ''' throw for a Nothing list.
    ''' </summary>
    Private Function SetTimerRecordingInfoData(ByVal timerRecord As TimerRecordingInfo) As Boolean

        Dim isError As Boolean = False
        Dim numOfMax As UInt16 = 0
        numOfMax = timerRecordingInfoInterface.NumOfMaxTimerRecSetup
        Dim index As UInt16

        If timerRecord.enableList.Length > numOfMax Then
            isError = True
        End If
        Try
            index = 0
            While index < numOfMax And index < timerRecord.enableList.Length
                timerRecordingInfoInterface.TimerEnable(index) = CByte(timerRecord.enableList(index))
                index += 1
            End While
        Catch ex As Exception
            isError = True
        End Try

        If timerRecord.timerScheduleList.Length > numOfMax Then
            isError = True
        End If
        Try
            index = 0
            While index < numOfMax And index < timerRecord.timerScheduleList.Length
                timerRecordingInfoInterface.TimerSchedule(index) = CByte(timerRecord.timerScheduleList(index))
                index += 1
            End While
        Catch ex As Exception
            isError = True
        End Try

        If timerRecord.startTimeList.Length > numOfMax Then
            isError = True
        End If
        Try
            index = 0
            While index < numOfMax And index < timerRecord.startTimeList.Length
                ' Start and stop times are written as separate lists. The caller must keep the two
                ' lists aligned by index, or a slot gets one timer's start and another timer's
                ' stop.
                timerRecordingInfoInterface.RecordStartTime(index) = timerRecord.startTimeList(index)
                index += 1
            End While
        Catch ex As Exception
            isError = True
        End Try

        If timerRecord.stopTimeList.Length > numOfMax Then
            isError = True
        End If
        Try
            index = 0
            While index < numOfMax And index < timerRecord.stopTimeList.Length
                timerRecordingInfoInterface.RecordStopTime(index) = timerRecord.stopTimeList(index)
                index += 1
            End While
        Catch ex As Exception
            isError = True
        End Try

        If timerRecord.recordModeList.Length > numOfMax Then
            isError = True
        End If
        Try
            index = 0
            While index < numOfMax And index < timerRecord.recordModeList.Length
                timerRecordingInfoInterface.RecordMode(index) = CByte(timerRecord.recordModeList(index))
                index += 1
            End While
        Catch ex As Exception
            isError = True
        End Try

        If timerRecord.recSensitivityList.Length > numOfMax Then
            isError = True
        End If
        Try
            index = 0
            While index < numOfMax And index < timerRecord.recSensitivityList.Length
                timerRecordingInfoInterface.RecordSensitivity(index) = CByte(timerRecord.recSensitivityList(index))
                index += 1
            End While
        Catch ex As Exception
            isError = True
        End Try

        If timerRecord.folderNoList.Length > numOfMax Then
            isError = True
        End If
        Try
            index = 0
            While index < numOfMax And index < timerRecord.folderNoList.Length
                ' Folder numbers are widened to UShort as in the alarm write, so values above 255
                ' are kept.
                timerRecordingInfoInterface.TimerRecFolderNo(index) = CUShort(timerRecord.folderNoList(index))
                index += 1
            End While
        Catch ex As Exception
            isError = True
        End Try

        If isError = True Then
            Return False
        End If

        Return True
    End Function

    Public Function ResetTimerRecordingInfo() As ResultCode
        If timerRecordingInfoInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        Try
            timerRecordingInfoInterface.Reset()
        Catch ex As Exception
            Return ResultCode.ResError
        End Try

        Return ResultCode.Success
    End Function

#End Region

#Region "Music Playback Information"

    ''' <summary>
    ''' Copies the music playback settings. There is no Try here, so any failing property read,
    ''' including one inside the array loops, goes to the caller rather than becoming
    ''' ErrorGetAnyData.
    ''' </summary>
    Public Function GetMusicPlaybackInfo(ByRef musicPlayback As MusicPlaybackInfo) As ResultCode

        musicPlayback = Nothing

        If musicPlaybackInfoInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        musicPlayback = New MusicPlaybackInfo()

        musicPlayback.version = musicPlaybackInfoInterface.Version
        ' PlayMode uses the same special-value translation as voice playback, so UnSupport is
        ' produced for &HFAFA and written back as &HFAFA.
        If musicPlaybackInfoInterface.PlayMode = &HFAFAUS Then
            musicPlayback.musicPlayMode = PlayMode.UnSupport
        Else
            musicPlayback.musicPlayMode = CType(musicPlaybackInfoInterface.PlayMode, PlayMode)
        End If
        musicPlayback.randomMode = CType(musicPlaybackInfoInterface.RandomMode, OnOffSetting)
        musicPlayback.equalizerMode = CType(musicPlaybackInfoInterface.EqualizerMode, EqualizerMode)

        ' Both loops run over the arrays the new MusicPlaybackInfo object already holds. So the
        ' number of equalizer bands and WOW parameters read is set by that class, not asked of the
        ' device.
        Dim index As Integer = 0
        For index = 0 To musicPlayback.equalizerSettingList.Length - 1
            Dim setting As Byte
            setting = musicPlaybackInfoInterface.EqualizerSetting(index)
            musicPlayback.equalizerSettingList(index) = setting
        Next

        Dim param As WowParameter
        For index = 0 To musicPlayback.wowParamList.Length - 1
            param = CType(musicPlaybackInfoInterface.WowParameter(index), WowParameter)
            musicPlayback.wowParamList(index) = param
        Next

        ' EuphonySetting is read for every version, while the write side assigns it only from
        ' version 210.
        musicPlayback.euphony = CType(musicPlaybackInfoInterface.EuphonySetting, EuphonySetting)

        Return ResultCode.Success
    End Function

    Public Function SetMusicPlaybackInfo(ByVal musicPlayback As MusicPlaybackInfo) As ResultCode

        If musicPlayback Is Nothing Then
            Return ResultCode.ErrorArgumentIsNull
        End If

        If musicPlaybackInfoInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        If SetMusicPlaybackInfoData(musicPlayback) = False Then
            Return ResultCode.ErrorSetAnyData
        End If

        Try
            musicPlaybackInfoInterface.Flush()
        Catch ex As Exception
            Return ResultCode.ErrorFlush
        End Try

        Return ResultCode.Success
    End Function

    ''' <summary>
    ''' Writes the same arrays back, each by its own length. An exception at one equalizer index
    ''' stops the remaining bands, but the WOW loop still runs, and the result is False.
    ''' </summary>
    Private Function SetMusicPlaybackInfoData(ByVal musicPlayback As MusicPlaybackInfo) As Boolean

        Dim isError As Boolean = False
        Dim index As Integer = 0

        Try
            If musicPlayback.musicPlayMode = PlayMode.UnSupport Then
                musicPlaybackInfoInterface.PlayMode = &HFAFAUS
            Else
                musicPlaybackInfoInterface.PlayMode = CUShort(musicPlayback.musicPlayMode)
            End If
        Catch ex As Exception
            isError = True
        End Try

        Try
            musicPlaybackInfoInterface.RandomMode = CByte(musicPlayback.randomMode)
        Catch ex As Exception
            isError = True
        End Try

        Try
            musicPlaybackInfoInterface.EqualizerMode = CByte(musicPlayback.equalizerMode)
        Catch ex As Exception
            isError = True
        End Try

        Try
            ' The band count comes from the caller's array. Writing more indexes than the device
            ' supports depends on the device object's indexed property to throw, which the Catch
            ' turns into a failure.
            For index = 0 To musicPlayback.equalizerSettingList.Length - 1
                musicPlaybackInfoInterface.EqualizerSetting(index) = musicPlayback.equalizerSettingList(index)
            Next
        Catch ex As Exception
            isError = True
        End Try

        Try
            For index = 0 To musicPlayback.wowParamList.Length - 1
                musicPlaybackInfoInterface.WowParameter(index) = CByte(musicPlayback.wowParamList(index))
            Next
        Catch ex As Exception
            isError = True
        End Try

        ' EuphonySetting is written only when Version is at least 210. Below that, the caller's
        ' euphony value is skipped without an error, in the same way as the voice record DVM
        ' setting.
        If musicPlaybackInfoInterface.Version >= 210 Then
            Try
                musicPlaybackInfoInterface.EuphonySetting = CByte(musicPlayback.euphony)
            Catch ex As Exception
                isError = True
            End Try
        End If

        If isError = True Then
            Return False
        End If

        Return True
    End Function

    Public Function ResetMusicPlaybackInfo() As ResultCode
        If musicPlaybackInfoInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        Try
            musicPlaybackInfoInterface.Reset()
        Catch ex As Exception
            Return ResultCode.ResError
        End Try

        Return ResultCode.Success
    End Function

#End Region

#Region "Music Display Information"

    ''' <summary>
    ''' A single mode with an unchecked cast. Music display has no record mode and no support-list
    ''' check.
    ''' </summary>
    Public Function GetMusicDisplayInfo(ByRef musicDisplay As MusicDisplayInfo) As ResultCode

        musicDisplay = Nothing

        If musicDisplayInfoInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        musicDisplay = New MusicDisplayInfo()

        musicDisplay.version = musicDisplayInfoInterface.Version
        musicDisplay.modePlay = CType(musicDisplayInfoInterface.DispModePlay, DispModePlay)

        Return ResultCode.Success
    End Function

    Public Function SetMusicDisplayInfo(ByVal musicDisplay As MusicDisplayInfo) As ResultCode

        If musicDisplay Is Nothing Then
            Return ResultCode.ErrorArgumentIsNull
        End If

        If musicDisplayInfoInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        If SetMusicDisplayInfoData(musicDisplay) = False Then
            Return ResultCode.ErrorSetAnyData
        End If

        Try
            musicDisplayInfoInterface.Flush()
        Catch ex As Exception
            Return ResultCode.ErrorFlush
        End Try

        Return ResultCode.Success
    End Function

    ''' <summary>
    ''' Unlike the voice display write, the music play mode is not checked against any support list
    ''' before it is assigned.
    ''' </summary>
    Private Function SetMusicDisplayInfoData(ByVal musicDisplay As MusicDisplayInfo) As Boolean

        Dim isError As Boolean = False

        Try
            musicDisplayInfoInterface.DispModePlay = CByte(musicDisplay.modePlay)
        Catch ex As Exception
            isError = True
        End Try

        If isError = True Then
            Return False
        End If

        Return True
    End Function

    Public Function ResetMusicDisplayInfo() As ResultCode

        If musicDisplayInfoInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        Try
            musicDisplayInfoInterface.Reset()
        Catch ex As Exception
            Return ResultCode.ResError
        End Try

        Return ResultCode.Success
    End Function

#End Region

#Region "Comment Table Information"

    ''' <summary>
    ''' Reads at most the smaller of NumOfMaxCommentList and NumOfCommentEntry comments. For
    ''' example, a maximum of 10 with 12 entries yields 10 strings while commentEntry still reports
    ''' 12. A read that throws stops the list there, and the partial list is returned with
    ''' ErrorGetAnyData.
    ''' </summary>
    Public Function GetCommentTableInfo(ByRef commentTable As CommentTableInfo) As ResultCode

        commentTable = Nothing

        If commentTableInfoInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        Dim isError As Boolean = False
        commentTable = New CommentTableInfo()

        commentTable.version = commentTableInfoInterface.Version
        commentTable.maxComment = commentTableInfoInterface.NumOfMaxCommentList
        commentTable.size = commentTableInfoInterface.CommentSize
        commentTable.commentEntry = commentTableInfoInterface.NumOfCommentEntry

        Dim commentList As New List(Of String)

        Try
            Dim index As UInt16 = 0

            ' Both bounds are checked, so an entry count larger than the maximum cannot push reads
            ' past the device's table.
            While index < commentTable.maxComment And index < commentTable.commentEntry

                Dim comment As String = commentTableInfoInterface.CommentList(index)

                ' In Visual Basic, = Nothing is also true for "", so Nothing and empty comments
                ' alike become "" before trailing spaces are removed.
                If comment = Nothing Then
                    comment = ""
                End If

                comment = comment.TrimEnd()

                commentList.Add(comment)
                index += 1
            End While

        Catch ex As Exception
            isError = True
        End Try

        commentTable.commentList = commentList.ToArray()

        If isError = True Then
            Return ResultCode.ErrorGetAnyData
        End If

        Return ResultCode.Success
    End Function

    Public Function SetCommentTableInfo(ByVal commentTable As CommentTableInfo) As ResultCode

        If commentTable Is Nothing Then
            Return ResultCode.ErrorArgumentIsNull
        End If

        If commentTableInfoInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        If SetCommentTableInfoData(commentTable) = False Then
            Return ResultCode.ErrorSetAnyData
        End If

        Try
            commentTableInfoInterface.Flush()
        Catch ex As Exception
            Return ResultCode.ErrorFlush
        End Try

        Return ResultCode.Success
    End Function

    ''' <summary>
    ''' Writes the entry count before the comments. The loop is bounded by the maximum and the list
    ''' length, not by commentEntry, so comments beyond the entry count are still written. A comment
    ''' too long for CommentSize is skipped and flagged, while later comments are still tried.
    ''' </summary>
    Private Function SetCommentTableInfoData(ByVal commentTable As CommentTableInfo) As Boolean

        Dim isError As Boolean = False

        Dim maxComment As UInt16 = 0
        Dim commentSize As UInt16 = 0

        maxComment = commentTableInfoInterface.NumOfMaxCommentList
        commentSize = commentTableInfoInterface.CommentSize

        ' commentTable is a reference, so clamping here changes the caller's object too. For
        ' example, a maximum of 10 and an entry count of 12 leave the caller holding 10 and make
        ' the method return False.
        If commentTable.commentEntry > maxComment Then
            isError = True
            commentTable.commentEntry = maxComment
        End If
        Try
            commentTableInfoInterface.NumOfCommentEntry = commentTable.commentEntry
        Catch ex As Exception
            isError = True
        End Try

        If commentTable.commentList.Length > maxComment Then
            isError = True
        End If
        Try
            Dim index As UInt16 = 0
            While index < maxComment And index < commentTable.commentList.Length
                ' The length is measured in encoded bytes under Encoding.Default, not in
                ' characters. A short string can still exceed CommentSize when its characters take
                ' several bytes each. A Nothing string makes GetBytes throw, and the Catch turns
                ' that into a failure that also ends the loop.
                Dim sjis As Byte() = System.Text.Encoding.Default.GetBytes(commentTable.commentList(index))
                If sjis.Length > commentSize Then
                    isError = True
                Else
                    commentTableInfoInterface.CommentList(index) = commentTable.commentList(index)
                End If
                index += 1
            End While
        Catch ex As Exception
            isError = True
        End Try

        If isError = True Then
            Return False
        End If

        Return True
    End Function

    Public Function ResetCommentTableInfo() As ResultCode
        If commentTableInfoInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        Try
            commentTableInfoInterface.Reset()
        Catch ex As Exception
            Return ResultCode.ResError
        End Try

        Return ResultCode.Success
    End Function

#End Region

#Region "Folder Table Information"

    ''' <summary>
    ''' Reads NumOfFolderTemplateEntry templates without capping them at NumOfMaxFolderNameTemplate
    ''' and without a Try. A read that throws therefore reaches the caller instead of producing
    ''' ErrorGetAnyData.
    ''' </summary>
    Public Function GetFolderTableInfo(ByRef folderTable As FolderTableInfo) As ResultCode
        folderTable = Nothing

        If folderTableInfoInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        folderTable = New FolderTableInfo()

        folderTable.version = folderTableInfoInterface.Version
        folderTable.maxFolderNameTemplate = folderTableInfoInterface.NumOfMaxFolderNameTemplate
        folderTable.folderNameSize = folderTableInfoInterface.FolderNameSize
        folderTable.folderTemplateEntry = folderTableInfoInterface.NumOfFolderTemplateEntry

        Dim folderTemplateList As New List(Of String)
        Dim index As Integer
        ' Each template is normalised like the comments: Nothing or empty becomes "", and trailing
        ' spaces are removed.
        For index = 0 To folderTable.folderTemplateEntry - 1
            Dim folderTemplate As String = folderTableInfoInterface.FolderTemplate(index)
            If folderTemplate = Nothing Then
                folderTemplate = ""
            End If
            folderTemplate = folderTemplate.TrimEnd()
            folderTemplateList.Add(folderTemplate)
        Next
        folderTable.folderTemplateList = folderTemplateList.ToArray()

        Return ResultCode.Success
    End Function

    Public Function SetFolderTableInfo(ByVal folderTable As FolderTableInfo) As ResultCode

        If folderTable Is Nothing Then
            Return ResultCode.ErrorArgumentIsNull
        End If

        If folderTableInfoInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        If SetFolderTableInfoData(folderTable) = False Then
            Return ResultCode.ErrorSetAnyData
        End If

        Try
            folderTableInfoInterface.Flush()
        Catch ex As Exception
            Return ResultCode.ErrorFlush
        End Try

        Return ResultCode.Success
    End Function

    ''' <summary>
    ''' Clamps and writes the entry count first, then writes exactly folderTemplateEntry templates
    ''' by index. Each is written only if its encoded byte length fits FolderNameSize.
    ''' </summary>
    Private Function SetFolderTableInfoData(ByVal folderTable As FolderTableInfo) As Boolean
        Dim isError As Boolean = False

        Dim maxFolderNameTemplate As UInt16 = 0
        Dim folderNameSize As UInt16 = 0

        maxFolderNameTemplate = folderTableInfoInterface.NumOfMaxFolderNameTemplate
        folderNameSize = folderTableInfoInterface.FolderNameSize

        ' As with the comment table, the clamp changes the caller's object, so the loop below uses
        ' the clamped count.
        If folderTable.folderTemplateEntry > maxFolderNameTemplate Then
            isError = True
            folderTable.folderTemplateEntry = maxFolderNameTemplate
        End If

        Try
            folderTableInfoInterface.NumOfFolderTemplateEntry = folderTable.folderTemplateEntry
        Catch ex As Exception
            isError = True
        End Try

        Try
            Dim index As Integer
            Dim bytes As Byte()

            ' The loop follows the entry count, not the list length. If the list is shorter, the
            ' first missing index throws, and the Catch flags it and skips the rest. For example,
            ' an entry count of 3 with a two-item list writes items 0 and 1 and returns False.
            For index = 0 To folderTable.folderTemplateEntry - 1
                bytes = System.Text.Encoding.Default.GetBytes(folderTable.folderTemplateList(index))
                If bytes.Length > folderNameSize Then
                    isError = True
                Else
                    folderTableInfoInterface.FolderTemplate(index) = folderTable.folderTemplateList(index)
                End If
            Next
        Catch ex As Exception
            isError = True
        End Try

        If isError = True Then
            Return False
        End If

        Return True
    End Function

    Public Function ResetFolderTableInfo() As ResultCode
        If folderTableInfoInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        Try
            folderTableInfoInterface.Reset()
        Catch ex As Exception
            Return ResultCode.ResError
        End Try

        Return ResultCode.Success
    End Function

#End Region

#Region "Job database Information"

    ''' <summary>
    ''' Numeric fields are copied directly. WorkTypeID is normalised like the general menu author
    ''' ID, so Nothing and empty become "" and trailing spaces are removed.
    ''' </summary>
    Public Function GetJobDatabaseInfo(ByRef jobDataInfo As JobDatabaseInfo) As ResultCode

        jobDataInfo = Nothing

        If jobDatabaseInfoInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        jobDataInfo = New JobDatabaseInfo()

        jobDataInfo.version = jobDatabaseInfoInterface.Version
        jobDataInfo.priorityLevel = jobDatabaseInfoInterface.PriorityLevel
        jobDataInfo.authorIDNumber = jobDatabaseInfoInterface.AuthorIDNumber
        jobDataInfo.workTypeIDNumber = jobDatabaseInfoInterface.WorkTypeIDNumber
        jobDataInfo.workTypeIDSize = jobDatabaseInfoInterface.WorkTypeIDSize

        ' The same <> Nothing test as the author ID, so only a non-empty value reaches TrimEnd.
        If jobDatabaseInfoInterface.WorkTypeID <> Nothing Then
            jobDataInfo.workTypeID = jobDatabaseInfoInterface.WorkTypeID
            If jobDataInfo.workTypeID <> Nothing Then
                jobDataInfo.workTypeID = jobDataInfo.workTypeID.TrimEnd()
            Else
                jobDataInfo.workTypeID = ""
            End If
        Else
            jobDataInfo.workTypeID = ""
        End If

        Return ResultCode.Success
    End Function

    ''' <summary>
    ''' Uses the shared Set sequence. Like the general menu and the author ID table, a successful
    ''' flush of this group also raises AuthorIDChangeNotify.
    ''' </summary>
    Public Function SetJobDatabaseInfo(ByVal jobDataInfo As JobDatabaseInfo) As ResultCode

        If jobDataInfo Is Nothing Then
            Return ResultCode.ErrorArgumentIsNull
        End If

        If jobDatabaseInfoInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        If SetJobDatabaseInfoData(jobDataInfo) = False Then
            Return ResultCode.ErrorSetAnyData
        End If

        Try
            jobDatabaseInfoInterface.Flush()
        Catch ex As Exception
            Return ResultCode.ErrorFlush
        End Try
        ' Raised only after Flush returned, so listeners never hear of a change that was not
        ' flushed.
        Dim e As New AuthorIDChangeEventArgs("")
        RaiseEvent AuthorIDChangeNotify(Me, e)
        Return ResultCode.Success
    End Function
    ''' <summary>
    ''' Writes the three numeric fields without range checks of its own, each in its own Try. The
    ''' work type ID follows, guarded only by its encoded byte length.
    ''' </summary>
    Private Function SetJobDatabaseInfoData(ByVal jobDataInfo As JobDatabaseInfo) As Boolean

        Dim isError As Boolean = False
        Dim workTypeIDSize As UInt16 = 0

        Try
            jobDatabaseInfoInterface.PriorityLevel = jobDataInfo.priorityLevel
        Catch ex As Exception
            isError = True
        End Try

        Try
            jobDatabaseInfoInterface.AuthorIDNumber = jobDataInfo.authorIDNumber
        Catch ex As Exception
            isError = True
        End Try

        Try
            jobDatabaseInfoInterface.WorkTypeIDNumber = jobDataInfo.workTypeIDNumber
        Catch ex As Exception
            isError = True
        End Try

        ' The size limit is read from the device after the numeric writes, not taken from the
        ' caller's workTypeIDSize field.
        workTypeIDSize = jobDatabaseInfoInterface.WorkTypeIDSize

        Dim bytes As Byte()
        ' GetBytes sits outside any Try, so a Nothing workTypeID makes it throw straight to the
        ' caller instead of returning False.
        bytes = System.Text.Encoding.Default.GetBytes(jobDataInfo.workTypeID)
        If bytes.Length > workTypeIDSize Then
            isError = True
        Else
            Try
                jobDatabaseInfoInterface.WorkTypeID = jobDataInfo.workTypeID
            Catch ex As Exception
                isError = True
            End Try
        End If

        If isError = True Then
            Return False
        End If

        Return True
    End Function
    ''' <summary>
    ''' A successful Reset raises AuthorIDChangeNotify, while a failed one returns ResError without
    ''' it.
    ''' </summary>
    Public Function ResetJobDatabaseInfo() As ResultCode

        If jobDatabaseInfoInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        Try
            jobDatabaseInfoInterface.Reset()
        Catch ex As Exception
            Return ResultCode.ResError
        End Try
        Dim e As New AuthorIDChangeEventArgs("")
        RaiseEvent AuthorIDChangeNotify(Me, e)
        Return ResultCode.Success
    End Function

#End Region

#Region "Author ID Table Information"

    ''' <summary>
    ''' Reads NumOfAuthorEntry IDs, not capped by NumOfMaxAuthorID, inside one Try. A throwing read
    ''' ends the list and gives ErrorGetAnyData along with the IDs read so far.
    ''' </summary>
    Public Function GetAuthorIDTable(ByRef authorIDInfo As AuthorIDTable) As ResultCode

        authorIDInfo = Nothing

        If authorIDTableInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        Dim isError As Boolean = False

        authorIDInfo = New AuthorIDTable()

        authorIDInfo.version = authorIDTableInterface.Version
        authorIDInfo.maxAuthorID = authorIDTableInterface.NumOfMaxAuthorID
        authorIDInfo.authorIDSize = authorIDTableInterface.AuthorIDSize
        authorIDInfo.authorIDEntry = authorIDTableInterface.NumOfAuthorEntry

        Dim authorIDList As New List(Of String)
        Try
            Dim index As Integer
            Dim authorID As String = ""
            ' Each ID is normalised to "" when Nothing or empty and loses its trailing spaces,
            ' matching the general menu's author ID.
            For index = 0 To authorIDInfo.authorIDEntry - 1
                authorID = authorIDTableInterface.AuthorID(index)
                If authorID = Nothing Then
                    authorID = ""
                End If
                authorID = authorID.TrimEnd()
                authorIDList.Add(authorID)
            Next
        Catch ex As Exception
            isError = True
        End Try

        authorIDInfo.authorIDList = authorIDList.ToArray()

        If isError = True Then
            Return ResultCode.ErrorGetAnyData
        End If

        Return ResultCode.Success
    End Function

    ''' <summary>
    ''' A successful write and flush of the table raises AuthorIDChangeNotify, as the general menu
    ''' and job database do.
    ''' </summary>
    Public Function SetAuthorIDTable(ByVal authorIDInfo As AuthorIDTable) As ResultCode

        If authorIDInfo Is Nothing Then
            Return ResultCode.ErrorArgumentIsNull
        End If

        If authorIDTableInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        If SetAuthorIDTableData(authorIDInfo) = False Then
            Return ResultCode.ErrorSetAnyData
        End If

        Try
            authorIDTableInterface.Flush()
        Catch ex As Exception
            Return ResultCode.ErrorFlush
        End Try
        Dim e As New AuthorIDChangeEventArgs("")
        RaiseEvent AuthorIDChangeNotify(Me, e)
        Return ResultCode.Success
    End Function
    ''' <summary>
    ''' Writes the IDs first, then clamps and writes the entry count. Each ID is written only when
    ''' Device.CheckAuthorID accepts it against the device's AuthorIDSize; a rejected ID is flagged,
    ''' and the loop moves on to the next one.
    ''' </summary>
    Private Function SetAuthorIDTableData(ByVal authorIDInfo As AuthorIDTable) As Boolean

        Dim isError As Boolean = False

        Dim maxAuthorID As UInt16 = 0
        Dim authorIDSize As UInt16 = 0

        maxAuthorID = authorIDTableInterface.NumOfMaxAuthorID
        authorIDSize = authorIDTableInterface.AuthorIDSize

        If authorIDInfo.authorIDList.Length > maxAuthorID Then
            isError = True
        End If

        Try
            Dim index As UInt16 = 0
            ' The loop stops at the smaller of the caller's entry count and the list length. IDs
            ' in the list past the entry count are not written.
            While index < authorIDInfo.authorIDEntry And index < authorIDInfo.authorIDList.Length

                Dim retVal As Boolean = Device.CheckAuthorID(authorIDInfo.authorIDList(index), authorIDSize)
                If retVal = False Then
                    isError = True
                Else
                    authorIDTableInterface.AuthorID(index) = authorIDInfo.authorIDList(index)
                End If

                index += 1
            End While
        Catch ex As Exception
            isError = True
        End Try

        ' The clamp changes the caller's object, so after a False result the caller's
        ' authorIDEntry may no longer match what it passed in.
        If authorIDInfo.authorIDEntry > maxAuthorID Then
            isError = True
            authorIDInfo.authorIDEntry = maxAuthorID
        End If

        Try
            authorIDTableInterface.NumOfAuthorEntry = authorIDInfo.authorIDEntry
        Catch ex As Exception
            isError = True
        End Try

        If isError = True Then
            Return False
        End If

        Return True
    End Function


    Public Function ResetAuthorIDTable() As ResultCode

        If authorIDTableInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        Try
            authorIDTableInterface.Reset()
        Catch ex As Exception
            Return ResultCode.ResError
        End Try
        Dim e As New AuthorIDChangeEventArgs("")
        RaiseEvent AuthorIDChangeNotify(Me, e)
        Return ResultCode.Success
    End Function

#End Region

#Region "Work Type ID Table Information"

    ''' <summary>
    ''' Reads NumOfWorktypeIDEntry IDs inside one Try, with the same normalisation and partial-list
    ''' result as the author ID table read.
    ''' </summary>
    Public Function GetWorkTypeIDTable(ByRef workTypeIDInfo As WorkTypeIDTable) As ResultCode

        workTypeIDInfo = Nothing

        If worktypeIDTableInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        Dim isError As Boolean = False

        workTypeIDInfo = New WorkTypeIDTable()

        workTypeIDInfo.version = worktypeIDTableInterface.Version
        workTypeIDInfo.maxWorkTypeID = worktypeIDTableInterface.NumOfMaxWorktypeID
        workTypeIDInfo.workTypeIDSize = worktypeIDTableInterface.WorkTypeIDSize
        workTypeIDInfo.workTypeIDEntry = worktypeIDTableInterface.NumOfWorktypeIDEntry

        Dim workTypeIDList As New List(Of String)
        Try
            Dim index As Integer
            Dim workTypeID As String = ""
            For index = 0 To workTypeIDInfo.workTypeIDEntry - 1
                workTypeID = worktypeIDTableInterface.WorkTypeID(index)
                If workTypeID = Nothing Then
                    workTypeID = ""
                End If
                workTypeID = workTypeID.TrimEnd()
                workTypeIDList.Add(workTypeID)
            Next
        Catch ex As Exception
            isError = True
        End Try

        workTypeIDInfo.workTypeIDList = workTypeIDList.ToArray()

        If isError = True Then
            Return ResultCode.ErrorGetAnyData
        End If

        Return ResultCode.Success
    End Function

    ''' <summary>
    ''' Unlike the author ID table and the job database, success here raises no
    ''' AuthorIDChangeNotify.
    ''' </summary>
    Public Function SetWorkTypeIDTable(ByVal workTypeIDInfo As WorkTypeIDTable) As ResultCode

        If workTypeIDInfo Is Nothing Then
            Return ResultCode.ErrorArgumentIsNull
        End If

        If worktypeIDTableInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        If SetWorkTypeIDTableData(workTypeIDInfo) = False Then
            Return ResultCode.ErrorSetAnyData
        End If

        Try
            worktypeIDTableInterface.Flush()
        Catch ex As Exception
            Return ResultCode.ErrorFlush
        End Try

        Return ResultCode.Success
    End Function

    ''' <summary>
    ''' Uses the same order and bounds as the author ID table write. Each ID is checked only by its
    ''' Encoding.Default byte length against WorkTypeIDSize, not by Device.CheckAuthorID.
    ''' </summary>
    Private Function SetWorkTypeIDTableData(ByVal workTypeIDInfo As WorkTypeIDTable) As Boolean

        Dim isError As Boolean = False

        Dim maxWorkTypeID As UInt16 = 0
        Dim workTypeIDSize As UInt16 = 0

        maxWorkTypeID = worktypeIDTableInterface.NumOfMaxWorktypeID
        workTypeIDSize = worktypeIDTableInterface.WorkTypeIDSize

        If workTypeIDInfo.workTypeIDList.Length > maxWorkTypeID Then
            isError = True
        End If

        Try
            Dim index As UInt16 = 0
            ' As in the author table, IDs past the caller's entry count are not written, even when
            ' the list holds more of them.
            While index < workTypeIDInfo.workTypeIDEntry And index < workTypeIDInfo.workTypeIDList.Length

                Dim bytes As Byte()
                bytes = System.Text.Encoding.Default.GetBytes(workTypeIDInfo.workTypeIDList(index))

                If bytes.Length > workTypeIDSize Then
                    isError = True
                Else
                    worktypeIDTableInterface.WorkTypeID(index) = workTypeIDInfo.workTypeIDList(index)
                End If
                index += 1
            End While
        Catch ex As Exception
            isError = True
        End Try

        If workTypeIDInfo.workTypeIDEntry > maxWorkTypeID Then
            isError = True
            workTypeIDInfo.workTypeIDEntry = maxWorkTypeID
        End If

        Try
            worktypeIDTableInterface.NumOfWorktypeIDEntry = workTypeIDInfo.workTypeIDEntry
        Catch ex As Exception
            isError = True
        End Try

        If isError = True Then
            Return False
        End If

        Return True
    End Function

    Public Function ResetWorkTypeIDTable() As ResultCode

        If worktypeIDTableInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        Try
            worktypeIDTableInterface.Reset()
        Catch ex As Exception
            Return ResultCode.ResError
        End Try

        Return ResultCode.Success
    End Function

#End Region

#Region "Option Item ID Table Information"

    ''' <summary>
    ''' Reads NumOfOptionItemEntry IDs inside one Try, with the same normalisation and partial-list
    ''' result as the other ID tables.
    ''' </summary>
    Public Function GetOptionItemIDTable(ByRef optionItemInfo As OptionItemIDTable) As ResultCode

        optionItemInfo = Nothing

        If optionItemIDTableInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        Dim isError As Boolean = False

        optionItemInfo = New OptionItemIDTable()

        optionItemInfo.version = optionItemIDTableInterface.Version
        optionItemInfo.maxOptionItem = optionItemIDTableInterface.NumOfMaxOptionItemID
        optionItemInfo.optionItemSize = optionItemIDTableInterface.OptionItemIDSize
        optionItemInfo.optionItemEntry = optionItemIDTableInterface.NumOfOptionItemEntry

        Dim optionItemIDList As New List(Of String)
        Try
            Dim index As Integer
            Dim optionItemID As String = ""
            ' The count comes from the device's entry count and is not capped by
            ' NumOfMaxOptionItemID.
            For index = 0 To optionItemInfo.optionItemEntry - 1
                optionItemID = optionItemIDTableInterface.OptionItemID(index)
                If optionItemID = Nothing Then
                    optionItemID = ""
                End If
                optionItemID = optionItemID.TrimEnd()
                optionItemIDList.Add(optionItemID)
            Next
        Catch ex As Exception
            isError = True
        End Try

        optionItemInfo.optionItemIDList = optionItemIDList.ToArray()

        If isError = True Then
            Return ResultCode.ErrorGetAnyData
        End If

        Return ResultCode.Success
    End Function

    ''' <summary>
    ''' Uses the shared Set sequence, and no event is raised for this table.
    ''' </summary>
    Public Function SetOptionItemIDTable(ByVal optionItemInfo As OptionItemIDTable) As ResultCode

        If optionItemInfo Is Nothing Then
            Return ResultCode.ErrorArgumentIsNull
        End If

        If optionItemIDTableInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        If SetOptionItemIDTableData(optionItemInfo) = False Then
            Return ResultCode.ErrorSetAnyData
        End If

        Try
            optionItemIDTableInterface.Flush()
        Catch ex As Exception
            Return ResultCode.ErrorFlush
        End Try

        Return ResultCode.Success
    End Function

    ''' <summary>
    ''' Follows the comment table's order: first the entry count, clamped and flagged when above
    ''' NumOfMaxOptionItemID, then the items. Each item is written only if its encoded byte length
    ''' fits OptionItemIDSize.
    ''' </summary>
    Private Function SetOptionItemIDTableData(ByVal optionItemInfo As OptionItemIDTable) As Boolean

        Dim isError As Boolean = False

        Dim maxOptionItem As UInt16 = 0
        Dim optionItemSize As UInt16 = 0

        maxOptionItem = optionItemIDTableInterface.NumOfMaxOptionItemID
        optionItemSize = optionItemIDTableInterface.OptionItemIDSize

        If optionItemInfo.optionItemEntry > maxOptionItem Then
            isError = True
            optionItemInfo.optionItemEntry = maxOptionItem
        End If

        Try
            optionItemIDTableInterface.NumOfOptionItemEntry = optionItemInfo.optionItemEntry
        Catch ex As Exception
            isError = True
        End Try

        ' The item loop below is bounded by the maximum and the list length, not by
        ' optionItemEntry, so items beyond the entry count are still written.
        If optionItemInfo.optionItemIDList.Length > maxOptionItem Then
            isError = True
        End If

        Try
            Dim index As UInt16 = 0
            While index < maxOptionItem And index < optionItemInfo.optionItemIDList.Length

                Dim bytes As Byte()
                bytes = System.Text.Encoding.Default.GetBytes(optionItemInfo.optionItemIDList(index))

                If bytes.Length > optionItemSize Then
                    isError = True
                Else
                    optionItemIDTableInterface.OptionItemID(index) = optionItemInfo.optionItemIDList(index)
                End If
                index += 1
            End While
        Catch ex As Exception
            isError = True
        End Try

        If isError = True Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Reset raises no event, in the same way as the set path for this table.
    ''' </summary>
    Public Function ResetOptionItemIDTable() As ResultCode

        If optionItemIDTableInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        Try
            optionItemIDTableInterface.Reset()
        Catch ex As Exception
            Return ResultCode.ResError
        End Try

        Return ResultCode.Success
    End Function

#End Region

    ''' <summary>
    ''' Releases each group object once and sets its field to Nothing. A second Dispose
    ''' therefore does nothing, and after Dispose every group method returns ErrorNoData.
    ''' minozaInterface is not released here. The general menu object passed to the constructor
    ''' is released, so the caller must not use it afterwards.
    ''' </summary>
    Public Sub Dispose() Implements System.IDisposable.Dispose

        ' Each field is released and cleared on its own, so a group that was never acquired is
        ' simply skipped.
        If generalMenuInfoInterface IsNot Nothing Then
            System.Runtime.InteropServices.Marshal.ReleaseComObject(generalMenuInfoInterface)
            generalMenuInfoInterface = Nothing
        End If

        ' These objects were wrapped from pointers in GetInterface, and those pointers were
        ' already released there. This ReleaseComObject drops the reference held by the managed
        ' wrapper.
        If alarmPlaybackInfoInterface IsNot Nothing Then
            System.Runtime.InteropServices.Marshal.ReleaseComObject(alarmPlaybackInfoInterface)
            alarmPlaybackInfoInterface = Nothing
        End If

        If voiceGuidanceInfoInterface IsNot Nothing Then
            System.Runtime.InteropServices.Marshal.ReleaseComObject(voiceGuidanceInfoInterface)
            voiceGuidanceInfoInterface = Nothing
        End If

        If voicePlaybackInfoInterface IsNot Nothing Then
            System.Runtime.InteropServices.Marshal.ReleaseComObject(voicePlaybackInfoInterface)
            voicePlaybackInfoInterface = Nothing
        End If

        If voiceRecordInfoInterface IsNot Nothing Then
            System.Runtime.InteropServices.Marshal.ReleaseComObject(voiceRecordInfoInterface)
            voiceRecordInfoInterface = Nothing
        End If

        If voiceDispInfoInterface IsNot Nothing Then
            System.Runtime.InteropServices.Marshal.ReleaseComObject(voiceDispInfoInterface)
            voiceDispInfoInterface = Nothing
        End If

        If timerRecordingInfoInterface IsNot Nothing Then
            System.Runtime.InteropServices.Marshal.ReleaseComObject(timerRecordingInfoInterface)
            timerRecordingInfoInterface = Nothing
        End If

        If musicPlaybackInfoInterface IsNot Nothing Then
            System.Runtime.InteropServices.Marshal.ReleaseComObject(musicPlaybackInfoInterface)
            musicPlaybackInfoInterface = Nothing
        End If

        If musicDisplayInfoInterface IsNot Nothing Then
            System.Runtime.InteropServices.Marshal.ReleaseComObject(musicDisplayInfoInterface)
            musicDisplayInfoInterface = Nothing
        End If

        If commentTableInfoInterface IsNot Nothing Then
            System.Runtime.InteropServices.Marshal.ReleaseComObject(commentTableInfoInterface)
            commentTableInfoInterface = Nothing
        End If

        If folderTableInfoInterface IsNot Nothing Then
            System.Runtime.InteropServices.Marshal.ReleaseComObject(folderTableInfoInterface)
            folderTableInfoInterface = Nothing
        End If

        If jobDatabaseInfoInterface IsNot Nothing Then
            System.Runtime.InteropServices.Marshal.ReleaseComObject(jobDatabaseInfoInterface)
            jobDatabaseInfoInterface = Nothing
        End If

        If authorIDTableInterface IsNot Nothing Then
            System.Runtime.InteropServices.Marshal.ReleaseComObject(authorIDTableInterface)
            authorIDTableInterface = Nothing
        End If

        If worktypeIDTableInterface IsNot Nothing Then
            System.Runtime.InteropServices.Marshal.ReleaseComObject(worktypeIDTableInterface)
            worktypeIDTableInterface = Nothing
        End If

        If optionItemIDTableInterface IsNot Nothing Then
            System.Runtime.InteropServices.Marshal.ReleaseComObject(optionItemIDTableInterface)
            optionItemIDTableInterface = Nothing
        End If
    End Sub
End Class
