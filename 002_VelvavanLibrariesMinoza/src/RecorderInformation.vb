' Opens the per-topic SDK interfaces of one recorder through a shared device-manager interface and
' turns each into a plain .NET data object on request. The constructor queries each interface once
' through GetInterfaceFromSDK and keeps only those the device returns. A getter whose interface is
' missing sets its out argument to Nothing and returns ErrorNoData. Each getter builds a new
' object on every call, so callers get a snapshot rather than a live view. The voice-guidance and
' icon getters keep whatever they collected and report ErrorGetAnyData if the SDK throws partway.
Option Explicit On

' 
' デバイス情報収集クラス
'
Imports olydvmgr
Imports System
Imports System.Collections.Generic
Imports System.Runtime.InteropServices
Imports System.Drawing

Imports Microsoft.VisualBasic

Public Class RecorderInformation
    Implements IDisposable

    ' コアインターフェース
    Private minozaInfoInterface As IOLDMMinozaDeviceInfo = Nothing

    ' レコーダーコア情報
    Private recorderCoreInfoInterface As IOLDMRecorderCoreInfo5 = Nothing
    ' ディスプレイサポート情報
    Private displaySupportInfoInterface As IOLDMDisplaySupportInfo = Nothing
    ' プレイバックサポート情報
    Private playbackSupportInfoInterface As IOLDMPlaybackSupportInfo = Nothing
    ' レコードサポート情報
    Private recordSupportInfoInterface As IOLDMRecordSupportInfo = Nothing
    ' ボイスガイダンス情報
    Private recordVoiceGuidanceInterface As IOLDMRecordVoiceGuidance = Nothing
    ''' <summary>
    ''' Source for GetRecordIconData; like the other interface fields, it stays Nothing when its
    ''' query fails.
    ''' </summary>
    Private recordIconDataInterface As IOLDMRecordIconData = Nothing

#Region "コンストラクタ"
    ''' <summary>
    ''' The shared interface is stored before GetInterface runs because every query goes through it;
    ''' a Nothing argument leaves all six per-topic fields at Nothing.
    ''' </summary>
    Public Sub New(ByVal minozaInfo As IOLDMMinozaDeviceInfo)
        minozaInfoInterface = minozaInfo
        Me.GetInterface()
    End Sub

    ''' <summary>
    ''' コアインターフェースから個別インターフェースへの受け渡し
    ''' </summary>
    Private Sub GetInterface()
        If (Me.minozaInfoInterface Is Nothing) Then
            Return
        End If
        ' One pointer variable is reused for all six queries; GetInterfaceFromSDK zeroes it at the
        ' start of each call, so a failed query never leaves the previous, already released
        ' pointer in it.
        Dim ptr As IntPtr
        Dim supported As Boolean = False

        ' レコーダーコア情報取得
        supported = GetInterfaceFromSDK(DeviceManagerID.IID_IOLDMRecorderCoreInfo5, ptr)
        If (supported AndAlso ptr <> IntPtr.Zero) Then
            ' GetObjectForIUnknown wraps the raw pointer in a runtime callable wrapper that takes
            ' its own reference, so the reference returned by the query is dropped on the next
            ' line and the wrapper is what Dispose later releases.
            recorderCoreInfoInterface = CType(Marshal.GetObjectForIUnknown(ptr), IOLDMRecorderCoreInfo5)
            Marshal.Release(ptr)
        End If

        ' サポート情報取得
        supported = GetInterfaceFromSDK(DeviceManagerID.IID_IOLDMDisplaySupportInfo, ptr)
        If (supported AndAlso ptr <> IntPtr.Zero) Then
            displaySupportInfoInterface = CType(Marshal.GetObjectForIUnknown(ptr), IOLDMDisplaySupportInfo)
            Marshal.Release(ptr)
        End If
        supported = GetInterfaceFromSDK(DeviceManagerID.IID_IOLDMPlaybackSupportInfo, ptr)
        If (supported AndAlso ptr <> IntPtr.Zero) Then
            playbackSupportInfoInterface = CType(Marshal.GetObjectForIUnknown(ptr), IOLDMPlaybackSupportInfo)
            Marshal.Release(ptr)
        End If
        supported = GetInterfaceFromSDK(DeviceManagerID.IID_IOLDMRecordSupportInfo, ptr)
        If (supported AndAlso ptr <> IntPtr.Zero) Then
            recordSupportInfoInterface = CType(Marshal.GetObjectForIUnknown(ptr), IOLDMRecordSupportInfo)
            Marshal.Release(ptr)
        End If
        supported = GetInterfaceFromSDK(DeviceManagerID.IID_IOLDMRecordVoiceGuidance, ptr)
        If (supported AndAlso ptr <> IntPtr.Zero) Then
            recordVoiceGuidanceInterface = CType(Marshal.GetObjectForIUnknown(ptr), IOLDMRecordVoiceGuidance)
            Marshal.Release(ptr)
        End If
        supported = GetInterfaceFromSDK(DeviceManagerID.IID_IOLDMRecordIconData, ptr)
        If (supported AndAlso ptr <> IntPtr.Zero) Then
            recordIconDataInterface = CType(Marshal.GetObjectForIUnknown(ptr), IOLDMRecordIconData)
            Marshal.Release(ptr)
        End If
    End Sub

    ''' <summary>
    ''' オリンパスコアインターフェースから各インターフェースを取得する
    ''' </summary>
    ''' <param name="id">インターフェースID</param>
    ''' <param name="ptr">インターフェース取得用ポインタ</param>
    ''' <returns>インターフェース取得の成否</returns>
    Private Function GetInterfaceFromSDK(ByVal id As Guid, ByRef ptr As IntPtr) As Boolean
        ' Reset before the null check, so the caller never sees a stale value on the early False
        ' return.
        ptr = CType(0, IntPtr)
        If (Me.minozaInfoInterface Is Nothing) Then
            Return False
        End If
        Try
            ' A thrown exception and a zero pointer both end in False with ptr at zero.
            Me.minozaInfoInterface.QueryODIInterface(id, ptr)
            If (ptr = CType(0, IntPtr)) Then
                Return False
            End If
            Return True
        Catch ex As Exception
            ptr = 0
            Return False
        End Try
    End Function
#End Region

#Region "データ取得/設定系関数"
    ''' <summary>
    ''' モデル名の取得(モデル判断にも使用可能)
    ''' </summary>
    ''' <param name="modelName">モデル名</param>
    ''' <returns>フラグ</returns>
    Public Function GetModelName(ByRef modelName As String) As ResultCode
        ' The out argument is set to an empty string before any check, so it is never Nothing,
        ' even on ErrorNoData.
        modelName = ""
        If (Me.recorderCoreInfoInterface Is Nothing) Then
            Return ResultCode.ErrorNoData
        End If
        ' ModelName is read again on the next line, so the SDK property is queried twice on
        ' success.
        If (Me.recorderCoreInfoInterface.ModelName Is Nothing) Then
            Return ResultCode.ErrorNoData
        End If
        modelName = Me.recorderCoreInfoInterface.ModelName
        If (Not (modelName Is Nothing)) Then
            ' TrimEnd with Nothing removes trailing white space, so a padded "DS3500  " becomes
            ' "DS3500".
            modelName = modelName.TrimEnd(Nothing)
        Else
            modelName = ""
        End If

        Return ResultCode.Success
    End Function

    ''' <summary>
    ''' レコーダーコア情報の取得
    ''' </summary>
    ''' <param name="coreInfo">レコーダー基本情報</param>
    ''' <returns>フラグ</returns>
    Public Function GetRecorderCoreInfo(ByRef coreInfo As RecorderCoreInfo) As ResultCode
        ' coreInfo is Nothing on ErrorNoData; on Success, every field of the new object is
        ' assigned from the interface.
        coreInfo = Nothing
        If (Me.recorderCoreInfoInterface Is Nothing) Then
            Return ResultCode.ErrorNoData
        End If
        coreInfo = New RecorderCoreInfo()
        '' クラスバージョン
        coreInfo.version = Me.recorderCoreInfoInterface.Version
        '' 出荷された国
        coreInfo.recorderCountry = CType(Me.recorderCoreInfoInterface.Country, Country)
        '' サポートする最大ファイル数
        coreInfo.maxFile = Me.recorderCoreInfoInterface.NumOfMaxFile
        '' サポートする最大ボイスフォルダ数
        coreInfo.maxVoiceFolder = Me.recorderCoreInfoInterface.NumOfMaxVoiceFolder
        '' サポートする最大ミュージックフォルダ数
        coreInfo.maxMisicFolder = Me.recorderCoreInfoInterface.NumOfMaxMusicFolder
        coreInfo.musicFuncInc = Me.recorderCoreInfoInterface.MusicFuncInf
        coreInfo.numOfMusicFolder = Me.recorderCoreInfoInterface.NumOfSupportMusicFolderTree
        '' レコーダーの型番名
        If (Not (Me.recorderCoreInfoInterface.ModelName) Is Nothing) Then
            coreInfo.modelName = Me.recorderCoreInfoInterface.ModelName
            If (Not (coreInfo.modelName) Is Nothing) Then
                coreInfo.modelName = coreInfo.modelName.TrimEnd(Nothing)
            Else
                coreInfo.modelName = ""
            End If
        Else
            coreInfo.modelName = ""
        End If
        '' レコーダーのシリアル番号
        If (Not (Me.recorderCoreInfoInterface.SerialNumber) Is Nothing) Then
            coreInfo.serialNumber = Me.recorderCoreInfoInterface.SerialNumber
            If (Not (coreInfo.serialNumber) Is Nothing) Then
                coreInfo.serialNumber = coreInfo.serialNumber.TrimEnd(Nothing)
            Else
                coreInfo.serialNumber = ""
            End If
        Else
            coreInfo.serialNumber = ""
        End If
        '' 各社のベンダーID
        coreInfo.venderID = Me.recorderCoreInfoInterface.VenderID
        coreInfo.productIDMain = Me.recorderCoreInfoInterface.ProductIDMain
        coreInfo.productIDSub = Me.recorderCoreInfoInterface.ProductIDSub
        coreInfo.usbClassInf = Me.recorderCoreInfoInterface.USBClassInf
        '' サポートするエンコードフォーマット
        coreInfo.EncoderFormat = Me.recorderCoreInfoInterface.EncoderFormatEx
        '' サポートするボイスフォルダのファイルフォーマット
        coreInfo.voiceFolderFormat = Me.recorderCoreInfoInterface.VoiceFolderFormatEx
        '' サポートするミュージックフォルダのファイルフォーマット
        coreInfo.musicFolderFormat = Me.recorderCoreInfoInterface.MusicFolderFormatEx
        '' サポートするファイルフォーマット(.bmpなど)
        coreInfo.imageFormat = Me.recorderCoreInfoInterface.ImageFormat
        coreInfo.optionInf = Me.recorderCoreInfoInterface.OptionInf
        ' Country and endian are cast from raw numbers to the enums without a range check, so an
        ' unknown device value is kept as an unnamed enum value.
        coreInfo.endian = CType(Me.recorderCoreInfoInterface.EndianInf, EndianInf)
        ' LCDコントラスト最大値
        coreInfo.maxLCDContrast = Me.recorderCoreInfoInterface.MaxLCDContrast
        ' 音量レベルの最大値
        coreInfo.maxVolume = Me.recorderCoreInfoInterface.MaxVolume
        ''外部マイク入力
        coreInfo.externalMic = Me.recorderCoreInfoInterface.ExternalMicInf
        '' スリープタイマー時間 (PowerSaveTimer)
        coreInfo.saveTimer = Me.recorderCoreInfoInterface.PowerSaveTimerSetting
        ''サポートする言語
        coreInfo.language = Me.recorderCoreInfoInterface.LanguageInf
        '' Podcast
        coreInfo.podcast = Me.recorderCoreInfoInterface.PodCastInf

        '' 未実装のInterface
        If (Me.recorderCoreInfoInterface.ButtonType = 1) Then
            coreInfo.buttonType = ButtonType.ButtonType
        Else
            coreInfo.buttonType = ButtonType.SliderType
        End If
        coreInfo.saveButton = CType(Me.recorderCoreInfoInterface.SaveButton, SaveButton)
        coreInfo.supportSliderType = Me.recorderCoreInfoInterface.SupportSliderType
        coreInfo.supportDSS = Me.recorderCoreInfoInterface.SupportDSSMode
        coreInfo.supportUSB = Me.recorderCoreInfoInterface.SupportUSBMode
        coreInfo.supportMediaChange = Me.recorderCoreInfoInterface.SupportMediaChange
        coreInfo.beepEvent = Me.recorderCoreInfoInterface.SupportBeepEvent

        '' DS3500
        coreInfo.supportDownloadFileType = Me.recorderCoreInfoInterface.SupportDownloadFileType
        coreInfo.supportPinPermissionTiming = Me.recorderCoreInfoInterface.SupportPINPermissionTiming
        coreInfo.maxPinPermission = Me.recorderCoreInfoInterface.NumOfMaxPINPermission

        Return ResultCode.Success
    End Function

    ''' <summary>
    ''' ディスプレイ設定サポート情報の取得
    ''' </summary>
    ''' <param name="displayInfo">ディスプレイ設定クラス</param>
    ''' <returns>フラグ</returns>
    Public Function GetDisplaySupportInfo(ByRef displayInfo As DisplaySupportInfo) As ResultCode
        ' Same pattern as the other getters: the out argument is cleared, ErrorNoData is returned
        ' when the interface was not obtained, and otherwise four fields are copied.
        displayInfo = Nothing
        If (Me.displaySupportInfoInterface Is Nothing) Then
            Return ResultCode.ErrorNoData
        End If
        displayInfo = New DisplaySupportInfo()
        displayInfo.version = Me.displaySupportInfoInterface.Version
        displayInfo.voicePlay = Me.displaySupportInfoInterface.VoiceModePlay
        displayInfo.voiceRec = Me.displaySupportInfoInterface.VoiceModeRec
        displayInfo.musicPlay = Me.displaySupportInfoInterface.MusicModePlay

        Return ResultCode.Success
    End Function

    ''' <summary>
    ''' プレイバック設定サポート情報の取得
    ''' </summary>
    ''' <param name="playbackInfo">プレイバック設定クラス</param>
    ''' <returns>フラグ</returns>
    Public Function GetPlaybackSupportInfo(ByRef playbackInfo As PlaybackSupportInfo) As ResultCode
        playbackInfo = Nothing
        If (Me.playbackSupportInfoInterface Is Nothing) Then
            Return ResultCode.ErrorNoData
        End If
        ' A fresh object on each call; its PlayOptionArbiterList already has eight slots from the
        ' class initializer, and the loop below fills them.
        playbackInfo = New PlaybackSupportInfo()
        playbackInfo.version = Me.playbackSupportInfoInterface.Version
        playbackInfo.voicePlayMode = Me.playbackSupportInfoInterface.VoicePlayMode
        playbackInfo.musicPlayMode = Me.playbackSupportInfoInterface.MusicPlayMode
        playbackInfo.nowSpeed = CType(Me.playbackSupportInfoInterface.PlaySpeed, PlaySpeed)
        playbackInfo.minPlaySpeed = CType(Me.playbackSupportInfoInterface.MinPlaySpeed, PlaySpeed)
        playbackInfo.maxPlaySpeed = CType(Me.playbackSupportInfoInterface.MaxPlaySpeed, PlaySpeed)
        playbackInfo.backSkipSetting = Me.playbackSupportInfoInterface.BackSkipSetting
        playbackInfo.forwardSkipSetting = Me.playbackSupportInfoInterface.ForwardSkipSetting
        playbackInfo.equalizerMode = Me.playbackSupportInfoInterface.EqualizerMode
        playbackInfo.maxEqualizer = Me.playbackSupportInfoInterface.MaxEqualizer
        playbackInfo.wowTechnology = Me.playbackSupportInfoInterface.WowTechnology
        playbackInfo.alarmScheduleSetting = Me.playbackSupportInfoInterface.AlaramScheduleSetting
        playbackInfo.alarmPattern = Me.playbackSupportInfoInterface.AlarmPattern
        playbackInfo.supportAlarmSound = Me.playbackSupportInfoInterface.AlarmSound
        Dim c As Integer
        ' Length - 1 is 7, so indexes 0 through 7 are read and each returned value is stored in
        ' the slot with the same index; the bound follows the array size, not a count reported by
        ' the device.
        For c = 0 To playbackInfo.PlayOptionArbiterList.Length - 1
            Dim pa As PlayOptionArbiter = Me.playbackSupportInfoInterface.PlayOptionArbiterInfo(CType(c, System.UInt32))
            playbackInfo.PlayOptionArbiterList(c) = pa
        Next

        ''DS3500
        playbackInfo.euphonyMode = Me.playbackSupportInfoInterface.SupportEuphonyMode

        Return ResultCode.Success
    End Function

    ''' <summary>
    ''' レコード設定サポート情報の取得
    ''' </summary>
    ''' <param name="recordInfo">レコード設定クラス</param>
    ''' <returns>フラグ</returns>
    Public Function GetRecordSupportInfo(ByRef recordInfo As RecordSupportInfo) As ResultCode
        recordInfo = Nothing
        If (Me.recordSupportInfoInterface Is Nothing) Then
            Return ResultCode.ErrorNoData
        End If
        recordInfo = New RecordSupportInfo()
        recordInfo.version = Me.recordSupportInfoInterface.Version
        recordInfo.recMode = Me.recordSupportInfoInterface.RecMode
        recordInfo.recSensitivityMode = Me.recordSupportInfoInterface.RecSensitivityMode
        ' recFunction takes its value from SupportRecMode.
        recordInfo.recFunction = Me.recordSupportInfoInterface.SupportRecMode
        recordInfo.recTimerSetting = Me.recordSupportInfoInterface.RecTimerSetting

        Return ResultCode.Success
    End Function

    ''' <summary>
    ''' レコードボイスガイダンス情報の取得
    ''' </summary>
    ''' <param name="voiceGuid">レコードボイスガイダンスクラス</param>
    ''' <returns>フラグ</returns>
    Public Function GetRecordVoiceGuidance(ByRef voiceGuid As RecordVoiceGuidance) As ResultCode
        voiceGuid = Nothing
        If (Me.recordVoiceGuidanceInterface Is Nothing) Then
            Return ResultCode.ErrorNoData
        End If
        Dim i As UShort = 0
        Dim vgn As String = ""
        Dim ret As Byte = 0
        Dim l As List(Of String)
        Dim hasError As Boolean = False

        voiceGuid = New RecordVoiceGuidance()
        voiceGuid.version = Me.recordVoiceGuidanceInterface.Version
        voiceGuid.language = Me.recordVoiceGuidanceInterface.VoiceGuidLanguage
        ' This device-reported count bounds the loop below; a count of 0 makes it run zero times
        ' and yields an empty array.
        voiceGuid.numOfVoiceGuidanceFile = Me.recordVoiceGuidanceInterface.NumOfVoiceGuidanceFile

        l = New List(Of String)
        Try
            ' EnumVoiceGuidanceFile takes no index, so the loop only calls it as many times as the
            ' count says.
            For i = 1 To voiceGuid.numOfVoiceGuidanceFile

                ' Cleared before each call, so a call that does not fill the name cannot carry
                ' over the previous one.
                vgn = ""

                ' Only a return value of 1 adds the name. With a count of 3 and one call returning
                ' 0, the array holds two names and Success is still returned.
                ret = Me.recordVoiceGuidanceInterface.EnumVoiceGuidanceFile(vgn)
                If (ret = 1) Then
                    l.Add(vgn)
                Else
                End If

            Next

        Catch oex As Exception
            ' Names gathered before the exception are kept; the partial array is still assigned
            ' and ErrorGetAnyData is reported.
            hasError = True
        End Try
        ' Once the loop is reached, a non-Nothing array is assigned, possibly empty.
        voiceGuid.voiceGuanceFile = l.ToArray
        If (hasError) Then
            Return ResultCode.ErrorGetAnyData
        Else
            Return ResultCode.Success
        End If
    End Function

    ''' <summary>
    ''' アイコンデータの取得
    ''' </summary>
    ''' <param name="iconData">アイコンデータクラス</param>
    ''' <returns>フラグ</returns>
    Public Function GetRecordIconData(ByRef iconData As RecordIconData) As ResultCode
        iconData = Nothing
        If (Me.recordIconDataInterface Is Nothing) Then
            Return ResultCode.ErrorNoData
        End If
        Dim i As Integer = 0
        Dim hIcon As IntPtr
        Dim ip As Icon
        Dim l As List(Of Icon)
        Dim hasError As Boolean = False

        ' Version, size, raw bytes and entry count are read before the Try block, so exceptions
        ' there propagate instead of becoming ErrorGetAnyData.
        iconData = New RecordIconData

        iconData.version = Me.recordIconDataInterface.Version
        iconData.iconDataSize = Me.recordIconDataInterface.IconDataSize
        ' IconDataSize - 1 is computed as an Integer, so a size of 4 gives upper bound 3 and a
        ' four-byte array.
        ReDim iconData.iconData(iconData.iconDataSize - 1)
        ' GetIconData receives the first element of the array that was sized to IconDataSize just
        ' above.
        Me.recordIconDataInterface.GetIconData(iconData.iconData(0))
        iconData.iconEntryCount = Me.recordIconDataInterface.NumOfIconEntry
        l = New List(Of Icon)

        Try
            ' The count minus 1 is an Integer, so an entry count of 0 gives the range 0 To -1 and
            ' no handles are requested.
            For i = 0 To CType(iconData.iconEntryCount - 1, Integer)
                ' Each index is converted back to UShort for IconHandle; a zero handle is skipped,
                ' so the list can hold fewer icons than iconEntryCount.
                hIcon = Me.recordIconDataInterface.IconHandle(CType(i, UShort))
                If hIcon <> Nothing Then
                    ' Icon.FromHandle wraps the native handle without taking ownership of it, so
                    ' each Icon depends on that handle remaining valid.
                    ip = System.Drawing.Icon.FromHandle(hIcon)
                    If (Not (ip Is Nothing)) Then
                        l.Add(ip)
                    End If
                End If
            Next
        Catch oex As Exception
            ' Icons collected before the exception are kept and returned with ErrorGetAnyData.
            hasError = True
        End Try
        ' Assigned on both paths, so iconList is never Nothing once the loop is reached.
        iconData.iconList = l.ToArray
        If (hasError) Then
            Return ResultCode.ErrorGetAnyData
        Else
            Return ResultCode.Success
        End If
    End Function

    ' Dispose
    Public Sub Dispose() Implements System.IDisposable.Dispose
        ' コアインターフェース系解放
        If (Not (Me.recorderCoreInfoInterface) Is Nothing) Then
            ' Releases each wrapper and clears the field, so a second Dispose does nothing;
            ' minozaInfoInterface is left to ODIDevice.
            Marshal.ReleaseComObject(Me.recorderCoreInfoInterface)
            Me.recorderCoreInfoInterface = Nothing
        End If

        ' サポート情報インターフェース解放
        If (Not (Me.displaySupportInfoInterface) Is Nothing) Then
            Marshal.ReleaseComObject(Me.displaySupportInfoInterface)
            Me.displaySupportInfoInterface = Nothing
        End If
        If (Not (Me.playbackSupportInfoInterface) Is Nothing) Then
            Marshal.ReleaseComObject(Me.playbackSupportInfoInterface)
            Me.playbackSupportInfoInterface = Nothing
        End If
        If (Not (Me.recordSupportInfoInterface) Is Nothing) Then
            Marshal.ReleaseComObject(Me.recordSupportInfoInterface)
            Me.recordSupportInfoInterface = Nothing
        End If

        ' レコードボイスガイダンスインターフェース解放
        If (Not (Me.recordVoiceGuidanceInterface) Is Nothing) Then
            Marshal.ReleaseComObject(Me.recordVoiceGuidanceInterface)
            Me.recordVoiceGuidanceInterface = Nothing
        End If

        If (Not (Me.recordIconDataInterface) Is Nothing) Then
            Marshal.ReleaseComObject(Me.recordIconDataInterface)
            Me.recordIconDataInterface = Nothing
        End If
    End Sub
#End Region

End Class
