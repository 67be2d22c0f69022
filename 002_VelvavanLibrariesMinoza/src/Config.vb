' Holds the library's persistent settings and moves them to and from an XML file in the data
' directory. Creating an instance first reads an optional datapath.txt beside the application to
' set Globals.DataPath, so the file location is known before Load runs. Load reads the XML file
' into a temporary instance and copies each setting onto the current one. Save writes the current
' instance back under the same file name.
Imports Velvavan.Libraries.Minoza.StorageDevice
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports System.IO


''' <summary>
''' Configuration file for Velvavan.Libraries.Minoza.dll.  Persistent configuration stored in 
''' *data path*/Velvavan.Libraries.Minoza.Dll.Config
''' </summary>
<Serializable()> _
Public Class Config
    ''' <summary>
    ''' Every field here backs one public read/write property, and XmlSerializer reads and writes
    ''' only those properties, not the fields.
    ''' </summary>
    Private _automaticOffload As Boolean
    Private _isSynchTime As Boolean
    Private _isSelectFiles As Boolean
    Private _deleteAfterDownload As Boolean
    ''' <summary>
    ''' Unlike SchedulePath and IgnoreDriveLetter, this starts as Nothing rather than an empty
    ''' string until a caller or Load sets it.
    ''' </summary>
    Private _downloadPath As String
    Private _schedulePath As String = ""
    Private _ignoreDriveLetter As String = ""
    Private _conversionFormat As AudioFormats = AudioFormats.NoConversion

    ''' <summary>
    ''' XmlSerializer calls this public parameterless constructor for each instance it builds, so
    ''' every deserialization also reads datapath.txt again.
    ''' </summary>
    Sub New()
        'Have to check if the datapath is set on config creation before load attempt is made
        Try
            ' The file's whole text, trimmed of surrounding whitespace, becomes the data
            ' directory. If the file is absent or cannot be read, Globals.DataPath keeps whatever
            ' value it had.
            If System.IO.File.Exists(System.IO.Path.Combine(My.Application.Info.DirectoryPath, "datapath.txt")) Then
                Globals.DataPath = System.IO.File.ReadAllText(System.IO.Path.Combine(My.Application.Info.DirectoryPath, "datapath.txt")).Trim()
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Category and Description group and label the property in a property grid. They do not change
    ''' what XmlSerializer writes.
    ''' </summary>
    <Category("General Settings"), Bindable(False), [ReadOnly](False), BrowsableAttribute(True), DesignOnlyAttribute(False), Description("Flag indicating if files should be downloaded from handheld when connected")> _
    Public Property AutomaticOffload() As Boolean
        Get
            Return _automaticOffload
        End Get
        Set(ByVal Value As Boolean)
            _automaticOffload = Value
        End Set
    End Property

    <Category("General Settings"), Bindable(False), [ReadOnly](False), BrowsableAttribute(True), DesignOnlyAttribute(False), Description("Synchronize Handhelds time with PC's time on connect")> _
    Public Property IsSyncTime() As Boolean
        Get
            Return _isSynchTime
        End Get
        Set(ByVal Value As Boolean)
            _isSynchTime = Value
        End Set
    End Property

    <Category("General Settings"), Bindable(False), [ReadOnly](False), BrowsableAttribute(True), DesignOnlyAttribute(False), Description("Flag indicating if user should be prompted for files to download")> _
    Public Property IsSelectFiles() As Boolean
        Get
            Return _isSelectFiles
        End Get
        Set(ByVal Value As Boolean)
            _isSelectFiles = Value
        End Set
    End Property

    <Category("General Settings"), Bindable(False), [ReadOnly](False), BrowsableAttribute(True), DesignOnlyAttribute(False), Description("Flag indicating if files should be deleted from handheld after download")> _
    Public Property DeleteAfterDownload() As Boolean
        Get
            Return _deleteAfterDownload
        End Get
        Set(ByVal Value As Boolean)
            _deleteAfterDownload = Value
        End Set
    End Property

    <Category("Path Settings"), Bindable(False), [ReadOnly](False), BrowsableAttribute(True), DesignOnlyAttribute(False), Description("Path to download Minoza files to")> _
    Public Property DownloadPath() As String
        Get
            Return _downloadPath
        End Get
        Set(ByVal Value As String)
            _downloadPath = Value
        End Set
    End Property

    <Category("Path Settings"), Bindable(False), [ReadOnly](False), BrowsableAttribute(True), DesignOnlyAttribute(False), Description("Path to read schedule files from")> _
    Public Property SchedulePath() As String
        Get
            Return _schedulePath
        End Get
        Set(ByVal Value As String)
            _schedulePath = Value
        End Set
    End Property

    <Category("Path Settings"), Bindable(False), [ReadOnly](False), BrowsableAttribute(True), DesignOnlyAttribute(False), Description("Allows you to ignore a drive letter that is already being scanned for files by another process")> _
    Public Property IgnoreDriveLetter() As String
        Get
            Return _ignoreDriveLetter
        End Get
        Set(ByVal Value As String)
            _ignoreDriveLetter = Value
        End Set
    End Property

    <Category("Conversion Settings"), Bindable(False), [ReadOnly](False), BrowsableAttribute(True), DesignOnlyAttribute(False), Description("Format to convert files to when downloading")> _
    Public Property ConversionFormat() As AudioFormats
        Get
            Return _conversionFormat
        End Get
        Set(ByVal Value As AudioFormats)
            _conversionFormat = Value
        End Set
    End Property

    Sub Load()
        ' Building this instance runs the constructor, which may update Globals.DataPath before
        ' FileName below is built. The instance is then replaced by the deserialized one.
        Dim MyConfig As New Config
        ' With DataPath "C:\Data", this gives "C:\Data\Velvavan.Libraries.Minoza.Dll.Config".
        ' The same name is used in Save, so both must change together.
        Dim FileName As String = Path.Combine(Globals.DataPath, "Velvavan.Libraries.Minoza.Dll.Config")

        ' With no saved file, the current values, including the field defaults above, stay as they
        ' are.
        If File.Exists(FileName) = False Then Exit Sub

        ' Any read or parse error is swallowed, and the settings keep their earlier values,
        ' because copying starts only after deserialization succeeds.
        Try
            Using MyFileStream As New StreamReader(FileName)
                Dim MyXmlSerializer As New XmlSerializer(GetType(Config))
                MyConfig = DirectCast(MyXmlSerializer.Deserialize(MyFileStream), Config)
                ' Me cannot be replaced by the deserialized object, so each property is copied
                ' across one by one. A new property must be added to this list or it will be saved
                ' but never loaded.
                With MyConfig
                    Me.AutomaticOffload = .AutomaticOffload
                    Me.ConversionFormat = .ConversionFormat
                    Me.DeleteAfterDownload = .DeleteAfterDownload
                    Me.DownloadPath = .DownloadPath
                    Me.IsSelectFiles = .IsSelectFiles
                    Me.IsSyncTime = .IsSyncTime
                    Me.SchedulePath = .SchedulePath
                    Me.IgnoreDriveLetter = .IgnoreDriveLetter
                End With

                MyFileStream.Close()
            End Using
        Catch
        End Try
    End Sub


    ''' <summary>
    ''' Unlike Load, this has no error handling, so a missing data directory or a write failure
    ''' raises an exception to the caller. StreamWriter replaces any existing file.
    ''' </summary>
    Sub Save()
        Dim FileName As String = Path.Combine(Globals.DataPath, "Velvavan.Libraries.Minoza.Dll.Config")

        Dim MyXmlSerializer As New XmlSerializer(GetType(Config))
        Using MyFileStream As New StreamWriter(FileName)
            MyXmlSerializer.Serialize(MyFileStream, Me)
            MyFileStream.Close()
        End Using
    End Sub

End Class
