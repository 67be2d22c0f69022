Option Explicit On

Imports System
Imports Microsoft.VisualBasic


''' <summary>
''' ディスプレイサポート情報クラス
''' </summary>
''' <remarks></remarks>
Public Class DisplaySupportInfo
    ' クラスバージョン
    Public version As UInteger = 0
    ''DS1000 プレイバック（ボイスモード）(OK)
    ''DS2000 プレイバック（ボイスモード）(OK)
    ''DS3500 プレイバック（ボイスモード）(OK)
    Public voicePlay As UShort = 0
    ''DS1000 録音（ボイスモード）(OK)
    ''DS2000 録音（ボイスモード）(OK)
    ''DS3500 録音（ボイスモード）(OK)
    Public voiceRec As UShort = 0
    ''DS2000 プレイバック（ミュージックモード）(OK)
    Public musicPlay As UShort = 0
End Class
