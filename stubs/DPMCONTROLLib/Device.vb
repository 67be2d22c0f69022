' STAND-IN for the DPM recorder SDK (COM type library DPMCONTROLLib), which this machine lacks.
' This file: the recorder, its capabilities and its settings, all kept in the key=value file
' recorder.ini in the recorder folder. Keys are the member names, an index follows after a dot:
'   MACAddress=...            the serial number; the stand-in never makes one up
'   DeviceType=28             a dpmDeviceType number; also OEMString, FirmwareVersion, BuildNumber
'   PUK=..., PIN=..., EncryptionPassword=...
'   DeviceCapacilities.Security=True, DeviceCapacilities.KeywordVoiceCommandMax.0=5, ...
'   DeviceSettings.DeviceBeep=True, DeviceSettings.KeywordContentString.0.3=Memo, ...
' The stand-in itself writes LastButtonEvent, DisplaySymbol and DateTimeSynchronized there.
' Enums are kept as numbers, Booleans as True/False; a missing key reads as 0, False or "" (a
' recording format as dpmDss1Sp, as a recorder always has one).

Namespace DPMCONTROLLib

    Friend Module KeyValues
        Friend Function Load(ByVal file As String) As Dictionary(Of String, String)
            Dim values As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            If IO.File.Exists(file) Then
                For Each line As String In IO.File.ReadAllLines(file)
                    Dim i As Integer = line.IndexOf("="c)
                    If i > 0 Then values(line.Substring(0, i).Trim()) = line.Substring(i + 1).Trim()
                Next
            End If
            Return values
        End Function

        Friend Sub Save(ByVal file As String, ByVal values As Dictionary(Of String, String))
            IO.File.WriteAllLines(file, values.Select(Function(kv) kv.Key & "=" & kv.Value).ToArray())
        End Sub

        Friend Sub SetValue(ByVal file As String, ByVal key As String, ByVal value As String)
            Dim values As Dictionary(Of String, String) = Load(file)
            values(key) = value
            Save(file, values)
        End Sub

        ' The keys that start with prefix, without it.
        Friend Function Section(ByVal values As Dictionary(Of String, String), ByVal prefix As String) As Dictionary(Of String, String)
            Dim result As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each kv As KeyValuePair(Of String, String) In values
                If kv.Key.StartsWith(prefix, StringComparison.OrdinalIgnoreCase) Then result(kv.Key.Substring(prefix.Length)) = kv.Value
            Next
            Return result
        End Function

        Friend Function Text(ByVal values As Dictionary(Of String, String), ByVal key As String) As String
            Dim value As String = Nothing
            Return If(values.TryGetValue(key, value), value, "")
        End Function

        Friend Function Number(ByVal values As Dictionary(Of String, String), ByVal key As String, Optional ByVal fallback As Integer = 0) As Integer
            Dim value As Integer
            Return If(Integer.TryParse(Text(values, key), value), value, fallback)
        End Function

        Friend Function Flag(ByVal values As Dictionary(Of String, String), ByVal key As String) As Boolean
            Dim value As Boolean
            Return Boolean.TryParse(Text(values, key), value) AndAlso value
        End Function
    End Module

    ' The COMException codes, as DpmController.EventErrorText knows them.
    Friend Module ComErrors
        Friend Const FileExists As Integer = -2147218938
        Friend Const FileNotFound As Integer = -2147218939
        Friend Const InvalidArgument As Integer = -2147024809
        Friend Const NoDeviceConnected As Integer = -2147218943

        Friend Function Fail(ByVal code As Integer, ByVal message As String) As COMException
            Return New COMException(message, code)
        End Function
    End Module

    Friend Class RecorderDevice
        Implements IDPMDevice

        Private Const SettingsPrefix As String = "DeviceSettings."
        Private ReadOnly _folder As String
        Private ReadOnly _file As String

        Friend Sub New(ByVal folder As String)
            _folder = folder
            _file = Path.Combine(folder, "recorder.ini")
        End Sub

        Private Function Values() As Dictionary(Of String, String)
            Return KeyValues.Load(_file)
        End Function

        Private Sub ReplaceSettings(ByVal settings As Dictionary(Of String, String))
            Dim all As Dictionary(Of String, String) = Values()
            For Each key As String In all.Keys.Where(Function(k) k.StartsWith(SettingsPrefix, StringComparison.OrdinalIgnoreCase)).ToList()
                all.Remove(key)
            Next
            For Each kv As KeyValuePair(Of String, String) In settings
                all(SettingsPrefix & kv.Key) = kv.Value
            Next
            KeyValues.Save(_file, all)
        End Sub

        ' A copy: what the caller changes in it reaches the recorder when assigned back.
        Public Property DeviceSettings As IDPMDeviceSettings Implements IDPMDevice.DeviceSettings
            Get
                Return New RecorderSettings(Section(Values(), SettingsPrefix))
            End Get
            Set(ByVal value As IDPMDeviceSettings)
                ReplaceSettings(DirectCast(value, RecorderSettings).Values)
            End Set
        End Property

        Public ReadOnly Property DeviceCapacilities As IDPMDeviceCapabilities Implements IDPMDevice.DeviceCapacilities
            Get
                Return New RecorderCapabilities(Section(Values(), "DeviceCapacilities."))
            End Get
        End Property

        Public ReadOnly Property DeviceType As dpmDeviceType Implements IDPMDevice.DeviceType
            Get
                Return CType(Number(Values(), "DeviceType"), dpmDeviceType)
            End Get
        End Property

        Public ReadOnly Property MACAddress As String Implements IDPMDevice.MACAddress
            Get
                Return Text(Values(), "MACAddress")
            End Get
        End Property

        ' The folder, ending with a separator as a drive root ("E:\") does.
        Public ReadOnly Property DriveLetter As String Implements IDPMDevice.DriveLetter
            Get
                Return Path.GetFullPath(_folder).TrimEnd(Path.DirectorySeparatorChar) & Path.DirectorySeparatorChar
            End Get
        End Property

        Public ReadOnly Property OEMString As String Implements IDPMDevice.OEMString
            Get
                Return Text(Values(), "OEMString")
            End Get
        End Property

        Public ReadOnly Property FirmwareVersion As String Implements IDPMDevice.FirmwareVersion
            Get
                Return Text(Values(), "FirmwareVersion")
            End Get
        End Property

        Public ReadOnly Property BuildNumber As Integer Implements IDPMDevice.BuildNumber
            Get
                Return Number(Values(), "BuildNumber")
            End Get
        End Property

        Public ReadOnly Property LastButtonEvent As dpmButtonEventId Implements IDPMDevice.LastButtonEvent
            Get
                Return CType(Number(Values(), "LastButtonEvent"), dpmButtonEventId)
            End Get
        End Property

        Public ReadOnly Property FileCount As Integer Implements IDPMDevice.FileCount
            Get
                Return Recordings.Names(_folder).Count
            End Get
        End Property

        Public ReadOnly Property PUKSet As Boolean Implements IDPMDevice.PUKSet
            Get
                Return Text(Values(), "PUK").Length > 0
            End Get
        End Property

        ' Refused (InvalidArgument) when a PUK is set and pukCode is not it.
        Public WriteOnly Property PIN(ByVal pukCode As String) As String Implements IDPMDevice.PIN
            Set(ByVal value As String)
                If PUKSet AndAlso If(pukCode, "") <> Text(Values(), "PUK") Then Throw Fail(InvalidArgument, "Wrong PUK code")
                KeyValues.SetValue(_file, "PIN", value)
            End Set
        End Property

        ' Refused (InvalidArgument) when oldPassword is not the current one ("" when none).
        Public WriteOnly Property EncryptionPassword(ByVal oldPassword As String) As String Implements IDPMDevice.EncryptionPassword
            Set(ByVal value As String)
                If If(oldPassword, "") <> Text(Values(), "EncryptionPassword") Then Throw Fail(InvalidArgument, "Wrong encryption password")
                KeyValues.SetValue(_file, "EncryptionPassword", value)
            End Set
        End Property

        Public Sub SynchronizeDateTime() Implements IDPMDevice.SynchronizeDateTime
            KeyValues.SetValue(_file, "DateTimeSynchronized", Date.Now.ToString("s"))
        End Sub

        Public Sub DisplaySymbol(ByVal symbol As dpmSymbols) Implements IDPMDevice.DisplaySymbol
            KeyValues.SetValue(_file, "DisplaySymbol", symbol.ToString())
        End Sub

        ' Forgets every DeviceSettings.* key: all settings read as their defaults again.
        Public Sub ResetToFactoryDefaults() Implements IDPMDevice.ResetToFactoryDefaults
            ReplaceSettings(New Dictionary(Of String, String)())
        End Sub
    End Class

    Friend Class RecorderCapabilities
        Implements IDPMDeviceCapabilities

        Private ReadOnly _values As Dictionary(Of String, String)

        Friend Sub New(ByVal values As Dictionary(Of String, String))
            _values = values
        End Sub

        Public ReadOnly Property VendorId As Integer Implements IDPMDeviceCapabilities.VendorId
            Get
                Return Number(_values, "VendorId")
            End Get
        End Property
        Public ReadOnly Property DeviceName As String Implements IDPMDeviceCapabilities.DeviceName
            Get
                Return Text(_values, "DeviceName")
            End Get
        End Property
        Public ReadOnly Property DisplayModeCount As Integer Implements IDPMDeviceCapabilities.DisplayModeCount
            Get
                Return Number(_values, "DisplayModeCount")
            End Get
        End Property
        Public ReadOnly Property KeywordUsageMax As Integer Implements IDPMDeviceCapabilities.KeywordUsageMax
            Get
                Return Number(_values, "KeywordUsageMax")
            End Get
        End Property
        Public ReadOnly Property KeywordContentMax As Integer Implements IDPMDeviceCapabilities.KeywordContentMax
            Get
                Return Number(_values, "KeywordContentMax")
            End Get
        End Property
        Public ReadOnly Property Instruction As Boolean Implements IDPMDeviceCapabilities.Instruction
            Get
                Return Flag(_values, "Instruction")
            End Get
        End Property
        Public ReadOnly Property Priority As Boolean Implements IDPMDeviceCapabilities.Priority
            Get
                Return Flag(_values, "Priority")
            End Get
        End Property
        Public ReadOnly Property KeywordsReadOnly As Boolean Implements IDPMDeviceCapabilities.KeywordsReadOnly
            Get
                Return Flag(_values, "KeywordsReadOnly")
            End Get
        End Property
        Public ReadOnly Property RequiredInputType As Integer Implements IDPMDeviceCapabilities.RequiredInputType
            Get
                Return Number(_values, "RequiredInputType")
            End Get
        End Property
        Public ReadOnly Property UserStringMax As Integer Implements IDPMDeviceCapabilities.UserStringMax
            Get
                Return Number(_values, "UserStringMax")
            End Get
        End Property
        Public ReadOnly Property LinkKeywords As Boolean Implements IDPMDeviceCapabilities.LinkKeywords
            Get
                Return Flag(_values, "LinkKeywords")
            End Get
        End Property
        Public ReadOnly Property ScanKeywordsFromBarcode As Boolean Implements IDPMDeviceCapabilities.ScanKeywordsFromBarcode
            Get
                Return Flag(_values, "ScanKeywordsFromBarcode")
            End Get
        End Property
        Public ReadOnly Property BarcodeScanButton As Boolean Implements IDPMDeviceCapabilities.BarcodeScanButton
            Get
                Return Flag(_values, "BarcodeScanButton")
            End Get
        End Property
        Public ReadOnly Property KeywordBarcodeScan As Boolean Implements IDPMDeviceCapabilities.KeywordBarcodeScan
            Get
                Return Flag(_values, "KeywordBarcodeScan")
            End Get
        End Property
        Public ReadOnly Property KeywordVoiceCommand As Boolean Implements IDPMDeviceCapabilities.KeywordVoiceCommand
            Get
                Return Flag(_values, "KeywordVoiceCommand")
            End Get
        End Property
        Public ReadOnly Property KeywordMandatory As Boolean Implements IDPMDeviceCapabilities.KeywordMandatory
            Get
                Return Flag(_values, "KeywordMandatory")
            End Get
        End Property
        Public ReadOnly Property KeywordVoiceCommandMax(ByVal type As dpmVoiceCommandType) As Integer Implements IDPMDeviceCapabilities.KeywordVoiceCommandMax
            Get
                Return Number(_values, "KeywordVoiceCommandMax." & CInt(type))
            End Get
        End Property
        Public ReadOnly Property QualityPlay As Boolean Implements IDPMDeviceCapabilities.QualityPlay
            Get
                Return Flag(_values, "QualityPlay")
            End Get
        End Property
        Public ReadOnly Property BarcodeEvent As Boolean Implements IDPMDeviceCapabilities.BarcodeEvent
            Get
                Return Flag(_values, "BarcodeEvent")
            End Get
        End Property
        Public ReadOnly Property FunctionKey As Boolean Implements IDPMDeviceCapabilities.FunctionKey
            Get
                Return Flag(_values, "FunctionKey")
            End Get
        End Property
        Public ReadOnly Property Encryption As Boolean Implements IDPMDeviceCapabilities.Encryption
            Get
                Return Flag(_values, "Encryption")
            End Get
        End Property
        Public ReadOnly Property Security As Boolean Implements IDPMDeviceCapabilities.Security
            Get
                Return Flag(_values, "Security")
            End Get
        End Property
        Public ReadOnly Property ProhibitFileAlteration As Boolean Implements IDPMDeviceCapabilities.ProhibitFileAlteration
            Get
                Return Flag(_values, "ProhibitFileAlteration")
            End Get
        End Property
        Public ReadOnly Property FourPosSwitch As Boolean Implements IDPMDeviceCapabilities.FourPosSwitch
            Get
                Return Flag(_values, "FourPosSwitch")
            End Get
        End Property
    End Class

End Namespace
