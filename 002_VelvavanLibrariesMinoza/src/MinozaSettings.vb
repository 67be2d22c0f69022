Imports System.IO
Imports System.Xml.Serialization

''' <summary>
''' The configuration of one connected recorder, as frmMinozaConfig shows and edits it.
''' LoadFromDevice reads it from the recorder and SaveToDevice writes it back; SaveToFile and
''' ImportSettingsFromFile keep it in an XML file. The recorder itself (device, DevInfo, model and
''' series, recCoreInfo) is not taken from a file, so an import changes only the settings.
''' </summary>
<Serializable()> _
Public Class MinozaSettings
    <XmlIgnore()> Public device As Device
    <XmlIgnore()> Public DevInfo As New DeviceInfo
    <XmlIgnore()> Public modelName As String = ""
    ' DS-7000 and the DS-3000 models have the colour display, DS-5000 and the DR models the LCD.
    <XmlIgnore()> Public is7000Series As Boolean
    <XmlIgnore()> Public is5000Series As Boolean
    <XmlIgnore()> Public recCoreInfo As New RecorderCoreInfo

    Public dvrInfo As New DVRConfiguration
    Public basicGeneralSet As New BasicGeneralSetting
    Public advanceGeneralData As New AdvancedGeneralSetting
    Public basicPlaybackData As New BasicPlaybackSetting
    Public basicRecordingSet As New BasicRecordingSetting
    Public dictationSetting As New DictationSetting
    Public basicDisplayData As New BasicDisplaySetting
    Public advancedDisplayData As New AdvancedDisplaySetting
    Public securitySettings As New SecuritySetting
    Public footPedalSetting As New FootPedalSetting
    Public functionButtonSetting As New FunctionButtonSetting
    Public authorProfileList As New AuthorProfileList
    Public folderPropertyList As New FolderPropertyList
    Public workTypeList As New WorkTypeList

    ''' <summary>
    ''' Reads every setting from the recorder. Returns the first result that is not Success; the
    ''' settings read before it are kept.
    ''' </summary>
    Public Function LoadFromDevice(ByVal dev As Device) As ResultCode
        device = dev
        Dim odi As ODIDevice = dev.storageDev.odiDev
        Dim sys3 As SystemInformationSinceVer3 = odi.systemInfo.system3Info
        Dim results As ResultCode() = { _
            dev.GetDeviceInformation(DevInfo), _
            dev.GetModelName(modelName), _
            odi.recorderInfo.GetRecorderCoreInfo(recCoreInfo), _
            dev.storageDev.GetDVRConfiguration(dvrInfo), _
            sys3.GetBasicGeneralSetting(basicGeneralSet), _
            sys3.GetAdvancedGeneralSetting(advanceGeneralData), _
            sys3.GetBasicPlaybackSetting(basicPlaybackData), _
            sys3.GetBasicRecordingSetting(basicRecordingSet), _
            sys3.GetDictationSetting(dictationSetting), _
            sys3.GetBasicDisplaySetting(basicDisplayData), _
            sys3.GetAdvancedDisplaySetting(advancedDisplayData), _
            sys3.GetSecuritySetting(securitySettings), _
            sys3.GetFootPedalSetting(footPedalSetting), _
            sys3.GetFunctionButtonSetting(functionButtonSetting), _
            sys3.GetAuthorProfileList(authorProfileList), _
            sys3.GetFolderPropertyList(folderPropertyList), _
            sys3.GetWorkTypeList(workTypeList)}
        If modelName Is Nothing Then modelName = ""
        is7000Series = modelName.StartsWith("DS-7") OrElse modelName.StartsWith("DS-3")
        is5000Series = modelName.StartsWith("DS-5") OrElse modelName.StartsWith("DS5") OrElse modelName.StartsWith("DR-")
        Return FirstFailure(results)
    End Function

    ''' <summary>
    ''' Writes every setting back to the recorder read by LoadFromDevice. Returns the first result
    ''' that is not Success; the later settings are still written.
    ''' </summary>
    Public Function SaveToDevice() As ResultCode
        Dim sys3 As SystemInformationSinceVer3 = device.storageDev.odiDev.systemInfo.system3Info
        ' dvrInfo, written last, carries the folder names the dialog edits, not those read at load.
        dvrInfo.folderNameList = folderPropertyList.folderNameList
        Return FirstFailure(New ResultCode() { _
            sys3.SetBasicGeneralSetting(basicGeneralSet), _
            sys3.SetAdvancedGeneralSetting(advanceGeneralData), _
            sys3.SetBasicPlaybackSetting(basicPlaybackData), _
            sys3.SetBasicRecordingSetting(basicRecordingSet), _
            sys3.SetDictationSetting(dictationSetting), _
            sys3.SetBasicDisplaySetting(basicDisplayData), _
            sys3.SetAdvancedDisplaySetting(advancedDisplayData), _
            sys3.SetSecuritySetting(securitySettings), _
            sys3.SetFootPedalSetting(footPedalSetting), _
            sys3.SetFunctionButtonSetting(functionButtonSetting), _
            sys3.SetAuthorProfileList(authorProfileList), _
            sys3.SetFolderPropertyList(folderPropertyList), _
            sys3.SetWorkTypeList(workTypeList), _
            device.storageDev.SetDVRConfiguration(dvrInfo)})
    End Function

    Private Shared Function FirstFailure(ByVal results As ResultCode()) As ResultCode
        For Each result As ResultCode In results
            If result <> ResultCode.Success Then Return result
        Next
        Return ResultCode.Success
    End Function

    ''' <summary>
    ''' FolderPropertyList holds the SDK's enums, whose names are those of the library's own: they
    ''' are written in a namespace of their own.
    ''' </summary>
    Private Shared Function Serializer() As XmlSerializer
        Dim sdkNames As New XmlAttributeOverrides
        For Each sdkEnum As Type In {GetType(olydvmgr.EnableSetting), GetType(olydvmgr.LockSetting), GetType(olydvmgr.OnOffSetting), GetType(olydvmgr.EncryptionFormat)}
            sdkNames.Add(sdkEnum, New XmlAttributes() With {.XmlType = New XmlTypeAttribute() With {.[Namespace] = "olydvmgr"}})
        Next
        Return New XmlSerializer(GetType(MinozaSettings), sdkNames)
    End Function

    Public Sub SaveToFile(ByVal fileName As String)
        Using MyFileStream As New StreamWriter(fileName)
            Serializer().Serialize(MyFileStream, Me)
        End Using
    End Sub

    ''' <summary>
    ''' Replaces the settings with those of a file written by SaveToFile. A file that can't be read
    ''' throws and leaves every setting as it was.
    ''' </summary>
    Public Sub ImportSettingsFromFile(ByVal fileName As String)
        Dim MySettings As MinozaSettings
        Using MyFileStream As New StreamReader(fileName)
            MySettings = DirectCast(Serializer().Deserialize(MyFileStream), MinozaSettings)
        End Using
        With MySettings
            Me.dvrInfo = .dvrInfo
            Me.basicGeneralSet = .basicGeneralSet
            Me.advanceGeneralData = .advanceGeneralData
            Me.basicPlaybackData = .basicPlaybackData
            Me.basicRecordingSet = .basicRecordingSet
            Me.dictationSetting = .dictationSetting
            Me.basicDisplayData = .basicDisplayData
            Me.advancedDisplayData = .advancedDisplayData
            Me.securitySettings = .securitySettings
            Me.footPedalSetting = .footPedalSetting
            Me.functionButtonSetting = .functionButtonSetting
            Me.authorProfileList = .authorProfileList
            Me.folderPropertyList = .folderPropertyList
            Me.workTypeList = .workTypeList
        End With
    End Sub
End Class
