' Filled by RecorderInformation.GetRecordVoiceGuidance; the name list can hold fewer entries than
' the count.
Imports Microsoft.VisualBasic
Imports System
Public Class RecordVoiceGuidance
    ' バージョン
    Public version As UInteger = 0

    ' 言語設定
    Public language As UShort = 0

    ' ボイスガイド数
    Public numOfVoiceGuidanceFile As UShort = 0

    ' ボイスガイドリスト
    Public voiceGuanceFile As String() = Nothing
End Class
