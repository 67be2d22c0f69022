'----------------------------------------------------------------------------------------''
'  (Summary)
'      クラス：機器情報クラス（IOLDMBasicGeneralSetting3版）
'
'  (Remarks)
'      機器情報サービスが提供するI/F群のメソッドを集約したラッパークラス。
'      各インタフェースメソッドからのエラーは、ResultCodeにて返却される。
' 
'      0x0301 ：IOLDMBasicGeneralSetting3
'      0x0401 ：IOLDMGeneralSetting4
'
'----------------------------------------------------------------------------------------''
Public Class SystemInformationSinceVer3
    Implements System.IDisposable

#Region "Member variable"

    ''' <summary>
    ''' Holds the device-information interface only so that GetInterfaceFromSDK can query the other
    ''' setting interfaces through it. No Get or Set method calls it directly, and Dispose leaves it
    ''' unreleased.
    ''' </summary>
    Dim minozaInterface As olydvmgr.IOLDMMinozaDeviceInfo = Nothing
    ''' <summary>
    ''' Serves GetActiveMedia, SetActiveMedia and the basic general Get, Set and Reset methods.
    ''' Unlike the fields below, it is not queried in GetInterface. It comes from the constructor
    ''' argument, so it is Nothing when that argument was Nothing.
    ''' </summary>
    Dim basicGeneralSettingInterface As olydvmgr.IOLDMBasicGeneralSetting2 = Nothing
    ''' <summary>
    ''' These fields are filled by GetInterface, one query each. Any that the device object does not
    ''' provide stay Nothing, and every public method guards its own field, returning ErrorNoData
    ''' instead of touching it. One missing interface therefore disables only its own group of
    ''' methods.
    ''' </summary>
    Dim basicPlaybackSettingInterface As olydvmgr.IOLDMBasicPlaybackSetting4 = Nothing
    Dim basicRecordingSettingInterface As olydvmgr.IOLDMBasicRecordingSetting = Nothing
    Dim basicDisplaySettingInterface As olydvmgr.IOLDMBasicDisplaySetting3 = Nothing
    Dim advancedGeneralSettingInterface As olydvmgr.IOLDMAdvancedGeneralSetting3 = Nothing
    Dim advancedDisplaySettingInterface As olydvmgr.IOLDMAdvancedDisplaySetting3 = Nothing
    ''' <summary>
    ''' Besides the security Get, Set and Reset methods, SetPinCode also uses this interface. It is
    ''' public, so callers can reach it directly as well as through SetSecuritySettingData.
    ''' </summary>
    Dim securitySettingIngerface As olydvmgr.IOLDMSecuritySetting = Nothing
    Dim dictationSettingInterface As olydvmgr.IOLDMDictationSetting = Nothing
    Dim worktypeListInterface As olydvmgr.IOLDMWorktypeList = Nothing
    Dim authorProfileListInterface As olydvmgr.IOLDMAuthorProfileList = Nothing
    Dim folderPropertyListInterface As olydvmgr.IOLDMFolderPropertyList3 = Nothing
    Dim functionButtonSettingInterface As olydvmgr.IOLDMFunctionButtonSetting2 = Nothing
    Dim footPedalSettingInterface As olydvmgr.IOLDMFootPedalSetting3 = Nothing

    Dim recorderInformationClass As RecorderInformation = Nothing
    '----------------------------------------------------------------------------------------''
    '  Minoza-SDK-Constant
    ' hal_api.hにドキュメント有
    '----------------------------------------------------------------------------------------''
    Public Const WORKTYPE_LIST_OPTIONITEM_COUNT As UShort = 10
    ''' <summary>
    ''' Worktype names are checked against this value after encoding, so the limit is in bytes.
    ''' SetFolderPropertyListData also uses it for folder names, but compares the trimmed string's
    ''' character count instead.
    ''' </summary>
    Public Const WORKTYPE_NAME_MAX_LEN As UShort = 16
    ''' <summary>
    ''' The default text of a worktype option item is checked against this limit in bytes after
    ''' encoding with Encoding.Default. A longer default is not written, and the item's other fields
    ''' are still sent.
    ''' </summary>
    Public Const WORKTYPE_LIST_OPTIONITEM_DEFAULT_MAX_LEN As UShort = 20
    ''' <summary>
    ''' Passed to Device.CheckAuthorID when the single author ID in the basic general setting is
    ''' written, and again for each author ID in the author profile list.
    ''' </summary>
    Public Const AUTHORID_MAX_LEN As UShort = 16
    ''' <summary>
    ''' PRIORITY_LEVEL_MIN and PRIORITY_LEVEL_MAX bound each entry of the priority level list in
    ''' SetAuthorProfileListData. An entry outside 0 to 15 is skipped and flagged, and the remaining
    ''' entries are still written.
    ''' </summary>
    Public Const PRIORITY_LEVEL_MIN As UShort = 0
    Public Const PRIORITY_LEVEL_MAX As UShort = 15
    ''' <summary>
    ''' An encryption password longer than this many bytes after Encoding.Default is skipped and
    ''' flagged in SetFolderPropertyListData. An empty password is never written.
    ''' </summary>
    Public Const FOLDER_PROPERTY_ENCRYPTION_PASSWORD_MAX_LEN As UShort = 16
    '----------------------------------------------------------------------------------------''

#End Region

#Region "Constructor"
    '----------------------------------------------------------------------------------------''
    '  (Summary)
    '      コンストラクタ
    '
    '  (Parameter)
    '      IOLDMMinozaDeviceInfo minozaInfo      : 機器情報
    '      IOLDMBasicGeneralSetting basicGeneral   : 基本設定（General）
    '      RecorderInformation recorderInformation : レコーダ情報
    '
    '  (Remarks)
    '      クラスの使用開始処理を行う。
    '
    '----------------------------------------------------------------------------------------''
    Sub New(ByVal minozaInfo As olydvmgr.IOLDMMinozaDeviceInfo, ByVal basicGeneral As olydvmgr.IOLDMBasicGeneralSetting, ByVal recorderInformation As RecorderInformation)

        ' minozaInterface is used only to query the other interfaces. The basic general
        ' interface arrives separately and is cast to IOLDMBasicGeneralSetting2; on a COM
        ' object that cast queries the interface and throws InvalidCastException when the
        ' object lacks it. A Nothing basicGeneral stays Nothing, and the basic general methods
        ' then return ErrorNoData.
        minozaInterface = minozaInfo
        '---------- BasicGeneral ------------------------------------------------''
        basicGeneralSettingInterface = CType(basicGeneral, olydvmgr.IOLDMBasicGeneralSetting2)
        '------------------------------------------------------------------------''

        recorderInformationClass = recorderInformation


        ' Runs last, after minozaInterface is stored, because every query in GetInterface
        ' goes through it.
        GetInterface()
    End Sub

    '----------------------------------------------------------------------------------------''
    '  (Summary)
    '      各インタフェースの取得
    '
    '----------------------------------------------------------------------------------------''
    Private Sub GetInterface()
        ' With no device-information interface nothing can be queried, so every queried field
        ' stays Nothing and each related method later returns ErrorNoData.
        If minozaInterface Is Nothing Then
            Return
        End If

        ' One pointer variable is reused for every query. GetInterfaceFromSDK sets it to zero at
        ' the start of each call, so a value left over from an earlier query cannot be mistaken
        ' for a new result.
        Dim ptr As IntPtr = Nothing
        Dim ret As Boolean = False

        ' The same three steps repeat for each interface: query by IID, wrap the raw pointer in a
        ' runtime callable wrapper, then release the raw pointer. The checks on both the Boolean
        ' and the pointer mean that a query which fails, throws or returns a null pointer leaves
        ' the field at Nothing.
        ret = GetInterfaceFromSDK(DeviceManagerID.IID_IOLDMBasicPlaybackSetting4, ptr)
        If ret = True AndAlso (IntPtr.Zero <> ptr) Then
            ' GetObjectForIUnknown returns a wrapper that holds its own reference to the COM
            ' object. Releasing ptr then drops the reference that came back through ptr, so the
            ' object's lifetime rests with the wrapper that Dispose later releases.
            basicPlaybackSettingInterface = CType(System.Runtime.InteropServices.Marshal.GetObjectForIUnknown(ptr), olydvmgr.IOLDMBasicPlaybackSetting4)
            System.Runtime.InteropServices.Marshal.Release(ptr)
        End If
        ret = GetInterfaceFromSDK(DeviceManagerID.IID_IOLDMBasicRecordingSetting, ptr)
        If ret = True AndAlso (IntPtr.Zero <> ptr) Then
            basicRecordingSettingInterface = CType(System.Runtime.InteropServices.Marshal.GetObjectForIUnknown(ptr), olydvmgr.IOLDMBasicRecordingSetting)
            System.Runtime.InteropServices.Marshal.Release(ptr)
        End If

        ' The display, advanced and list interfaces below follow the same pattern. Their order
        ' does not matter, because each query is independent and a failure in one does not stop
        ' the rest.
        ret = GetInterfaceFromSDK(DeviceManagerID.IID_IOLDMBasicDisplaySetting3, ptr)
        If ret = True AndAlso (IntPtr.Zero <> ptr) Then
            basicDisplaySettingInterface = CType(System.Runtime.InteropServices.Marshal.GetObjectForIUnknown(ptr), olydvmgr.IOLDMBasicDisplaySetting3)
            System.Runtime.InteropServices.Marshal.Release(ptr)
        End If

        ret = GetInterfaceFromSDK(DeviceManagerID.IID_IOLDMAdvancedGeneralSetting3, ptr)
        If ret = True AndAlso (IntPtr.Zero <> ptr) Then
            advancedGeneralSettingInterface = CType(System.Runtime.InteropServices.Marshal.GetObjectForIUnknown(ptr), olydvmgr.IOLDMAdvancedGeneralSetting3)
            System.Runtime.InteropServices.Marshal.Release(ptr)
        End If

        ret = GetInterfaceFromSDK(DeviceManagerID.IID_IOLDMAdvancedDisplaySetting3, ptr)
        If ret = True AndAlso (IntPtr.Zero <> ptr) Then
            advancedDisplaySettingInterface = CType(System.Runtime.InteropServices.Marshal.GetObjectForIUnknown(ptr), olydvmgr.IOLDMAdvancedDisplaySetting3)
            System.Runtime.InteropServices.Marshal.Release(ptr)
        End If

        ' The field name is spelled this way throughout the class. Any rename must change every
        ' use, including SetPinCode and Dispose.
        ret = GetInterfaceFromSDK(DeviceManagerID.IID_IOLDMSecuritySetting, ptr)
        If ret = True AndAlso (IntPtr.Zero <> ptr) Then
            securitySettingIngerface = CType(System.Runtime.InteropServices.Marshal.GetObjectForIUnknown(ptr), olydvmgr.IOLDMSecuritySetting)
            System.Runtime.InteropServices.Marshal.Release(ptr)
        End If

        ret = GetInterfaceFromSDK(DeviceManagerID.IID_IOLDMDictationSetting, ptr)
        If ret = True AndAlso (IntPtr.Zero <> ptr) Then
            dictationSettingInterface = CType(System.Runtime.InteropServices.Marshal.GetObjectForIUnknown(ptr), olydvmgr.IOLDMDictationSetting)
            System.Runtime.InteropServices.Marshal.Release(ptr)
        End If

        ret = GetInterfaceFromSDK(DeviceManagerID.IID_IOLDMWorktypeList, ptr)
        If ret = True AndAlso (IntPtr.Zero <> ptr) Then
            worktypeListInterface = CType(System.Runtime.InteropServices.Marshal.GetObjectForIUnknown(ptr), olydvmgr.IOLDMWorktypeList)
            System.Runtime.InteropServices.Marshal.Release(ptr)
        End If

        ret = GetInterfaceFromSDK(DeviceManagerID.IID_IOLDMAuthorProfileList, ptr)
        If ret = True AndAlso (IntPtr.Zero <> ptr) Then
            authorProfileListInterface = CType(System.Runtime.InteropServices.Marshal.GetObjectForIUnknown(ptr), olydvmgr.IOLDMAuthorProfileList)
            System.Runtime.InteropServices.Marshal.Release(ptr)
        End If

        ret = GetInterfaceFromSDK(DeviceManagerID.IID_IOLDMFolderPropertyList3, ptr)
        If ret = True AndAlso (IntPtr.Zero <> ptr) Then
            folderPropertyListInterface = CType(System.Runtime.InteropServices.Marshal.GetObjectForIUnknown(ptr), olydvmgr.IOLDMFolderPropertyList3)
            System.Runtime.InteropServices.Marshal.Release(ptr)
        End If

        ret = GetInterfaceFromSDK(DeviceManagerID.IID_IOLDMFunctionButtonSetting2, ptr)
        If ret = True AndAlso (IntPtr.Zero <> ptr) Then
            functionButtonSettingInterface = CType(System.Runtime.InteropServices.Marshal.GetObjectForIUnknown(ptr), olydvmgr.IOLDMFunctionButtonSetting2)
            System.Runtime.InteropServices.Marshal.Release(ptr)
        End If

        ' This foot pedal query is the last one. After it, each of the queried fields either holds
        ' a wrapper or is Nothing. No other method queries interfaces later, so an interface
        ' missing here stays missing for the object's lifetime.
        ret = GetInterfaceFromSDK(DeviceManagerID.IID_IOLDMFootPedalSetting3, ptr)
        If ret = True AndAlso (IntPtr.Zero <> ptr) Then
            footPedalSettingInterface = CType(System.Runtime.InteropServices.Marshal.GetObjectForIUnknown(ptr), olydvmgr.IOLDMFootPedalSetting3)
            System.Runtime.InteropServices.Marshal.Release(ptr)
        End If
    End Sub

    '----------------------------------------------------------------------------------------''
    '  (Summary)
    '      SDKからのインタフェースポインタの取得
    '
    '----------------------------------------------------------------------------------------''
    Private Function GetInterfaceFromSDK(ByVal id As System.Guid, ByRef ptr As IntPtr) As Boolean
        ' Assigning Nothing to an IntPtr gives IntPtr.Zero. This makes every early return below
        ' report a zero pointer along with False.
        ptr = Nothing

        If minozaInterface Is Nothing Then
            Return False
        End If

        Try
            ' QueryODIInterface fills ptr through its ByRef argument. The zero check that follows
            ' treats a call that completes without an error but returns no pointer the same as a
            ' failure.
            minozaInterface.QueryODIInterface(id, ptr)

            If ptr = IntPtr.Zero Then
                Return False
            End If

            Return True

        Catch ex As Exception
            ' A COM error from the query is swallowed and turned into False, with the pointer
            ' cleared. A device lacking one interface therefore does not stop the constructor; it
            ' only leaves that field Nothing.
            ptr = Nothing
            Return False
        End Try
    End Function

#End Region

#Region "Event"
    ''' <summary>
    ''' Handlers for both events run on the thread that calls the Set or Reset method. They run
    ''' after the device has been flushed or reset, so an exception from a handler reaches that
    ''' caller even though the change is already applied.
    ''' </summary>
    Public Delegate Sub DelegateAuthorIDChangeNotify(ByVal sender As Object, ByVal e As AuthorIDChangeEventArgs)
    Public Delegate Sub DelegateChangeActiveMedia(ByVal sender As Object, ByVal e As ActiveMediaChangeEventArgs)

    '----------------------------------------------------------------------------------------''
    '  (Summary)
    '      イベント：ActiveMediaSettingの変更があった時に発生する
    '
    '  (Remarks)
    '      SetActiveMedia()メソッドにより反映された場合は、イベントが発生する。
    '      デバイス側での設定変更に対しても発行する。
    '
    '----------------------------------------------------------------------------------------''
    Public Event ActiveMediaChangeNotify As DelegateChangeActiveMedia

    '----------------------------------------------------------------------------------------''
    '  (Summary)
    '      イベント：AuthorIDの変更があった時に発生する
    '
    '  (Remarks)
    '      呼び出しを行なうメソッド
    '       SetBasicGeneralSetting() 
    '       ResetBasicGeneralSetting()
    '       SetAuthorProfileList()
    '       ResetAuthorProfileList()
    '      デバイス側での設定変更に対しても発行する。
    '
    '----------------------------------------------------------------------------------------''
    Public Event AuthorIDChangeNotify As DelegateAuthorIDChangeNotify
#End Region

#Region "Method | basic_general_setting"

#Region "GetActiveMedia"
    '----------------------------------------------------------------------------------------''
    '  (Summary)
    '      Active Mediaの取得
    '
    '  (Parameter)
    '      Out MediaSetting activeMedia: Active Mediaの値
    '
    '  (Returns)
    '      ResultCode.Success                     : 処理成功        実データ有
    '      ResultCode.ErrorNoData                 : 処理成功        実データ無
    '
    '  (Remarks)
    '      現在のActive Media設定を取得する。
    '      メディアの状態に関わらず、設定値を取得する。
    '
    '----------------------------------------------------------------------------------------''
    Public Function GetActiveMedia(ByRef activeMedia As MediaSetting) As ResultCode

        ' UnSupport is stored before the guard, so a caller that gets ErrorNoData still finds a
        ' defined value in activeMedia, not whatever it passed in.
        activeMedia = MediaSetting.UnSupport

        If basicGeneralSettingInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        ' This read has no Try. A COM exception here reaches the caller instead of becoming a
        ' result code, which differs from the Get methods that return ErrorGetAnyData.
        activeMedia = CType(basicGeneralSettingInterface.ActiveMediaSetting, MediaSetting)

        Return ResultCode.Success
    End Function
#End Region

#Region "SetActiveMedia"
    '----------------------------------------------------------------------------------------''
    '  (Summary)
    '      Active Mediaの設定
    '
    '  (Parameter)
    '      In  MediaSetting activeMedia     : Active Mediaの値
    '
    '  (Returns)
    '      ResultCode.Success               : 処理成功        実データ有
    '      ResultCode.ErrorNoData           : 処理失敗        実データ無(実態無)
    '      ResultCode.ResError              : 処理失敗        設定エラー発生
    '      ResultCode.ErrorFlush            : フラッシュエラー
    '
    '  (Remarks)
    '      Active Media設定を行う。
    '      設定は即時反映される。
    '
    '----------------------------------------------------------------------------------------''
    Public Function SetActiveMedia(ByVal activeMedia As MediaSetting) As ResultCode
        Dim retCode As ResultCode

        ' The interface is checked before anything is written. A missing interface therefore
        ' returns ErrorNoData without raising ActiveMediaChangeNotify.
        If (basicGeneralSettingInterface Is Nothing) Then
            Return ResultCode.ErrorNoData
        End If

        Try
            ' The enum is converted to Byte before being written. A conversion or COM failure
            ' returns ResError and stops before Flush, so ErrorFlush is reported only when the
            ' write itself succeeded.
            basicGeneralSettingInterface.ActiveMediaSetting = CType(activeMedia, Byte)
        Catch ex As Exception
            retCode = ResultCode.ResError
            Return retCode
        End Try

        Try
            ' Flush is what commits the written value. If it throws, ErrorFlush is returned and no
            ' event is raised, even though the property write has already succeeded.
            basicGeneralSettingInterface.Flush()
        Catch ex As Exception
            retCode = ResultCode.ErrorFlush
            Return retCode
        End Try

        ' The event carries the value read back from the device after Flush, not the argument.
        ' Handlers therefore see what the device actually holds.
        Dim newActiveMedia = CType(basicGeneralSettingInterface.ActiveMediaSetting, MediaSetting)
        Dim eve As New ActiveMediaChangeEventArgs(newActiveMedia)
        RaiseEvent ActiveMediaChangeNotify(Me, eve)

        Return ResultCode.Success

    End Function
#End Region

#Region "GetBasicGeneralSetting"
    '----------------------------------------------------------------------------------------''
    '  (Summary)
    '      基本設定値（General）の取得
    '
    '  (Parameter)
    '      Out BasicGeneralSetting basicGeneral   : 取得結果の保持先
    '
    '  (Returns)
    '      ResultCode.Success                 : 処理成功        実データ有
    '      ResultCode.ErrorNoData             : 処理成功        実データ無
    '      ResultCode.ErrorGetAnyData         : 処理失敗
    '
    '  (Remarks)
    '      現在の基本　一般設定を取得する。
    '
    '----------------------------------------------------------------------------------------''
    Public Function GetBasicGeneralSetting(ByRef basicGeneral As BasicGeneralSetting) As ResultCode
        ' The out value is cleared first, so ErrorNoData always comes with Nothing. With
        ' ErrorGetAnyData, the caller receives an object with only the fields read before the
        ' failure.
        basicGeneral = Nothing

        If basicGeneralSettingInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        Try
            ' The object is created inside the Try, before any device read. A COM exception
            ' partway through leaves the earlier fields filled and the later ones at their
            ' defaults, and ErrorGetAnyData is returned.
            basicGeneral = New BasicGeneralSetting

            basicGeneral.version = basicGeneralSettingInterface.Version
            basicGeneral.clock = basicGeneralSettingInterface.Clock

            basicGeneral.priorityLevel = basicGeneralSettingInterface.PriorityLevel

            ' AuthorID is read twice and both reads are checked for Nothing. A Nothing value
            ' becomes an empty string, and any other value loses trailing whitespace, so the
            ' string returned can be shorter than the one the device holds.
            If (Not basicGeneralSettingInterface.AuthorID Is Nothing) Then
                basicGeneral.authorID = basicGeneralSettingInterface.AuthorID
                If Not basicGeneral.authorID Is Nothing Then
                    basicGeneral.authorID = basicGeneral.authorID.TrimEnd()
                Else
                    basicGeneral.authorID = ""
                End If
            Else
                basicGeneral.authorID = ""
            End If

            ' The device value is shifted up by one before being cast. For example, a stored 0
            ' becomes the SetModeKind member whose value is 1. SetBasicGeneralSettingData
            ' subtracts one again, so the two methods must stay in step if the enum changes.
            basicGeneral.usbModeSetting = CType(basicGeneralSettingInterface.USBModeSetting + 1, SetModeKind)
            basicGeneral.usbModeLockSetting = CType(basicGeneralSettingInterface.USBModeLockSetting, LockSetting)

            ' These remaining fields are direct casts from the device's byte values to the enums.
            ' Nothing is range-checked, so a byte with no matching member is kept as an undeclared
            ' enum value.
            basicGeneral.activeMediaSetting = CType(basicGeneralSettingInterface.ActiveMediaSetting, MediaSetting)
            basicGeneral.activeMediaLockSetting = CType(basicGeneralSettingInterface.ActiveMediaLockSetting, LockSetting)

            basicGeneral.beepEnableSetting = CType(basicGeneralSettingInterface.BeepEnableSetting, OnOffSetting)
            basicGeneral.beepLockSetting = CType(basicGeneralSettingInterface.BeepLockSetting, LockSetting)

            basicGeneral.sleepModeSetting = CType(basicGeneralSettingInterface.SleepModeSetting, SleepMode)
            basicGeneral.sleepModeLockSetting = CType(basicGeneralSettingInterface.SleepModeLockSetting, LockSetting)

        Catch ex As Exception
            ' Any failure among the reads above ends up here. The ByRef object is not cleared, so
            ' it still holds the fields read before the failure.
            Return ResultCode.ErrorGetAnyData
        End Try

        Return ResultCode.Success
    End Function
#End Region

#Region "SetBasicGeneralSetting"
    '----------------------------------------------------------------------------------------''
    '  (Summary)
    '      基本設定値（General）の設定
    '
    '  (Parameter)
    '      In  BasicGeneralSetting basicGeneral     : 設定パラメータ
    '
    '  (Returns)
    '      ResultCode.Success               : 処理成功        実データ有
    '      ResultCode.ErrorNoData           : 処理失敗        実データ無(実態無)
    '      ResultCode.ErrorSetAnyData       : 処理失敗        設定エラー発生
    '      ResultCode.ErrorFlush            : 処理失敗        フラッシュエラー
    '      ResultCode.ErrorArgumentIsNull   : 引数エラー
    '
    '  (Remarks)
    '       * 一般、システムの設定値を行うことができる。
    '       * VCVAモード、システム通知(カレンダ、再生速度、早送り速度など)などは、
    '       * moveCuePoint関数などでデータを書き換えた場合、
    '       * システム自動で、書き換えが行われる
    '
    '----------------------------------------------------------------------------------------''
    Public Function SetBasicGeneralSetting(ByVal basicGeneral As BasicGeneralSetting) As ResultCode
        Dim flagSuccess As Boolean = False

        ' The argument is checked before the interface, so a Nothing argument returns
        ' ErrorArgumentIsNull even when the interface is missing.
        If basicGeneral Is Nothing Then
            Return ResultCode.ErrorArgumentIsNull
        End If

        If basicGeneralSettingInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        '---------- 設定 ----------

        flagSuccess = SetBasicGeneralSettingData(basicGeneral)
        ' A failure in any single field stops the method here, before Flush. The fields written
        ' successfully stay unflushed in the interface object, and no event is raised.
        If flagSuccess = False Then
            Return ResultCode.ErrorSetAnyData
        End If

        '---------- フラッシュ ----------

        Try
            ' Flush is the only step that commits the batch. It runs only when every field write
            ' succeeded, and an exception from it returns ErrorFlush before either event is
            ' raised.
            basicGeneralSettingInterface.Flush()
        Catch ex As Exception
            Return ResultCode.ErrorFlush
        End Try

        '---------- イベント通知 ----------

        '----- AuthorID
        Dim authorID As String = ""
        ' The event carries an empty string, not the ID that was just written. A handler that
        ' needs the new author ID has to read it again, for example through
        ' GetBasicGeneralSetting.
        Dim authorIDevent As New AuthorIDChangeEventArgs(authorID)
        RaiseEvent AuthorIDChangeNotify(Me, authorIDevent)

        '----- ActiveMedia
        Dim newActiveMedia As MediaSetting
        ' ActiveMediaChangeNotify is raised after every successful Set, even when the active media
        ' did not change. The value is read back from the device after Flush.
        newActiveMedia = CType(basicGeneralSettingInterface.ActiveMediaSetting, MediaSetting)
        Dim activeMediaEvent As New ActiveMediaChangeEventArgs(newActiveMedia)
        RaiseEvent ActiveMediaChangeNotify(Me, activeMediaEvent)

        Return ResultCode.Success
    End Function

    '  (Remarks)
    '       * 一般、システムの設定値を行うことができる。
    '----------------------------------------------------------------------------------------''
    Private Function SetBasicGeneralSettingData(ByVal basicGeneral As BasicGeneralSetting) As Boolean
        ' Each property gets its own Try, and a failure only sets the flag. Every field is still
        ' attempted, so one bad value does not stop the others from being written. The result is
        ' True only when all of them succeeded.
        Dim error_Flg As Boolean = False

        '----- Clock
        Try
            ' Clock and PriorityLevel are passed through without conversion. Whatever range
            ' checking exists happens on the device side, and a rejection shows up as an exception
            ' that sets the flag.
            basicGeneralSettingInterface.Clock = basicGeneral.clock
        Catch ex As Exception
            error_Flg = True
        End Try

        '----- Priority
        Try
            basicGeneralSettingInterface.PriorityLevel = basicGeneral.priorityLevel
        Catch ex As Exception
            error_Flg = True
        End Try

        '----- AuthorID
        If Device.CheckAuthorID(basicGeneral.authorID, AUTHORID_MAX_LEN) = False Then
            ' An author ID rejected by Device.CheckAuthorID, using AUTHORID_MAX_LEN, is not
            ' written at all. The device keeps its previous ID, and the flag makes the whole Set
            ' fail before Flush.
            error_Flg = True
        Else
            Try
                basicGeneralSettingInterface.AuthorID = basicGeneral.authorID
            Catch ex As Exception
                error_Flg = True
            End Try
        End If

        '----- USB
        Try
            ' This undoes the +1 applied in GetBasicGeneralSetting. For example, a SetModeKind
            ' value of 2 is written as 1. A value of 0 gives -1, which cannot convert to Byte; the
            ' exception is caught and counted as a failure.
            basicGeneralSettingInterface.USBModeSetting = CType(basicGeneral.usbModeSetting - 1, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try
        Try
            basicGeneralSettingInterface.USBModeLockSetting = CType(basicGeneral.usbModeLockSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try

        '----- ActiveMedia 
        Try
            basicGeneralSettingInterface.ActiveMediaSetting = CType(basicGeneral.activeMediaSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try
        Try
            basicGeneralSettingInterface.ActiveMediaLockSetting = CType(basicGeneral.activeMediaLockSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try

        '----- Beep
        Try
            basicGeneralSettingInterface.BeepEnableSetting = CType(basicGeneral.beepEnableSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try
        Try
            basicGeneralSettingInterface.BeepLockSetting = CType(basicGeneral.beepLockSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try

        '----- Sleep
        Try
            basicGeneralSettingInterface.SleepModeSetting = CType(basicGeneral.sleepModeSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try
        Try
            basicGeneralSettingInterface.SleepModeLockSetting = CType(basicGeneral.sleepModeLockSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try

        ' The result is a plain Boolean. The public caller turns False into ErrorSetAnyData
        ' without saying which field failed.
        If error_Flg = True Then
            Return False
        End If

        Return True
    End Function
#End Region

#Region "ResetBasicGeneralSetting"
    '----------------------------------------------------------------------------------------''
    '  (Summary)
    '      基本設定値（General）のリセット
    '
    '  (Returns)
    '      ResultCode.Success         : 処理成功        実データ有
    '      ResultCode.ErrorNoData     : 処理失敗        実データ無(実態無)
    '      ResultCode.ResError        : リセットエラー発生
    '
    '  (Remarks)
    '      工場出荷時の値で設定する。
    '
    '----------------------------------------------------------------------------------------''
    Public Function ResetBasicGeneralSetting() As ResultCode

        ' Unlike SetBasicGeneralSetting, there is no argument to validate, so the only early exit
        ' is a missing interface.
        If basicGeneralSettingInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        '---------- リセット ----------

        Try
            ' No Flush follows the Reset here, unlike the Set methods. Whatever commit the device
            ' needs after a reset is left to the Reset call itself.
            basicGeneralSettingInterface.Reset()
        Catch ex As Exception
            Return ResultCode.ResError
        End Try


        '---------- イベント通知 ----------

        '----- AuthorID
        Dim authorID As String = ""
        Dim authorIDevent As New AuthorIDChangeEventArgs(authorID)
        ' Both events are raised after a successful reset, as in SetBasicGeneralSetting. The
        ' author ID event carries an empty string, and the active media event carries the value
        ' read back after the reset.
        RaiseEvent AuthorIDChangeNotify(Me, authorIDevent)

        '----- ActiveMedia
        Dim newActiveMedia As MediaSetting = CType(basicGeneralSettingInterface.ActiveMediaSetting, MediaSetting)
        Dim activeMediaEvent As New ActiveMediaChangeEventArgs(newActiveMedia)
        RaiseEvent ActiveMediaChangeNotify(Me, activeMediaEvent)

        Return ResultCode.Success
    End Function
#End Region

#End Region

#Region "Method | basic_playback_setting"

#Region "GetBasicPlaybackSetting"
    '----------------------------------------------------------------------------------------''
    '  (Summary)
    '      基本設定値（再生）の取得
    '
    '  (Parameter)
    '      Out BasicPlaybackSetting basicPlayback  : 取得結果の保持先
    '
    '  (Returns)
    '      ResultCode.Success                 : 処理成功        実データ有
    '      ResultCode.ErrorNoData             : 処理成功        実データ無
    '      ResultCode.ErrorGetAnyData         : 処理失敗
    '
    '  (Remarks)
    '      現在の基本　再生設定を取得する。
    '
    '----------------------------------------------------------------------------------------''
    Public Function GetBasicPlaybackSetting(ByRef basicPlayback As BasicPlaybackSetting) As ResultCode
        ' This follows the same pattern as GetBasicGeneralSetting: the out value is cleared, a
        ' missing interface gives ErrorNoData, and a read failure returns the partly filled object
        ' with ErrorGetAnyData.
        basicPlayback = Nothing

        If basicPlaybackSettingInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        Try
            basicPlayback = New BasicPlaybackSetting

            ' Version and Volume are copied as raw numbers. The other settings are cast to their
            ' enums without range checks.
            basicPlayback.version = basicPlaybackSettingInterface.Version
            basicPlayback.volume = basicPlaybackSettingInterface.Volume

            basicPlayback.playbackModeSetting = CType(basicPlaybackSettingInterface.PlaybackModeSetting, PlayMode)
            basicPlayback.playbackModeLockSetting = CType(basicPlaybackSettingInterface.PlaybackModeLockSetting, LockSetting)

            basicPlayback.speedModeSetting = CType(basicPlaybackSettingInterface.SpeedModeSetting, PlaySpeedMode)
            basicPlayback.speedModeLockSetting = CType(basicPlaybackSettingInterface.SpeedModeLockSetting, LockSetting)

            basicPlayback.slowPlaybackSpeed = CType(basicPlaybackSettingInterface.SlowPlaybackSpeedSetting, PlaySpeed)
            basicPlayback.slowPlaybackSpeedLockSetting = CType(basicPlaybackSettingInterface.SpeedModeLockSetting, LockSetting)

            basicPlayback.fastPlaybackSpeed = CType(basicPlaybackSettingInterface.FastPlaybackSpeedSetting, PlaySpeed)
            basicPlayback.fastPlaybackSpeedLockSetting = CType(basicPlaybackSettingInterface.FastPlaybackSpeedLockSetting, LockSetting)

            ' The skip amounts and the cue review speed are copied as raw numbers. Only the index
            ' and lock values go through enum casts.
            basicPlayback.backSkipSetting = basicPlaybackSettingInterface.BackSkipSetting
            basicPlayback.backSkipIndexSetting = CType(basicPlaybackSettingInterface.BackSkipIndexSetting, RewMode)
            basicPlayback.backSkipLockSetting = CType(basicPlaybackSettingInterface.BackSkipLockSetting, LockSetting)

            basicPlayback.forwardSkipSetting = basicPlaybackSettingInterface.ForwardSkipSetting
            basicPlayback.forwardSkipIndexSetting = CType(basicPlaybackSettingInterface.ForwardSkipIndexSetting, SkipInterval)
            basicPlayback.forwardSkipLockSetting = CType(basicPlaybackSettingInterface.ForwardSkipLockSetting, LockSetting)

            basicPlayback.cueReviewSoundSetting = CType(basicPlaybackSettingInterface.CueReviewSoundSetting, OnOffSetting)
            basicPlayback.cueReviewSpeedSetting = basicPlaybackSettingInterface.CueReviewSpeedSetting
            basicPlayback.cueReviewLockSetting = CType(basicPlaybackSettingInterface.CueReviewSoundLockSetting, LockSetting)

        Catch ex As Exception
            Return ResultCode.ErrorGetAnyData
        End Try

        Return ResultCode.Success
    End Function
#End Region

#Region "SetBasicPlaybackSetting"
    '----------------------------------------------------------------------------------------''
    '  (Summary)
    '      基本設定値（再生）の設定
    '
    '  (Parameter)
    '      In  BasicPlaybackSetting basicPlayback     : 設定パラメータ
    '
    '  (Returns)
    '      ResultCode.Success               : 処理成功        実データ有
    '      ResultCode.ErrorNoData           : 処理失敗        実データ無(実態無)
    '      ResultCode.ErrorSetAnyData       : 処理失敗        設定エラー発生
    '      ResultCode.ErrorFlush            : 処理失敗        フラッシュエラー
    '      ResultCode.ErrorArgumentIsNull   : 引数エラー
    '
    '  (Remarks)
    '      再生関連の設定を行うことが出来る。
    '
    '----------------------------------------------------------------------------------------''
    Public Function SetBasicPlaybackSetting(ByVal basicPlayback As BasicPlaybackSetting) As ResultCode
        Dim flagSuccess As Boolean = False

        ' A Nothing argument is rejected before the interface is checked, matching the order used
        ' by every Set method in this class.
        If basicPlayback Is Nothing Then
            Return ResultCode.ErrorArgumentIsNull
        End If

        If basicPlaybackSettingInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        '---------- 設定 ----------

        flagSuccess = SetBasicPlaybackSettingData(basicPlayback)
        ' Playback settings raise no event, unlike the basic general settings. Success or failure
        ' is reported only through the result code.
        If flagSuccess = False Then
            Return ResultCode.ErrorSetAnyData
        End If

        '---------- フラッシュ ----------

        Try
            basicPlaybackSettingInterface.Flush()
        Catch ex As Exception
            Return ResultCode.ErrorFlush
        End Try

        Return ResultCode.Success
    End Function

    '  (Remarks)
    '       * 再生関連の設定を行うことが出来る。
    '----------------------------------------------------------------------------------------''
    Private Function SetBasicPlaybackSettingData(ByVal basicPlayback As BasicPlaybackSetting) As Boolean
        ' This uses the same collect-all-errors pattern as SetBasicGeneralSettingData. Every
        ' property is attempted, and False tells the caller to skip Flush.
        Dim error_Flg As Boolean = False

        '----- Playback
        Try
            ' Volume, BackSkipSetting, ForwardSkipSetting and CueReviewSpeedSetting are written
            ' without conversion. The enum-typed fields are converted to Byte, and that conversion
            ' throws for values outside 0 to 255.
            basicPlaybackSettingInterface.Volume = basicPlayback.volume
        Catch ex As Exception
            error_Flg = True
        End Try
        Try
            basicPlaybackSettingInterface.PlaybackModeSetting = CType(basicPlayback.playbackModeSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try
        Try
            basicPlaybackSettingInterface.PlaybackModeLockSetting = CType(basicPlayback.playbackModeLockSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try

        Try
            basicPlaybackSettingInterface.SpeedModeSetting = CType(basicPlayback.speedModeSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try
        Try
            basicPlaybackSettingInterface.SpeedModeLockSetting = CType(basicPlayback.speedModeLockSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try

        Try
            basicPlaybackSettingInterface.SlowPlaybackSpeedSetting = CType(basicPlayback.slowPlaybackSpeed, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try
        Try
            basicPlaybackSettingInterface.SpeedModeLockSetting = CType(basicPlayback.slowPlaybackSpeedLockSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try

        Try
            basicPlaybackSettingInterface.FastPlaybackSpeedSetting = CType(basicPlayback.fastPlaybackSpeed, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try
        Try
            basicPlaybackSettingInterface.FastPlaybackSpeedLockSetting = CType(basicPlayback.fastPlaybackSpeedLockSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try

        Try
            ' The skip amounts written here are paired with their index and lock settings. A
            ' failure in one of the three does not stop the other two.
            basicPlaybackSettingInterface.BackSkipSetting = basicPlayback.backSkipSetting
        Catch ex As Exception
            error_Flg = True
        End Try
        Try
            basicPlaybackSettingInterface.BackSkipIndexSetting = CType(basicPlayback.backSkipIndexSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try
        Try
            basicPlaybackSettingInterface.BackSkipLockSetting = CType(basicPlayback.backSkipLockSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try

        Try
            basicPlaybackSettingInterface.ForwardSkipSetting = basicPlayback.forwardSkipSetting
        Catch ex As Exception
            error_Flg = True
        End Try
        Try
            basicPlaybackSettingInterface.ForwardSkipIndexSetting = CType(basicPlayback.forwardSkipIndexSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try
        Try
            basicPlaybackSettingInterface.ForwardSkipLockSetting = CType(basicPlayback.forwardSkipLockSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try

        '----- CueReview
        Try
            basicPlaybackSettingInterface.CueReviewSoundSetting = CType(basicPlayback.cueReviewSoundSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try
        Try
            basicPlaybackSettingInterface.CueReviewSpeedSetting = basicPlayback.cueReviewSpeedSetting
        Catch ex As Exception
            error_Flg = True
        End Try
        Try
            basicPlaybackSettingInterface.CueReviewSoundLockSetting = CType(basicPlayback.cueReviewLockSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try

        If error_Flg = True Then
            Return False
        End If

        Return True
    End Function
#End Region

#Region "ResetBasicPlaybackSetting"
    '----------------------------------------------------------------------------------------''
    '  (Summary)
    '      基本設定値（再生）のリセット
    '
    '  (Returns)
    '      ResultCode.Success         : 処理成功        実データ有
    '      ResultCode.ErrorNoData     : 処理失敗        実データ無(実態無)
    '      ResultCode.ResError        : リセットエラー発生
    '
    '  (Remarks)
    '      工場出荷時の値で設定する。
    '
    '----------------------------------------------------------------------------------------''
    Public Function ResetBasicPlaybackSetting() As ResultCode

        ' This is a plain reset with no event. The guard gives ErrorNoData when the playback
        ' interface could not be queried in GetInterface.
        If basicPlaybackSettingInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        '---------- リセット ----------

        Try
            basicPlaybackSettingInterface.Reset()
        Catch ex As Exception
            Return ResultCode.ResError
        End Try

        Return ResultCode.Success
    End Function
#End Region

#End Region

#Region "Method | basic_recording_setting"

#Region "GetBasicRecordingSetting"
    '----------------------------------------------------------------------------------------''
    '  (Summary)
    '      基本設定値（録音）の取得
    '
    '  (Parameter)
    '      Out BasicRecordingSetting basicRecording   : 取得結果の保持先
    '
    '  (Returns)
    '      ResultCode.Success                 : 処理成功        実データ有
    '      ResultCode.ErrorNoData             : 処理成功        実データ無
    '      ResultCode.ErrorGetAnyData         : 処理失敗
    '
    '  (Remarks)
    '      現在の基本　録音設定を取得する。
    '
    '----------------------------------------------------------------------------------------''
    Public Function GetBasicRecordingSetting(ByRef basicRecording As BasicRecordingSetting) As ResultCode
        ' The recording settings use the same clear, guard, create and fill sequence as the other
        ' single-block getters, so a partial read still returns the object.
        basicRecording = Nothing

        If basicRecordingSettingInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        Try
            basicRecording = New BasicRecordingSetting

            basicRecording.version = basicRecordingSettingInterface.Version

            basicRecording.recordingFormatSetting = CType(basicRecordingSettingInterface.RecordingFormatSetting, RecMode)
            basicRecording.recordingFormatLockSetting = CType(basicRecordingSettingInterface.RecordingFormatLockSetting, LockSetting)

            basicRecording.microphoneSensitivitySetting = CType(basicRecordingSettingInterface.MicrophoneSensitivitySetting, RecSensitivity)
            basicRecording.microphoneSensitivityLockSetting = CType(basicRecordingSettingInterface.MicrophoneSensitivityLockSetting, LockSetting)

            basicRecording.vcvaModeSetting = CType(basicRecordingSettingInterface.VCVAModeSetting, OnOffSetting)
            basicRecording.vcvaModeLockSetting = CType(basicRecordingSettingInterface.VCVAModeLockSetting, LockSetting)

        Catch ex As Exception
            Return ResultCode.ErrorGetAnyData
        End Try

        Return ResultCode.Success
    End Function
#End Region

#Region "SetBasicRecordingSetting"
    '----------------------------------------------------------------------------------------''
    '  (Summary)
    '      基本設定値（録音）の設定
    '
    '  (Parameter)
    '      In  BasicRecordingSetting basicRecording   : 設定パラメータ
    '
    '  (Returns)
    '      ResultCode.Success               : 処理成功        実データ有
    '      ResultCode.ErrorNoData           : 処理失敗        実データ無(実態無)
    '      ResultCode.ErrorSetAnyData       : 処理失敗        設定エラー発生
    '      ResultCode.ErrorFlush            : 処理失敗        フラッシュエラー
    '      ResultCode.ErrorArgumentIsNull   : 引数エラー
    '
    '  (Remarks)
    '       * 録音関連の設定を行うことが出来る。
    '
    '----------------------------------------------------------------------------------------''
    Public Function SetBasicRecordingSetting(ByVal basicRecording As BasicRecordingSetting) As ResultCode
        Dim flagSuccess As Boolean = False

        If basicRecording Is Nothing Then
            ' The recording settings follow the standard Set flow: check the argument, check the
            ' interface, write all fields, then flush only if every write succeeded.
            Return ResultCode.ErrorArgumentIsNull
        End If

        If basicRecordingSettingInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        '---------- 設定 ----------

        flagSuccess = SetBasicRecordingSettingData(basicRecording)
        If flagSuccess = False Then
            Return ResultCode.ErrorSetAnyData
        End If

        '---------- フラッシュ ----------

        Try
            basicRecordingSettingInterface.Flush()
        Catch ex As Exception
            Return ResultCode.ErrorFlush
        End Try

        Return ResultCode.Success
    End Function

    '  (Remarks)
    '       * 録音関連の設定を行うことが出来る。
    '----------------------------------------------------------------------------------------''
    Private Function SetBasicRecordingSettingData(ByVal basicRecording As BasicRecordingSetting) As Boolean
        ' Each recording property is paired with its lock setting, and each write is isolated in
        ' its own Try.
        Dim error_Flg As Boolean = False

        '----- RecordingFormat
        Try
            basicRecordingSettingInterface.RecordingFormatSetting = CType(basicRecording.recordingFormatSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try
        Try
            basicRecordingSettingInterface.RecordingFormatLockSetting = CType(basicRecording.recordingFormatLockSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try

        '----- MicrophoneSensitivity
        Try
            basicRecordingSettingInterface.MicrophoneSensitivitySetting = CType(basicRecording.microphoneSensitivitySetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try
        Try
            basicRecordingSettingInterface.MicrophoneSensitivityLockSetting = CType(basicRecording.microphoneSensitivityLockSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try

        '----- VCVAMode
        Try
            basicRecordingSettingInterface.VCVAModeSetting = CType(basicRecording.vcvaModeSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try
        Try
            basicRecordingSettingInterface.VCVAModeLockSetting = CType(basicRecording.vcvaModeLockSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try

        If error_Flg = True Then
            Return False
        End If

        Return True
    End Function
#End Region

#Region "ResetBasicRecordingSetting"
    '----------------------------------------------------------------------------------------''
    '  (Summary)
    '      基本設定値（録音）のリセット
    '
    '  (Returns)
    '      ResultCode.Success         : 処理成功        実データ有
    '      ResultCode.ErrorNoData     : 処理失敗        実データ無(実態無)
    '      ResultCode.ResError        : リセットエラー発生
    '
    '  (Remarks)
    '      工場出荷時の値で設定する。
    '
    '----------------------------------------------------------------------------------------''
    Public Function ResetBasicRecordingSetting() As ResultCode

        ' A reset failure gives ResError, which is distinct from the ErrorSetAnyData and
        ' ErrorFlush codes that the Set methods use.
        If basicRecordingSettingInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        '---------- リセット ----------

        Try
            basicRecordingSettingInterface.Reset()
        Catch ex As Exception
            Return ResultCode.ResError
        End Try

        Return ResultCode.Success
    End Function
#End Region

#End Region

#Region "Method | basic_display_setting"

#Region "GetBasicDisplaySetting"
    '----------------------------------------------------------------------------------------''
    '  (Summary)
    '      基本設定値（表示）の取得
    '
    '  (Parameter)
    '      Out BasicDisplaySetting basicDisplay   : 取得結果の保持先
    '
    '  (Returns)
    '      ResultCode.Success                 : 処理成功        実データ有
    '      ResultCode.ErrorNoData             : 処理成功        実データ無
    '      ResultCode.ErrorGetAnyData         : 処理失敗
    '
    '  (Remarks)
    '      現在の基本　表示設定を取得する。
    '
    '----------------------------------------------------------------------------------------''
    Public Function GetBasicDisplaySetting(ByRef basicDisplay As BasicDisplaySetting) As ResultCode
        ' The display getter reads every display value and its lock setting in one Try. A failure
        ' in any read ends the whole read with ErrorGetAnyData.
        basicDisplay = Nothing

        If basicDisplaySettingInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        Try
            basicDisplay = New BasicDisplaySetting

            basicDisplay.version = basicDisplaySettingInterface.Version

            basicDisplay.backlightSetting = CType(basicDisplaySettingInterface.BacklightSetting, OnOffSetting)
            basicDisplay.backlightLockSetting = CType(basicDisplaySettingInterface.BacklightLockSetting, LockSetting)

            basicDisplay.ledModeSetting = CType(basicDisplaySettingInterface.LEDModeSetting, OnOffSetting)
            basicDisplay.ledModeLockSetting = CType(basicDisplaySettingInterface.LEDModeLockSetting, LockSetting)

            ' Contrast and brightness are copied as raw numbers. The other display values are cast
            ' to enums.
            basicDisplay.contrastSetting = basicDisplaySettingInterface.ContrastSetting
            basicDisplay.contrastLockSetting = CType(basicDisplaySettingInterface.ContrastLockSetting, LockSetting)

            basicDisplay.dateFormatSetting = CType(basicDisplaySettingInterface.DateFormatSetting, DateFormat)
            basicDisplay.dateFormatLockSetting = CType(basicDisplaySettingInterface.DateFormatLockSetting, LockSetting)

            basicDisplay.timeFormatSetting = CType(basicDisplaySettingInterface.TimeFormatSetting, TimeFormat)
            basicDisplay.timeFormatLockSetting = CType(basicDisplaySettingInterface.TimeFormatLockSetting, LockSetting)

            basicDisplay.language = CType(basicDisplaySettingInterface.LanguageSetting, LanguageSetting)
            basicDisplay.languageLockSetting = CType(basicDisplaySettingInterface.LanguageLockSetting, LockSetting)

            basicDisplay.lightingTimeSetting = CType(basicDisplaySettingInterface.LightingTimeSetting, LightingTimeSetting)
            basicDisplay.lightingTimeLockSetting = CType(basicDisplaySettingInterface.LightingTimeLockSetting, LockSetting)

            basicDisplay.dimLightSetting = CType(basicDisplaySettingInterface.DimLightTimeSetting, DimLightTimeSetting)
            basicDisplay.dimLightLockSetting = CType(basicDisplaySettingInterface.DimLightTimeLockSetting, LockSetting)

            basicDisplay.brightnessSetting = basicDisplaySettingInterface.BrightnessSetting
            basicDisplay.brightnessLockSetting = CType(basicDisplaySettingInterface.BrightnessLockSetting, LockSetting)


        Catch ex As Exception
            Return ResultCode.ErrorGetAnyData
        End Try

        Return ResultCode.Success
    End Function
#End Region

#Region "SetBasicDisplaySetting"
    '----------------------------------------------------------------------------------------''
    '  (Summary)
    '      基本設定値（表示）の設定
    '  (Parameter)
    '      In  BasicDisplaySetting basicDisplay   : 設定パラメータ
    '
    '  (Returns)
    '      ResultCode.Success               : 処理成功        実データ有
    '      ResultCode.ErrorNoData           : 処理失敗        実データ無(実態無)
    '      ResultCode.ErrorSetAnyData       : 処理失敗        設定エラー発生
    '      ResultCode.ErrorFlush            : 処理失敗        フラッシュエラー
    '      ResultCode.ErrorArgumentIsNull   : 引数エラー
    '
    '  (Remarks)
    '       * 表示関連の設定を行うことが出来る。
    '
    '----------------------------------------------------------------------------------------''
    Public Function SetBasicDisplaySetting(ByVal basicDisplay As BasicDisplaySetting) As ResultCode
        Dim flagSuccess As Boolean = False

        If basicDisplay Is Nothing Then
            ' The basic display setter uses the standard Set flow, with no event and no
            ' version-dependent path.
            Return ResultCode.ErrorArgumentIsNull
        End If

        If basicDisplaySettingInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        '---------- 設定 ----------

        flagSuccess = SetBasicDisplaySettingData(basicDisplay)
        If flagSuccess = False Then
            Return ResultCode.ErrorSetAnyData
        End If

        '---------- フラッシュ ----------

        Try
            basicDisplaySettingInterface.Flush()
        Catch ex As Exception
            Return ResultCode.ErrorFlush
        End Try

        Return ResultCode.Success
    End Function

    '  (Remarks)
    '       * 表示関連の設定を行うことが出来る。
    '----------------------------------------------------------------------------------------''
    Private Function SetBasicDisplaySettingData(ByVal basicDisplay As BasicDisplaySetting) As Boolean
        ' All fifteen display and lock properties are attempted in turn, and a single failure
        ' makes the result False.
        Dim error_Flg As Boolean = False

        '----- Backlight
        Try
            basicDisplaySettingInterface.BacklightSetting = CType(basicDisplay.backlightSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try
        Try
            basicDisplaySettingInterface.BacklightLockSetting = CType(basicDisplay.backlightLockSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try

        '----- LED
        Try
            basicDisplaySettingInterface.LEDModeSetting = CType(basicDisplay.ledModeSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try
        Try
            basicDisplaySettingInterface.LEDModeLockSetting = CType(basicDisplay.ledModeLockSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try

        '----- Contrast
        Try
            ' ContrastSetting and BrightnessSetting are assigned without conversion. Their
            ' validity is decided by the device, through an exception.
            basicDisplaySettingInterface.ContrastSetting = basicDisplay.contrastSetting
        Catch ex As Exception
            error_Flg = True
        End Try
        Try
            basicDisplaySettingInterface.ContrastLockSetting = CType(basicDisplay.contrastLockSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try

        '----- DateFormat
        Try
            basicDisplaySettingInterface.DateFormatSetting = CType(basicDisplay.dateFormatSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try
        Try
            basicDisplaySettingInterface.DateFormatLockSetting = CType(basicDisplay.dateFormatLockSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try

        '----- TimeFormat
        Try
            basicDisplaySettingInterface.TimeFormatSetting = CType(basicDisplay.timeFormatSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try
        Try
            basicDisplaySettingInterface.TimeFormatLockSetting = CType(basicDisplay.timeFormatLockSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try

        '----- Language
        Try
            basicDisplaySettingInterface.LanguageSetting = CType(basicDisplay.language, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try
        Try
            basicDisplaySettingInterface.LanguageLockSetting = CType(basicDisplay.languageLockSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try

        '----- Lighting
        Try
            basicDisplaySettingInterface.LightingTimeSetting = CType(basicDisplay.lightingTimeSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try
        Try
            basicDisplaySettingInterface.LightingTimeLockSetting = CType(basicDisplay.lightingTimeLockSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try

        '----- DimLight
        Try
            basicDisplaySettingInterface.DimLightTimeSetting = CType(basicDisplay.dimLightSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try
        Try
            basicDisplaySettingInterface.DimLightTimeLockSetting = CType(basicDisplay.dimLightLockSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try

        '----- Brightness
        Try
            basicDisplaySettingInterface.BrightnessSetting = basicDisplay.brightnessSetting
        Catch ex As Exception
            error_Flg = True
        End Try
        Try
            basicDisplaySettingInterface.BrightnessLockSetting = CType(basicDisplay.brightnessLockSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try

        If error_Flg = True Then
            Return False
        End If

        Return True
    End Function
#End Region

#Region "ResetBasicDisplaySetting"
    '----------------------------------------------------------------------------------------''
    '  (Summary)
    '      基本設定値（表示）のリセット
    '
    '  (Returns)
    '      ResultCode.Success         : 処理成功        実データ有
    '      ResultCode.ErrorNoData     : 処理失敗        実データ無(実態無)
    '      ResultCode.ResError        : リセットエラー発生
    '
    '  (Remarks)
    '      工場出荷時の値で設定する。
    '
    '----------------------------------------------------------------------------------------''
    Public Function ResetBasicDisplaySetting() As ResultCode

        ' The same guard-then-reset shape is used by every Reset method in this class.
        If basicDisplaySettingInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        '---------- リセット ----------

        Try
            basicDisplaySettingInterface.Reset()
        Catch ex As Exception
            Return ResultCode.ResError
        End Try

        Return ResultCode.Success
    End Function
#End Region

#End Region

#Region "Method | advanced_general_setting"

#Region "GetAdvancedGeneralSetting"
    '----------------------------------------------------------------------------------------''
    '  (Summary)
    '      拡張機能設定値（General）の取得
    '
    '  (Parameter)
    '      Out AdvancedGeneralSetting advancedGeneral   : 取得結果の保持先
    '
    '  (Returns)
    '      ResultCode.Success                 : 処理成功        実データ有
    '      ResultCode.ErrorNoData             : 処理成功        実データ無 
    '      ResultCode.ErrorGetAnyData         : 処理失敗        
    '
    '  (Remarks)
    '      現在の一般設定を取得する。
    '
    '----------------------------------------------------------------------------------------''
    Public Function GetAdvancedGeneralSetting(ByRef advancedGeneral As AdvancedGeneralSetting) As ResultCode
        ' The advanced general getter reads the beep event type, permissions and splash message. A
        ' failure partway through leaves the fields read so far in place and returns
        ' ErrorGetAnyData.
        advancedGeneral = Nothing

        If advancedGeneralSettingInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        Try
            advancedGeneral = New AdvancedGeneralSetting

            advancedGeneral.version = advancedGeneralSettingInterface.Version

            '----- Beep
            If (advancedGeneralSettingInterface.BeepEventTypeSetting = ODIDevice.ODI_UNSUPPORT_USHORT_VALUE) Then
                ' The device reports an unsupported beep event type with a sentinel value. That
                ' value is turned into BeepEventType.UnSupport here, and
                ' SetAdvancedGeneralSettingData turns it back.
                advancedGeneral.beepEventTypeSetting = BeepEventType.UnSupport
            Else
                advancedGeneral.beepEventTypeSetting = advancedGeneralSettingInterface.BeepEventTypeSetting
            End If
            advancedGeneral.beepEventTypeLockSetting = CType(advancedGeneralSettingInterface.BeepEventTypeLockSetting, LockSetting)

            '----- SlideSwitchGuide
            advancedGeneral.slideSwitchGuideSetting = CType(advancedGeneralSettingInterface.SlideSwitchGuideSetting, OnOffSetting)
            advancedGeneral.slideSwitchGuideLockSetting = CType(advancedGeneralSettingInterface.SlideSwitchGuideLockSetting, LockSetting)

            '----- RemovableMedia
            advancedGeneral.removableMediaSetting = CType(advancedGeneralSettingInterface.EnableRemovableMediaSetting, EnableSetting)
            advancedGeneral.removableMediaLockSetting = CType(advancedGeneralSettingInterface.EnableRemovableMediaLockSetting, LockSetting)

            '----- Permission
            advancedGeneral.permissionLockSetting = CType(advancedGeneralSettingInterface.PermissionLockSetting, LockSetting)
            advancedGeneral.fileDeletePermissionSetting = CType(advancedGeneralSettingInterface.FileDeletePermissionSetting, EditFlag)
            advancedGeneral.menuSetPermissionSetting = CType(advancedGeneralSettingInterface.MenuSetPermissionSetting, EditFlag)
            advancedGeneral.rewButtonPermissionSetting = CType(advancedGeneralSettingInterface.RewButtonPermissionSetting, EditFlag)

            '----- SplashMessage
            advancedGeneral.splashMessageSetting = CType(advancedGeneralSettingInterface.SplashMessageSetting, SplashMessage)
            advancedGeneral.splashMessageLockSetting = CType(advancedGeneralSettingInterface.SplashMessageLockSetting, LockSetting)

            ' SplashMessageSize is the capacity the device reports for the message.
            ' SetAdvancedGeneralSettingData reads it again from the device and uses it as the byte
            ' limit for the text.
            advancedGeneral.splashMessageSize = advancedGeneralSettingInterface.SplashMessageSize
            ' A Nothing message becomes an empty string, and any other message loses trailing
            ' whitespace, so the text read back can differ from the text written.
            If (Not advancedGeneralSettingInterface.SplashMessage Is Nothing) Then
                advancedGeneral.splashMessageStr = advancedGeneralSettingInterface.SplashMessage
                If (Not advancedGeneral.splashMessageStr Is Nothing) Then
                    advancedGeneral.splashMessageStr = advancedGeneral.splashMessageStr.TrimEnd()
                Else
                    advancedGeneral.splashMessageStr = ""
                End If
            Else
                advancedGeneral.splashMessageStr = ""
            End If

        Catch ex As Exception
            Return ResultCode.ErrorGetAnyData
        End Try

        Return ResultCode.Success
    End Function
#End Region

#Region "SetAdvancedGeneralSetting"
    '----------------------------------------------------------------------------------------''
    '  (Summary)
    '      拡張機能設定値（General）の設定
    '
    '  (Parameter)
    '      In  AdvancedGeneralSetting advancedGeneral     : 設定パラメータ
    '
    '  (Returns)
    '      ResultCode.Success               : 処理成功        実データ有
    '      ResultCode.ErrorNoData           : 処理失敗        実データ無(実態無)
    '      ResultCode.ErrorSetAnyData       : 処理失敗        設定エラー発生
    '      ResultCode.ErrorFlush            : 処理失敗        フラッシュエラー
    '      ResultCode.ErrorArgumentIsNull   : 引数エラー
    '
    '  (Remarks)
    '      拡張関連の設定を行うことが出来る。
    '      
    '----------------------------------------------------------------------------------------''
    Public Function SetAdvancedGeneralSetting(ByVal advancedGeneral As AdvancedGeneralSetting) As ResultCode
        Dim flagSuccess As Boolean = False

        If advancedGeneral Is Nothing Then
            ' The advanced general setter uses the same Set flow as the basic groups: argument
            ' check, interface check, write every field, and Flush only when all writes succeeded.
            Return ResultCode.ErrorArgumentIsNull
        End If

        If advancedGeneralSettingInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        '---------- 設定 ----------

        flagSuccess = SetAdvancedGeneralSettingData(advancedGeneral)
        If flagSuccess = False Then
            Return ResultCode.ErrorSetAnyData
        End If

        '---------- フラッシュ ----------

        Try
            advancedGeneralSettingInterface.Flush()
        Catch ex As Exception
            Return ResultCode.ErrorFlush
        End Try

        Return ResultCode.Success
    End Function

    '  (Remarks)
    '      拡張関連の設定を行うことが出来る。
    '----------------------------------------------------------------------------------------''
    Private Function SetAdvancedGeneralSettingData(ByVal advancedGeneral As AdvancedGeneralSetting) As Boolean
        ' sJIS holds the splash message encoded for the length check. splashMessageSize starts at
        ' 0, so if the device size cannot be read, any message that encodes to one or more bytes
        ' fails the check.
        Dim error_Flg As Boolean = False

        Dim sJIS As Byte()
        Dim splashMessageSize As UShort = 0

        '----- Beep
        Try
            ' BeepEventType.UnSupport is mapped back to the device sentinel. Any other value is
            ' assigned as it is.
            If advancedGeneral.beepEventTypeSetting = BeepEventType.UnSupport Then
                advancedGeneralSettingInterface.BeepEventTypeSetting = ODIDevice.ODI_UNSUPPORT_USHORT_VALUE
            Else
                advancedGeneralSettingInterface.BeepEventTypeSetting = advancedGeneral.beepEventTypeSetting
            End If
        Catch ex As Exception
            error_Flg = True
        End Try

        Try
            advancedGeneralSettingInterface.BeepEventTypeLockSetting = CType(advancedGeneral.beepEventTypeLockSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try

        '----- SlideSwitchGuide
        Try
            advancedGeneralSettingInterface.SlideSwitchGuideSetting = CType(advancedGeneral.slideSwitchGuideSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try
        Try
            advancedGeneralSettingInterface.SlideSwitchGuideLockSetting = CType(advancedGeneral.slideSwitchGuideLockSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try

        '----- RemovableMedia
        Try
            advancedGeneralSettingInterface.EnableRemovableMediaSetting = CType(advancedGeneral.removableMediaSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try
        Try
            advancedGeneralSettingInterface.EnableRemovableMediaLockSetting = CType(advancedGeneral.removableMediaLockSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try

        '----- Permission
        Try
            advancedGeneralSettingInterface.PermissionLockSetting = CType(advancedGeneral.permissionLockSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try
        Try
            advancedGeneralSettingInterface.FileDeletePermissionSetting = CType(advancedGeneral.fileDeletePermissionSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try
        Try
            advancedGeneralSettingInterface.MenuSetPermissionSetting = CType(advancedGeneral.menuSetPermissionSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try
        Try
            advancedGeneralSettingInterface.RewButtonPermissionSetting = CType(advancedGeneral.rewButtonPermissionSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try

        '----- SplashMessage
        Try
            advancedGeneralSettingInterface.SplashMessageSetting = CType(advancedGeneral.splashMessageSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try
        Try
            advancedGeneralSettingInterface.SplashMessageLockSetting = CType(advancedGeneral.splashMessageLockSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try
        Try
            ' The limit comes from the device on each call rather than from a constant.
            splashMessageSize = advancedGeneralSettingInterface.SplashMessageSize
        Catch ex As Exception
            error_Flg = True
        End Try
        ' The length is measured in bytes under the system default encoding, not in characters.
        ' For example, a 6-character message in which each character encodes to 2 bytes measures
        ' 12 and is rejected when the device reports 10.
        sJIS = System.Text.Encoding.Default.GetBytes(advancedGeneral.splashMessageStr)
        If (sJIS.Length > splashMessageSize) Then
            error_Flg = True
        Else
            Try
                ' The original string is written, not the encoded bytes. The encoding serves only
                ' for the length check.
                advancedGeneralSettingInterface.SplashMessage = advancedGeneral.splashMessageStr
            Catch ex As Exception
                error_Flg = True
            End Try
        End If

        If error_Flg = True Then
            Return False
        End If

        Return True
    End Function
#End Region

#Region "ResetAdvancedGeneralSetting"
    '----------------------------------------------------------------------------------------''
    '  (Summary)
    '      拡張機能設定値（General）のリセット
    '
    '  (Returns)
    '      ResultCode.Success         : 処理成功        実データ有
    '      ResultCode.ErrorNoData     : 処理失敗        実データ無(実態無)
    '      ResultCode.ResError        : リセットエラー発生
    '
    '  (Remarks)
    '      工場出荷時の値で設定する。
    '
    '----------------------------------------------------------------------------------------''
    Public Function ResetAdvancedGeneralSetting() As ResultCode

        If advancedGeneralSettingInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        '---------- リセット ----------

        Try
            advancedGeneralSettingInterface.Reset()
        Catch ex As Exception
            Return ResultCode.ResError
        End Try

        Return ResultCode.Success
    End Function
#End Region

#End Region

#Region "Method | advanced_display_setting"

#Region "GetAdvancedDisplaySetting"
    '----------------------------------------------------------------------------------------''
    '  (Summary)
    '      拡張機能設定（表示）の取得
    '
    '  (Parameter)
    '      Out AdvancedDisplaySetting advancedDisplay   : 取得結果の保持先
    '
    '  (Returns)
    '      ResultCode.Success                 : 処理成功        実データ有
    '      ResultCode.ErrorNoData             : 処理成功        実データ無 
    '      ResultCode.ErrorGetAnyData         : 処理失敗        
    '
    '  (Remarks)
    '      現在の拡張表示設定を取得する。
    '      
    '----------------------------------------------------------------------------------------''
    Public Function GetAdvancedDisplaySetting(ByRef advancedDisplay As AdvancedDisplaySetting) As ResultCode
        advancedDisplay = Nothing

        ' The advanced display getter reads three areas and their locks, using the same
        ' partial-object rule on failure as the other getters.
        If advancedDisplaySettingInterface Is Nothing Then Return ResultCode.ErrorNoData

        Try
            advancedDisplay = New AdvancedDisplaySetting

            advancedDisplay.version = advancedDisplaySettingInterface.Version

            '----- DisplayArea
            advancedDisplay.upperAreaSetting = CType(advancedDisplaySettingInterface.UpperAreaSetting, DisplayAreaSetting)
            ' Each area value is cast to DisplayAreaSetting without a check. The write path, not
            ' this read, enforces that areas are distinct.
            advancedDisplay.upperAreaLockSetting = CType(advancedDisplaySettingInterface.UpperAreaLockSetting, LockSetting)

            advancedDisplay.middleAreaSetting = CType(advancedDisplaySettingInterface.MiddleAreaSetting, DisplayAreaSetting)
            advancedDisplay.middleAreaLockSetting = CType(advancedDisplaySettingInterface.MiddleAreaLockSetting, LockSetting)

            advancedDisplay.lowerAreaSetting = CType(advancedDisplaySettingInterface.LowerAreaSetting, DisplayAreaSetting)
            advancedDisplay.lowerAreaLockSetting = CType(advancedDisplaySettingInterface.LowerAreaLockSetting, LockSetting)

        Catch ex As Exception
            Return ResultCode.ErrorGetAnyData
        End Try

        Return ResultCode.Success
    End Function
#End Region

#Region "SetAdvancedDisplaySetting"
    '----------------------------------------------------------------------------------------''
    '  (Summary)
    '      拡張機能設定値（表示）の設定
    '
    '  (Parameter)
    '      In  AdvancedDisplaySetting advancedDisplay   : 設定パラメータ
    '
    '  (Returns)
    '      ResultCode.Success               : 処理成功        実データ有
    '      ResultCode.ErrorNoData           : 処理失敗        実データ無(実態無)
    '      ResultCode.ErrorSetAnyData       : 処理失敗        設定エラー発生
    '      ResultCode.ErrorFlush            : 処理失敗        フラッシュエラー
    '      ResultCode.ErrorArgumentIsNull   : 引数エラー
    '
    '  (Remarks)
    '      拡張機能表示関連の設定を行うことが出来る。
    '
    '----------------------------------------------------------------------------------------''
    Public Function SetAdvancedDisplaySetting(ByVal advancedDisplay As AdvancedDisplaySetting) As ResultCode
        Dim flagSuccess As Boolean = False

        If advancedDisplay Is Nothing Then
            ' The write path taken through SetAdvancedDisplaySettingData depends on the version
            ' the device reports, but the public result codes are the same for both paths.
            Return ResultCode.ErrorArgumentIsNull
        End If

        If advancedDisplaySettingInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        '---------- 設定 ----------

        flagSuccess = SetAdvancedDisplaySettingData(advancedDisplay)
        If flagSuccess = False Then
            Return ResultCode.ErrorSetAnyData
        End If

        '---------- フラッシュ ----------

        Try
            advancedDisplaySettingInterface.Flush()
        Catch ex As Exception
            Return ResultCode.ErrorFlush
        End Try

        Return ResultCode.Success
    End Function

    '  (Remarks)
    '       * 拡張機能表示関連の設定を行うことが出来る。
    '----------------------------------------------------------------------------------------''
    Private Function SetAdvancedDisplaySettingData(ByVal advancedDisplay As AdvancedDisplaySetting) As Boolean
        ' The version starts at 300 so that a failed read falls into the branch for lower versions
        ' below.
        Dim version As UInteger = 300
        Dim error_Flg As Boolean = False


        ' A failed Version read is swallowed and is not counted as an error. Only the branch
        ' choice changes.
        Try
            version = advancedDisplaySettingInterface.Version
        Catch ex As Exception

        End Try

        error_Flg = False


        ' A version of 310 or higher takes the three-area path, which also writes the middle area
        ' and its lock. Anything lower, including the 300 default, takes the upper-and-lower path
        ' and never writes the middle area.
        If 310 <= version Then
            If SetAdvancedDisplayDataForDS7000(advancedDisplay) = False Then
                error_Flg = True
            End If
        Else
            If SetAdvancedDisplayDataForDS5000(advancedDisplay) = False Then
                error_Flg = True
            End If
        End If

        If error_Flg = True Then
            Return False
        End If

        Return True
    End Function


    ''' <summary>
    ''' This rejects any two equal areas that are not BLANK, then clears all three areas and writes
    ''' the new values. For example, upper 1, middle 2, lower 1 returns False at the
    ''' upper-equals-lower check, and nothing is written, not even the lock settings.
    ''' </summary>
    Private Function SetAdvancedDisplayDataForDS7000(ByVal advancedDisplay As AdvancedDisplaySetting) As Boolean

        ' Together, the two blocks catch every duplicate that involves a non-BLANK value. Upper is
        ' compared with middle and lower, and lower is compared with upper and middle. Two or
        ' three BLANK areas are allowed.
        If advancedDisplay.upperAreaSetting <> DisplayAreaSetting.BLANK Then
            If advancedDisplay.upperAreaSetting = advancedDisplay.middleAreaSetting Then
                Return False
            End If

            If advancedDisplay.upperAreaSetting = advancedDisplay.lowerAreaSetting Then
                Return False
            End If

        End If

        If advancedDisplay.lowerAreaSetting <> DisplayAreaSetting.BLANK Then
            If advancedDisplay.lowerAreaSetting = advancedDisplay.upperAreaSetting Then
                Return False
            End If

            If advancedDisplay.lowerAreaSetting = advancedDisplay.middleAreaSetting Then
                Return False
            End If
        End If

        Dim error_Flg As Boolean = False
        Dim ret As Boolean

        ' All three areas are cleared to BLANK before any new value is set. Each new value is
        ' therefore written while the other areas hold BLANK or values already checked as
        ' distinct, never a leftover value from before. The results of these three clears are
        ' ignored.
        SetAdvancedDisplaySettingUpperData(DisplayAreaSetting.BLANK)
        SetAdvancedDisplaySettingMiddleData(DisplayAreaSetting.BLANK)
        SetAdvancedDisplaySettingLowerData(DisplayAreaSetting.BLANK)

        '----- DisplayArea
        ret = SetAdvancedDisplaySettingUpperData(advancedDisplay.upperAreaSetting)
        ' A failure writing one area is recorded, and the remaining areas and locks are still
        ' attempted.
        If ret = False Then
            error_Flg = True
        End If

        ret = SetAdvancedDisplaySettingMiddleData(advancedDisplay.middleAreaSetting)
        If ret = False Then
            error_Flg = True
        End If

        ret = SetAdvancedDisplaySettingLowerData(advancedDisplay.lowerAreaSetting)
        If ret = False Then
            error_Flg = True
        End If

        ' The lock settings are written after the area values and do not depend on whether those
        ' writes succeeded.
        Try
            advancedDisplaySettingInterface.UpperAreaLockSetting = CType(advancedDisplay.upperAreaLockSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try

        Try
            advancedDisplaySettingInterface.MiddleAreaLockSetting = CType(advancedDisplay.middleAreaLockSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try

        Try
            advancedDisplaySettingInterface.LowerAreaLockSetting = CType(advancedDisplay.lowerAreaLockSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try

        If error_Flg = True Then
            Return False
        End If

        Return True
    End Function


    ''' <summary>
    ''' This handles only the upper and lower areas. It chooses the order of the two writes from the
    ''' device's current values, so that neither write sets an area to the value the other area
    ''' still holds.
    ''' </summary>
    Private Function SetAdvancedDisplayDataForDS5000(ByVal advancedDisplay As AdvancedDisplaySetting) As Boolean
        Dim error_Flg As Boolean = False

        ' Equal upper and lower values are refused outright, through the Else branch. No area is
        ' written in that case, though the lock settings below are still attempted.
        If (advancedDisplay.upperAreaSetting <> advancedDisplay.lowerAreaSetting) Then

            ' This branch is taken when the requested upper value is the one currently shown in
            ' the lower area, so lower has to change before upper can take that value.
            If (advancedDisplaySettingInterface.LowerAreaSetting = CType(advancedDisplay.upperAreaSetting, Byte)) Then
                If (advancedDisplaySettingInterface.UpperAreaSetting = CType(advancedDisplay.lowerAreaSetting, Byte)) Then
                    '上下の入れ替え
                    Dim iLoop As Integer

                    ' This is a full swap. The first value from 0 to 3 that matches neither
                    ' current area is written to lower as a placeholder. For example, with current
                    ' upper 1 and lower 2, and a request for upper 2 and lower 1, lower first
                    ' becomes 0, then upper becomes 2, then lower becomes 1.
                    For iLoop = 0 To 3
                        If ((CType(iLoop, Byte) <> advancedDisplaySettingInterface.UpperAreaSetting) AndAlso (CType(iLoop, Byte) <> advancedDisplaySettingInterface.LowerAreaSetting)) Then
                            SetAdvancedDisplaySettingLowerData(CType(iLoop, DisplayAreaSetting))
                            Exit For
                        End If
                    Next

                    ' Only these two final writes count toward the result. The placeholder write
                    ' above is not checked.
                    If SetAdvancedDisplaySettingUpperData(advancedDisplay.upperAreaSetting) = False Then
                        error_Flg = True
                    End If

                    If SetAdvancedDisplaySettingLowerData(advancedDisplay.lowerAreaSetting) = False Then
                        error_Flg = True
                    End If


                Else
                    '同範囲
                    If SetAdvancedDisplaySettingLowerData(advancedDisplay.lowerAreaSetting) = False Then
                        error_Flg = True
                    End If

                    ' Lower has already been written with its new value, which frees the old lower
                    ' value for upper. For example, with current upper 1 and lower 2, and a
                    ' request for upper 2 and lower 3, lower becomes 3 first, then upper becomes
                    ' 2.
                    If SetAdvancedDisplaySettingUpperData(advancedDisplay.upperAreaSetting) = False Then
                        error_Flg = True
                    End If

                End If
            ElseIf (advancedDisplaySettingInterface.UpperAreaSetting = CType(advancedDisplay.lowerAreaSetting, Byte)) Then
                '同範囲
                If SetAdvancedDisplaySettingUpperData(advancedDisplay.upperAreaSetting) = False Then
                    error_Flg = True
                End If

                ' Here the requested lower value is the one currently in upper, so upper is
                ' written first. For example, with current upper 1 and lower 2, and a request for
                ' upper 3 and lower 1, upper becomes 3, then lower becomes 1.
                If SetAdvancedDisplaySettingLowerData(advancedDisplay.lowerAreaSetting) = False Then
                    error_Flg = True
                End If

            Else

                ' Neither requested value collides with the other area's current value, so the
                ' write order does not matter.
                If SetAdvancedDisplaySettingUpperData(advancedDisplay.upperAreaSetting) = False Then
                    error_Flg = True
                End If

                If SetAdvancedDisplaySettingLowerData(advancedDisplay.lowerAreaSetting) = False Then
                    error_Flg = True
                End If

            End If

        Else
            ' Equal upper and lower requests end up here. The middle area is not involved on this
            ' path.
            error_Flg = True
        End If

        ' Both locks are written on every path through this method, including after a refused
        ' request.
        Try
            advancedDisplaySettingInterface.UpperAreaLockSetting = CType(advancedDisplay.upperAreaLockSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try

        Try
            advancedDisplaySettingInterface.LowerAreaLockSetting = CType(advancedDisplay.lowerAreaLockSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try

        If error_Flg = True Then
            Return False
        End If

        Return True

    End Function


    ''' <summary>
    ''' The three area writers below each turn a single property write into a Boolean. This lets the
    ''' ordering logic above decide whether to count or ignore each failure.
    ''' </summary>
    Private Function SetAdvancedDisplaySettingUpperData(ByVal upperAreaSetting As DisplayAreaSetting) As Boolean

        Try
            advancedDisplaySettingInterface.UpperAreaSetting = CType(upperAreaSetting, Byte)
        Catch ex As Exception
            Return False
        End Try

        Return True

    End Function


    Private Function SetAdvancedDisplaySettingLowerData(ByVal lowerAreaSetting As DisplayAreaSetting) As Boolean

        Try
            advancedDisplaySettingInterface.LowerAreaSetting = CType(lowerAreaSetting, Byte)
        Catch ex As Exception
            Return False
        End Try

        Return True

    End Function


    Private Function SetAdvancedDisplaySettingMiddleData(ByVal middleAreaSetting As DisplayAreaSetting) As Boolean

        Try
            advancedDisplaySettingInterface.MiddleAreaSetting = CType(middleAreaSetting, Byte)
        Catch ex As Exception
            Return False
        End Try

        Return True

    End Function
#End Region

#Region "ResetAdvancedDisplaySetting"
    '----------------------------------------------------------------------------------------''
    '  (Summary)
    '      拡張機能設定（表示）のリセット
    '
    '  (Returns)
    '      ResultCode.Success         : 処理成功        実データ有
    '      ResultCode.ErrorNoData     : 処理失敗        実データ無(実態無)
    '      ResultCode.ResError        : リセットエラー発生
    '
    '  (Remarks)
    '      工場出荷時の値で設定する。
    '
    '----------------------------------------------------------------------------------------''
    Public Function ResetAdvancedDisplaySetting() As ResultCode

        ' Resetting the advanced display restores all areas at once through the device. None of
        ' the ordering rules used by the setters apply here.
        If advancedDisplaySettingInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        '---------- リセット ----------

        Try
            advancedDisplaySettingInterface.Reset()
        Catch ex As Exception
            Return ResultCode.ResError
        End Try

        Return ResultCode.Success
    End Function

#End Region

#End Region

#Region "Method | security_setting"

#Region "GetSecuritySetting"
    '----------------------------------------------------------------------------------------''
    '  (Summary)
    '      セキュリティ設定（Security）の取得
    '
    '  (Parameter)
    '      Out SecuritySetting securityInfo   : 取得結果の保持先
    '
    '  (Returns)
    '      ResultCode.Success                : 処理成功        実データ有
    '      ResultCode.ErrorNoData            : 処理成功        実データ無
    '      ResultCode.ErrorGetAnyData        : 処理失敗        
    '
    '  (Remarks)
    '      現在のセキュリティ設定を取得する。
    '
    '----------------------------------------------------------------------------------------''
    Public Function GetSecuritySetting(ByRef securityInfo As SecuritySetting) As ResultCode
        ' The security getter reports settings only. PIN values are never read from the device.
        securityInfo = Nothing

        If securitySettingIngerface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        Try
            securityInfo = New SecuritySetting

            securityInfo.version = securitySettingIngerface.Version

            securityInfo.pinCodeLockSettng = CType(securitySettingIngerface.PINCodeLockSetting, LockSetting)

            ' The PIN fields are always returned empty. Passing this object back to
            ' SetSecuritySetting without changing it therefore skips the PIN change in SetPinCode,
            ' because that change requires both fields to be non-empty.
            securityInfo.pinCode = ""
            securityInfo.oldPinCode = ""

            securityInfo.authenticationLockSetting = CType(securitySettingIngerface.AuthenticationLockSetting, LockSetting)
            securityInfo.supportPINAuthentication = CType(securitySettingIngerface.SupportPINAuthentication, OnOffSetting)
            securityInfo.pinAuthenticationTiming = CType(securitySettingIngerface.PINAuthenticationTiming, Timing)
            securityInfo.pinAuthenticationCount = securitySettingIngerface.PINAuthenticationPermissionCount

            securityInfo.enableUINUnlock = CType(securitySettingIngerface.EnableUINUnlock, OnOffSetting)

        Catch ex As Exception
            Return ResultCode.ErrorGetAnyData
        End Try

        Return ResultCode.Success
    End Function
#End Region

#Region "SetSecuritySetting"
    '----------------------------------------------------------------------------------------''
    '  (Summary)
    '      セキュリティ設定（Security）の設定
    '
    '  (Parameter)
    '      In  SecuritySetting securityInfo   : 設定パラメータ
    '
    '  (Returns)
    '      ResultCode.Success               : 処理成功        実データ有
    '      ResultCode.ErrorNoData           : 処理失敗        実データ無(実態無)
    '      ResultCode.ErrorSetAnyData       : 処理失敗        設定エラー発生
    '      ResultCode.ErrorFlush            : 処理失敗        フラッシュエラー
    '      ResultCode.ErrorArgumentIsNull   : 引数エラー
    '
    '  (Remarks)
    '      セキュリティ関連の設定を行うことが出来る。
    '      
    '----------------------------------------------------------------------------------------''
    Public Function SetSecuritySetting(ByVal securityInfo As SecuritySetting) As ResultCode
        Dim flagSuccess As Boolean = False

        If securityInfo Is Nothing Then
            ' This setter writes and then flushes. SetSecuritySettingOnly below shares the same
            ' writes but skips this final Flush.
            Return ResultCode.ErrorArgumentIsNull
        End If

        If securitySettingIngerface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        '---------- 設定 ----------

        flagSuccess = SetSecuritySettingData(securityInfo)
        If flagSuccess = False Then
            Return ResultCode.ErrorSetAnyData
        End If

        '---------- フラッシュ ----------

        Try
            ' This Flush commits the security properties. A PIN change has already been flushed
            ' separately inside SetPinCode.
            securitySettingIngerface.Flush()
        Catch ex As Exception
            Return ResultCode.ErrorFlush
        End Try

        Return ResultCode.Success
    End Function
#End Region

#Region "SetSecuritySettingOnly"
    '----------------------------------------------------------------------------------------''
    '  (Summary)
    '      セキュリティ設定（Security）の設定、但し、フラッシュしない。
    '
    '  (Parameter)
    '      In  SecuritySetting securityInfo   : 設定パラメータ
    '
    '  (Returns)
    '      ResultCode.Success               : 処理成功        実データ有
    '      ResultCode.ErrorNoData           : 処理失敗        実データ無(実態無)
    '      ResultCode.ErrorSetAnyData       : 処理失敗        設定エラー発生
    '      ResultCode.ErrorArgumentIsNull   : 引数エラー
    '
    '  (Remarks)
    '      セキュリティ関連の設定を行うことが出来る。
    '      
    '----------------------------------------------------------------------------------------''
    Public Function SetSecuritySettingOnly(ByVal securityInfo As SecuritySetting) As ResultCode
        ' This differs from SetSecuritySetting only by the missing Flush of the security
        ' properties. Because SetSecuritySettingData calls SetPinCode, a PIN change with both
        ' codes supplied is still flushed here.
        Dim flagSuccess As Boolean = False

        If securityInfo Is Nothing Then
            Return ResultCode.ErrorArgumentIsNull
        End If

        If securitySettingIngerface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        '---------- 設定 ----------

        flagSuccess = SetSecuritySettingData(securityInfo)
        If flagSuccess = False Then
            Return ResultCode.ErrorSetAnyData
        End If

        Return ResultCode.Success
    End Function
#End Region

#Region "SetSecuritySettingData"
    '  (Remarks)
    '      セキュリティ関連の設定を行うことが出来る。
    '      
    '----------------------------------------------------------------------------------------''
    Private Function SetSecuritySettingData(ByVal securityInfo As SecuritySetting) As Boolean
        ' The PIN change runs between the lock setting and the authentication settings. It returns
        ' a ResultCode, which is folded into the same error flag.
        Dim error_Flg As Boolean = False

        Try
            securitySettingIngerface.PINCodeLockSetting = CType(securityInfo.pinCodeLockSettng, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try

        ' Set PinCode

        If (SetPinCode(securityInfo.oldPinCode, securityInfo.pinCode) <> ResultCode.Success) Then
            ' SetPinCode returns Success when either code is empty, so only a failed ChangePINCode
            ' or Flush sets the flag here.
            error_Flg = True
        End If

        Try
            securitySettingIngerface.AuthenticationLockSetting = CType(securityInfo.authenticationLockSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try

        Try
            securitySettingIngerface.SupportPINAuthentication = CType(securityInfo.supportPINAuthentication, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try

        Try
            securitySettingIngerface.PINAuthenticationTiming = CType(securityInfo.pinAuthenticationTiming, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try

        Try
            securitySettingIngerface.PINAuthenticationPermissionCount = securityInfo.pinAuthenticationCount
        Catch ex As Exception
            error_Flg = True
        End Try

        Try
            securitySettingIngerface.EnableUINUnlock = CType(securityInfo.enableUINUnlock, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try

        If error_Flg = True Then
            Return False
        End If

        Return True
    End Function
#End Region

#Region "SetPinCode"
    '----------------------------------------------------------------------------------------''
    '  (Summary)
    '      PIN変更
    '
    '  (Parameter)
    '      In String           oldPinCode : 旧PINCode
    '      In String           newPinCode : 新PINCode
    '
    '  (Returns)
    '      ResultCode.Success           : 処理成功        実データ有
    '      ResultCode.ErrorNoData       : 処理失敗        実データ無(実態無)
    '      ResultCode.ResError          : PINCodeの変更エラー発生
    '
    '  (Remarks)
    '      PINCode
    '----------------------------------------------------------------------------------------''
    Public Function SetPinCode(ByVal oldPinCode As String, ByVal newPinCode As String) As ResultCode

        ' SetPinCode is public, so it can be called without a full SecuritySetting. It still needs
        ' the security interface to be present.
        If securitySettingIngerface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        Try
            ' An empty old code or an empty new code skips the change, and the method still
            ' returns Success. A Nothing string also compares equal to "" in Visual Basic, so it
            ' is treated the same way.
            If ((oldPinCode <> "") AndAlso (newPinCode <> "")) Then
                securitySettingIngerface.ChangePINCode(oldPinCode, newPinCode)
                ' Flushing right after the change commits the PIN independently of whatever the
                ' calling method later does with the other security properties.
                securitySettingIngerface.Flush()
            End If
        Catch ex As Exception
            Return ResultCode.ResError
        End Try

        Return ResultCode.Success
    End Function
#End Region

#Region "ResetSecuritySetting"
    '----------------------------------------------------------------------------------------''
    '  (Summary)
    '      セキュリティー設定（Security）のリセット
    '
    '  (Returns)
    '      ResultCode.Success         : 処理成功        実データ有
    '      ResultCode.ErrorNoData     : 処理失敗        実データ無(実態無)
    '      ResultCode.ResError        : リセットエラー発生
    '
    '  (Remarks)
    '      工場出荷時の値で設定する。
    '      PINコードは削除される。
    '
    '----------------------------------------------------------------------------------------''
    Public Function ResetSecuritySetting() As ResultCode

        ' The security reset goes straight to the device, with no PIN handling on this side.
        If securitySettingIngerface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        '---------- リセット ----------

        Try
            securitySettingIngerface.Reset()
        Catch ex As Exception
            Return ResultCode.ResError
        End Try

        Return ResultCode.Success
    End Function
#End Region

#End Region

#Region "Method | dictation_setting"

#Region "GetDictationSetting"
    '----------------------------------------------------------------------------------------''
    '  (Summary)
    '      ディクテーション設定（Dictation）の取得
    '
    '  (Parameter)
    '      Out DictationSetting dictationInfo : 取得結果の保持先
    '
    '  (Returns)
    '      ResultCode.Success                : 処理成功        実データ有
    '      ResultCode.ErrorNoData            : 処理成功        実データ無
    '      ResultCode.ErrorGetAnyData        : 処理失敗 
    '
    '  (Remarks)
    '      現在のディクテーション設定を取得する。
    '
    '----------------------------------------------------------------------------------------''
    Public Function GetDictationSetting(ByRef dictationInfo As Velvavan.Libraries.Minoza.DictationSetting) As ResultCode
        ' The type is written with its full namespace qualification wherever DictationSetting is
        ' used in this class.
        dictationInfo = Nothing

        If dictationSettingInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        Try
            dictationInfo = New Velvavan.Libraries.Minoza.DictationSetting

            dictationInfo.version = dictationSettingInterface.Version

            dictationInfo.dssModeSetting = CType(dictationSettingInterface.DSSModeSetting, DSSMode)
            dictationInfo.dssModeLockSetting = CType(dictationSettingInterface.DSSModeLockSetting, LockSetting)

            dictationInfo.recordingModeSetting = CType(dictationSettingInterface.RecordingModeSetting, RecFunction)
            dictationInfo.recordingModeLockSetting = CType(dictationSettingInterface.RecordingModeLockSetting, LockSetting)

            dictationInfo.downloadFileSetting = CType(dictationSettingInterface.DownloadFileSetting, DownloadSetting)
            dictationInfo.downloadFileLockSetting = CType(dictationSettingInterface.DownloadFileLockSetting, LockSetting)

        Catch ex As Exception
            Return ResultCode.ErrorGetAnyData
        End Try

        Return ResultCode.Success

    End Function
#End Region

#Region "SetDictationSetting"
    '----------------------------------------------------------------------------------------''
    '  (Summary)
    '      ディクテーション設定（Dictation）の設定
    '
    '  (Parameter)
    '      In  DictationSetting dictationInfo : 設定パラメータ
    '
    '  (Returns)
    '      ResultCode.Success               : 処理成功        実データ有
    '      ResultCode.ErrorNoData           : 処理失敗        実データ無(実態無)
    '      ResultCode.ErrorSetAnyData       : 処理失敗        設定エラー発生
    '      ResultCode.ErrorFlush            : 処理失敗        フラッシュエラー
    '      ResultCode.ErrorArgumentIsNull   : 引数エラー
    '
    '  (Remarks)
    '      ディクテーション設定を行うことが出来る。
    '      
    '----------------------------------------------------------------------------------------''
    Public Function SetDictationSetting(ByVal dictationInfo As Velvavan.Libraries.Minoza.DictationSetting) As ResultCode
        Dim flagSuccess As Boolean = False

        If dictationInfo Is Nothing Then
            ' The dictation setter uses the standard Set flow, with no event and no version check.
            Return ResultCode.ErrorArgumentIsNull
        End If

        If dictationSettingInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        '---------- 設定 ----------

        flagSuccess = SetDictationSettingData(dictationInfo)
        If flagSuccess = False Then
            Return ResultCode.ErrorSetAnyData
        End If

        '---------- フラッシュ ----------

        Try
            dictationSettingInterface.Flush()
        Catch ex As Exception
            Return ResultCode.ErrorFlush
        End Try

        Return ResultCode.Success
    End Function
    '  (Remarks)
    '      ディクテーション設定を行うことが出来る。
    '      
    '----------------------------------------------------------------------------------------''
    Private Function SetDictationSettingData(ByVal dictationInfo As Velvavan.Libraries.Minoza.DictationSetting) As Boolean
        ' Three settings are written, each paired with its lock, and every pair is attempted
        ' regardless of earlier failures.
        Dim error_Flg As Boolean = False

        Try
            dictationSettingInterface.DSSModeSetting = CType(dictationInfo.dssModeSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try

        Try
            dictationSettingInterface.DSSModeLockSetting = CType(dictationInfo.dssModeLockSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try

        Try
            dictationSettingInterface.RecordingModeSetting = CType(dictationInfo.recordingModeSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try

        Try
            dictationSettingInterface.RecordingModeLockSetting = CType(dictationInfo.recordingModeLockSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try

        Try
            dictationSettingInterface.DownloadFileSetting = CType(dictationInfo.downloadFileSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try

        Try
            dictationSettingInterface.DownloadFileLockSetting = CType(dictationInfo.downloadFileLockSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try

        If error_Flg = True Then
            Return False
        End If

        Return True
    End Function
#End Region

#Region "ResetDictationSetting"
    '----------------------------------------------------------------------------------------''
    '  (Summary)
    '      ディクテーション設定（Dictation）のリセット
    '
    '  (Returns)
    '      ResultCode.Success         : 処理成功        実データ有
    '      ResultCode.ErrorNoData     : 処理失敗        実データ無(実態無)
    '      ResultCode.ResError        : リセットエラー発生
    '
    '  (Remarks)
    '      工場出荷時の値で設定する。
    '
    '----------------------------------------------------------------------------------------''
    Public Function ResetDictationSetting() As ResultCode

        ' A failed reset returns ResError, the same code that every other Reset method in this
        ' class uses.
        If dictationSettingInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        ' ---- リセット -----------------------

        Try
            dictationSettingInterface.Reset()
        Catch ex As Exception
            Return ResultCode.ResError
        End Try

        Return ResultCode.Success
    End Function
#End Region

#End Region

#Region "Method | work_type_setting"

#Region "GetWorkTypeList"
    '----------------------------------------------------------------------------------------''
    '  (Summary)
    '      ワークタイプリスト（WorkType）の取得
    '
    '  (Parameter)
    '      Out WorkTypeList workTypeInfo : 取得結果の保持先
    '
    '  (Returns)
    '      ResultCode.Success                : 処理成功        実データ有
    '      ResultCode.ErrorNoData            : 処理成功        実データ無
    '      ResultCode.ErrorGetAnyData        : 処理失敗        
    '
    '  (Remarks)
    '      現在のワークタイプリストを取得する。
    '
    '----------------------------------------------------------------------------------------''
    Public Function GetWorkTypeList(ByRef workTypeInfo As WorkTypeList) As ResultCode
        ' Unlike the single-block getters, this one reads the header, names, barcodes and option
        ' items in separate steps. A failure in one step is flagged without skipping the others,
        ' and the arrays always receive whatever was collected.
        workTypeInfo = Nothing

        If (worktypeListInterface Is Nothing) Then
            Return ResultCode.ErrorNoData
        End If

        Dim error_Flg As Boolean = False

        ' The object is created outside any Try, before the header is read. It is therefore never
        ' Nothing after the guard, even when every read fails.
        workTypeInfo = New WorkTypeList

        '----- WorkType
        Try
            workTypeInfo.version = worktypeListInterface.Version

            workTypeInfo.promptSetting = CType(worktypeListInterface.Prompt, OnOffSetting)
            workTypeInfo.promptLockSetting = CType(worktypeListInterface.PromptLock, LockSetting)

            workTypeInfo.maxWorkTypeList = worktypeListInterface.NumOfMaxWorktypeList
            workTypeInfo.workTypeListEntry = worktypeListInterface.NumOfWorktypeListEntry
            workTypeInfo.activeWorkTypeList = worktypeListInterface.ActiveWorktypeList

            workTypeInfo.workTypeLockSetting = CType(worktypeListInterface.WorktypeLockSetting, LockSetting)


        Catch ex As Exception
            ' If the header read fails, maxWorkTypeList keeps whatever value it had, and the loops
            ' below use that value as their bound.
            error_Flg = True
        End Try

        '---- Name -----------------
        Dim nameList As New List(Of String)
        Dim workTypeName As String
        Dim workTypeNameError As Exception
        Try
            Dim i As UShort
            ' The device reports the maximum list size, and each slot up to that size is read, not
            ' only the active entries. For example, with a maximum of 10 and 3 entries in use, ten
            ' names are read. Nothing becomes "" and trailing whitespace is trimmed.
            For i = 0 To workTypeInfo.maxWorkTypeList - 1
                workTypeName = worktypeListInterface.WorkTypeName(i)
                If workTypeName Is Nothing Then
                    workTypeName = ""
                End If
                workTypeName = workTypeName.TrimEnd()
                nameList.Add(workTypeName)
            Next
        Catch ex As Exception
            workTypeNameError = ex
            error_Flg = True
        End Try
        ' The array is assigned even after a failure, so it can be shorter than maxWorkTypeList,
        ' ending at the slot whose read failed.
        workTypeInfo.workTypeNameList = nameList.ToArray

        '---- Barcode -----------------
        Dim barcodeList As New List(Of BarcodeOption)
        Dim barcode As BarcodeOption
        Dim barcodeError As Exception
        Try
            Dim i As UShort
            For i = 0 To workTypeInfo.maxWorkTypeList - 1
                barcode = CType(worktypeListInterface.BarcodeOption(i), BarcodeOption)
                barcodeList.Add(barcode)
            Next
        Catch ex As Exception
            barcodeError = ex
            error_Flg = True
        End Try
        workTypeInfo.barcodeOptionList = barcodeList.ToArray

        '---- OptionItem -----------------
        Dim optionItemDataList As List(Of OptionItemData) = Nothing
        ' The call assigns optionItemDataList before any early return, so the ToArray below always
        ' has a list to work on.
        Dim getOptionItemData As Boolean = Me.GetOptionItemData(optionItemDataList, workTypeInfo.maxWorkTypeList)
        If getOptionItemData = False Then
            error_Flg = True
        End If
        ' The returned list holds the worktypes completed before any failure, one OptionItemData
        ' for each.
        workTypeInfo.optionItemDataList = optionItemDataList.ToArray

        If error_Flg = True Then
            Return ResultCode.ErrorGetAnyData
        End If

        Return ResultCode.Success
    End Function

    ''' <summary>
    ''' This reads WORKTYPE_LIST_OPTIONITEM_COUNT option items for each worktype slot. Each label
    ''' and default string gets the same Nothing-to-empty conversion and trailing trim as the names.
    ''' </summary>
    Private Function GetOptionItemData(ByRef optionItemDataList As List(Of OptionItemData), ByVal maxWorkTypeList As UShort) As Boolean
        optionItemDataList = New List(Of OptionItemData)

        If (worktypeListInterface Is Nothing) Then
            Return False
        End If

        Dim error_Flg As Boolean = False

        '---- OptionItem -----------------
        Dim wtIndex As UShort
        Dim labelIndex As UShort
        Dim optionItemdata As OptionItemData

        Try
            ' One Try covers both loops. The first failing read abandons the current worktype,
            ' which is never added to the list, and all later worktypes.
            For wtIndex = 0 To maxWorkTypeList - 1

                optionItemdata = New OptionItemData
                For labelIndex = 0 To WORKTYPE_LIST_OPTIONITEM_COUNT - 1
                    ' This loop writes by index into the arrays of the new OptionItemData, so
                    ' those arrays must hold at least WORKTYPE_LIST_OPTIONITEM_COUNT elements. If
                    ' one is shorter, the index error is caught and handled like a device failure.
                    optionItemdata.labelList(labelIndex) = worktypeListInterface.OptionItemLabelName(wtIndex, labelIndex)
                    If (optionItemdata.labelList(labelIndex) Is Nothing) Then
                        optionItemdata.labelList(labelIndex) = ""
                    End If
                    optionItemdata.labelList(labelIndex) = optionItemdata.labelList(labelIndex).TrimEnd()
                    optionItemdata.inputList(labelIndex) = CType(worktypeListInterface.OptionItemInput(wtIndex, labelIndex), OnOffSetting)
                    optionItemdata.inputButtonDefaultList(labelIndex) = CType(worktypeListInterface.OptionItemInputButtonDefault(wtIndex, labelIndex), InputButtonDefault)
                    optionItemdata.barcordStartDigitsList(labelIndex) = worktypeListInterface.OptionItemBarcordeStartDigits(wtIndex, labelIndex)
                    optionItemdata.barcordStopDigitsList(labelIndex) = worktypeListInterface.OptionItemBarcordeStopDigits(wtIndex, labelIndex)

                    ' Default strings are normalized the same way as labels. SetOptionItemData
                    ' measures them in encoded bytes against
                    ' WORKTYPE_LIST_OPTIONITEM_DEFAULT_MAX_LEN.
                    optionItemdata.defaultList(labelIndex) = worktypeListInterface.OptionItemDefault(wtIndex, labelIndex)
                    If (optionItemdata.defaultList(labelIndex) Is Nothing) Then
                        optionItemdata.defaultList(labelIndex) = ""
                    End If
                    optionItemdata.defaultList(labelIndex) = optionItemdata.defaultList(labelIndex).TrimEnd()
                Next labelIndex

                optionItemDataList.Add(optionItemdata)
            Next wtIndex

        Catch ex As Exception
            error_Flg = True
        End Try

        If error_Flg = True Then
            Return False
        End If

        Return True

    End Function


#End Region

#Region "SetWorkTypeList"
    '----------------------------------------------------------------------------------------''
    '  (Summary)
    '      ワークタイプリスト（WorkType）の設定
    '
    '  (Parameter)
    '      In  WorkTypeList workTypeInfo   : 設定パラメータ
    '
    '  (Returns)
    '      ResultCode.Success               : 処理成功        実データ有
    '      ResultCode.ErrorNoData           : 処理失敗        実データ無(実態無)
    '      ResultCode.ErrorSetAnyData       : 処理失敗        設定エラー発生
    '      ResultCode.ErrorFlush            : 処理失敗        フラッシュエラー
    '      ResultCode.ErrorArgumentIsNull   : 引数エラー
    '
    '  (Remarks)
    '      ワークタイプ関連の設定を行うことが出来る。
    '      
    '----------------------------------------------------------------------------------------''
    Public Function SetWorkTypeList(ByVal workTypeInfo As WorkTypeList) As ResultCode
        Dim flagSuccess As Boolean = False

        If workTypeInfo Is Nothing Then
            ' The worktype list uses the standard Set flow. SetWorkTypeListData may change the
            ' caller's object, because it clamps workTypeListEntry to the device maximum.
            Return ResultCode.ErrorArgumentIsNull
        End If

        If (worktypeListInterface Is Nothing) Then
            Return ResultCode.ErrorNoData
        End If

        '---------- 設定 ----------

        flagSuccess = SetWorkTypeListData(workTypeInfo)
        If flagSuccess = False Then
            Return ResultCode.ErrorSetAnyData
        End If

        '---------- フラッシュ ----------

        Try
            worktypeListInterface.Flush()
        Catch ex As Exception
            Return ResultCode.ErrorFlush
        End Try

        Return ResultCode.Success
    End Function

    '  (Remarks)
    '      ワークタイプ関連の設定を行うことが出来る。
    '      
    '----------------------------------------------------------------------------------------''
    Private Function SetWorkTypeListData(ByVal workTypeInfo As WorkTypeList) As Boolean
        ' The device maximum drives all the bounds below. It is read outside any Try, so a failure
        ' here reaches the caller as an exception, not as a False result.
        Dim error_Flg As Boolean = False
        Dim i As UShort = 0
        Dim maxWorkTypeListEntry As UShort = 0

        maxWorkTypeListEntry = worktypeListInterface.NumOfMaxWorktypeList

        '----------- 共通設定
        Try
            worktypeListInterface.Prompt = CType(workTypeInfo.promptSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try
        Try
            worktypeListInterface.PromptLock = CType(workTypeInfo.promptLockSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try
        Try
            worktypeListInterface.WorktypeLockSetting = CType(workTypeInfo.workTypeLockSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try

        '----------- 名前
        If (workTypeInfo.workTypeNameList.Length > maxWorkTypeListEntry) Then
            ' An array longer than the device maximum is flagged, but it is not refused. The loop
            ' below still writes the names it can.
            error_Flg = True
        End If
        Try
            i = 0
            ' Names are written only up to the requested entry count or the array length,
            ' whichever is smaller. Slots after that keep their previous names on the device.
            While (i < workTypeInfo.workTypeListEntry) AndAlso (i < workTypeInfo.workTypeNameList.Length)
                Dim sJIS As Byte()
                ' Names are measured in encoded bytes. For example, 9 characters that encode to 2
                ' bytes each measure 18, which exceeds the limit of 16, so that name is skipped
                ' and flagged while later names are still written.
                sJIS = System.Text.Encoding.Default.GetBytes(workTypeInfo.workTypeNameList(i))
                If (sJIS.Length > WORKTYPE_NAME_MAX_LEN) Then
                    error_Flg = True
                Else
                    worktypeListInterface.WorkTypeName(i) = workTypeInfo.workTypeNameList(i)
                End If
                i = CUShort(i + 1)
            End While
        Catch ex As Exception
            error_Flg = True
        End Try

        ' This check runs after the name loop, which therefore used the unclamped count. For
        ' example, a request for 12 entries against a maximum of 10 writes 10 as the count, flags
        ' an error, and leaves 10 in the caller's object, because the object is shared by
        ' reference.
        If (workTypeInfo.workTypeListEntry > maxWorkTypeListEntry) Then
            error_Flg = True
            workTypeInfo.workTypeListEntry = maxWorkTypeListEntry
        End If
        Try
            worktypeListInterface.NumOfWorktypeListEntry = workTypeInfo.workTypeListEntry
        Catch ex As Exception
            error_Flg = True
        End Try

        ' The active worktype index is passed through without a range check on this side.
        Try
            worktypeListInterface.ActiveWorktypeList = workTypeInfo.activeWorkTypeList
        Catch ex As Exception
            error_Flg = True
        End Try

        '----------- バーコード
        If (workTypeInfo.barcodeOptionList.Length > maxWorkTypeListEntry) Then
            error_Flg = True
        End If

        Try
            i = 0
            ' Barcode options are bounded by the device maximum, not by the entry count, so every
            ' slot up to the maximum can be written.
            While (i < maxWorkTypeListEntry) AndAlso (i < workTypeInfo.barcodeOptionList.Length)
                worktypeListInterface.BarcodeOption(i) = CType(workTypeInfo.barcodeOptionList(i), Byte)
                i = CUShort(i + 1)
            End While
        Catch ex As Exception
            error_Flg = True
        End Try

        '----------- オプションアイテム
        Dim optionItemError As Boolean = SetOptionItemData(workTypeInfo, maxWorkTypeListEntry)
        ' SetOptionItemData returns True when something failed, which is the opposite of the other
        ' helpers' convention. That is why True is compared here.
        If optionItemError = True Then
            error_Flg = True
        End If

        If error_Flg = True Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' True means an error occurred. A Nothing workTypeInfo or interface returns False, while a
    ''' Nothing option list returns True, and the caller treats that True as an error.
    ''' </summary>
    Private Function SetOptionItemData(ByVal workTypeInfo As WorkTypeList, ByVal maxWorkTypeList As UShort) As Boolean
        If workTypeInfo Is Nothing Then
            Return False
        End If

        If worktypeListInterface Is Nothing Then
            Return False
        End If

        If workTypeInfo.optionItemDataList Is Nothing Then
            Return True
        End If

        '----------- オプションアイテム
        Dim error_Flg As Boolean = False
        ' A longer list is flagged, and the loop below still processes only the first
        ' maxWorkTypeList entries.
        If workTypeInfo.optionItemDataList.Length > maxWorkTypeList Then
            error_Flg = True
        End If

        ' -- WorkType
        Dim workType_loop As UShort = 0
        ' A Nothing element is skipped without being flagged, so that worktype's option items on
        ' the device are left unchanged.
        While (workType_loop < maxWorkTypeList) AndAlso (workType_loop < workTypeInfo.optionItemDataList.Length)
            Dim optionItemdata As OptionItemData = workTypeInfo.optionItemDataList(workType_loop)
            If optionItemdata Is Nothing Then
                'ignore
            Else

                ' An array longer than WORKTYPE_LIST_OPTIONITEM_COUNT is flagged, but its first
                ' ten elements are still written below. A shorter array causes an index error
                ' inside the loop, which is caught and ends that worktype's label loop.
                If (optionItemdata.labelList.Length > WORKTYPE_LIST_OPTIONITEM_COUNT) _
         OrElse (optionItemdata.inputList.Length > WORKTYPE_LIST_OPTIONITEM_COUNT) _
         OrElse (optionItemdata.inputButtonDefaultList.Length > WORKTYPE_LIST_OPTIONITEM_COUNT) _
         OrElse (optionItemdata.barcordStartDigitsList.Length > WORKTYPE_LIST_OPTIONITEM_COUNT) _
         OrElse (optionItemdata.barcordStopDigitsList.Length > WORKTYPE_LIST_OPTIONITEM_COUNT) _
         OrElse (optionItemdata.defaultList.Length > WORKTYPE_LIST_OPTIONITEM_COUNT) Then
                    error_Flg = True
                End If

                ' -- Label
                Try

                    Dim labelIndex As UShort = 0
                    ' The loop always covers all ten label positions, whatever the array lengths
                    ' are.
                    While (labelIndex <= WORKTYPE_LIST_OPTIONITEM_COUNT - 1)
                        ' A label with zero length marks an unused item, so none of its fields are
                        ' written and the device keeps the old values. A Nothing label throws here
                        ' and abandons the rest of this worktype.
                        If (optionItemdata.labelList(labelIndex).Length <> 0) Then

                            worktypeListInterface.OptionItemLabelName(workType_loop, labelIndex) = optionItemdata.labelList(labelIndex)
                            worktypeListInterface.OptionItemInput(workType_loop, labelIndex) = CType(optionItemdata.inputList(labelIndex), Byte)
                            worktypeListInterface.OptionItemInputButtonDefault(workType_loop, labelIndex) = CType(optionItemdata.inputButtonDefaultList(labelIndex), Byte)
                            worktypeListInterface.OptionItemBarcordeStartDigits(workType_loop, labelIndex) = optionItemdata.barcordStartDigitsList(labelIndex)
                            worktypeListInterface.OptionItemBarcordeStopDigits(workType_loop, labelIndex) = optionItemdata.barcordStopDigitsList(labelIndex)


                            ' The default text is checked last. Its label, input and barcode
                            ' fields have already been written even if the default is then
                            ' rejected for exceeding 20 bytes.
                            Dim sJIS As Byte() = System.Text.Encoding.Default.GetBytes(optionItemdata.defaultList(labelIndex))
                            If (sJIS.Length > WORKTYPE_LIST_OPTIONITEM_DEFAULT_MAX_LEN) Then
                                error_Flg = True
                            Else
                                worktypeListInterface.OptionItemDefault(workType_loop, labelIndex) = optionItemdata.defaultList(labelIndex)
                            End If
                        End If
                        labelIndex = CUShort(labelIndex + 1)
                    End While

                Catch ex As Exception
                    error_Flg = True
                End Try
            End If

            workType_loop = CUShort(workType_loop + 1)
        End While

        ' The flag is returned without being inverted, which is how True comes to mean failure for
        ' the caller.
        Return error_Flg
    End Function
#End Region

#Region "ResetWorkTypeList"
    '----------------------------------------------------------------------------------------''
    '  (Summary)
    '      ワークタイプリスト（WorkType）のリセット
    '
    '  (Returns)
    '      ResultCode.Success         : 処理成功        実データ有
    '      ResultCode.ErrorNoData     : 処理失敗        実データ無(実態無)
    '      ResultCode.ResError        : リセットエラー発生
    '
    '  (Remarks)
    '      工場出荷時の値で設定する。
    '
    '----------------------------------------------------------------------------------------''
    Public Function ResetWorkTypeList() As ResultCode

        ' The worktype reset does not involve the list sizes used by the getters and setters.
        If worktypeListInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        '---------- リセット ----------

        Try
            worktypeListInterface.Reset()
        Catch ex As Exception
            Return ResultCode.ResError
        End Try

        Return ResultCode.Success

    End Function
#End Region

#End Region

#Region "Method | authorID_setting"

#Region "GetAuthorProfileList"
    '----------------------------------------------------------------------------------------''
    '  (Summary)
    '      AuthorIDリスト（AuthorID）の取得
    '
    '  (Parameter)
    '      Out AuthorProfileList authorProfileInfo : 取得結果の保持先
    '
    '  (Returns)
    '      ResultCode.Success                : 処理成功        実データ有
    '      ResultCode.ErrorNoData            : 処理成功        実データ無
    '      ResultCode.ErrorGetAnyData        : 処理失敗        
    '
    '  (Remarks)
    '      現在のAuthorIDリストを取得する。
    '
    '----------------------------------------------------------------------------------------''
    Public Function GetAuthorProfileList(ByRef authorProfileInfo As AuthorProfileList) As ResultCode
        ' The author list getter reads a header block, then the author IDs, then the priority
        ' levels, each in its own Try, with the same partial-result rules as GetWorkTypeList.
        authorProfileInfo = Nothing

        If authorProfileListInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        Dim error_Flg As Boolean = False
        Dim i As UShort = 0

        Try
            authorProfileInfo = New AuthorProfileList

            authorProfileInfo.version = authorProfileListInterface.Version

            authorProfileInfo.promptSetting = CType(authorProfileListInterface.PromptSetting, OnOffSetting)
            authorProfileInfo.promptLockSetting = CType(authorProfileListInterface.PromptLockSetting, LockSetting)

            authorProfileInfo.numOfMaxAuthorProfileList = authorProfileListInterface.NumOfMaxAuthorProfileList
            authorProfileInfo.numOfAuthorProfileList = authorProfileListInterface.NumOfAuthorProfileListEntry
            authorProfileInfo.activeAuthorProfileList = authorProfileListInterface.ActiveAuthorProfileListEntry

            authorProfileInfo.authorProfileLockSetting = CType(authorProfileListInterface.AuthorProfileLockSetting, LockSetting)

        Catch ex As Exception
            error_Flg = True
        End Try

        ' -- AuthorID
        Dim authorIDList As New List(Of String)
        Dim authorID As String
        Dim authorIDError As Exception
        Try
            ' Every slot up to the reported maximum is read, not only the used entries. Nothing
            ' becomes "" and trailing whitespace is trimmed. If authorProfileInfo itself was never
            ' created, the loop fails at once and the flag is set.
            For i = 0 To authorProfileInfo.numOfMaxAuthorProfileList - 1
                authorID = authorProfileListInterface.AuthorID(i)
                If authorID Is Nothing Then
                    authorID = ""
                End If
                authorID = authorID.TrimEnd()
                authorIDList.Add(authorID)
            Next
        Catch ex As Exception
            authorIDError = ex
            error_Flg = True
        End Try
        ' The array is assigned even after a failed read, so it may hold fewer than
        ' numOfMaxAuthorProfileList IDs.
        authorProfileInfo.authorIDList = authorIDList.ToArray

        ' -- PriorityLevel
        Dim priorityLevelList As New List(Of Byte)
        Dim priorityLevel As Byte
        Dim priorityLevelError As Exception
        Try
            For i = 0 To authorProfileInfo.numOfMaxAuthorProfileList - 1
                priorityLevel = authorProfileListInterface.PriorityLevel(i)
                priorityLevelList.Add(priorityLevel)
            Next
        Catch ex As Exception
            priorityLevelError = ex
            error_Flg = True
        End Try
        authorProfileInfo.priorityLevelList = priorityLevelList.ToArray

        If error_Flg = True Then
            Return ResultCode.ErrorGetAnyData
        End If

        Return ResultCode.Success
    End Function
#End Region

#Region "SetAuthorProfileList"
    '----------------------------------------------------------------------------------------''
    '  (Summary)
    '      AuthorIDリスト（AuthorID）の設定
    '
    '  (Parameter)
    '      In  AuthorProfileList authorProfileInfo   : 設定パラメータ
    '
    '  (Returns)
    '      ResultCode.Success               : 処理成功        実データ有
    '      ResultCode.ErrorNoData           : 処理失敗        実データ無(実態無)
    '      ResultCode.ErrorSetAnyData       : 処理失敗        設定エラー発生
    '      ResultCode.ErrorFlush            : 処理失敗        フラッシュエラー
    '      ResultCode.ErrorArgumentIsNull   : 引数エラー
    '
    '  (Remarks)
    '      AuthorID関連の設定を行うことが出来る。
    '      
    '----------------------------------------------------------------------------------------''
    Public Function SetAuthorProfileList(ByVal authorProfileInfo As AuthorProfileList) As ResultCode
        Dim flagSuccess As Boolean = False

        If authorProfileInfo Is Nothing Then
            ' This setter follows the standard Set flow and raises AuthorIDChangeNotify only after
            ' a successful Flush.
            Return ResultCode.ErrorArgumentIsNull
        End If

        If authorProfileListInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        '---------- 設定 ----------

        flagSuccess = SetAuthorProfileListData(authorProfileInfo)
        If flagSuccess = False Then
            Return ResultCode.ErrorSetAnyData
        End If

        '---------- フラッシュ ----------

        Try
            authorProfileListInterface.Flush()
        Catch ex As Exception
            Return ResultCode.ErrorFlush
        End Try


        '---------- イベント通知 ----------
        Dim authorIDevent As New AuthorIDChangeEventArgs("")
        ' As in SetBasicGeneralSetting, the event argument is an empty string, not the new active
        ' author ID.
        RaiseEvent AuthorIDChangeNotify(Me, authorIDevent)

        Return ResultCode.Success
    End Function
    '  (Remarks)
    '      AuthorID関連の設定を行うことが出来る。
    '      
    '----------------------------------------------------------------------------------------''
    Private Function SetAuthorProfileListData(ByVal authorProfileInfo As AuthorProfileList) As Boolean
        ' The prompt and lock settings are written first, then the IDs, the priorities and the
        ' entry count, and the active index last.
        Dim error_Flg As Boolean = False
        Dim i As UShort = 0
        Dim maxAuthorProfileList As UShort = 0

        ' The device maximum is read outside any Try. An exception here propagates to
        ' SetAuthorProfileList's caller.
        maxAuthorProfileList = authorProfileListInterface.NumOfMaxAuthorProfileList

        ' --- Prompt 
        Try
            authorProfileListInterface.PromptSetting = CType(authorProfileInfo.promptSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try
        Try
            authorProfileListInterface.PromptLockSetting = CType(authorProfileInfo.promptLockSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try
        Try
            authorProfileListInterface.AuthorProfileLockSetting = CType(authorProfileInfo.authorProfileLockSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try

        ' --- AuthorID     
        If (authorProfileInfo.authorIDList.Length > maxAuthorProfileList) Then
            error_Flg = True
        End If

        Try
            i = 0
            ' IDs are written only up to the requested count or the array length, whichever is
            ' smaller. An ID rejected by Device.CheckAuthorID is skipped, flagged, and leaves the
            ' device's old ID in that slot.
            While (i < authorProfileInfo.numOfAuthorProfileList) AndAlso (i < authorProfileInfo.authorIDList.Length)
                Dim checkError As Boolean = Device.CheckAuthorID(authorProfileInfo.authorIDList(i), AUTHORID_MAX_LEN)
                If (checkError = False) Then
                    error_Flg = True
                Else
                    authorProfileListInterface.AuthorID(i) = authorProfileInfo.authorIDList(i)
                End If
                i = CUShort(i + 1)
            End While

        Catch ex As Exception
            error_Flg = True
        End Try

        ' --- PriorityLevel
        If (authorProfileInfo.priorityLevelList.Length > maxAuthorProfileList) Then
            error_Flg = True
        End If

        Try
            i = 0
            While (i < authorProfileInfo.numOfAuthorProfileList) AndAlso (i < authorProfileInfo.priorityLevelList.Length)
                ' Each priority level must lie between PRIORITY_LEVEL_MIN and PRIORITY_LEVEL_MAX.
                ' For example, 16 is skipped and flagged while the others are written.
                If ((authorProfileInfo.priorityLevelList(i) < PRIORITY_LEVEL_MIN) OrElse (authorProfileInfo.priorityLevelList(i) > PRIORITY_LEVEL_MAX)) Then
                    error_Flg = True
                Else
                    authorProfileListInterface.PriorityLevel(i) = authorProfileInfo.priorityLevelList(i)
                End If
                i = CUShort(i + 1)
            End While

        Catch ex As Exception
            error_Flg = True
        End Try

        ' --- Entry
        If (authorProfileInfo.numOfAuthorProfileList > maxAuthorProfileList) Then
            ' The clamp is applied after the ID and priority loops have already used the unclamped
            ' count. The caller's object also ends up holding the clamped value.
            error_Flg = True
            authorProfileInfo.numOfAuthorProfileList = maxAuthorProfileList
        End If
        Try
            authorProfileListInterface.NumOfAuthorProfileListEntry = authorProfileInfo.numOfAuthorProfileList
        Catch ex As Exception
            error_Flg = True
        End Try

        ' --- Active
        Try
            ' The active entry is written last, after the count has been set. It is not checked
            ' against that count on this side.
            authorProfileListInterface.ActiveAuthorProfileListEntry = authorProfileInfo.activeAuthorProfileList
        Catch ex As Exception
            error_Flg = True
        End Try

        If error_Flg = True Then
            Return False
        End If

        Return True
    End Function
#End Region

#Region "ResetAuthorProfileList"
    '----------------------------------------------------------------------------------------''
    '  (Summary)
    '      AuthorIDリスト（AuthorID）のリセット
    '
    '  (Returns)
    '      ResultCode.Success         : 処理成功        実データ有
    '      ResultCode.ErrorNoData     : 処理失敗        実データ無(実態無)
    '      ResultCode.ResError        : リセットエラー発生
    '
    '  (Remarks)
    '      工場出荷時の値で設定する。
    '
    '----------------------------------------------------------------------------------------''
    Public Function ResetAuthorProfileList() As ResultCode

        If authorProfileListInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        '---------- リセット ----------
        Try
            authorProfileListInterface.Reset()
        Catch ex As Exception
            Return ResultCode.ResError
        End Try

        '---------- イベント通知 ----------
        Dim authorIDevent As New AuthorIDChangeEventArgs("")
        ' The author profile reset raises the same empty-string event as SetAuthorProfileList, but
        ' only when the Reset call succeeds.
        RaiseEvent AuthorIDChangeNotify(Me, authorIDevent)

        Return ResultCode.Success
    End Function
#End Region

#End Region

#Region "Method | folder_property_setting"

#Region "GetFolderPropertyList"
    '----------------------------------------------------------------------------------------''
    '  (Summary)
    '      フォルダ設定（FolderProperty）の取得
    '
    '  (Parameter)
    '      Out FolderPropertyList folderPropertyInfo : 取得結果の保持先
    '
    '  (Returns)
    '      ResultCode.Success                : 処理成功        実データ有
    '      ResultCode.ErrorNoData            : 処理成功        実データ無
    '      ResultCode.ErrorGetAnyData        : 処理失敗        
    '
    '  (Remarks)
    '      現在のフォルダ設定を取得する。
    '
    '----------------------------------------------------------------------------------------''
    Public Function GetFolderPropertyList(ByRef folderPropertyInfo As FolderPropertyList) As ResultCode
        ' The folder getter reads seven per-folder lists, each bounded by the folder count the
        ' device reports. Each list has its own Try, so one failing attribute shortens only that
        ' array.
        folderPropertyInfo = Nothing

        If folderPropertyListInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        Dim error_Flg As Boolean = False
        Dim i As UShort = 0

        folderPropertyInfo = New FolderPropertyList

        ' These two reads are outside any Try, so a COM failure here propagates to the caller and
        ' no result code is returned.
        folderPropertyInfo.version = folderPropertyListInterface.Version
        folderPropertyInfo.numOfEntry = folderPropertyListInterface.NumOfEntry

        '----- FolderProperty
        Dim folderPropertyList As New List(Of EnableSetting)
        Dim folderProperty As EnableSetting
        Dim folderPropertyError As Exception
        Try
            ' Each folder's values are cast straight to EnableSetting. The same loop shape repeats
            ' for the lock, name, assigned-worktype, delete-lock, encryption-flag and format lists
            ' below.
            For i = 0 To folderPropertyInfo.numOfEntry - 1
                folderProperty = CType(folderPropertyListInterface.FolderProperty(i), EnableSetting)
                folderPropertyList.Add(folderProperty)
            Next
        Catch ex As Exception
            folderPropertyError = ex
            error_Flg = True
        End Try
        folderPropertyInfo.folderPropertyList = folderPropertyList.ToArray

        '----- FolderPropertyLockSetting
        Dim folderPropertyLockSettingList As New List(Of LockSetting)
        Dim folderPropertyLockSetting As LockSetting
        Dim folderPropertyLockSettingError As Exception
        Try
            For i = 0 To folderPropertyInfo.numOfEntry - 1
                folderPropertyLockSetting = CType(folderPropertyListInterface.FolderPropertyLockSetting(i), LockSetting)
                folderPropertyLockSettingList.Add(folderPropertyLockSetting)
            Next
        Catch ex As Exception
            folderPropertyLockSettingError = ex
            error_Flg = True
        End Try
        folderPropertyInfo.folderPropertyLockSettingList = folderPropertyLockSettingList.ToArray

        '----- FolderName
        Dim folderNameList As New List(Of String)
        Dim folderName As String
        Dim folderNameError As Exception
        Try
            For i = 0 To folderPropertyInfo.numOfEntry - 1
                folderName = folderPropertyListInterface.FolderName(i)
                If folderName Is Nothing Then
                    folderName = ""
                End If
                folderName = folderName.TrimEnd()
                folderNameList.Add(folderName)
            Next
        Catch ex As Exception
            folderNameError = ex
            error_Flg = True
        End Try
        folderPropertyInfo.folderNameList = folderNameList.ToArray

        '----- AssignedWorkType
        Dim assignedWorkTypeList As New List(Of Byte)
        Dim assignedWorkType As Byte
        Dim assignedWorkTypeError As Exception
        Try
            For i = 0 To folderPropertyInfo.numOfEntry - 1
                assignedWorkType = folderPropertyListInterface.AssignedWorkType(i)
                assignedWorkTypeList.Add(assignedWorkType)
            Next
        Catch ex As Exception
            assignedWorkTypeError = ex
            error_Flg = True
        End Try
        folderPropertyInfo.assignedWorkTypeList = assignedWorkTypeList.ToArray

        '----- DeleteLockFlg
        Dim deleteLockFlgList As New List(Of LockSetting)
        Dim deleteLockFlg As LockSetting
        Dim deleteLockFlgError As Exception
        Try
            For i = 0 To folderPropertyInfo.numOfEntry - 1
                deleteLockFlg = CType(folderPropertyListInterface.DeleteLockFlg(i), LockSetting)
                deleteLockFlgList.Add(deleteLockFlg)
            Next
        Catch ex As Exception
            deleteLockFlgError = ex
            error_Flg = True
        End Try
        folderPropertyInfo.deleteLockFlgList = deleteLockFlgList.ToArray

        '----- Encryption
        Dim encryptionflgList As New List(Of OnOffSetting)
        Dim encryptionflg As OnOffSetting
        Dim encryptionflgError As Exception
        Try
            For i = 0 To folderPropertyInfo.numOfEntry - 1
                encryptionflg = CType(folderPropertyListInterface.EncryptionFlg(i), OnOffSetting)
                encryptionflgList.Add(encryptionflg)
            Next
        Catch ex As Exception
            encryptionflgError = ex
            error_Flg = True
        End Try
        folderPropertyInfo.encryptionflgList = encryptionflgList.ToArray

        '----- EncryptionFormat
        Dim encryptionFormatList As New List(Of EncryptionFormat)
        Dim encryptionFormat As EncryptionFormat
        Dim encryptionFormatError As Exception
        Try
            For i = 0 To folderPropertyInfo.numOfEntry - 1
                encryptionFormat = CType(folderPropertyListInterface.EncryptionFormat(i), EncryptionFormat)
                encryptionFormatList.Add(encryptionFormat)
            Next
        Catch ex As Exception
            encryptionFormatError = ex
            error_Flg = True
        End Try
        folderPropertyInfo.encryptionFormatList = encryptionFormatList.ToArray

        '----- EncryptionPassward
        'See Privacy Issue
        Dim encryptionPasswardList As New List(Of String)
        Dim encryptionPasswardError As Exception
        Try
            For i = 0 To folderPropertyInfo.numOfEntry - 1
                ' No password is read from the device. Each folder gets String.Empty, so the array
                ' length still matches numOfEntry. Because SetFolderPropertyListData skips empty
                ' passwords, sending this object back leaves the device passwords as they are.
                encryptionPasswardList.Add(String.Empty)
            Next
        Catch ex As Exception
            encryptionPasswardError = ex
            error_Flg = True
        End Try
        folderPropertyInfo.encryptionPasswardList = encryptionPasswardList.ToArray

        If error_Flg = True Then
            Return ResultCode.ErrorGetAnyData
        End If

        Return ResultCode.Success
    End Function
#End Region

#Region "SetFolderPropertyList"
    '----------------------------------------------------------------------------------------''
    '  (Summary)
    '      フォルダ設定（FolderProperty）の設定
    '
    '  (Parameter)
    '      In  FolderPropertyList folderPropertyInfo   : 設定パラメータ
    '
    '  (Returns)
    '      ResultCode.Success               : 処理成功        実データ有
    '      ResultCode.ErrorNoData           : 処理失敗        実データ無(実態無)
    '      ResultCode.ErrorSetAnyData       : 処理失敗        設定エラー発生
    '      ResultCode.ErrorFlush            : 処理失敗        フラッシュエラー
    '      ResultCode.ErrorArgumentIsNull   : 引数エラー
    '
    '  (Remarks)
    '      フォルダ設定の設定を行うことが出来る。
    '      
    '----------------------------------------------------------------------------------------''
    Public Function SetFolderPropertyList(ByVal folderPropertyInfo As FolderPropertyList) As ResultCode
        Dim flagSuccess As Boolean = False

        If folderPropertyInfo Is Nothing Then
            ' The folder setter follows the standard Set flow. Which properties are written
            ' depends on the version reported inside SetFolderPropertyListData.
            Return ResultCode.ErrorArgumentIsNull
        End If

        If (folderPropertyListInterface Is Nothing) Then
            Return ResultCode.ErrorNoData
        End If

        '---------- 設定 ----------

        flagSuccess = SetFolderPropertyListData(folderPropertyInfo)
        If flagSuccess = False Then
            Return ResultCode.ErrorSetAnyData
        End If

        '---------- フラッシュ ----------

        Try
            folderPropertyListInterface.Flush()
        Catch ex As Exception
            Return ResultCode.ErrorFlush
        End Try


        Return ResultCode.Success
    End Function
    '  (Remarks)
    '      フォルダ設定の設定を行うことが出来る。
    '----------------------------------------------------------------------------------------''
    Private Function SetFolderPropertyListData(ByVal folderPropertyInfo As FolderPropertyList) As Boolean
        ' Each folder attribute list is length-checked against the device folder count and then
        ' written slot by slot. The encryption format is written only when the device reports a
        ' high enough version.
        Dim error_Flg As Boolean = False
        Dim i As UShort = 0
        Dim numOfEntry As UShort = 0
        '--FW 6.1  Supoort Encryption Format property--------
        Dim version As UInteger = 300   'default sdk version

        ' A failed Version read keeps the default of 300, which is below the 301 needed to write
        ' the encryption format, and it is not counted as an error.
        Try
            version = folderPropertyListInterface.Version
        Catch ex As Exception
            'default sdk ver 6.0 
        End Try

        ' The folder count is read outside any Try, so an exception here ends the method with an
        ' exception rather than a False result.
        numOfEntry = folderPropertyListInterface.NumOfEntry

        '----- FolderProperty
        If (folderPropertyInfo.folderPropertyList.Length > numOfEntry) Then
            ' A list longer than the folder count is flagged, and the first numOfEntry elements
            ' are still written. Every list below follows this same rule.
            error_Flg = True
        End If
        Try
            i = 0
            While (i < numOfEntry) AndAlso (i < folderPropertyInfo.folderPropertyList.Length)
                folderPropertyListInterface.FolderProperty(i) = CType(folderPropertyInfo.folderPropertyList(i), Byte)
                i = CUShort(i + 1)
            End While
        Catch ex As Exception
            error_Flg = True
        End Try

        '----- FolderPropertyLockSetting
        If (folderPropertyInfo.folderPropertyLockSettingList.Length > numOfEntry) Then
            error_Flg = True
        End If
        Try
            i = 0
            While (i < numOfEntry) AndAlso (i < folderPropertyInfo.folderPropertyLockSettingList.Length)
                folderPropertyListInterface.FolderPropertyLockSetting(i) = CType(folderPropertyInfo.folderPropertyLockSettingList(i), Byte)
                i = CUShort(i + 1)
            End While
        Catch ex As Exception
            error_Flg = True
        End Try

        '----- FolderName
        If (folderPropertyInfo.folderNameList.Length > numOfEntry) Then
            error_Flg = True
        End If
        Try
            Dim folderName As String
            i = 0
            While (i < numOfEntry) AndAlso (i < folderPropertyInfo.folderNameList.Length)
                ' The check runs on the trimmed copy, but the untrimmed string is what gets
                ' written. For example, " Memo " passes as the 4-character "Memo" and is sent with
                ' its spaces.
                folderName = folderPropertyInfo.folderNameList(i).Trim()

                ' A name that is empty after trimming, or longer than 16 characters, is skipped
                ' and flagged. This limit counts characters, not encoded bytes as with worktype
                ' names. A Nothing entry throws in Trim and ends this loop.
                If (folderName = "") OrElse (folderName.Length > WORKTYPE_NAME_MAX_LEN) Then
                    error_Flg = True
                Else
                    folderPropertyListInterface.FolderName(i) = folderPropertyInfo.folderNameList(i)
                End If
                i = CUShort(i + 1)
            End While
        Catch ex As Exception
            error_Flg = True
        End Try

        '----- AssignedWorkType
        If (folderPropertyInfo.assignedWorkTypeList.Length > numOfEntry) Then
            error_Flg = True
        End If
        Try
            i = 0
            While (i < numOfEntry) AndAlso (i < folderPropertyInfo.assignedWorkTypeList.Length)
                folderPropertyListInterface.AssignedWorkType(i) = folderPropertyInfo.assignedWorkTypeList(i)
                i = CUShort(i + 1)
            End While
        Catch ex As Exception
            error_Flg = True
        End Try

        '----- DeleteLockFlg
        If (folderPropertyInfo.deleteLockFlgList.Length > numOfEntry) Then
            error_Flg = True
        End If
        Try
            i = 0
            While (i < numOfEntry) AndAlso (i < folderPropertyInfo.deleteLockFlgList.Length)
                folderPropertyListInterface.DeleteLockFlg(i) = CType(folderPropertyInfo.deleteLockFlgList(i), Byte)
                i = CUShort(i + 1)
            End While
        Catch ex As Exception
            error_Flg = True
        End Try


        '----- EncryptionPassward
        If (folderPropertyInfo.encryptionPasswardList.Length > numOfEntry) Then
            error_Flg = True
        End If
        Try
            i = 0
            While (i < numOfEntry) AndAlso (i < folderPropertyInfo.encryptionPasswardList.Length)
                ' Each password is measured in encoded bytes against
                ' FOLDER_PROPERTY_ENCRYPTION_PASSWORD_MAX_LEN before anything is written.
                Dim sJIS As Byte() = System.Text.Encoding.Default.GetBytes(folderPropertyInfo.encryptionPasswardList(i))
                If (sJIS.Length > FOLDER_PROPERTY_ENCRYPTION_PASSWORD_MAX_LEN) Then
                    error_Flg = True
                Else
                    ' An empty password means the slot is left unchanged, which matches the empty
                    ' values that GetFolderPropertyList returns. The password is written before
                    ' the encryption flag.
                    If (folderPropertyInfo.encryptionPasswardList(i).Length <> 0) Then
                        folderPropertyListInterface.EncryptionPassward(i) = folderPropertyInfo.encryptionPasswardList(i)
                    End If

                End If
                i = CUShort(i + 1)
            End While
        Catch ex As Exception
            error_Flg = True
        End Try

        '----- EncryptionFlag
        If (folderPropertyInfo.encryptionflgList.Length > numOfEntry) Then
            error_Flg = True
        End If
        Try
            i = 0
            While (i < numOfEntry) AndAlso (i < folderPropertyInfo.encryptionflgList.Length)
                folderPropertyListInterface.EncryptionFlg(i) = CType(folderPropertyInfo.encryptionflgList(i), Byte)
                i = CUShort(i + 1)
            End While
        Catch ex As Exception
            error_Flg = True
        End Try

        '----- EncryptionFormat
        If (folderPropertyInfo.encryptionFormatList.Length > numOfEntry) Then
            error_Flg = True
        End If
        '--FW 6.1  Supoort Encryption Format property--------
        If (301 <= version) Then
            ' The length check above applies to every version. The format values themselves are
            ' written only when the device reports version 301 or higher.
            Try
                i = 0
                While (i < numOfEntry) AndAlso (i < folderPropertyInfo.encryptionFormatList.Length)
                    folderPropertyListInterface.EncryptionFormat(i) = CType(folderPropertyInfo.encryptionFormatList(i), Byte)
                    i = CUShort(i + 1)
                End While
            Catch ex As Exception
                error_Flg = True
            End Try
        End If

        If error_Flg = True Then
            Return False
        End If

        Return True
    End Function
#End Region

#Region "ResetFolderPropertyList"
    '----------------------------------------------------------------------------------------''
    '  (Summary)
    '      フォルダ設定（FolderProperty）のリセット
    '
    '  (Returns)
    '      ResultCode.Success         : 処理成功        実データ有
    '      ResultCode.ErrorNoData     : 処理失敗        実データ無(実態無)
    '      ResultCode.ResError        : リセットエラー発生
    '
    '  (Remarks)
    '      工場出荷時の値で設定する。
    '
    '----------------------------------------------------------------------------------------''
    Public Function ResetFolderPropertyList() As ResultCode

        If (folderPropertyListInterface Is Nothing) Then
            Return ResultCode.ErrorNoData
        End If
        '---------- リセット ----------

        Try
            folderPropertyListInterface.Reset()
        Catch ex As Exception
            Return ResultCode.ResError
        End Try

        Return ResultCode.Success

    End Function
#End Region

#End Region

#Region "Method | Function Button Setting"

#Region "GetFunctionButtonSetting"
    '----------------------------------------------------------------------------------------''
    '  (Summary)
    '      ファンクションボタン設定（FunctionButton）の取得
    '
    '  (Parameter)
    '      Out FunctionButtonSetting functionButton : 取得結果の保持先
    '
    '  (Returns)
    '      ResultCode.Success                : 処理成功        実データ有
    '      ResultCode.ErrorNoData            : 処理成功        実データ無
    '      ResultCode.ErrorGetAnyData        : 処理失敗        
    '
    '  (Remarks)
    '      現在のファンクションボタン設定を取得する。
    '
    '----------------------------------------------------------------------------------------''
    Public Function GetFunctionButtonSetting(ByRef functionButton As FunctionButtonSetting) As ResultCode
        ' The function button getter reads the header block, then four per-button function lists
        ' and the button IDs. Each list is bounded by numOfFunctionButton, and each has its own
        ' Try.
        functionButton = Nothing

        If (functionButtonSettingInterface Is Nothing) Then
            Return ResultCode.ErrorNoData
        End If

        Dim error_Flg As Boolean = False
        Dim i As UShort = 0
        Try
            functionButton = New FunctionButtonSetting

            functionButton.version = functionButtonSettingInterface.Version

            functionButton.slideButtonTypeSetting = CType(functionButtonSettingInterface.SlideButtonTypeSetting, SliderType)
            functionButton.slideButtonTypeLockSetting = CType(functionButtonSettingInterface.SlideButtonTypeLockSetting, LockSetting)

            functionButton.recButtonModeSetting = CType(functionButtonSettingInterface.RecButtonModeSetting, RecButtonMode)
            functionButton.recButtonModeLockSetting = CType(functionButtonSettingInterface.RecButtonModeLockSetting, LockSetting)

            functionButton.numOfFunctionButton = functionButtonSettingInterface.NumOfFunctionButton
            functionButton.functionButtonListLockSetting = CType(functionButtonSettingInterface.FunctionButtonListLockSetting, LockSetting)

        Catch ex As Exception
            error_Flg = True
        End Try

        ' -- ButtonID
        Dim buttonIDList As New List(Of ButtonID)
        Dim buttonID As ButtonID
        Dim buttonIDError As Exception
        Try
            ' If the header read failed, numOfFunctionButton holds whatever the object was given,
            ' and that value bounds each list loop below.
            For i = 0 To functionButton.numOfFunctionButton - 1
                buttonID = CType(functionButtonSettingInterface.ButtonID(i), ButtonID)
                buttonIDList.Add(buttonID)
            Next
        Catch ex As Exception
            buttonIDError = ex
            error_Flg = True
        End Try
        functionButton.buttonIDList = buttonIDList.ToArray

        ' -- FunctionAtNewMode
        Dim functionAtNewModeList As New List(Of FunctionID)
        Dim functionAtNewMode As FunctionID
        Dim functionAtNewModeError As Exception
        Try
            For i = 0 To functionButton.numOfFunctionButton - 1
                functionAtNewMode = CType(functionButtonSettingInterface.FunctionAtNewMode(i), FunctionID)
                functionAtNewModeList.Add(functionAtNewMode)
            Next
        Catch ex As Exception
            functionAtNewModeError = ex
            error_Flg = True
        End Try
        functionButton.functionAtNewModeList = functionAtNewModeList.ToArray

        ' -- FunctionAtStopMode
        Dim functionAtStopModeList As New List(Of FunctionID)
        Dim functionAtStopMode As FunctionID
        Dim functionAtStopModeError As Exception
        Try
            For i = 0 To functionButton.numOfFunctionButton - 1
                functionAtStopMode = CType(functionButtonSettingInterface.FunctionAtStopMode(i), FunctionID)
                functionAtStopModeList.Add(functionAtStopMode)
            Next
        Catch ex As Exception
            functionAtStopModeError = ex
            error_Flg = True
        End Try
        functionButton.functionAtStopModeList = functionAtStopModeList.ToArray

        ' -- FunctionAtRecMode
        Dim functionAtRecModeList As New List(Of FunctionID)
        Dim functionAtRecMode As FunctionID
        Dim functionAtRecModeError As Exception
        Try
            For i = 0 To functionButton.numOfFunctionButton - 1
                functionAtRecMode = CType(functionButtonSettingInterface.FunctionAtRecMode(i), FunctionID)
                functionAtRecModeList.Add(functionAtRecMode)
            Next
        Catch ex As Exception
            functionAtRecModeError = ex
            error_Flg = True
        End Try
        functionButton.functionAtRecModeList = functionAtRecModeList.ToArray

        ' -- FunctionAtPlayMode
        Dim functionAtPlayModeList As New List(Of FunctionID)
        Dim functionAtPlayMode As FunctionID
        Dim functionAtPlayModeError As Exception
        Try
            For i = 0 To functionButton.numOfFunctionButton - 1
                functionAtPlayMode = CType(functionButtonSettingInterface.FunctionAtPlayMode(i), FunctionID)
                functionAtPlayModeList.Add(functionAtPlayMode)
            Next
        Catch ex As Exception
            functionAtPlayModeError = ex
            error_Flg = True
        End Try
        functionButton.functionAtPlayModeList = functionAtPlayModeList.ToArray

        ' Any failed block turns the result into ErrorGetAnyData, but the arrays gathered so far
        ' remain in the returned object.
        If error_Flg = True Then
            Return ResultCode.ErrorGetAnyData
        End If

        Return ResultCode.Success
    End Function
#End Region

#Region "SetFunctionButtonSetting"
    '----------------------------------------------------------------------------------------''
    '  (Summary)
    '      ファンクションボタン設定（FunctionButton）の設定
    '
    '  (Parameter)
    '      In  FunctionButtonSetting functionButton   : 設定パラメータ
    '
    '  (Returns)
    '      ResultCode.Success               : 処理成功        実データ有
    '      ResultCode.ErrorNoData           : 処理失敗        実データ無(実態無)
    '      ResultCode.ErrorSetAnyData       : 処理失敗        設定エラー発生
    '      ResultCode.ErrorFlush            : 処理失敗        フラッシュエラー
    '      ResultCode.ErrorArgumentIsNull   : 引数エラー
    '
    '  (Remarks)
    '      ファンクションボタンの設定を行うことが出来る。
    '
    '----------------------------------------------------------------------------------------''
    Public Function SetFunctionButtonSetting(ByVal functionButton As FunctionButtonSetting) As ResultCode
        Dim flagSuccess As Boolean = False

        If functionButton Is Nothing Then
            ' The function button setter follows the standard Set flow. The allowed function IDs
            ' are decided inside SetFunctionButtonSettingData from the device version.
            Return ResultCode.ErrorArgumentIsNull
        End If

        If (functionButtonSettingInterface Is Nothing) Then
            Return ResultCode.ErrorNoData
        End If

        '---------- 設定 ----------

        flagSuccess = SetFunctionButtonSettingData(functionButton)
        If flagSuccess = False Then
            Return ResultCode.ErrorSetAnyData
        End If

        '---------- フラッシュ ----------

        Try
            functionButtonSettingInterface.Flush()
        Catch ex As Exception
            Return ResultCode.ErrorFlush
        End Try


        Return ResultCode.Success
    End Function
    '  (Remarks)
    '      ファンクションボタンの設定を行うことが出来る。
    '----------------------------------------------------------------------------------------''
    Private Function SetFunctionButtonSettingData(ByVal functionButton As FunctionButtonSetting) As Boolean
        ' Each per-mode function list is filtered through an allowed-ID list before being written.
        ' A disallowed ID leaves that button's previous function on the device and makes the whole
        ' Set fail before Flush.
        Dim error_Flg As Boolean = False
        Dim i As UShort = 0
        Dim numOfButton As UShort = 0

        '--FW 6.1  Supoort Copy function--------
        Dim version As UInteger = 300
        Dim enableFunctionIDListAtNewMode As FunctionID()
        Dim enableFunctionIDListAtStopMode As FunctionID()
        Dim enableFunctionIDListAtRecMode As FunctionID()
        Dim enableFunctionIDListAtPlayMode As FunctionID()


        ' As in the folder setter, a failed Version read keeps the default of 300 and only narrows
        ' the allowed ID lists.
        Try
            version = functionButtonSettingInterface.Version
        Catch ex As Exception
            'default sdk ver 6.0 
        End Try

        Try
            functionButtonSettingInterface.SlideButtonTypeSetting = CType(functionButton.slideButtonTypeSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try
        Try
            functionButtonSettingInterface.SlideButtonTypeLockSetting = CType(functionButton.slideButtonTypeLockSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try

        Try
            functionButtonSettingInterface.RecButtonModeSetting = CType(functionButton.recButtonModeSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try
        Try
            functionButtonSettingInterface.RecButtonModeLockSetting = CType(functionButton.recButtonModeLockSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try


        ' The button count is read outside any Try. It is the device's count, not the caller's
        ' numOfFunctionButton, that bounds the lists below.
        numOfButton = functionButtonSettingInterface.NumOfFunctionButton
        Try
            functionButtonSettingInterface.FunctionButtonListLockSetting = CType(functionButton.functionButtonListLockSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try

        ' -- FunctionAtNewMode
        If (functionButton.functionAtNewModeList.Length > numOfButton) Then
            error_Flg = True
        End If
        enableFunctionIDListAtNewMode = Nothing
        ' The new-mode and stop-mode lists depend on the version, while the record-mode and
        ' play-mode lists below are fixed.
        GetEnableFunctionIDListAtNewMode(enableFunctionIDListAtNewMode, version)
        Try
            i = 0
            While (i < numOfButton) AndAlso (i < functionButton.functionAtNewModeList.Length)
                ' Each function ID is checked against the allowed list. For example, FolderCopy at
                ' version 301 is not in the new-mode list, so that button is skipped and flagged
                ' while the others are still written.
                If IsFunctionForList(functionButton.functionAtNewModeList(i), enableFunctionIDListAtNewMode) = False Then
                    error_Flg = True
                Else
                    functionButtonSettingInterface.FunctionAtNewMode(i) = CType(functionButton.functionAtNewModeList(i), Byte)
                End If
                i = CUShort(i + 1)
            End While
        Catch ex As Exception
            error_Flg = True
        End Try


        '----- FunctionAtStopMode
        If (functionButton.functionAtStopModeList.Length > numOfButton) Then
            error_Flg = True
        End If
        enableFunctionIDListAtStopMode = Nothing
        GetEnableFunctionIDListAtStopMode(enableFunctionIDListAtStopMode, version)
        Try
            i = 0
            While (i < numOfButton) AndAlso (i < functionButton.functionAtStopModeList.Length)
                If IsFunctionForList(functionButton.functionAtStopModeList(i), enableFunctionIDListAtStopMode) = False Then
                    error_Flg = True
                Else
                    functionButtonSettingInterface.FunctionAtStopMode(i) = CType(functionButton.functionAtStopModeList(i), Byte)
                End If
                i = CUShort(i + 1)
            End While
        Catch ex As Exception
            error_Flg = True
        End Try
        '----- FunctionAtRecMode
        If (functionButton.functionAtRecModeList.Length > numOfButton) Then
            error_Flg = True
        End If
        enableFunctionIDListAtRecMode = Nothing
        ' The record-mode and play-mode lists take no version, so the same IDs are allowed for
        ' every device.
        GetEnableFunctionIDListAtRecMode(enableFunctionIDListAtRecMode)
        Try
            i = 0
            While (i < numOfButton) AndAlso (i < functionButton.functionAtRecModeList.Length)
                If IsFunctionForList(functionButton.functionAtRecModeList(i), enableFunctionIDListAtRecMode) = False Then
                    error_Flg = True
                Else
                    functionButtonSettingInterface.FunctionAtRecMode(i) = CType(functionButton.functionAtRecModeList(i), Byte)
                End If
                i = CUShort(i + 1)
            End While
        Catch ex As Exception
            error_Flg = True
        End Try


        '----- FunctionAtPlayMode
        If (functionButton.functionAtPlayModeList.Length > numOfButton) Then
            error_Flg = True
        End If
        enableFunctionIDListAtPlayMode = Nothing
        GetEnableFunctionIDListAtPlayMode(enableFunctionIDListAtPlayMode)
        Try
            i = 0
            While (i < numOfButton) AndAlso (i < functionButton.functionAtPlayModeList.Length)
                If IsFunctionForList(functionButton.functionAtPlayModeList(i), enableFunctionIDListAtPlayMode) = False Then
                    error_Flg = True
                Else
                    functionButtonSettingInterface.FunctionAtPlayMode(i) = CType(functionButton.functionAtPlayModeList(i), Byte)
                End If
                i = CUShort(i + 1)
            End While
        Catch ex As Exception
            error_Flg = True
        End Try

        If error_Flg = True Then
            Return False
        End If

        Return True
    End Function


    ''' <summary>
    ''' This is a linear search. A Nothing list returns False, so every value checked against it is
    ''' rejected.
    ''' </summary>
    Private Function IsFunctionForList(ByVal id As FunctionID, ByVal idList As FunctionID()) As Boolean
        If (idList Is Nothing) Then
            Return False
        End If

        Dim foundFlag As Boolean = False
        ' The loop bound is converted to UInteger. The lists built in this class always hold at
        ' least four IDs, so the bound is at least 3.
        For i As UInteger = 0 To CUInt(idList.Length - 1)
            If (id = idList(CInt(i))) Then
                foundFlag = True
                Exit For
            End If
        Next
        Return foundFlag
    End Function

    ''' <summary>
    ''' This is public, so callers can build the same allowed list that the setter uses for new
    ''' mode. It returns eight IDs, or eleven when the version is 302 or higher.
    ''' </summary>
    Public Sub GetEnableFunctionIDListAtNewMode(ByRef functionIDList As FunctionID(), ByVal version As UInteger)
        Dim list As New List(Of FunctionID)

        list.Add(FunctionID.FolderButton)
        list.Add(FunctionID.PriorityMode)
        list.Add(FunctionID.Information)
        list.Add(FunctionID.RecordingMode)
        list.Add(FunctionID.MicSenseMode)
        list.Add(FunctionID.VCVAMode)
        list.Add(FunctionID.Disable)
        list.Add(FunctionID.MenuButton)
        '--FW 6.1  Supoort Copy function--------
        If (302 <= version) Then
            ' These three IDs become valid in new mode only from version 302.
            ' SetFunctionButtonSettingData rejects them for lower versions.
            list.Add(FunctionID.FolderCopy)
            list.Add(FunctionID.AllCopy)
            list.Add(FunctionID.WifiButton)
        End If

        functionIDList = list.ToArray
    End Sub

    ''' <summary>
    ''' The stop-mode list has eleven IDs, plus five more from version 302. IndexButton is among the
    ''' additions here, while it is always valid in record and play modes.
    ''' </summary>
    Public Sub GetEnableFunctionIDListAtStopMode(ByRef functionIDList As FunctionID(), ByVal version As UInteger)
        Dim list As New List(Of FunctionID)

        list.Add(FunctionID.FolderButton)
        list.Add(FunctionID.PriorityMode)
        list.Add(FunctionID.Information)
        list.Add(FunctionID.PendingButton)
        list.Add(FunctionID.FileLock)
        list.Add(FunctionID.InsertRecMode)
        list.Add(FunctionID.MicSenseMode)
        list.Add(FunctionID.VCVAMode)
        list.Add(FunctionID.NewButton)
        list.Add(FunctionID.Disable)
        list.Add(FunctionID.MenuButton)
        '--FW 6.1  Supoort Copy function--------
        If (302 <= version) Then
            list.Add(FunctionID.FileCopy)
            list.Add(FunctionID.FolderCopy)
            list.Add(FunctionID.AllCopy)
            list.Add(FunctionID.WifiButton)
            list.Add(FunctionID.IndexButton)
        End If

        functionIDList = list.ToArray
    End Sub


    ''' <summary>
    ''' The record-mode list is fixed at four IDs, whatever version the device reports.
    ''' </summary>
    Public Sub GetEnableFunctionIDListAtRecMode(ByRef functionIDList As FunctionID())
        Dim list As New List(Of FunctionID)

        list.Add(FunctionID.VerbalButton)
        list.Add(FunctionID.IndexButton)
        list.Add(FunctionID.DisplayButton)
        list.Add(FunctionID.Disable)

        functionIDList = list.ToArray
    End Sub

    ''' <summary>
    ''' The play-mode list is fixed at seven IDs. Like the record-mode list, it takes no version
    ''' argument.
    ''' </summary>
    Public Sub GetEnableFunctionIDListAtPlayMode(ByRef functionIDList As FunctionID())
        Dim list As New List(Of FunctionID)

        list.Add(FunctionID.InsertRecMode)
        list.Add(FunctionID.SpeedButton)
        list.Add(FunctionID.IndexButton)
        list.Add(FunctionID.PendingButton)
        list.Add(FunctionID.PriorityMode)
        list.Add(FunctionID.FileLock)
        list.Add(FunctionID.Disable)

        functionIDList = list.ToArray
    End Sub
#End Region

#Region "ResetFunctionButtonSetting"
    '----------------------------------------------------------------------------------------''
    '  (Summary)
    '      ファンクションボタン設定（FunctionButton）のリセット
    '
    '  (Returns)
    '      ResultCode.Success         : 処理成功        実データ有
    '      ResultCode.ErrorNoData     : 処理失敗        実データ無(実態無)
    '      ResultCode.ResError        : リセットエラー発生
    '
    '  (Remarks)
    '      工場出荷時の値で設定する。
    '
    '----------------------------------------------------------------------------------------''
    Public Function ResetFunctionButtonSetting() As ResultCode

        ' The function button reset also clears whatever was written by SetFunctionButtonSetting,
        ' without any version check.
        If (functionButtonSettingInterface Is Nothing) Then
            Return ResultCode.ErrorNoData
        End If
        '---------- リセット ----------
        Try
            functionButtonSettingInterface.Reset()
        Catch ex As Exception
            Return ResultCode.ResError
        End Try

        Return ResultCode.Success
    End Function
#End Region

#End Region

#Region "Method | Foot Pedal Setting"

#Region "GetFootPedalSetting"
    '----------------------------------------------------------------------------------------''
    '  (Summary)
    '      フットペダル設定（FootPedal）の取得
    '
    '  (Parameter)
    '      Out FootPedalSetting footPedalInfo : 取得結果の保持先
    '
    '  (Returns)
    '      ResultCode.Success                : 処理成功        実データ有
    '      ResultCode.ErrorNoData            : 処理成功        実データ無
    '      ResultCode.ErrorGetAnyData        : 処理失敗        
    '
    '  (Remarks)
    '      現在フットペダル設定を取得する。
    '
    '----------------------------------------------------------------------------------------''
    Public Function GetFootPedalSetting(ByRef footPedalInfo As FootPedalSetting) As ResultCode
        ' The foot pedal getter reads the mode, the operation type, the lock and the four pedal
        ' functions in one Try, with the same partial-object rule as the other single-block
        ' getters.
        footPedalInfo = Nothing

        If (footPedalSettingInterface Is Nothing) Then
            Return ResultCode.ErrorNoData
        End If

        Try
            footPedalInfo = New FootPedalSetting

            footPedalInfo.version = footPedalSettingInterface.Version

            ' The pedal mode and each pedal position are cast to FunctionID. The operation type is
            ' cast to HandsFreeOperationType.
            footPedalInfo.footPedalModeSetting = CType(footPedalSettingInterface.FootPedalModeSetting, FunctionID)
            footPedalInfo.operationType = CType(footPedalSettingInterface.OperationTypeSetting, HandsFreeOperationType)
            footPedalInfo.footPedalModeLockSetting = CType(footPedalSettingInterface.FootPedalModeLockSetting, LockSetting)

            footPedalInfo.functionAtFF = CType(footPedalSettingInterface.FunctionAtFF, FunctionID)
            footPedalInfo.functionAtListen = CType(footPedalSettingInterface.FunctionAtLISTEN, FunctionID)
            footPedalInfo.functionAtREW = CType(footPedalSettingInterface.FunctionAtREW, FunctionID)
            footPedalInfo.functionAtTop = CType(footPedalSettingInterface.FunctionAtTOP, FunctionID)

        Catch ex As Exception
            Return ResultCode.ErrorGetAnyData
        End Try

        Return ResultCode.Success
    End Function
#End Region

#Region "SetFootPedalSetting"
    '----------------------------------------------------------------------------------------''
    '  (Summary)
    '      フットペダル設定（FootPedal）の設定
    '
    '  (Parameter)
    '      In  FootPedalSetting footPedalInfo   : 設定パラメータ
    '
    '  (Returns)
    '      ResultCode.Success               : 処理成功        実データ有
    '      ResultCode.ErrorNoData           : 処理失敗        実データ無(実態無)
    '      ResultCode.ErrorSetAnyData       : 処理失敗        設定エラー発生
    '      ResultCode.ErrorFlush            : 処理失敗        フラッシュエラー
    '      ResultCode.ErrorArgumentIsNull   : 引数エラー
    '
    '  (Remarks)
    '      フットペダルの設定を行うことが出来る
    '
    '----------------------------------------------------------------------------------------''
    Public Function SetFootPedalSetting(ByVal footPedalInfo As FootPedalSetting) As ResultCode
        Dim flagSuccess As Boolean = False

        If footPedalInfo Is Nothing Then
            ' The foot pedal setter uses the standard Set flow. The version decides which
            ' properties are written and which function IDs are allowed.
            Return ResultCode.ErrorArgumentIsNull
        End If

        If (footPedalSettingInterface Is Nothing) Then
            Return ResultCode.ErrorNoData
        End If

        '---------- 設定 ----------

        flagSuccess = SetFootPedalSettingData(footPedalInfo)
        If flagSuccess = False Then
            Return ResultCode.ErrorSetAnyData
        End If

        '---------- フラッシュ ----------

        Try
            footPedalSettingInterface.Flush()
        Catch ex As Exception
            Return ResultCode.ErrorFlush
        End Try


        Return ResultCode.Success
    End Function
    '----------------------------------------------------------------------------------------''
    Private Function SetFootPedalSettingData(ByVal footPedalInfo As FootPedalSetting) As Boolean
        ' This writes the mode and lock, then the operation type when the version allows it, then
        ' each pedal function after it has been checked against the allowed list.
        Dim error_Flg As Boolean = False
        Dim enableFunctionIDList As FunctionID()
        '--FW6.1 FootPedal setting 
        Dim version As UInteger = 300
        ' A failed Version read keeps 300, which skips the operation type and the top-pedal
        ' function and gives the shorter allowed list.
        Try
            version = footPedalSettingInterface.Version
        Catch ex As Exception
            'default sdk ver 6.0 
        End Try

        Try
            footPedalSettingInterface.FootPedalModeSetting = CType(footPedalInfo.footPedalModeSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try

        Try
            footPedalSettingInterface.FootPedalModeLockSetting = CType(footPedalInfo.footPedalModeLockSetting, Byte)
        Catch ex As Exception
            error_Flg = True
        End Try

        '--FW6.1 FootPedal setting 
        If (301 <= version) Then
            ' The operation type is written only from version 301. Below that it is silently not
            ' written and is not counted as an error.
            Try
                footPedalSettingInterface.OperationTypeSetting = CType(footPedalInfo.operationType, Byte)
            Catch ex As Exception
                error_Flg = True
            End Try
        End If

        enableFunctionIDList = Nothing
        ' A single allowed list is used for all pedal positions, so each position accepts the same
        ' set of foot switch functions.
        GetEnableFunctionIDListForFootPedal(enableFunctionIDList, version)

        ' A disallowed ID skips only its own pedal position and flags the error. The other
        ' positions are still checked and written.
        If IsFunctionForList(footPedalInfo.functionAtFF, enableFunctionIDList) = False Then
            error_Flg = True
        Else
            Try
                footPedalSettingInterface.FunctionAtFF = CType(footPedalInfo.functionAtFF, Byte)
            Catch ex As Exception
                error_Flg = True
            End Try
        End If

        If IsFunctionForList(footPedalInfo.functionAtListen, enableFunctionIDList) = False Then
            error_Flg = True
        Else
            Try
                footPedalSettingInterface.FunctionAtLISTEN = CType(footPedalInfo.functionAtListen, Byte)
            Catch ex As Exception
                error_Flg = True
            End Try
        End If

        If IsFunctionForList(footPedalInfo.functionAtREW, enableFunctionIDList) = False Then
            error_Flg = True
        Else
            Try
                footPedalSettingInterface.FunctionAtREW = CType(footPedalInfo.functionAtREW, Byte)
            Catch ex As Exception
                error_Flg = True
            End Try
        End If

        '--FW6.1 FootPedal setting 
        If (301 <= version) Then
            ' The top-pedal function is checked and written only from version 301. Below that, a
            ' disallowed value in functionAtTop is never checked and never flagged.
            If IsFunctionForList(footPedalInfo.functionAtTop, enableFunctionIDList) = False Then
                error_Flg = True
            Else
                Try
                    footPedalSettingInterface.FunctionAtTOP = CType(footPedalInfo.functionAtTop, Byte)
                Catch ex As Exception
                    error_Flg = True
                End Try
            End If
        End If


        If error_Flg = True Then
            Return False
        End If

        Return True
    End Function


    ''' <summary>
    ''' The list has seven foot switch IDs, plus four more when the version is 301 or higher. It is
    ''' public, so callers can use it to offer only the accepted choices.
    ''' </summary>
    Public Sub GetEnableFunctionIDListForFootPedal(ByRef functionIDList As FunctionID(), ByVal version As UInteger)
        Dim list As New List(Of FunctionID)

        list.Add(FunctionID.FootSWRevButton)
        list.Add(FunctionID.FootSWPlayButton)
        list.Add(FunctionID.FootSWFfButton)
        list.Add(FunctionID.FootSWRecButton)
        list.Add(FunctionID.FootSWStopButton)
        list.Add(FunctionID.FootSWNewButton)
        list.Add(FunctionID.FootSWButtonDisable)
        '--FW6.1 FootPedal setting 
        If (301 <= version) Then
            list.Add(FunctionID.FootSWInsertButton)
            list.Add(FunctionID.FootSWIndexButton)
            list.Add(FunctionID.FootSWPriorityButton)
            list.Add(FunctionID.FootSWEofBof)
        End If

        functionIDList = list.ToArray
    End Sub
#End Region

#Region "ResetFootPedalSetting"
    '----------------------------------------------------------------------------------------''
    '  (Summary)
    '      フットペダル設定（FootPedal）のリセット
    '
    '  (Returns)
    '      ResultCode.Success         : 処理成功        実データ有
    '      ResultCode.ErrorNoData     : 処理失敗        実データ無(実態無)
    '      ResultCode.ResError        : リセットエラー発生
    '
    '  (Remarks)
    '      工場出荷時の値で設定する。
    '
    '----------------------------------------------------------------------------------------''
    Public Function ResetFootPedalSetting() As ResultCode

        ' The foot pedal reset does not depend on the version checks used by the setter.
        If footPedalSettingInterface Is Nothing Then
            Return ResultCode.ErrorNoData
        End If

        '---------- リセット ----------
        Try
            footPedalSettingInterface.Reset()
        Catch ex As Exception
            Return ResultCode.ResError
        End Try

        Return ResultCode.Success
    End Function
#End Region

#End Region

#Region "IDisposable Support"
    ''' <summary>
    ''' Releases every interface this class holds, except minozaInterface.
    ''' basicGeneralSettingInterface is the object the constructor received, so this release
    ''' decrements the same runtime callable wrapper the caller holds, and once its count
    ''' reaches zero the caller's reference can no longer be used. All fields are set to
    ''' Nothing, so a second Dispose does nothing and any later method returns ErrorNoData.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If Not basicGeneralSettingInterface Is Nothing Then
            Runtime.InteropServices.Marshal.ReleaseComObject(basicGeneralSettingInterface)
            basicGeneralSettingInterface = Nothing
        End If

        ' Each of these wrappers came from GetObjectForIUnknown in GetInterface. Releasing them
        ' one by one lets any subset be present, with each Nothing field simply skipped.
        If Not basicPlaybackSettingInterface Is Nothing Then
            Runtime.InteropServices.Marshal.ReleaseComObject(basicPlaybackSettingInterface)
            basicPlaybackSettingInterface = Nothing
        End If

        If Not basicRecordingSettingInterface Is Nothing Then
            Runtime.InteropServices.Marshal.ReleaseComObject(basicRecordingSettingInterface)
            basicRecordingSettingInterface = Nothing
        End If

        If Not basicDisplaySettingInterface Is Nothing Then
            Runtime.InteropServices.Marshal.ReleaseComObject(basicDisplaySettingInterface)
            basicDisplaySettingInterface = Nothing
        End If

        If Not advancedGeneralSettingInterface Is Nothing Then
            Runtime.InteropServices.Marshal.ReleaseComObject(advancedGeneralSettingInterface)
            advancedGeneralSettingInterface = Nothing
        End If

        If Not advancedDisplaySettingInterface Is Nothing Then
            Runtime.InteropServices.Marshal.ReleaseComObject(advancedDisplaySettingInterface)
            advancedDisplaySettingInterface = Nothing
        End If

        If Not securitySettingIngerface Is Nothing Then
            Runtime.InteropServices.Marshal.ReleaseComObject(securitySettingIngerface)
            securitySettingIngerface = Nothing
        End If

        If Not dictationSettingInterface Is Nothing Then
            Runtime.InteropServices.Marshal.ReleaseComObject(dictationSettingInterface)
            dictationSettingInterface = Nothing
        End If

        If Not worktypeListInterface Is Nothing Then
            Runtime.InteropServices.Marshal.ReleaseComObject(worktypeListInterface)
            worktypeListInterface = Nothing
        End If

        If Not authorProfileListInterface Is Nothing Then
            Runtime.InteropServices.Marshal.ReleaseComObject(authorProfileListInterface)
            authorProfileListInterface = Nothing
        End If

        If Not folderPropertyListInterface Is Nothing Then
            Runtime.InteropServices.Marshal.ReleaseComObject(folderPropertyListInterface)
            folderPropertyListInterface = Nothing
        End If

        If Not functionButtonSettingInterface Is Nothing Then
            Runtime.InteropServices.Marshal.ReleaseComObject(functionButtonSettingInterface)
            functionButtonSettingInterface = Nothing
        End If

        If Not footPedalSettingInterface Is Nothing Then
            Runtime.InteropServices.Marshal.ReleaseComObject(footPedalSettingInterface)
            footPedalSettingInterface = Nothing
        End If
    End Sub
#End Region

End Class
