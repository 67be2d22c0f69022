' Holds the playback settings that RecorderInformation.GetPlaybackSupportInfo copies field by
' field from the SDK interface. That method also fills every one of the eight
' PlayOptionArbiterList slots by index.
Option Explicit On

Imports System
Imports Microsoft.VisualBasic


''' <summary>
''' プレイバック設定クラス
''' </summary>
''' <remarks>※IOLDMPlaybackSupportInfo</remarks>
Public Class PlaybackSupportInfo
    ''クラスバージョン
    Public version As UInteger = 0
    ''ボイスモード再生モード
    Public voicePlayMode As UShort = 0
    ''ミュージックモード再生モード
    Public musicPlayMode As UShort = 0
    ''プレイバック時の再生速度
    Public nowSpeed As PlaySpeed = CType(0, PlaySpeed)
    ''プレイバック時の最小再生速度
    Public minPlaySpeed As PlaySpeed = CType(0, PlaySpeed)
    ''プレイバック時の最大再生速度
    Public maxPlaySpeed As PlaySpeed = CType(0, PlaySpeed)
    ''ボイスモードプレイバック時の短縮戻し時間
    Public backSkipSetting As UShort = 0
    ''' <summary>
    ''' These two constants use the same byte pattern as the ODI_UNSUPPORT constants in ODIDevice,
    ''' one at UShort width and one at byte width held in a UShort.
    ''' </summary>
    Public Const skipSettingIndex As UShort = &HFAFAUS
    Public Const skipSettingUnSupport As UShort = &HFA

    ''ボイスモードプレイバック時の短縮送り時間
    Public forwardSkipSetting As UShort = 0
    ''' <summary>
    ''' Copied from EqualizerMode; maxEqualizer below comes from MaxEqualizer.
    ''' </summary>
    Public equalizerMode As UShort = 0

    Public maxEqualizer As Byte = 0
    'ワオ設定
    Public wowTechnology As Byte = 0
    ''' <summary>
    ''' Filled from the interface property spelled AlaramScheduleSetting.
    ''' </summary>
    Public alarmScheduleSetting As UShort = 0
    Public alarmPattern As Byte = 0
    ''プレイバックモード時の"アラーム音"サポート
    Public supportAlarmSound As Byte = 0

#Region "プレイバックモード時の各種機能動作設定プロパティ"
    '★DS1000-----------------------------
    '　プレイバック時の前後スキップ精度
    '　プレイバック時の頭だし精度
    '★DS2000------------------------------
    '　プレイマーク編集
    '　EDCプレイバックモード設定
    '　プレイ/録音リモコン操作対象
    '　プレイオプションアービタ設定
    '　一時ミュート設定
    '★DS3500-----------------------------
    '　プレイバック時の録音中再生設定
    '★全レコーダ共通
    '　プレイオプションアービタ
    Public PlayOptionArbiterList As PlayOptionArbiter() = New PlayOptionArbiter(7) {}
#End Region

#Region "DS3500 EuphonyMode"
    ''' <summary>
    ''' Copied from SupportEuphonyMode.
    ''' </summary>
    Public euphonyMode As Byte = 0
#End Region
End Class
