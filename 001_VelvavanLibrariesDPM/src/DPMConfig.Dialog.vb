' Implements a settings dialog for a DPM device, driven through the DPMCONTROLLib COM controller.
' The constructor applies the icon and device type before the form is shown, and Load then creates
' and initializes the controller. After that, the import and export handlers move settings between
' .ini files and the first attached device through the dpmSettings field. OK closes the form only
' when SaveDPMSettings reports success, while closing by any route deinitializes the controller.
Imports System.IO

Partial Public Class DPMConfig
    Inherits System.Windows.Forms.Form

#Region "Private Variables"
    ''' <summary>
    ''' WithEvents lets Handles clauses in this class react to controller events. It stays Nothing
    ''' until Load runs.
    ''' </summary>
    Private WithEvents dpmctrl As DPMCONTROLLib.DPMControl

    Private keywordDataTable As New DataTable
    Private keywordOptionsDataTable As New DataTable

    ''' <summary>
    ''' Each smart-button array pairs a display label with a dpmSmartButtonConfiguration value, and
    ''' every one ends with the "&lt;Disabled&gt;" entry. The arrays differ in which actions they
    ''' offer; for example, delete file, toggle EOL and change edit mode appear only in
    ''' smartButtonStopItems.
    ''' </summary>
    Private smartButtonStopNewItems As Object() = New Object() {
        New ComboboxItem("Select Author", DPMCONTROLLib.dpmSmartButtonConfiguration.dpmSmartButtonSelectAuthor),
        New ComboboxItem("Select Work type", DPMCONTROLLib.dpmSmartButtonConfiguration.dpmSmartButtonSelectWorktype),
        New ComboboxItem("Select Comment", DPMCONTROLLib.dpmSmartButtonConfiguration.dpmSmartButtonSelectComment),
        New ComboboxItem("Select Delivery", DPMCONTROLLib.dpmSmartButtonConfiguration.dpmSmartButtonSelectDelivery),
        New ComboboxItem("Toggle priority", DPMCONTROLLib.dpmSmartButtonConfiguration.dpmSmartButtonTogglePriority),
        New ComboboxItem("File information", DPMCONTROLLib.dpmSmartButtonConfiguration.dpmSmartButtonFileInformation),
        New ComboboxItem("Recording profile", DPMCONTROLLib.dpmSmartButtonConfiguration.dpmSmartButtonRecordingProfile),
        New ComboboxItem("<Disabled>", DPMCONTROLLib.dpmSmartButtonConfiguration.dpmSmartButtonDisabled)}

    Private smartButtonStopItems As Object() = New Object() {
        New ComboboxItem("Set index", DPMCONTROLLib.dpmSmartButtonConfiguration.dpmSmartButtonSetIndex),
        New ComboboxItem("Change edit mode", DPMCONTROLLib.dpmSmartButtonConfiguration.dpmSmartButtonChangeEditMode),
        New ComboboxItem("Select Author", DPMCONTROLLib.dpmSmartButtonConfiguration.dpmSmartButtonSelectAuthor),
        New ComboboxItem("Select Work type", DPMCONTROLLib.dpmSmartButtonConfiguration.dpmSmartButtonSelectWorktype),
        New ComboboxItem("Select Comment", DPMCONTROLLib.dpmSmartButtonConfiguration.dpmSmartButtonSelectComment),
        New ComboboxItem("Select Delivery", DPMCONTROLLib.dpmSmartButtonConfiguration.dpmSmartButtonSelectDelivery),
        New ComboboxItem("Toggle priority", DPMCONTROLLib.dpmSmartButtonConfiguration.dpmSmartButtonTogglePriority),
        New ComboboxItem("File information", DPMCONTROLLib.dpmSmartButtonConfiguration.dpmSmartButtonFileInformation),
        New ComboboxItem("Delete file", DPMCONTROLLib.dpmSmartButtonConfiguration.dpmSmartButtonDeleteFile),
        New ComboboxItem("Toggle EOL", DPMCONTROLLib.dpmSmartButtonConfiguration.dpmSmartButtonToggleEOL),
        New ComboboxItem("Create new file", DPMCONTROLLib.dpmSmartButtonConfiguration.dpmSmartButtonCreateNewFile),
        New ComboboxItem("<Disabled>", DPMCONTROLLib.dpmSmartButtonConfiguration.dpmSmartButtonDisabled)}

    ''' <summary>
    ''' Offers the fewest choices of all the lists: index, instruction or disabled.
    ''' </summary>
    Private smartButtonRecordItems As Object() = New Object() {
        New ComboboxItem("Set index", DPMCONTROLLib.dpmSmartButtonConfiguration.dpmSmartButtonSetIndex),
        New ComboboxItem("Set instruction", DPMCONTROLLib.dpmSmartButtonConfiguration.dpmSmartButtonSetInstruction),
        New ComboboxItem("<Disabled>", DPMCONTROLLib.dpmSmartButtonConfiguration.dpmSmartButtonDisabled)}

    Private smartButtonRecordStandbyItems As Object() = New Object() {
        New ComboboxItem("Select Author", DPMCONTROLLib.dpmSmartButtonConfiguration.dpmSmartButtonSelectAuthor),
        New ComboboxItem("Select Work type", DPMCONTROLLib.dpmSmartButtonConfiguration.dpmSmartButtonSelectWorktype),
        New ComboboxItem("Select Comment", DPMCONTROLLib.dpmSmartButtonConfiguration.dpmSmartButtonSelectComment),
        New ComboboxItem("Select Delivery", DPMCONTROLLib.dpmSmartButtonConfiguration.dpmSmartButtonSelectDelivery),
        New ComboboxItem("File information", DPMCONTROLLib.dpmSmartButtonConfiguration.dpmSmartButtonFileInformation),
        New ComboboxItem("Set index", DPMCONTROLLib.dpmSmartButtonConfiguration.dpmSmartButtonSetIndex),
        New ComboboxItem("Create new file", DPMCONTROLLib.dpmSmartButtonConfiguration.dpmSmartButtonCreateNewFile),
        New ComboboxItem("<Disabled>", DPMCONTROLLib.dpmSmartButtonConfiguration.dpmSmartButtonDisabled)}

    Private smartButtonPlayItems As Object() = New Object() {
        New ComboboxItem("Mute speaker", DPMCONTROLLib.dpmSmartButtonConfiguration.dpmSmartButtonMuteSpeaker),
        New ComboboxItem("Playback speed", DPMCONTROLLib.dpmSmartButtonConfiguration.dpmSmartButtonPlaybackSpeed),
        New ComboboxItem("Set index", DPMCONTROLLib.dpmSmartButtonConfiguration.dpmSmartButtonSetIndex),
        New ComboboxItem("<Disabled>", DPMCONTROLLib.dpmSmartButtonConfiguration.dpmSmartButtonDisabled)}

#End Region

#Region "Controls"
#End Region

#Region "Constructors"
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Uses the device type passed in by the caller to decide which settings the dialog makes
    ''' available, before Load creates the controller.
    ''' </summary>
    Public Sub New(ByVal appIcon As System.Drawing.Icon, ByVal deviceType As DPMCONTROLLib.dpmDeviceType)
        InitializeComponent()
        Me.Icon = appIcon
        SetAvailableDPMSettings(deviceType)
    End Sub
#End Region

#Region "Private Methods"

#Region "Form Methods"
    Private Sub DPMConfig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The controller is created here rather than in the constructor, so the import handler's
        ' Nothing check guards against use before Load.
        dpmctrl = New DPMCONTROLLib.DPMControlClass
        dpmctrl.Initialize(False)
        cmbVoiceCommandType.SelectedIndex = 0
        ' The ready-check timer is only started once Initialize has returned.
        TimerReadyCheck.Enabled = True
        Dim toolTipProvider As New ToolTip()
        ' These tooltips attach firmware-requirement text to the marker images beside settings
        ' that need newer firmware.
        toolTipProvider.SetToolTip(pbLowerAreaToolTip, FIRMWARE190)
        toolTipProvider.SetToolTip(pbRequirePinAt, FIRMWARE190)
        toolTipProvider.SetToolTip(pbAppendMode, FIRMWARE190)
        toolTipProvider.SetToolTip(pbAcousticFeedback, FIRMWARE190)
        toolTipProvider.SetToolTip(pbJumpBack, FIRMWARE390)
    End Sub

    Private Sub DPMConfig_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Deinitialize failures are swallowed so the form can always close. This includes the
        ' NullReferenceException raised when Load never created the controller.
        Try
            dpmctrl.Deinitialize()
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "Button handlers"
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' A failed save leaves the dialog open so the user can correct the values or cancel.
        If (SaveDPMSettings()) Then
            Me.Close()
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
#End Region

    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
        Try
            If dpmctrl Is Nothing Then Return
            ' Index 0 is used, so only the first attached device is ever configured.
            Dim dpm As DPMCONTROLLib.IDPMDevice = dpmctrl.DPMDevice(0)
            Using ofd As New OpenFileDialog

                ofd.CheckFileExists = True
                ofd.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
                ofd.Multiselect = False
                ofd.Filter = "DPM configuration files|*.ini"
                If (ofd.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                    ' The file is parsed by the controller, written to the device, and then read
                    ' back. As a result, dpmSettings holds what the device actually accepted
                    ' rather than the raw file contents.
                    dpmSettings = dpmctrl.ImportConfigurationFile(ofd.FileName)
                    dpm.DeviceSettings = dpmSettings
                    dpmSettings = dpm.DeviceSettings
                    MessageBox.Show("Settings imported successfully", "Import success", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' LoadDPMSettings runs only after the device has taken the imported settings,
                    ' so any exception from the earlier steps skips it and reaches the error
                    ' message instead.
                    Call LoadDPMSettings()
                End If

            End Using
        Catch ex As Exception
            ' Any failure, from parsing the file to writing to the device, ends here. The dialog
            ' stays open and the device settings are whatever the last successful step left.
            MessageBox.Show("There was an error importing the configuration settings: " & ex.Message, "Import error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Try
            ' Export writes dpmSettings as it stands, meaning the last values loaded, imported or
            ' saved, not the current contents of the form's controls.
            MessageBox.Show("The settings currently saved to the device will be exported.  " & ControlChars.CrLf & "Any changes made to the settings displayed that have not been saved" & ControlChars.CrLf & "to the device will not be exported", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Using sfd As New SaveFileDialog
                sfd.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
                sfd.AddExtension = True
                sfd.OverwritePrompt = True
                sfd.Filter = "DPM configuration files|*.ini"
                If (sfd.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                    ' The save dialog has already asked the user to confirm an overwrite, and
                    ' File.Delete does nothing when the file is absent. Because of this, the
                    ' export always writes to a path with no earlier file in place.
                    File.Delete(sfd.FileName)
                    dpmctrl.ExportConfigurationFile(sfd.FileName, dpmSettings)
                    MessageBox.Show("Settings exported successfully", "Export success", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End Using
        Catch ex As Exception
            ' Unlike import, there is no Nothing check on dpmctrl here, so a missing controller
            ' surfaces through this message as well.
            MessageBox.Show("There was an error exporting the configuration settings: " & ex.Message, "Export error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

End Class
