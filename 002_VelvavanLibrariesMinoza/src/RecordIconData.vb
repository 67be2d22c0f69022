' Holds a recorder's raw icon bytes and Icon objects, filled by
' RecorderInformation.GetRecordIconData.
Imports Microsoft.VisualBasic
Imports System
Imports System.Drawing

Public Class RecordIconData
    ' バージョン
    Public version As UInteger = 0
    ' サイズ
    Public iconDataSize As UShort = 0
    ' アイコンバイト列
    Public iconData As Byte() = Nothing
    Public iconEntryCount As UShort = 0 ' Number_Of_Icon_Entryの数
    ' アイコンリスト
    Public iconList As Icon() = Nothing
End Class
