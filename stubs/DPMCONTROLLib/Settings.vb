' STAND-IN for the DPM recorder SDK (COM type library DPMCONTROLLib), which this machine lacks.
' This file: the recorder settings object. It holds its own copy of the values (key = member
' name, index after a dot, e.g. KeywordContentString.0.3): changing a property changes the copy,
' assigning it to IDPMDevice.DeviceSettings writes it to the recorder (recorder.ini, keys prefixed
' "DeviceSettings."), ExportConfigurationFile writes it to a key=value file. A recording profile
' (RecordingProfile(...)) writes into the settings object it came from.

Namespace DPMCONTROLLib

    Friend Class RecorderSettings
        Implements IDPMDeviceSettings

        Friend ReadOnly Values As Dictionary(Of String, String)

        Friend Sub New(ByVal values As Dictionary(Of String, String))
            Me.Values = values
        End Sub

        Public ReadOnly Property RecordingProfile(ByVal profile As dpmRecordingProfile) As IDPMRecordingProfile Implements IDPMDeviceSettings.RecordingProfile
            Get
                Return New RecorderRecordingProfile(Values, "RecordingProfile." & CInt(profile) & ".")
            End Get
        End Property

        ' What the recorder offers; DPMConfig.Events needs at least 4 keywords, hence the defaults.
        Public ReadOnly Property KeywordUsageCount As Integer Implements IDPMDeviceSettings.KeywordUsageCount
            Get
                Return Number(Values, "KeywordUsageCount", 4)
            End Get
        End Property

        Public ReadOnly Property KeywordContentCount As Integer Implements IDPMDeviceSettings.KeywordContentCount
            Get
                Return Number(Values, "KeywordContentCount", 10)
            End Get
        End Property

        Public Property DeviceBeep As Boolean Implements IDPMDeviceSettings.DeviceBeep
            Get
                Return Flag(Values, "DeviceBeep")
            End Get
            Set(ByVal value As Boolean)
                Values("DeviceBeep") = value.ToString()
            End Set
        End Property
        Public Property NoiseReduction As Boolean Implements IDPMDeviceSettings.NoiseReduction
            Get
                Return Flag(Values, "NoiseReduction")
            End Get
            Set(ByVal value As Boolean)
                Values("NoiseReduction") = value.ToString()
            End Set
        End Property
        Public Property RecordNotify As Boolean Implements IDPMDeviceSettings.RecordNotify
            Get
                Return Flag(Values, "RecordNotify")
            End Get
            Set(ByVal value As Boolean)
                Values("RecordNotify") = value.ToString()
            End Set
        End Property
        Public Property OneFile As Boolean Implements IDPMDeviceSettings.OneFile
            Get
                Return Flag(Values, "OneFile")
            End Get
            Set(ByVal value As Boolean)
                Values("OneFile") = value.ToString()
            End Set
        End Property
        Public Property VoiceActivation As Boolean Implements IDPMDeviceSettings.VoiceActivation
            Get
                Return Flag(Values, "VoiceActivation")
            End Get
            Set(ByVal value As Boolean)
                Values("VoiceActivation") = value.ToString()
            End Set
        End Property
        Public Property DLSButtonEnabled As Boolean Implements IDPMDeviceSettings.DLSButtonEnabled
            Get
                Return Flag(Values, "DLSButtonEnabled")
            End Get
            Set(ByVal value As Boolean)
                Values("DLSButtonEnabled") = value.ToString()
            End Set
        End Property
        Public Property ProMode As Boolean Implements IDPMDeviceSettings.ProMode
            Get
                Return Flag(Values, "ProMode")
            End Get
            Set(ByVal value As Boolean)
                Values("ProMode") = value.ToString()
            End Set
        End Property
        Public Property RecordingMode As dpmCompressionMode Implements IDPMDeviceSettings.RecordingMode
            Get
                Return CType(Number(Values, "RecordingMode", dpmCompressionMode.dpmDss1Sp), dpmCompressionMode)
            End Get
            Set(ByVal value As dpmCompressionMode)
                Values("RecordingMode") = CInt(value).ToString()
            End Set
        End Property
        Public Property MicrophoneSensitivity As dpmMicrophoneSensitivity Implements IDPMDeviceSettings.MicrophoneSensitivity
            Get
                Return CType(Number(Values, "MicrophoneSensitivity"), dpmMicrophoneSensitivity)
            End Get
            Set(ByVal value As dpmMicrophoneSensitivity)
                Values("MicrophoneSensitivity") = CInt(value).ToString()
            End Set
        End Property
        Public Property ActiveRecordingProfile As dpmRecordingProfile Implements IDPMDeviceSettings.ActiveRecordingProfile
            Get
                Return CType(Number(Values, "ActiveRecordingProfile"), dpmRecordingProfile)
            End Get
            Set(ByVal value As dpmRecordingProfile)
                Values("ActiveRecordingProfile") = CInt(value).ToString()
            End Set
        End Property
        Public Property EditMode As dpmEditMode Implements IDPMDeviceSettings.EditMode
            Get
                Return CType(Number(Values, "EditMode"), dpmEditMode)
            End Get
            Set(ByVal value As dpmEditMode)
                Values("EditMode") = CInt(value).ToString()
            End Set
        End Property
        Public Property FileNamePrefixType As dpmFilenamePrefixType Implements IDPMDeviceSettings.FileNamePrefixType
            Get
                Return CType(Number(Values, "FileNamePrefixType"), dpmFilenamePrefixType)
            End Get
            Set(ByVal value As dpmFilenamePrefixType)
                Values("FileNamePrefixType") = CInt(value).ToString()
            End Set
        End Property
        Public Property FileNamePrefixString As String Implements IDPMDeviceSettings.FileNamePrefixString
            Get
                Return Text(Values, "FileNamePrefixString")
            End Get
            Set(ByVal value As String)
                Values("FileNamePrefixString") = If(value, "")
            End Set
        End Property
        Public Property FileCounterSource As dpmFileCounterSource Implements IDPMDeviceSettings.FileCounterSource
            Get
                Return CType(Number(Values, "FileCounterSource"), dpmFileCounterSource)
            End Get
            Set(ByVal value As dpmFileCounterSource)
                Values("FileCounterSource") = CInt(value).ToString()
            End Set
        End Property
        Public Property FileCounter As Integer Implements IDPMDeviceSettings.FileCounter
            Get
                Return Number(Values, "FileCounter")
            End Get
            Set(ByVal value As Integer)
                Values("FileCounter") = value.ToString()
            End Set
        End Property
        Public Property Appearance As dpmAppearance Implements IDPMDeviceSettings.Appearance
            Get
                Return CType(Number(Values, "Appearance"), dpmAppearance)
            End Get
            Set(ByVal value As dpmAppearance)
                Values("Appearance") = CInt(value).ToString()
            End Set
        End Property
        Public Property LowerArea As dpmLowerArea Implements IDPMDeviceSettings.LowerArea
            Get
                Return CType(Number(Values, "LowerArea"), dpmLowerArea)
            End Get
            Set(ByVal value As dpmLowerArea)
                Values("LowerArea") = CInt(value).ToString()
            End Set
        End Property
        Public Property TotalTimeType As dpmTotalTimeType Implements IDPMDeviceSettings.TotalTimeType
            Get
                Return CType(Number(Values, "TotalTimeType"), dpmTotalTimeType)
            End Get
            Set(ByVal value As dpmTotalTimeType)
                Values("TotalTimeType") = CInt(value).ToString()
            End Set
        End Property
        Public Property DateTimeFormat As dpmDateTimeFormat Implements IDPMDeviceSettings.DateTimeFormat
            Get
                Return CType(Number(Values, "DateTimeFormat"), dpmDateTimeFormat)
            End Get
            Set(ByVal value As dpmDateTimeFormat)
                Values("DateTimeFormat") = CInt(value).ToString()
            End Set
        End Property
        Public Property Backlight As dpmBacklight Implements IDPMDeviceSettings.Backlight
            Get
                Return CType(Number(Values, "Backlight"), dpmBacklight)
            End Get
            Set(ByVal value As dpmBacklight)
                Values("Backlight") = CInt(value).ToString()
            End Set
        End Property
        Public Property DownloadMode As Integer Implements IDPMDeviceSettings.DownloadMode
            Get
                Return Number(Values, "DownloadMode")
            End Get
            Set(ByVal value As Integer)
                Values("DownloadMode") = value.ToString()
            End Set
        End Property
        Public Property DownloadFilter As Integer Implements IDPMDeviceSettings.DownloadFilter
            Get
                Return Number(Values, "DownloadFilter")
            End Get
            Set(ByVal value As Integer)
                Values("DownloadFilter") = value.ToString()
            End Set
        End Property
        Public Property Keyword1String As String Implements IDPMDeviceSettings.Keyword1String
            Get
                Return Text(Values, "Keyword1String")
            End Get
            Set(ByVal value As String)
                Values("Keyword1String") = If(value, "")
            End Set
        End Property
        Public Property DeleteFilesAfterDownload As Boolean Implements IDPMDeviceSettings.DeleteFilesAfterDownload
            Get
                Return Flag(Values, "DeleteFilesAfterDownload")
            End Get
            Set(ByVal value As Boolean)
                Values("DeleteFilesAfterDownload") = value.ToString()
            End Set
        End Property
        Public Property CueReviewSound As Boolean Implements IDPMDeviceSettings.CueReviewSound
            Get
                Return Flag(Values, "CueReviewSound")
            End Get
            Set(ByVal value As Boolean)
                Values("CueReviewSound") = value.ToString()
            End Set
        End Property
        Public Property SliderJumpBackTime As Integer Implements IDPMDeviceSettings.SliderJumpBackTime
            Get
                Return Number(Values, "SliderJumpBackTime")
            End Get
            Set(ByVal value As Integer)
                Values("SliderJumpBackTime") = value.ToString()
            End Set
        End Property
        Public Property ScanKeywordsFromBarcode As Boolean Implements IDPMDeviceSettings.ScanKeywordsFromBarcode
            Get
                Return Flag(Values, "ScanKeywordsFromBarcode")
            End Get
            Set(ByVal value As Boolean)
                Values("ScanKeywordsFromBarcode") = value.ToString()
            End Set
        End Property
        Public Property LinkKeywords As Boolean Implements IDPMDeviceSettings.LinkKeywords
            Get
                Return Flag(Values, "LinkKeywords")
            End Get
            Set(ByVal value As Boolean)
                Values("LinkKeywords") = value.ToString()
            End Set
        End Property
        Public Property EOLButtonEnabled As Boolean Implements IDPMDeviceSettings.EOLButtonEnabled
            Get
                Return Flag(Values, "EOLButtonEnabled")
            End Get
            Set(ByVal value As Boolean)
                Values("EOLButtonEnabled") = value.ToString()
            End Set
        End Property
        Public Property InsertButtonEnabled As Boolean Implements IDPMDeviceSettings.InsertButtonEnabled
            Get
                Return Flag(Values, "InsertButtonEnabled")
            End Get
            Set(ByVal value As Boolean)
                Values("InsertButtonEnabled") = value.ToString()
            End Set
        End Property
        Public Property DELButtonEnabled As Boolean Implements IDPMDeviceSettings.DELButtonEnabled
            Get
                Return Flag(Values, "DELButtonEnabled")
            End Get
            Set(ByVal value As Boolean)
                Values("DELButtonEnabled") = value.ToString()
            End Set
        End Property
        Public Property PlusButtonEnabled As Boolean Implements IDPMDeviceSettings.PlusButtonEnabled
            Get
                Return Flag(Values, "PlusButtonEnabled")
            End Get
            Set(ByVal value As Boolean)
                Values("PlusButtonEnabled") = value.ToString()
            End Set
        End Property
        Public Property MinusButtonEnabled As Boolean Implements IDPMDeviceSettings.MinusButtonEnabled
            Get
                Return Flag(Values, "MinusButtonEnabled")
            End Get
            Set(ByVal value As Boolean)
                Values("MinusButtonEnabled") = value.ToString()
            End Set
        End Property
        Public Property FunctionKey As dpmFunSettings Implements IDPMDeviceSettings.FunctionKey
            Get
                Return CType(Number(Values, "FunctionKey"), dpmFunSettings)
            End Get
            Set(ByVal value As dpmFunSettings)
                Values("FunctionKey") = CInt(value).ToString()
            End Set
        End Property
        Public Property FourPosSwitch As dpmFourPosSwitch Implements IDPMDeviceSettings.FourPosSwitch
            Get
                Return CType(Number(Values, "FourPosSwitch"), dpmFourPosSwitch)
            End Get
            Set(ByVal value As dpmFourPosSwitch)
                Values("FourPosSwitch") = CInt(value).ToString()
            End Set
        End Property
        Public Property BarcodeMode As dpmBarcodeMode Implements IDPMDeviceSettings.BarcodeMode
            Get
                Return CType(Number(Values, "BarcodeMode"), dpmBarcodeMode)
            End Get
            Set(ByVal value As dpmBarcodeMode)
                Values("BarcodeMode") = CInt(value).ToString()
            End Set
        End Property
        Public Property BarcodeScanButton As dpmBarcodeScanButton Implements IDPMDeviceSettings.BarcodeScanButton
            Get
                Return CType(Number(Values, "BarcodeScanButton"), dpmBarcodeScanButton)
            End Get
            Set(ByVal value As dpmBarcodeScanButton)
                Values("BarcodeScanButton") = CInt(value).ToString()
            End Set
        End Property
        Public Property ProtectDevice As Boolean Implements IDPMDeviceSettings.ProtectDevice
            Get
                Return Flag(Values, "ProtectDevice")
            End Get
            Set(ByVal value As Boolean)
                Values("ProtectDevice") = value.ToString()
            End Set
        End Property
        Public Property AppendMode As Boolean Implements IDPMDeviceSettings.AppendMode
            Get
                Return Flag(Values, "AppendMode")
            End Get
            Set(ByVal value As Boolean)
                Values("AppendMode") = value.ToString()
            End Set
        End Property
        Public Property ProhibitFileAlteration As Boolean Implements IDPMDeviceSettings.ProhibitFileAlteration
            Get
                Return Flag(Values, "ProhibitFileAlteration")
            End Get
            Set(ByVal value As Boolean)
                Values("ProhibitFileAlteration") = value.ToString()
            End Set
        End Property
        Public Property LockTime As Integer Implements IDPMDeviceSettings.LockTime
            Get
                Return Number(Values, "LockTime")
            End Get
            Set(ByVal value As Integer)
                Values("LockTime") = value.ToString()
            End Set
        End Property
        Public Property KeywordDisplayAreaStrings(ByVal area As Integer) As dpmDisplayAreaString Implements IDPMDeviceSettings.KeywordDisplayAreaStrings
            Get
                Return CType(Number(Values, "KeywordDisplayAreaStrings." & area), dpmDisplayAreaString)
            End Get
            Set(ByVal value As dpmDisplayAreaString)
                Values("KeywordDisplayAreaStrings." & area) = CInt(value).ToString()
            End Set
        End Property
        Public Property KeywordUsageString(ByVal keywordIndex As Integer) As String Implements IDPMDeviceSettings.KeywordUsageString
            Get
                Return Text(Values, "KeywordUsageString." & keywordIndex)
            End Get
            Set(ByVal value As String)
                Values("KeywordUsageString." & keywordIndex) = If(value, "")
            End Set
        End Property
        Public Property KeywordContentString(ByVal keywordIndex As Integer, ByVal contentIndex As Integer) As String Implements IDPMDeviceSettings.KeywordContentString
            Get
                Return Text(Values, "KeywordContentString." & keywordIndex & "." & contentIndex)
            End Get
            Set(ByVal value As String)
                Values("KeywordContentString." & keywordIndex & "." & contentIndex) = If(value, "")
            End Set
        End Property
        Public Property KeywordBarcodeScan(ByVal keywordIndex As Integer) As Boolean Implements IDPMDeviceSettings.KeywordBarcodeScan
            Get
                Return Flag(Values, "KeywordBarcodeScan." & keywordIndex)
            End Get
            Set(ByVal value As Boolean)
                Values("KeywordBarcodeScan." & keywordIndex) = value.ToString()
            End Set
        End Property
        Public Property KeywordVoiceCommand(ByVal keywordIndex As Integer) As Boolean Implements IDPMDeviceSettings.KeywordVoiceCommand
            Get
                Return Flag(Values, "KeywordVoiceCommand." & keywordIndex)
            End Get
            Set(ByVal value As Boolean)
                Values("KeywordVoiceCommand." & keywordIndex) = value.ToString()
            End Set
        End Property
        Public Property KeywordMandatory(ByVal keywordIndex As Integer) As Boolean Implements IDPMDeviceSettings.KeywordMandatory
            Get
                Return Flag(Values, "KeywordMandatory." & keywordIndex)
            End Get
            Set(ByVal value As Boolean)
                Values("KeywordMandatory." & keywordIndex) = value.ToString()
            End Set
        End Property
        Public Property VoiceCommandType(ByVal keywordIndex As Integer) As dpmVoiceCommandType Implements IDPMDeviceSettings.VoiceCommandType
            Get
                Return CType(Number(Values, "VoiceCommandType." & keywordIndex), dpmVoiceCommandType)
            End Get
            Set(ByVal value As dpmVoiceCommandType)
                Values("VoiceCommandType." & keywordIndex) = CInt(value).ToString()
            End Set
        End Property
        Public Property SmartButtonConfiguration(ByVal button As dpmSmartButtons, ByVal state As dpmRecordingState) As dpmSmartButtonConfiguration Implements IDPMDeviceSettings.SmartButtonConfiguration
            Get
                Return CType(Number(Values, "SmartButtonConfiguration." & CInt(button) & "." & CInt(state)), dpmSmartButtonConfiguration)
            End Get
            Set(ByVal value As dpmSmartButtonConfiguration)
                Values("SmartButtonConfiguration." & CInt(button) & "." & CInt(state)) = CInt(value).ToString()
            End Set
        End Property
    End Class

    Friend Class RecorderRecordingProfile
        Implements IDPMRecordingProfile

        Private ReadOnly _values As Dictionary(Of String, String)
        Private ReadOnly _prefix As String

        Friend Sub New(ByVal values As Dictionary(Of String, String), ByVal prefix As String)
            _values = values
            _prefix = prefix
        End Sub

        Public Property MicrophoneDirectivity(ByVal position As dpmDevicePosition) As dpmMicrophoneDirectivity Implements IDPMRecordingProfile.MicrophoneDirectivity
            Get
                Return CType(Number(_values, _prefix & "MicrophoneDirectivity." & CInt(position)), dpmMicrophoneDirectivity)
            End Get
            Set(ByVal value As dpmMicrophoneDirectivity)
                _values(_prefix & "MicrophoneDirectivity." & CInt(position)) = CInt(value).ToString()
            End Set
        End Property

        Public Property MicrophoneSensitivity As dpmMicrophoneSensitivity Implements IDPMRecordingProfile.MicrophoneSensitivity
            Get
                Return CType(Number(_values, _prefix & "MicrophoneSensitivity"), dpmMicrophoneSensitivity)
            End Get
            Set(ByVal value As dpmMicrophoneSensitivity)
                _values(_prefix & "MicrophoneSensitivity") = CInt(value).ToString()
            End Set
        End Property

        Public Property RecordingMode As dpmCompressionMode Implements IDPMRecordingProfile.RecordingMode
            Get
                Return CType(Number(_values, _prefix & "RecordingMode", dpmCompressionMode.dpmDss1Sp), dpmCompressionMode)
            End Get
            Set(ByVal value As dpmCompressionMode)
                _values(_prefix & "RecordingMode") = CInt(value).ToString()
            End Set
        End Property
    End Class

End Namespace
