' Shows the settings of a connected recorder in a tabbed dialog and writes the user's edits back
' into the same MinozaSettings instance. The caller passes the settings in through the
' constructor. When the form is shown, LoadSettings sends each area to its own loader, which
' copies fields into controls on this form or into the hosted user controls. OK and Export run
' SaveSettings, which copies the controls back into those fields. Import fills the instance from
' an XML file and then reloads every control. The foot pedal model is the one value stored outside
' the settings, in FootPedalModel.ini under Globals.DataPath.
Imports Velvavan.Libraries
Public Class frmMinozaConfig

    ''' <summary>
    ''' The settings instance that every Load* and Save* method reads and writes. The constructor
    ''' replaces this initial empty instance with the one the caller passes in.
    ''' </summary>
    Private _minozaSettings As New MinozaSettings
    ''' <summary>
    ''' One help viewer is kept for the life of the dialog so that repeated Help clicks reuse the
    ''' same window. btnHelp_Click creates a new one after the old one has been closed and disposed.
    ''' </summary>
    Dim _help As New frmHelpViewer

    ''' <summary>
    ''' The settings object must be passed in here. The controls are not filled until the Shown
    ''' event, so nothing is read from oSettings at construction time.
    ''' </summary>
    Public Sub New(ByVal oSettings As MinozaSettings)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _minozaSettings = oSettings
        ' The application icon is applied only when one has been set globally. Otherwise the icon
        ' set in the designer stays.
        If Globals.AppIcon IsNot Nothing Then
            Me.Icon = Globals.AppIcon
        End If
    End Sub

    ''' <summary>
    ''' Shown fires only the first time the form is displayed, after the constructor has assigned
    ''' _minozaSettings and every hosted control exists, so loading happens once, at that point.
    ''' </summary>
    Private Sub frmMinozaConfig_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        LoadSettings()
    End Sub
    ''' <summary>
    ''' SaveSettings runs only here and in Export. Closing the dialog any other way leaves
    ''' _minozaSettings as it was, unless Export has already written the edits into it.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        SaveSettings()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Dim helpfile As String

        ' A modeless form that has been closed is disposed and cannot be shown again, so a new
        ' viewer replaces it.
        If _help.IsDisposed Then _help = New frmHelpViewer()
        ' The help page is looked up in a Help folder under the application's install directory.
        helpfile = System.IO.Path.Combine(My.Application.Info.DirectoryPath, "Help\MinozaHandheldConfiguration\index.html")
        ' If the help page is missing, the click does nothing and no message is shown.
        If Not System.IO.File.Exists(helpfile) Then Exit Sub

        If _help.Visible Then
            _help.BringToFront()
        Else
            _help.Show(Me)
        End If

        ' The Tag of the current tab is passed to the viewer as its source before navigating. This
        ' lets the help relate to the tab the user is on.
        _help.source = CStr(Me.TabControlMain.SelectedTab.Tag)
        _help.WebBrowser1.Navigate(helpfile)

    End Sub
    ''' <summary>
    ''' Any exception from the file dialog, the import or the reload is caught and shown in a
    ''' message box, and the dialog stays open.
    ''' </summary>
    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
        Try
            Using ofd As New OpenFileDialog()
                ofd.CheckFileExists = True
                ofd.Filter = "Minoza settings File (*.xml)|*.xml"
                If ofd.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                    _minozaSettings.ImportSettingsFromFile(ofd.FileName)
                    ' The reload is needed because the import changes _minozaSettings and not the
                    ' controls, which would otherwise keep showing the old values.
                    LoadSettings()
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show(Me, "Error importing settings: " & ex.Message, "Import Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Export failures, including failures inside SaveSettings, are caught here and reported in a
    ''' message box.
    ''' </summary>
    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Try
            Using sfd As New SaveFileDialog()
                sfd.AddExtension = True
                sfd.CheckPathExists = True
                sfd.Filter = "Minoza settings File (*.xml)|*.xml"
                If sfd.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                    ' The form is written into _minozaSettings before the file is saved, so the
                    ' export holds edits not yet confirmed with OK.
                    SaveSettings()
                    ' The file is written only after every control has been copied into
                    ' _minozaSettings by the SaveSettings call above.
                    _minozaSettings.SaveToFile(sfd.FileName)
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show(Me, "Error exporting settings to file: " & ex.Message, "Export Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' The custom splash text can be edited only while the custom option is selected. When
    ''' LoadGeneralSettings changes rbCustom, this handler runs and enables or disables the text box
    ''' to match.
    ''' </summary>
    Private Sub rbCustom_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbCustom.CheckedChanged
        Me.txtCustom.Enabled = Me.rbCustom.Checked
    End Sub
    ''' <summary>
    ''' The timing options and the attempt limit apply only when PIN locking is on, so their enabled
    ''' state follows the checkbox. The handler runs only when Checked actually changes, including
    ''' when LoadSecuritySettings sets it.
    ''' </summary>
    Private Sub chkDeviceLock_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDeviceLock.CheckedChanged
        Me.lblPromptForDevice.Enabled = Me.chkDeviceLock.Checked
        Me.rbPowerOn.Enabled = Me.chkDeviceLock.Checked
        Me.rbPowerSave.Enabled = Me.chkDeviceLock.Checked
        Me.lblMaximumAttempts.Enabled = Me.chkDeviceLock.Checked
        Me.numMaxAttempts.Enabled = Me.chkDeviceLock.Checked
    End Sub
    Private Sub btnPinCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPinCode.Click
        ' The PIN dialog is given a member of the device object, not the settings fields, and it
        ' is disposed when it closes.
        Using frmPin As New frmMinozaSecurityPin(_minozaSettings.device.storageDev.odiDev)
            frmPin.ShowDialog(Me)
        End Using
    End Sub
    ''' <summary>
    ''' Classic DSS forces SP format and disables QP. LoadPlaybackRecordingSettings sets the
    ''' recording format before the DSS mode, so a stored QP format combined with Classic DSS shows
    ''' as SP, and that is what gets saved.
    ''' </summary>
    Private Sub rbClassicDSS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbClassicDSS.CheckedChanged
        If rbClassicDSS.Checked Then rbRecFormatSP.Checked = True
        rbRecFormatQP.Enabled = Not rbClassicDSS.Checked
    End Sub
    ''' <summary>
    ''' Each loader fills one tab. The folder page receives the work type list as well as its own
    ''' folder list.
    ''' </summary>
    Private Sub LoadSettings()
        LoadGeneralSettings()
        LoadPlaybackRecordingSettings()
        LoadDisplaySettings()
        LoadSecuritySettings()
        LoadHandsFreeSettings()
        LoadButtonSettings()
        UcFolderPage.LoadSettings(_minozaSettings.folderPropertyList, _minozaSettings.workTypeList)
        LoadAuthorList()
        UcWorktypeList.LoadSettings(_minozaSettings.workTypeList)
        LoadDeviceInfo()
    End Sub
    Private Sub LoadGeneralSettings()
        ' The recording-alarm option is shown only for the 7000 series. On other models its hidden
        ' Checked state still comes from the stored bit and is written back by
        ' SaveGeneralSettings.
        Me.chkAlarmRecording.Visible = _minozaSettings.is7000Series
        ' beep sound settings
        Me.rbBeepOff.Checked = _minozaSettings.basicGeneralSet.beepEnableSetting = OnOffSetting.Off
        Me.rbBeepOn.Checked = _minozaSettings.basicGeneralSet.beepEnableSetting = OnOffSetting.On
        ' sleep mode settings
        Select Case _minozaSettings.basicGeneralSet.sleepModeSetting
            Case SleepMode.Off
                Me.rbPowerSaveOff.Checked = True
            Case SleepMode.Min5
                Me.rbPowerSave5.Checked = True
            Case SleepMode.Min10
                Me.rbPowerSave10.Checked = True
            Case SleepMode.Min30
                Me.rbPowerSave30.Checked = True
            Case SleepMode.Hour1
                Me.rbPowerSave60.Checked = True
        End Select
        ' usb mode change settings
        Me.rbStorage.Checked = _minozaSettings.basicGeneralSet.usbModeSetting = SetModeKind.Storage
        Me.rbComposite.Checked = _minozaSettings.basicGeneralSet.usbModeSetting = SetModeKind.Composite
        ' alarm tone settings
        Me.chkAlarmError.Checked = (_minozaSettings.advanceGeneralData.beepEventTypeSetting And BeepEventType.Error) > 0
        Me.chkAlarmPreEnd.Checked = (_minozaSettings.advanceGeneralData.beepEventTypeSetting And BeepEventType.PreEnd) > 0
        Me.chkAlarmButton.Checked = (_minozaSettings.advanceGeneralData.beepEventTypeSetting And BeepEventType.ButtonOperation) > 0
        Me.chkAlarmNotification.Checked = (_minozaSettings.advanceGeneralData.beepEventTypeSetting And BeepEventType.Notification) > 0
        Me.chkAlarmRecording.Checked = (_minozaSettings.advanceGeneralData.beepEventTypeSetting And BeepEventType.Recording) > 0
        ' slide switch guide
        Me.rbSlideSwitchGuideOff.Checked = _minozaSettings.advanceGeneralData.slideSwitchGuideSetting = OnOffSetting.Off
        Me.rbSlideSwitchGuideOn.Checked = _minozaSettings.advanceGeneralData.slideSwitchGuideSetting = OnOffSetting.On
        ' authorization settings
        Me.chkDisableErase.Checked = _minozaSettings.advanceGeneralData.fileDeletePermissionSetting = EditFlag.Denied
        Me.chkDisableMenu.Checked = _minozaSettings.advanceGeneralData.menuSetPermissionSetting = EditFlag.Denied
        Me.chkDisableRewind.Checked = _minozaSettings.advanceGeneralData.rewButtonPermissionSetting = EditFlag.Denied
        ' card select settings
        Me.rbMicroSD.Checked = _minozaSettings.basicGeneralSet.activeMediaSetting = MediaSetting.Internal
        Me.rbSD.Checked = _minozaSettings.basicGeneralSet.activeMediaSetting = MediaSetting.Removal
        Me.chkDisableSD.Checked = _minozaSettings.advanceGeneralData.removableMediaSetting = EnableSetting.Disable

        ' splash message setting
        Me.rbTimeOfDay.Checked = _minozaSettings.advanceGeneralData.splashMessageSetting = SplashMessage.TimeDayGreeting
        Me.rbCustom.Checked = _minozaSettings.advanceGeneralData.splashMessageSetting = SplashMessage.CustomMessage
        ' The custom splash text is loaded even when the time-of-day greeting is selected, so it
        ' survives being saved back.
        Me.txtCustom.Text = _minozaSettings.advanceGeneralData.splashMessageStr

        ' The job number is shown as at least 1, so a stored 0 appears as 1 and is saved as 1.
        Dim jobNumberval As Integer = CInt(_minozaSettings.dvrInfo.jobNumber)
        If (jobNumberval < 1) Then
            jobNumberval = 1
        End If
        ' If the stored number is above the designer maximum, the range is widened to 99999999 so
        ' the value can be displayed. NumericUpDown.Value throws if a value still lies outside the
        ' range.
        If (jobNumberval > numJobNumber.Maximum) Then
            numJobNumber.Maximum = 99999999
        End If
        ' The range label is built after any widening, so it always shows the maximum in use, for
        ' example "(1-99999999)".
        lblJobNumberRange.Text = String.Format("(1-{0})", numJobNumber.Maximum)
        numJobNumber.Value = jobNumberval 'DVR Jobnumber 
    End Sub
    Private Sub LoadPlaybackRecordingSettings()
        ' cue review setting
        Me.rbCueSoundOff.Checked = _minozaSettings.basicPlaybackData.cueReviewSoundSetting = OnOffSetting.Off
        Me.rbCueSoundOn.Checked = _minozaSettings.basicPlaybackData.cueReviewSoundSetting = OnOffSetting.On

        ' Only speeds from 1 to 5 are applied to the track bar. Any other value leaves the bar
        ' where it was, and SavePlaybackRecordingSettings then writes that position back.
        Dim cueSpeed As Integer = CInt(_minozaSettings.basicPlaybackData.cueReviewSpeedSetting)
        If 1 <= cueSpeed AndAlso cueSpeed <= 5 Then
            Me.trckSpeed.Value = cueSpeed
        End If

        ' recording format setting
        Me.rbRecFormatQP.Checked = _minozaSettings.basicRecordingSet.recordingFormatSetting = RecMode.DssQP
        Me.rbRecFormatSP.Checked = _minozaSettings.basicRecordingSet.recordingFormatSetting = RecMode.DssSP
        Me.rbDictation.Checked = _minozaSettings.basicRecordingSet.microphoneSensitivitySetting = RecSensitivity.Dictation
        Me.rbConference.Checked = _minozaSettings.basicRecordingSet.microphoneSensitivitySetting = RecSensitivity.Conference
        Me.rbVCVAOff.Checked = _minozaSettings.basicRecordingSet.vcvaModeSetting = OnOffSetting.Off
        Me.rbVCVAOn.Checked = _minozaSettings.basicRecordingSet.vcvaModeSetting = OnOffSetting.On

        'dss Method
        Me.rbDSSPro.Checked = _minozaSettings.dictationSetting.dssModeSetting = DSSMode.DssPro
        Me.rbClassicDSS.Checked = _minozaSettings.dictationSetting.dssModeSetting = DSSMode.ClassicDss

        ' The combo's item order must match the numeric values of the recording mode.
        ' SavePlaybackRecordingSettings casts SelectedIndex straight back to RecFunction.
        Me.cmbRecFunction.SelectedIndex = Convert.ToInt16(CInt(_minozaSettings.dictationSetting.recordingModeSetting))

        Me.rbDownloadAll.Checked = _minozaSettings.dictationSetting.downloadFileSetting = DownloadSetting.AllFiles
        Me.rbDownloadEOL.Checked = _minozaSettings.dictationSetting.downloadFileSetting = DownloadSetting.EOLFiles

    End Sub
    Private Sub LoadDisplaySettings()
        ' The display tab has two hosted controls, one for each series, and only the matching one
        ' is made visible and brought to front. A model that is neither series shows neither
        ' control, and SaveDisplaySettings skips the display fields.
        If _minozaSettings.is7000Series Then 'ds-7000 / if DS-3000 has display setting
            Me.UcDisplay7000.Visible = True
            Me.UcDisplay7000.BringToFront()

            Me.UcDisplay7000.cmbLightTime.SelectedIndex = Convert.ToInt16(CInt(_minozaSettings.basicDisplayData.lightingTimeSetting))
            Me.UcDisplay7000.cmbDimLight.SelectedIndex = Convert.ToInt16(CInt(_minozaSettings.basicDisplayData.dimLightSetting))
            ' Brightness is stored zero-based and shown one-based. For example, a stored 3 shows
            ' as 4 and SaveDisplaySettings subtracts 1 again. A value outside the control's range
            ' is shown as 2 instead.
            Dim brightness As Integer = _minozaSettings.basicDisplayData.brightnessSetting + 1
            Me.UcDisplay7000.numBrightness.Value = If(brightness >= Me.UcDisplay7000.numBrightness.Minimum AndAlso _
                                    brightness <= Me.UcDisplay7000.numBrightness.Maximum, _minozaSettings.basicDisplayData.brightnessSetting + 1, 2)
            Me.UcDisplay7000.rbLEDModeOff.Checked = _minozaSettings.basicDisplayData.ledModeSetting = OnOffSetting.Off
            Me.UcDisplay7000.rbLEDModeOn.Checked = _minozaSettings.basicDisplayData.ledModeSetting = OnOffSetting.On
            ' The stored date format is used directly as the combo index, and Save casts the index
            ' back to DateFormat.
            Me.UcDisplay7000.cmbDateFormat.SelectedIndex = _minozaSettings.basicDisplayData.dateFormatSetting
            Me.UcDisplay7000.rb12H.Checked = _minozaSettings.basicDisplayData.timeFormatSetting = TimeFormat.Time12
            Me.UcDisplay7000.rb24H.Checked = _minozaSettings.basicDisplayData.timeFormatSetting = TimeFormat.Time24
            ' The language is selected by item, so the combo must hold LanguageSetting values.
            ' SaveDisplaySettings casts SelectedItem back to that type.
            Me.UcDisplay7000.cmbLanguage.SelectedItem = _minozaSettings.basicDisplayData.language

            ' isDataLoading is set before the area combos are filled and UpdateComboboxItems runs.
            ' Nothing in this form sets it back.
            Me.UcDisplay7000.isDataLoading = True

            ' advanced setting
            Me.UcDisplay7000.SetComboBoxItem(Me.UcDisplay7000.cmbUpperArea, _minozaSettings.advancedDisplayData.upperAreaSetting)
            Me.UcDisplay7000.SetComboBoxItem(Me.UcDisplay7000.cmbMiddleArea, _minozaSettings.advancedDisplayData.middleAreaSetting)
            Me.UcDisplay7000.SetComboBoxItem(Me.UcDisplay7000.cmbLowerArea, _minozaSettings.advancedDisplayData.lowerAreaSetting)
            ' UpdateComboboxItems is called only after all three area combos have their values.
            Me.UcDisplay7000.UpdateComboboxItems()

        ElseIf _minozaSettings.is5000Series Then ' DR-2000,DR-1000,DR-5000
            Me.UcDisplay5000.Visible = True
            Me.UcDisplay5000.BringToFront()
            Me.UcDisplay5000.rbBacklightOFF.Checked = _minozaSettings.basicDisplayData.backlightSetting = OnOffSetting.Off
            Me.UcDisplay5000.rbBacklightON.Checked = _minozaSettings.basicDisplayData.backlightSetting = OnOffSetting.On

            ' The range is set before Value, because a TrackBar throws when Value falls outside
            ' Minimum and Maximum. The maximum contrast comes from the device core info, so the
            ' stored contrast must lie between 1 and that maximum.
            Me.UcDisplay5000.ContrastTrack.Minimum = 1
            Me.UcDisplay5000.ContrastTrack.Maximum = CInt(_minozaSettings.recCoreInfo.maxLCDContrast)
            Me.UcDisplay5000.ContrastTrack.Value = CInt(_minozaSettings.basicDisplayData.contrastSetting)

            Me.UcDisplay5000.rbLEDModeOff.Checked = _minozaSettings.basicDisplayData.ledModeSetting = OnOffSetting.Off
            Me.UcDisplay5000.rbLEDModeOn.Checked = _minozaSettings.basicDisplayData.ledModeSetting = OnOffSetting.On

            Me.UcDisplay5000.cmbDateFormat.SelectedIndex = _minozaSettings.basicDisplayData.dateFormatSetting

            Me.UcDisplay5000.rb12H.Checked = _minozaSettings.basicDisplayData.timeFormatSetting = TimeFormat.Time12
            Me.UcDisplay5000.rb24H.Checked = _minozaSettings.basicDisplayData.timeFormatSetting = TimeFormat.Time24
            Me.UcDisplay5000.cmbLanguage.SelectedItem = _minozaSettings.basicDisplayData.language

            Me.UcDisplay5000.isDataLoading = True
            ' advanced setting
            Me.UcDisplay5000.SetComboBoxItem(Me.UcDisplay5000.cmbUpperArea, _minozaSettings.advancedDisplayData.upperAreaSetting)
            Me.UcDisplay5000.SetComboBoxItem(Me.UcDisplay5000.cmbLowerArea, _minozaSettings.advancedDisplayData.lowerAreaSetting)
            Me.UcDisplay5000.UpdateComboboxItems()
        End If
    End Sub
    Private Sub LoadSecuritySettings()

        ' Setting this checkbox fires chkDeviceLock_CheckedChanged, which enables or disables the
        ' timing and attempt controls to match.
        Me.chkDeviceLock.Checked = _minozaSettings.securitySettings.supportPINAuthentication = OnOffSetting.On

        Me.rbPowerOn.Checked = _minozaSettings.securitySettings.pinAuthenticationTiming = Timing.PowerOn
        Me.rbPowerSave.Checked = _minozaSettings.securitySettings.pinAuthenticationTiming = Timing.PowerOnAndSleepOut

        ' The stored attempt count must fall inside the range of numMaxAttempts, or assigning
        ' Value throws.
        Me.numMaxAttempts.Value = Convert.ToInt16(_minozaSettings.securitySettings.pinAuthenticationCount)
    End Sub
    Private Sub LoadHandsFreeSettings()
        ' The combo item lists depend on the series and must be built before any combo is set
        ' below.
        UcHandsFree.SetItemLists(_minozaSettings.is7000Series)
        ' The pedal model defaults to the first entry. If FootPedalModel.ini exists, its text must
        ' parse as a 16-bit integer that is a valid index, or this method throws.
        Me.UcHandsFree.cmbFootPedalModel.SelectedIndex = 0
        If System.IO.File.Exists(System.IO.Path.Combine(Globals.DataPath, "FootPedalModel.ini")) Then
            UcHandsFree.cmbFootPedalModel.SelectedIndex = Convert.ToInt16(System.IO.File.ReadAllText(System.IO.Path.Combine(Globals.DataPath, "FootPedalModel.ini")))
        End If

        ' Continuous push maps to index 0 and every other mode maps to index 1. Saving turns index
        ' 1 into FootSWNormal, so any stored mode other than those two is saved as FootSWNormal.
        UcHandsFree.cmbPedalOperation.SelectedIndex = If(_minozaSettings.footPedalSetting.footPedalModeSetting = FunctionID.FootSWContinuousPush, 0, 1)
        ' When the operation type is reported, it chooses the radio directly. When it is
        ' UnSupport, the type is inferred from the pedal assignments instead.
        If _minozaSettings.footPedalSetting.operationType <> HandsFreeOperationType.UnSupport Then
            If _minozaSettings.footPedalSetting.operationType = HandsFreeOperationType.Dictation Then
                Me.UcHandsFree.rbHandsFreeDictation.Checked = True
            Else
                Me.UcHandsFree.rbHandsFreeTranscription.Checked = True
            End If
        Else
            ' Dictation is assumed when the REW, Listen or FF pedal is assigned to the Rec or New
            ' function. The Top pedal is not consulted.
            If _minozaSettings.footPedalSetting.functionAtREW = FunctionID.FootSWRecButton OrElse _
                _minozaSettings.footPedalSetting.functionAtREW = FunctionID.FootSWNewButton OrElse _
                _minozaSettings.footPedalSetting.functionAtListen = FunctionID.FootSWRecButton OrElse _
                _minozaSettings.footPedalSetting.functionAtListen = FunctionID.FootSWNewButton OrElse _
                _minozaSettings.footPedalSetting.functionAtFF = FunctionID.FootSWRecButton OrElse _
                _minozaSettings.footPedalSetting.functionAtFF = FunctionID.FootSWNewButton Then
                Me.UcHandsFree.rbHandsFreeDictation.Checked = True
            Else
                Me.UcHandsFree.rbHandsFreeTranscription.Checked = True
            End If
        End If

        ' Pedal functions are loaded after the dictation or transcription choice has been set.
        Me.UcHandsFree.SetComboBoxItem(Me.UcHandsFree.cmbTopPedal, _minozaSettings.footPedalSetting.functionAtTop)
        Me.UcHandsFree.SetComboBoxItem(Me.UcHandsFree.cmbListenPedal, _minozaSettings.footPedalSetting.functionAtListen)
        Me.UcHandsFree.SetComboBoxItem(Me.UcHandsFree.cmbFFPedal, _minozaSettings.footPedalSetting.functionAtFF)
        Me.UcHandsFree.SetComboBoxItem(Me.UcHandsFree.cmbRewPedal, _minozaSettings.footPedalSetting.functionAtREW)
    End Sub
    Private Sub LoadButtonSettings()
        'Call default property loading process
        Me.UcButtons.InitializeControl(_minozaSettings.modelName)

        ' A slider type matching none of the three leaves the radios as InitializeControl left
        ' them.
        If _minozaSettings.functionButtonSetting.slideButtonTypeSetting = SliderType.TypeA Then
            Me.UcButtons.rbTypeA.Checked = True
        ElseIf _minozaSettings.functionButtonSetting.slideButtonTypeSetting = SliderType.TypeB Then
            Me.UcButtons.rbTypeB.Checked = True
        ElseIf _minozaSettings.functionButtonSetting.slideButtonTypeSetting = SliderType.TypeC Then
            Me.UcButtons.rbTypeC.Checked = True
        End If

        ' An unsupported record-button mode hides and disables the group. SaveButtonSettings
        ' checks Enabled, so the stored UnSupport value is left untouched.
        If _minozaSettings.functionButtonSetting.recButtonModeSetting = RecButtonMode.UnSupport Then
            Me.UcButtons.gbRecordingMode.Visible = False
            Me.UcButtons.gbRecordingMode.Enabled = False
        Else
            Me.UcButtons.gbRecordingMode.Visible = True
            Me.UcButtons.gbRecordingMode.Enabled = True
            If _minozaSettings.functionButtonSetting.recButtonModeSetting = RecButtonMode.ContinuousPress Then
                Me.UcButtons.chkRecModeContinuous.Checked = True
            Else
                Me.UcButtons.chkRecModeContinuous.Checked = False
            End If
        End If

        ' Each function list is indexed 0 to 2 for F1 to F3, so every list must hold at least
        ' three entries.
        Me.UcButtons.SetComboBoxItem(Me.UcButtons.cmbNewModeF1, _minozaSettings.functionButtonSetting.functionAtNewModeList(0))
        Me.UcButtons.SetComboBoxItem(Me.UcButtons.cmbNewModeF2, _minozaSettings.functionButtonSetting.functionAtNewModeList(1))
        Me.UcButtons.SetComboBoxItem(Me.UcButtons.cmbNewModeF3, _minozaSettings.functionButtonSetting.functionAtNewModeList(2))

        Me.UcButtons.SetComboBoxItem(Me.UcButtons.cmbStopModeF1, _minozaSettings.functionButtonSetting.functionAtStopModeList(0))
        Me.UcButtons.SetComboBoxItem(Me.UcButtons.cmbStopModeF2, _minozaSettings.functionButtonSetting.functionAtStopModeList(1))
        Me.UcButtons.SetComboBoxItem(Me.UcButtons.cmbStopModeF3, _minozaSettings.functionButtonSetting.functionAtStopModeList(2))

        Me.UcButtons.SetComboBoxItem(Me.UcButtons.cmbRecModeF1, _minozaSettings.functionButtonSetting.functionAtRecModeList(0))
        Me.UcButtons.SetComboBoxItem(Me.UcButtons.cmbRecModeF2, _minozaSettings.functionButtonSetting.functionAtRecModeList(1))
        Me.UcButtons.SetComboBoxItem(Me.UcButtons.cmbRecModeF3, _minozaSettings.functionButtonSetting.functionAtRecModeList(2))

        Me.UcButtons.SetComboBoxItem(Me.UcButtons.cmbPlayModeF1, _minozaSettings.functionButtonSetting.functionAtPlayModeList(0))
        Me.UcButtons.SetComboBoxItem(Me.UcButtons.cmbPlayModeF2, _minozaSettings.functionButtonSetting.functionAtPlayModeList(1))
        Me.UcButtons.SetComboBoxItem(Me.UcButtons.cmbPlayModeF3, _minozaSettings.functionButtonSetting.functionAtPlayModeList(2))

    End Sub
    Private Sub LoadAuthorList()
        Me.UcAuthorList.chkPromptAuthor.Checked = (_minozaSettings.authorProfileList.promptSetting = OnOffSetting.On)
        ' The label and the limit on the author list both come from the device's maximum number of
        ' author profiles.
        Me.UcAuthorList.lblRegister10Authors.Text = String.Format("Register up to {0} Author IDs to the device.", _minozaSettings.authorProfileList.numOfMaxAuthorProfileList)
        Me.UcAuthorList.maxAuthors = _minozaSettings.authorProfileList.numOfMaxAuthorProfileList

        ' The active index marks one row. Values above the count become -1. A value equal to the
        ' count also marks no row, because the loop stops at count minus 1. For example, with 3
        ' authors, an active index of 3 or 5 leaves every row unmarked.
        Dim selectedIndex As Integer = _minozaSettings.authorProfileList.activeAuthorProfileList
        If selectedIndex > _minozaSettings.authorProfileList.numOfAuthorProfileList Then selectedIndex = -1
        ' The list is cleared first so that reloading after Import does not duplicate rows.
        Me.UcAuthorList.lvAuthorList.Items.Clear()
        For index As Integer = 0 To _minozaSettings.authorProfileList.numOfAuthorProfileList - 1
            ' ID and priority are taken from parallel arrays at the same index, so both arrays
            ' must hold at least numOfAuthorProfileList entries.
            Me.UcAuthorList.AddAuthor(_minozaSettings.authorProfileList.authorIDList(index), _minozaSettings.authorProfileList.priorityLevelList(index), (index = selectedIndex))
        Next
    End Sub
    Private Sub LoadDeviceInfo()
        Me.txtManufacture.Text = _minozaSettings.DevInfo.manufacture
        Me.txtProduct.Text = _minozaSettings.DevInfo.product
        ' IDs are shown as four lowercase hex digits. For example, a vendor ID of 1234 shows as
        ' 0x04d2.
        Me.txtVenderID.Text = "0x" + _minozaSettings.DevInfo.venderID.ToString("x4")
        Me.txtProductID.Text = "0x" + _minozaSettings.DevInfo.productID.ToString("x4")
        Me.txtSerialNo.Text = _minozaSettings.DevInfo.serialNumber
        ' The high 16 bits give the major number and the low 8 bits give a two-digit minor number.
        ' For example, &H00010005 shows as 1.05. Bits 8 to 15 are not shown.
        Me.txtVersion.Text = (_minozaSettings.DevInfo.version >> 16).ToString() + "." + (_minozaSettings.DevInfo.version And &HFFL).ToString("D2")

        Dim DevType As DeviceTypeKind
        Dim mode As UInt32 = 0
        ' The result of GetMode is ignored. If the call fails, mode stays 0, and a DVR is then
        ' shown as Storage only.
        _minozaSettings.device.GetMode(mode)
        DevType = DeviceTypeKind.NotMinoza
        ' The device type and mode boxes are written only when GetDevType succeeds. Otherwise they
        ' keep their current text.
        If _minozaSettings.device.GetDevType(DevType) = ResultCode.Success Then
            Select Case (DevType)
                Case DeviceTypeKind.MinozaDVR, DeviceTypeKind.MinozaODI
                    Me.txtDeviceType.Text = "Minoza Digital Voice Recorder(DVR)"
                    ' Only a mode value of exactly &HF is shown as Storage/HID/Audio. Every other
                    ' value is shown as Storage.
                    Me.txtMode.Text = If(mode = &HF, "Storage/HID/Audio", "Storage")
                Case DeviceTypeKind.MinozaDirectrec
                    Me.txtDeviceType.Text = "Minoza Directrec"
                    Me.txtMode.Text = "HID/Audio"
                Case DeviceTypeKind.MinozaFootSwitch
                    Me.txtDeviceType.Text = "Minoza Foot Switch"
                    Me.txtMode.Text = "HID"
                Case Else
                    ' For an unknown type, only the type box is changed and the mode box keeps its
                    ' current text.
                    Me.txtDeviceType.Text = "Unknown"

            End Select
        End If

        Dim SupportMode As UInt32 = 0
        If _minozaSettings.device.GetSupportMode(SupportMode) = ResultCode.Success Then
            ' Bit 0 means storage, bit 1 audio and bit 2 HID. For example, a support mode of 5
            ' checks Storage and HID and leaves Audio unchecked.
            Me.chkStorage.Checked = (SupportMode And 1UI) > 0
            Me.chkAudio.Checked = (SupportMode And 2UI) > 0
            Me.chkHID.Checked = (SupportMode And 4UI) > 0
        End If
        ' Without a HID device, the button type is not read and both button radios keep their
        ' current state.
        If _minozaSettings.device.hidDev Is Nothing Then
            Return
        End If
        Dim bType As ButtonType = ButtonType.UnKnown
        If _minozaSettings.device.GetButtonType(bType) = ResultCode.Success Then
            ' Only ButtonType.ButtonType selects Push. Any other result from a successful call,
            ' UnKnown included, selects Slide.
            If bType = ButtonType.ButtonType Then
                Me.rbPush.Checked = True
            Else
                Me.rbSlide.Checked = True
            End If
        End If

    End Sub
    ''' <summary>
    ''' SaveSettings writes each tab back into _minozaSettings in the same order as LoadSettings,
    ''' ending with the work type list control saving its own data.
    ''' </summary>
    Private Sub SaveSettings()
        SaveGeneralSettings()
        SavePlaybackRecordingSettings()
        SaveDisplaySettings()
        SaveSecuritySettings()
        SaveHandsFreeSettings()
        SaveButtonSettings()
        SaveAuthorList()
        UcWorktypeList.SaveSettings()
    End Sub
    Private Sub SaveGeneralSettings()
        ' beep sound settings
        _minozaSettings.basicGeneralSet.beepEnableSetting = If(rbBeepOn.Checked, OnOffSetting.On, OnOffSetting.Off)

        ' sleep mode settings
        Select Case True
            Case rbPowerSaveOff.Checked
                _minozaSettings.basicGeneralSet.sleepModeSetting = SleepMode.Off
            Case rbPowerSave5.Checked
                _minozaSettings.basicGeneralSet.sleepModeSetting = SleepMode.Min5
            Case rbPowerSave10.Checked
                _minozaSettings.basicGeneralSet.sleepModeSetting = SleepMode.Min10
            Case rbPowerSave30.Checked
                _minozaSettings.basicGeneralSet.sleepModeSetting = SleepMode.Min30
            Case rbPowerSave60.Checked
                _minozaSettings.basicGeneralSet.sleepModeSetting = SleepMode.Hour1
        End Select
        ' usb mode change settings
        _minozaSettings.basicGeneralSet.usbModeSetting = If(rbStorage.Checked, SetModeKind.Storage, SetModeKind.Composite)

        ' alarm tone settings
        Dim eventTypeValue As UInt16 = 0
        If chkAlarmError.Checked Then eventTypeValue = CUShort(eventTypeValue Or BeepEventType.Error)
        If chkAlarmPreEnd.Checked Then eventTypeValue = CUShort(eventTypeValue Or BeepEventType.PreEnd)
        If chkAlarmButton.Checked Then eventTypeValue = CUShort(eventTypeValue Or BeepEventType.ButtonOperation)
        If chkAlarmNotification.Checked Then eventTypeValue = CUShort(eventTypeValue Or BeepEventType.Notification)
        If chkAlarmRecording.Checked Then eventTypeValue = CUShort(eventTypeValue Or BeepEventType.Recording)
        _minozaSettings.advanceGeneralData.beepEventTypeSetting = eventTypeValue

        ' slide switch guide
        _minozaSettings.advanceGeneralData.slideSwitchGuideSetting = If(rbSlideSwitchGuideOff.Checked, OnOffSetting.Off, OnOffSetting.On)

        ' authorization settings
        _minozaSettings.advanceGeneralData.fileDeletePermissionSetting = If(Me.chkDisableErase.Checked, EditFlag.Denied, EditFlag.Allowed)
        _minozaSettings.advanceGeneralData.menuSetPermissionSetting = If(Me.chkDisableMenu.Checked, EditFlag.Denied, EditFlag.Allowed)
        _minozaSettings.advanceGeneralData.rewButtonPermissionSetting = If(Me.chkDisableRewind.Checked, EditFlag.Denied, EditFlag.Allowed)
        ' card select settings
        _minozaSettings.basicGeneralSet.activeMediaSetting = If(rbMicroSD.Checked, MediaSetting.Internal, MediaSetting.Removal)
        _minozaSettings.advanceGeneralData.removableMediaSetting = If(chkDisableSD.Checked, EnableSetting.Disable, EnableSetting.Enable)

        ' Splash message setting
        _minozaSettings.advanceGeneralData.splashMessageSetting = If(rbTimeOfDay.Checked, SplashMessage.TimeDayGreeting, SplashMessage.CustomMessage)
        ' Line breaks are normalised in two steps: CRLF is first turned into CR, then every CR
        ' becomes Environment.NewLine. This stops CRLF pairs from being doubled. For example, "A"
        ' CRLF "B" becomes "A", NewLine, "B". A lone LF is left as it is.
        _minozaSettings.advanceGeneralData.splashMessageStr = txtCustom.Text.Replace(ControlChars.CrLf, ControlChars.Cr).Replace(ControlChars.Cr, Environment.NewLine)
        'DVR JobNumber
        _minozaSettings.dvrInfo.jobNumber = Convert.ToUInt32(numJobNumber.Value)

    End Sub
    Private Sub SavePlaybackRecordingSettings()
        ' cue review setting
        _minozaSettings.basicPlaybackData.cueReviewSoundSetting = If(Me.rbCueSoundOff.Checked, OnOffSetting.Off, OnOffSetting.On)
        ' The On button is set again from the value just stored, so the pair matches what will be
        ' saved.
        Me.rbCueSoundOn.Checked = _minozaSettings.basicPlaybackData.cueReviewSoundSetting = OnOffSetting.On
        _minozaSettings.basicPlaybackData.cueReviewSpeedSetting = Convert.ToByte(Me.trckSpeed.Value)

        ' recording format setting
        _minozaSettings.basicRecordingSet.recordingFormatSetting = If(rbRecFormatQP.Checked, RecMode.DssQP, RecMode.DssSP)
        _minozaSettings.basicRecordingSet.microphoneSensitivitySetting = If(Me.rbDictation.Checked, RecSensitivity.Dictation, RecSensitivity.Conference)
        _minozaSettings.basicRecordingSet.vcvaModeSetting = If(Me.rbVCVAOff.Checked, OnOffSetting.Off, OnOffSetting.On)
        'DSS method
        _minozaSettings.dictationSetting.dssModeSetting = If(Me.rbDSSPro.Checked, DSSMode.DssPro, DSSMode.ClassicDss)
        ' The selected index is cast back to RecFunction, so the combo's order must match the
        ' enum's values.
        _minozaSettings.dictationSetting.recordingModeSetting = CType(Me.cmbRecFunction.SelectedIndex, RecFunction)
        _minozaSettings.dictationSetting.downloadFileSetting = If(Me.rbDownloadAll.Checked, DownloadSetting.AllFiles, DownloadSetting.EOLFiles)
    End Sub
    Private Sub SaveDisplaySettings()
        If _minozaSettings.is7000Series Then ' DS-7000 
            ' basic setting
            _minozaSettings.basicDisplayData.lightingTimeSetting = CType(Me.UcDisplay7000.cmbLightTime.SelectedIndex, LightingTimeSetting)
            _minozaSettings.basicDisplayData.dimLightSetting = CType(Me.UcDisplay7000.cmbDimLight.SelectedIndex, DimLightTimeSetting)
            ' The one-based brightness shown is stored zero-based. For example, a displayed 4 is
            ' stored as 3.
            _minozaSettings.basicDisplayData.brightnessSetting = Convert.ToByte(Me.UcDisplay7000.numBrightness.Value - 1)
            _minozaSettings.basicDisplayData.ledModeSetting = If(Me.UcDisplay7000.rbLEDModeOff.Checked, OnOffSetting.Off, OnOffSetting.On)

            _minozaSettings.basicDisplayData.dateFormatSetting = CType(Me.UcDisplay7000.cmbDateFormat.SelectedIndex, DateFormat)
            _minozaSettings.basicDisplayData.timeFormatSetting = If(Me.UcDisplay7000.rb12H.Checked, TimeFormat.Time12, TimeFormat.Time24)
            _minozaSettings.basicDisplayData.language = CType(Me.UcDisplay7000.cmbLanguage.SelectedItem, LanguageSetting)

            ' advanced setting
            _minozaSettings.advancedDisplayData.upperAreaSetting = CType(DirectCast(Me.UcDisplay7000.cmbUpperArea.SelectedItem, ComboboxItem).Value, DisplayAreaSetting)
            _minozaSettings.advancedDisplayData.middleAreaSetting = CType(DirectCast(Me.UcDisplay7000.cmbMiddleArea.SelectedItem, ComboboxItem).Value, DisplayAreaSetting)
            _minozaSettings.advancedDisplayData.lowerAreaSetting = CType(DirectCast(Me.UcDisplay7000.cmbLowerArea.SelectedItem, ComboboxItem).Value, DisplayAreaSetting)
        ElseIf _minozaSettings.is5000Series Then
            _minozaSettings.basicDisplayData.backlightSetting = If(Me.UcDisplay5000.rbBacklightOFF.Checked, OnOffSetting.Off, OnOffSetting.On)
            ' CByte needs the contrast to be at most 255. The track bar's maximum comes from the
            ' device's maximum contrast.
            _minozaSettings.basicDisplayData.contrastSetting = CByte(Me.UcDisplay5000.ContrastTrack.Value)
            _minozaSettings.basicDisplayData.ledModeSetting = If(Me.UcDisplay5000.rbLEDModeOff.Checked, OnOffSetting.Off, OnOffSetting.On)
            _minozaSettings.basicDisplayData.dateFormatSetting = CType(Me.UcDisplay5000.cmbDateFormat.SelectedIndex, DateFormat)
            _minozaSettings.basicDisplayData.timeFormatSetting = If(Me.UcDisplay5000.rb12H.Checked, TimeFormat.Time12, TimeFormat.Time24)
            _minozaSettings.basicDisplayData.language = CType(Me.UcDisplay5000.cmbLanguage.SelectedItem, LanguageSetting)

            ' advanced setting
            _minozaSettings.advancedDisplayData.upperAreaSetting = CType(DirectCast(Me.UcDisplay5000.cmbUpperArea.SelectedItem, ComboboxItem).Value, DisplayAreaSetting)
            _minozaSettings.advancedDisplayData.lowerAreaSetting = CType(DirectCast(Me.UcDisplay5000.cmbLowerArea.SelectedItem, ComboboxItem).Value, DisplayAreaSetting)
        End If
    End Sub
    Private Sub SaveSecuritySettings()
        _minozaSettings.securitySettings.supportPINAuthentication = If(Me.chkDeviceLock.Checked, OnOffSetting.On, OnOffSetting.Off)

        ' Power-on is stored only when that button is checked. Otherwise PIN checking is stored
        ' for power-on and return from sleep.
        _minozaSettings.securitySettings.pinAuthenticationTiming = If(Me.rbPowerOn.Checked, Timing.PowerOn, Timing.PowerOnAndSleepOut)
        _minozaSettings.securitySettings.pinAuthenticationCount = Convert.ToByte(Me.numMaxAttempts.Value)

    End Sub
    Private Sub SaveHandsFreeSettings()
        ' The pedal model index goes to the ini file, not to the settings, and is written on both
        ' OK and Export. LoadHandsFreeSettings reads it back, and an empty selection would be
        ' written as -1.
        IO.File.WriteAllText(System.IO.Path.Combine(Globals.DataPath, "FootPedalModel.ini"), UcHandsFree.cmbFootPedalModel.SelectedIndex.ToString())
        _minozaSettings.footPedalSetting.footPedalModeSetting = If(Me.UcHandsFree.cmbPedalOperation.SelectedIndex = 0, FunctionID.FootSWContinuousPush, FunctionID.FootSWNormal)
        ' After a save, the operation type is always Dictation or Transcription. A loaded
        ' UnSupport is not written back.
        _minozaSettings.footPedalSetting.operationType = If(Me.UcHandsFree.rbHandsFreeDictation.Checked, HandsFreeOperationType.Dictation, HandsFreeOperationType.Transcription)
        ' Disabled or empty Top and Listen combos leave their stored functions unchanged. FF and
        ' REW are not guarded this way and must have a selection.
        If Me.UcHandsFree.cmbTopPedal.Enabled AndAlso Me.UcHandsFree.cmbTopPedal.SelectedItem IsNot Nothing Then
            _minozaSettings.footPedalSetting.functionAtTop = CType(DirectCast(Me.UcHandsFree.cmbTopPedal.SelectedItem, ComboboxItem).Value, FunctionID)
        End If
        If Me.UcHandsFree.cmbListenPedal.Enabled AndAlso Me.UcHandsFree.cmbListenPedal.SelectedItem IsNot Nothing Then
            _minozaSettings.footPedalSetting.functionAtListen = CType(DirectCast(Me.UcHandsFree.cmbListenPedal.SelectedItem, ComboboxItem).Value, FunctionID)
        End If
        _minozaSettings.footPedalSetting.functionAtFF = CType(DirectCast(Me.UcHandsFree.cmbFFPedal.SelectedItem, ComboboxItem).Value, FunctionID)
        _minozaSettings.footPedalSetting.functionAtREW = CType(DirectCast(Me.UcHandsFree.cmbRewPedal.SelectedItem, ComboboxItem).Value, FunctionID)

    End Sub
    Private Sub SaveButtonSettings()
        ' If none of the slider types is checked, the stored type stays as it was.
        If Me.UcButtons.rbTypeA.Checked Then
            _minozaSettings.functionButtonSetting.slideButtonTypeSetting = SliderType.TypeA
        ElseIf Me.UcButtons.rbTypeB.Checked Then
            _minozaSettings.functionButtonSetting.slideButtonTypeSetting = SliderType.TypeB
        ElseIf Me.UcButtons.rbTypeC.Checked Then
            _minozaSettings.functionButtonSetting.slideButtonTypeSetting = SliderType.TypeC
        End If

        ' Only a group that LoadButtonSettings enabled is saved, so UnSupport survives the round
        ' trip.
        If Me.UcButtons.gbRecordingMode.Enabled Then
            _minozaSettings.functionButtonSetting.recButtonModeSetting = If(Me.UcButtons.chkRecModeContinuous.Checked, RecButtonMode.ContinuousPress, RecButtonMode.NormalPress)
        End If

        'F1,F2,F3 New Mode Button Settings
        _minozaSettings.functionButtonSetting.functionAtNewModeList(0) = CType(DirectCast(Me.UcButtons.cmbNewModeF1.SelectedItem, ComboboxItem).Value, FunctionID)
        _minozaSettings.functionButtonSetting.functionAtNewModeList(1) = CType(DirectCast(Me.UcButtons.cmbNewModeF2.SelectedItem, ComboboxItem).Value, FunctionID)
        _minozaSettings.functionButtonSetting.functionAtNewModeList(2) = CType(DirectCast(Me.UcButtons.cmbNewModeF3.SelectedItem, ComboboxItem).Value, FunctionID)

        'F1,F2,F3 Stop Mode Button Settings
        _minozaSettings.functionButtonSetting.functionAtStopModeList(0) = CType(DirectCast(Me.UcButtons.cmbStopModeF1.SelectedItem, ComboboxItem).Value, FunctionID)
        _minozaSettings.functionButtonSetting.functionAtStopModeList(1) = CType(DirectCast(Me.UcButtons.cmbStopModeF2.SelectedItem, ComboboxItem).Value, FunctionID)
        _minozaSettings.functionButtonSetting.functionAtStopModeList(2) = CType(DirectCast(Me.UcButtons.cmbStopModeF3.SelectedItem, ComboboxItem).Value, FunctionID)

        'F1,F2,F3 REC Mode Button Settings
        _minozaSettings.functionButtonSetting.functionAtRecModeList(0) = CType(DirectCast(Me.UcButtons.cmbRecModeF1.SelectedItem, ComboboxItem).Value, FunctionID)
        _minozaSettings.functionButtonSetting.functionAtRecModeList(1) = CType(DirectCast(Me.UcButtons.cmbRecModeF2.SelectedItem, ComboboxItem).Value, FunctionID)
        _minozaSettings.functionButtonSetting.functionAtRecModeList(2) = CType(DirectCast(Me.UcButtons.cmbRecModeF3.SelectedItem, ComboboxItem).Value, FunctionID)

        'F1,F2,F3 Play Mode Button Settings
        _minozaSettings.functionButtonSetting.functionAtPlayModeList(0) = CType(DirectCast(Me.UcButtons.cmbPlayModeF1.SelectedItem, ComboboxItem).Value, FunctionID)
        _minozaSettings.functionButtonSetting.functionAtPlayModeList(1) = CType(DirectCast(Me.UcButtons.cmbPlayModeF2.SelectedItem, ComboboxItem).Value, FunctionID)
        _minozaSettings.functionButtonSetting.functionAtPlayModeList(2) = CType(DirectCast(Me.UcButtons.cmbPlayModeF3.SelectedItem, ComboboxItem).Value, FunctionID)

    End Sub
    Private Sub SaveAuthorList()
        ' IDs come from each row's Tag and priorities from the second column's text, which must
        ' parse as a byte. Both arrays are replaced with new ones, in row order.
        _minozaSettings.authorProfileList.authorIDList = (From lvi As ListViewItem In Me.UcAuthorList.lvAuthorList.Items Select Convert.ToString(lvi.Tag)).ToArray()
        _minozaSettings.authorProfileList.priorityLevelList = (From lvi As ListViewItem In Me.UcAuthorList.lvAuthorList.Items Select Convert.ToByte(lvi.SubItems(1).Text)).ToArray()
        _minozaSettings.authorProfileList.numOfAuthorProfileList = CType(Me.UcAuthorList.lvAuthorList.Items.Count, UInt16)
        _minozaSettings.authorProfileList.promptSetting = If(Me.UcAuthorList.chkPromptAuthor.Checked, OnOffSetting.On, OnOffSetting.Off)

        ' A row counts as active when its third column reads exactly "True". If several rows
        ' match, the first one in list order wins.
        Dim AuthorList = From Auth As ListViewItem In Me.UcAuthorList.lvAuthorList.Items
                         Where Auth.SubItems(2).Text = "True"
                         Select Auth
        Dim ActiveAuth As ListViewItem = AuthorList.FirstOrDefault()

        ' When no row is active, the active index and the DVR user ID keep their previous values.
        If ActiveAuth IsNot Nothing Then
            _minozaSettings.authorProfileList.activeAuthorProfileList = Convert.ToUInt16(ActiveAuth.Index)
            ' ActiveAuth.Index is the row position, which is also its index in the ID array,
            ' because that array was just built from the rows in the same order.
            _minozaSettings.dvrInfo.userID = _minozaSettings.authorProfileList.authorIDList(ActiveAuth.Index)
        End If

    End Sub
End Class
