' Plain data holder for a recorder's basic capabilities. RecorderInformation.GetRecorderCoreInfo
' overwrites every field from the SDK core-info interface, trims the model name and serial number
' of trailing white space, and sets each of them to an empty string rather than Nothing.
Option Explicit On

Imports System
Imports Microsoft.VisualBasic


''' <summary>
''' レコーダーの基本情報クラス
''' </summary>
''' <remarks>MFI-DMPCoreインタフェース内での名称：RecorderCoreInfo</remarks>
Public Class RecorderCoreInfo
    ''クラスバージョン
    Public version As UInteger = 0
    ''出荷された国
    Public recorderCountry As Country = Country.Japan
    ''サポートする最大ファイル数
    Public maxFile As UShort = 0
    ''サポートする最大ボイスフォルダ数
    Public maxVoiceFolder As UShort = 0
    ''サポートする最大ミュージックフォルダ数
    Public maxMisicFolder As UShort = 0
    ''' <summary>
    ''' Copied from MusicFuncInf; numOfMusicFolder below comes from NumOfSupportMusicFolderTree.
    ''' </summary>
    Public musicFuncInc As Byte = 0
    Public numOfMusicFolder As Byte = 0
    ''モデル名("DS1000","DS2000","DS3500"など)
    Public modelName As String = ""

    ''レコーダーのシリアル番号
    Public serialNumber As String = ""
    ''各社のベンダーIDが入る
    Public venderID As UShort = 0
    ''' <summary>
    ''' These three are copied unchanged from ProductIDMain, ProductIDSub and USBClassInf.
    ''' </summary>
    Public productIDMain As UShort = 0
    Public productIDSub As UShort = 0
    Public usbClassInf As UShort = 0

    '--- DS3500以降
    ''サポートするエンコードフォーマット
    Public EncoderFormat As UInteger = 0
    ''サポートするボイスフォルダのファイルフォーマット
    Public voiceFolderFormat As UInteger = 0
    ''サポートするミュージックフォルダのファイルフォーマット
    Public musicFolderFormat As UInteger = 0
    ''サポートするファイルフォーマット(.bmpなど)
    Public imageFormat As UShort = 0
    ' レコーダー追加オプション
    Public optionInf As UShort = 0
    ' endian
    Public endian As EndianInf = EndianInf.LittleEndian
    ' LCDコントラスト最大値
    Public maxLCDContrast As Byte = 0
    ' 音量レベルの最大値
    Public maxVolume As Byte = 0
    ''外部マイク入力
    Public externalMic As Byte = 0
    '' スリープタイマー時間 (PowerSaveTimer)
    Public saveTimer As UShort = 0
    ''サポートする言語
    Public language As UShort = 0
    '' Podcast
    Public podcast As UShort = 0
#Region "未実装のインタフェース"
    ''' <summary>
    ''' GetRecorderCoreInfo sets ButtonType.ButtonType only when the raw value is 1; any other
    ''' value, such as 0 or 2, becomes ButtonType.SliderType.
    ''' </summary>
    Public buttonType As ButtonType = ButtonType.ButtonType
    ''' <summary>
    ''' Cast straight from the raw SaveButton value, with no range check.
    ''' </summary>
    Public saveButton As SaveButton = 0
    Public supportSliderType As UShort = 0

    ''DSSでの再生をサポートしている
    Public supportDSS As UShort = 0
    '' "USB Mode"サポート
    Public supportUSB As UShort = 0
    '' オーディオ入出力切替"サポート
    Public supportMediaChange As UShort = 0
    ''BeepEvent
    Public beepEvent As UShort = 0
#End Region
#Region "DS3500 Interface"
    ''サポートしているダウンロードファイルタイプ
    Public supportDownloadFileType As Byte = 0
    '' PIN permission timing
    Public supportPinPermissionTiming As Byte = 0
    '' サポートするPINパーミッション
    Public maxPinPermission As Byte = 0
#End Region
End Class
