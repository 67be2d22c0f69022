Option Explicit On

Imports System
Imports Microsoft.VisualBasic


''' <summary>
''' DirectVoiceRecording機能設定クラス
''' </summary>
''' <remarks></remarks>
Public Class DVRConfiguration

    ' ユーザーID
    Public userID As String = ""
    ' シリアルID
    Public serialID As String = ""
    ' 入力先フォルダ名
    Public folderNameList As String() = Nothing
    ' 日付/時刻設定
    Public dateAndTime As Date
    ' ジョブ番号
    Public jobNumber As UInteger

    ' ダウンロード進行状態
    Public downloadProgress As Byte

End Class
