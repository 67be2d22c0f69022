Imports DPMCONTROLLib

Partial Public Class DPMConfig
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Explicit values fix each member's integer, starting at zero.
    ''' </summary>
    Private Enum DownloadMode
        AfterConnecting = 0
        DLVC = 1
    End Enum

    ''' <summary>
    ''' Members are numbered explicitly from zero.
    ''' </summary>
    Private Enum DownloadFilter
        All = 0
        EOL = 1
        Selected = 2
        Keyword1 = 3
    End Enum

End Class
