Option Explicit On

Imports System
Imports Microsoft.VisualBasic


''' <summary>
''' レコードサポート設定クラス
''' </summary>
''' <remarks></remarks>
Public Class RecordSupportInfo
    ' クラスバージョン
    Public version As UInteger = 0
#Region "ボイスモード録音機能設定"
    ' 録音モード
    Public recMode As UInteger = 0
    ' 録音環境設定
    Public recSensitivityMode As Byte = 0
    ' 録音機能設定
    Public recFunction As Byte = 0
    ' スマートタイマー設定
    Public recTimerSetting As UShort = 0
#End Region

End Class
