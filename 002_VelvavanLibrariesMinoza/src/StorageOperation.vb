Option Explicit On

Imports System
Imports Microsoft.VisualBasic


''' <summary>
''' ストレージコントロールインタフェース
''' </summary>
''' <remarks>※IOLDMStorageOperationとその他リモアプに必要な情報</remarks>
Public Class StorageOperation
    ''本体 + 拡張ボリュームの総数を返す
    Public maxVolume As UInteger = 0
    ''' <summary>
    ''' Starts as Nothing, not an empty array; check before use.
    ''' </summary>
    Public volumeNameList As String() = Nothing
    ''対応しているフォーマットタイプはFAT16,FAT32,NTFS
    Public supportFormat As UInteger = 0    ' enum OLDM_VOL_FORMAT
    ''機能AVOID_VFAT_NAMEプリプロセス識別子が定義されている場合は0
    Public cardStat As UInteger = 0
End Class        
