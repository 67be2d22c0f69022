' Copies the choices on the DPM configuration form into the device settings object and writes that
' object to the connected device. It also has two helpers: one formats a drive's free space and
' one finds a combo box entry by its stored value. SaveDPMSettings reads the form controls and
' chooses its branches by is8000Series, the dpmCapabilities flags, the device type, and which
' group boxes or tabs are enabled. It fills dpmSettings, handles PIN and encryption-password
' changes through prompt dialogs, and only then assigns dpmSettings to dpmDevice.DeviceSettings.
' dpmSettings, dpmDevice, dpmCapabilities, is8000Series and the two keyword tables are form state
' that must already be set when saving runs. GetSelectedItem does the reverse of the
' SelectedItem-to-Value reads used during saving.
Imports System.Windows.Forms
Imports DPMCONTROLLib

Partial Public Class DPMConfig
    Inherits Form
#Region "Private"

    ''' <summary>
    ''' saves the DPM settings to the device.
    ''' </summary>
    Private Function SaveDPMSettings() As Boolean
        ' Any exception thrown from a control read or a device call ends in the error box at the
        ' bottom, and the function returns False. Values already copied into dpmSettings stay in
        ' that object even though the device write at the end never ran.
        Try
            ' verify that the fields in the UI match.
            If dpmCapabilities.Security Then
                ' The check runs only on devices with security support. Returning here happens
                ' before anything is copied, so dpmSettings is left untouched. Two empty boxes
                ' count as a match.
                If (txtPIN.Text <> txtPinConfirm.Text) Then
                    MessageBox.Show("Pin code and confirmed pin code do not match", "Error", MessageBoxButtons.OK, _
                        MessageBoxIcon.Error)

                    Return False
                End If
            End If

            ' Copy the values to the device settings object.


            dpmSettings.DeviceBeep = chkDeviceBeep.Checked
            ' These checkbox-to-flag copies run on every save, whatever the series or
            ' capabilities.
            dpmSettings.NoiseReduction = chkNoiseReduction.Checked
            dpmSettings.RecordNotify = chkRecordBeep.Checked

            dpmSettings.OneFile = chkRecordOneFile.Checked
            dpmSettings.VoiceActivation = chkVoiceActivated.Checked
            dpmSettings.DLSButtonEnabled = chkIndexSpokenInstructions.Checked

            ' microphone controls
            If is8000Series Then
                ' If none of the first three radio buttons is checked, Personal becomes the active
                ' profile, so Personal is the fallback.
                If rbRecDictate.Checked Then : dpmSettings.ActiveRecordingProfile = dpmRecordingProfile.DPM_RECPROF_DICTATE
                ElseIf rbRecSpeechRecognition.Checked Then : dpmSettings.ActiveRecordingProfile = dpmRecordingProfile.DPM_RECPROF_SPEECHRECOG
                ElseIf rbRecMeeting.Checked Then : dpmSettings.ActiveRecordingProfile = dpmRecordingProfile.DPM_RECPROF_MEETING
                Else : dpmSettings.ActiveRecordingProfile = dpmRecordingProfile.DPM_RECPROF_PERSONAL
                End If
                ' Dictate
                dpmSettings.RecordingProfile(dpmRecordingProfile.DPM_RECPROF_DICTATE) _
                    .MicrophoneDirectivity(dpmDevicePosition.DPM_DEVICE_DESK) = CType(cmbDictateMicDirDesk.SelectedIndex, dpmMicrophoneDirectivity)
                ' Directivity and sensitivity cast the combo's SelectedIndex straight to the enum,
                ' so the combo's item order must follow the enum's numeric order (index 0 gives
                ' enum value 0). A SelectedIndex of -1 is cast as it is.
                dpmSettings.RecordingProfile(dpmRecordingProfile.DPM_RECPROF_DICTATE) _
                    .MicrophoneDirectivity(dpmDevicePosition.DPM_DEVICE_HAND) = CType(cmbDictateMicDirHand.SelectedIndex, dpmMicrophoneDirectivity)
                dpmSettings.RecordingProfile(dpmRecordingProfile.DPM_RECPROF_DICTATE) _
                    .MicrophoneSensitivity = CType(cmbDictateMicSens.SelectedIndex, dpmMicrophoneSensitivity)
                ' The recording format instead comes from ComboboxItem.Value, so that combo's
                ' order is free. If nothing is selected, SelectedItem is Nothing and reading
                ' .Value throws, which the outer Catch reports.
                dpmSettings.RecordingProfile(dpmRecordingProfile.DPM_RECPROF_DICTATE) _
                    .RecordingMode = CType(CType(cmbDictateRecFormat.SelectedItem, ComboboxItem).Value, dpmCompressionMode)

                ' Speech Recognition
                dpmSettings.RecordingProfile(dpmRecordingProfile.DPM_RECPROF_SPEECHRECOG) _
                    .MicrophoneDirectivity(dpmDevicePosition.DPM_DEVICE_DESK) = CType(cmbSRMicDirDesk.SelectedIndex, dpmMicrophoneDirectivity)
                ' Each of the four profiles repeats the same four settings from its own set of
                ' desk, hand, sensitivity and format combos.
                dpmSettings.RecordingProfile(dpmRecordingProfile.DPM_RECPROF_SPEECHRECOG) _
                    .MicrophoneDirectivity(dpmDevicePosition.DPM_DEVICE_HAND) = CType(cmbSRMicDirHand.SelectedIndex, dpmMicrophoneDirectivity)
                dpmSettings.RecordingProfile(dpmRecordingProfile.DPM_RECPROF_SPEECHRECOG) _
                    .MicrophoneSensitivity = CType(cmbSRMicSens.SelectedIndex, dpmMicrophoneSensitivity)
                dpmSettings.RecordingProfile(dpmRecordingProfile.DPM_RECPROF_SPEECHRECOG) _
                    .RecordingMode = CType(CType(cmbSRRecFormat.SelectedItem, ComboboxItem).Value, dpmCompressionMode)

                ' Meeting
                dpmSettings.RecordingProfile(dpmRecordingProfile.DPM_RECPROF_MEETING) _
                    .MicrophoneDirectivity(dpmDevicePosition.DPM_DEVICE_DESK) = CType(cmbMeetingMicDirDesk.SelectedIndex, dpmMicrophoneDirectivity)
                dpmSettings.RecordingProfile(dpmRecordingProfile.DPM_RECPROF_MEETING) _
                    .MicrophoneDirectivity(dpmDevicePosition.DPM_DEVICE_HAND) = CType(cmbMeetingMicDirHand.SelectedIndex, dpmMicrophoneDirectivity)
                dpmSettings.RecordingProfile(dpmRecordingProfile.DPM_RECPROF_MEETING) _
                    .MicrophoneSensitivity = CType(cmbMeetingMicSens.SelectedIndex, dpmMicrophoneSensitivity)
                dpmSettings.RecordingProfile(dpmRecordingProfile.DPM_RECPROF_MEETING) _
                    .RecordingMode = CType(CType(cmbMeetingRecFormat.SelectedItem, ComboboxItem).Value, dpmCompressionMode)

                ' Personal
                dpmSettings.RecordingProfile(dpmRecordingProfile.DPM_RECPROF_PERSONAL) _
                    .MicrophoneDirectivity(dpmDevicePosition.DPM_DEVICE_DESK) = CType(cmbPersonalMicDirDesk.SelectedIndex, dpmMicrophoneDirectivity)
                dpmSettings.RecordingProfile(dpmRecordingProfile.DPM_RECPROF_PERSONAL) _
                    .MicrophoneDirectivity(dpmDevicePosition.DPM_DEVICE_HAND) = CType(cmbPersonalMicDirHand.SelectedIndex, dpmMicrophoneDirectivity)
                dpmSettings.RecordingProfile(dpmRecordingProfile.DPM_RECPROF_PERSONAL) _
                    .MicrophoneSensitivity = CType(cmbPersonalMicSens.SelectedIndex, dpmMicrophoneSensitivity)
                dpmSettings.RecordingProfile(dpmRecordingProfile.DPM_RECPROF_PERSONAL) _
                    .RecordingMode = CType(CType(cmbPersonalRecFormat.SelectedItem, ComboboxItem).Value, dpmCompressionMode)

                ' EditingMode Mode
                dpmSettings.EditMode = CType(cmbEditMode.SelectedIndex, dpmEditMode)
            Else
                ' The non-8000 branch writes one top-level sensitivity and format instead of
                ' per-profile values.
                dpmSettings.ProMode = rbDSSpro.Checked
                ' microphone controls
                Dim senseOpt As dpmMicrophoneSensitivity
                ' The Low radio maps to the CONF sensitivity value. Normal is used when neither
                ' Low nor High is checked.
                If rbLow.Checked Then : senseOpt = dpmMicrophoneSensitivity.DPM_MIKESENSITIVITY_CONF
                ElseIf rbHigh.Checked Then : senseOpt = dpmMicrophoneSensitivity.DPM_MIKESENSITIVITY_HIGH
                Else : senseOpt = dpmMicrophoneSensitivity.DPM_MIKESENSITIVITY_NORMAL
                End If
                dpmSettings.MicrophoneSensitivity = senseOpt

                dpmSettings.RecordingMode = CType(CType(cmbRecFormat.SelectedItem, ComboboxItem).Value, dpmCompressionMode)
                ' For these three device types, the same format and sensitivity are also written
                ' into the Personal profile, so both places hold equal values. This branch runs
                ' only when is8000Series is False.
                If dpmDevice.DeviceType = dpmDeviceType.DPM_DEV_DS5100_MIKEP OrElse dpmDevice.DeviceType = dpmDeviceType.DPM_DEV_DS5100_MIKEP_TOUCH OrElse dpmDevice.DeviceType = dpmDeviceType.DPM_DEV_DS8100_ODIN Then
                    dpmSettings.RecordingProfile(dpmRecordingProfile.DPM_RECPROF_PERSONAL) _
                            .RecordingMode = CType(CType(cmbRecFormat.SelectedItem, ComboboxItem).Value, dpmCompressionMode)
                    dpmSettings.RecordingProfile(dpmRecordingProfile.DPM_RECPROF_PERSONAL) _
                            .MicrophoneSensitivity = senseOpt
                End If
            End If

            ' The prefix text is copied even when the author prefix type is chosen.
            dpmSettings.FileNamePrefixType = If(rbPrefixAuthor.Checked, dpmFilenamePrefixType.DPM_FILENAMEPREFIXTYPE_AUTHOR, dpmFilenamePrefixType.DPM_FILENAMEPREFIXTYPE_CUSTOM)
            dpmSettings.FileNamePrefixString = txtPrefix.Text
            If rbStartNewSequence.Checked Then
                ' With the automatic source the FileCounter field is not written, so it keeps
                ' whatever dpmSettings already held.
                dpmSettings.FileCounterSource = dpmFileCounterSource.DPM_FILECOUNTERSRC_CUSTOM
                Try
                    ' Convert.ToInt32 on a Decimal rounds half to even, so 12.5 becomes 12 and
                    ' 13.5 becomes 14. A value outside the Int32 range throws OverflowException,
                    ' which the Catch below turns into a counter of 0.
                    dpmSettings.FileCounter = Convert.ToInt32(numNewSequence.Value)
                Catch exc As Exception
                    dpmSettings.FileCounter = 0
                End Try
            Else : dpmSettings.FileCounterSource = dpmFileCounterSource.DPM_FILECOUNTERSRC_AUTO
            End If

            ' A disabled group box leaves the corresponding setting at the value already held in
            ' dpmSettings. The recording-time group below works the same way.
            If gbLowerArea.Enabled Then
                dpmSettings.LowerArea = If(rbLowerAreaAuthor.Checked, dpmLowerArea.DPM_LOWERAREA_AUTHOR, dpmLowerArea.DPM_LOWERAREA_DATETIME)
            End If

            If gbRecordingTime.Enabled Then
                dpmSettings.TotalTimeType = If(rbRemainingTime.Checked, dpmTotalTimeType.DPM_TOTALTIME_REMAINING, dpmTotalTimeType.DPM_TOTALTIME_TOTAL)
            End If

            ' The unchecked cases select the inverted display and the 12-hour clock.
            dpmSettings.Appearance = If(rbStandardDisplay.Checked, dpmAppearance.DPM_DISPLAY_STANDARD, dpmAppearance.DPM_DISPLAY_INVERTED)
            dpmSettings.DateTimeFormat = If(chkTimeFormat.Checked, dpmDateTimeFormat.DPM_DATETIMEFORMAT_24H, dpmDateTimeFormat.DPM_DATETIMEFORMAT_12H)

            ' Any choice but download after connecting gives DLVC.
            dpmSettings.DownloadMode = If(rbAfterConnecting.Checked, DownloadMode.AfterConnecting, DownloadMode.DLVC)
            ' All files when none of the other filters is checked.
            If rbEOLfiles.Checked Then
                dpmSettings.DownloadFilter = DownloadFilter.EOL
            ElseIf rbFileSelection.Checked Then
                dpmSettings.DownloadFilter = DownloadFilter.Selected
            ElseIf rbFilesWithAuthorName.Checked Then
                ' The author-name filter is stored as Keyword1, and its match text comes from
                ' txtKeyword1Match just below.
                dpmSettings.DownloadFilter = DownloadFilter.Keyword1
            Else
                dpmSettings.DownloadFilter = DownloadFilter.All
            End If

            ' The keyword match text and the delete flag are copied whichever filter was chosen.
            dpmSettings.Keyword1String = txtKeyword1Match.Text
            dpmSettings.DeleteFilesAfterDownload = chkDeleteFilesAfterDownload.Checked

            If is8000Series Then
                ' Only display slots 1 to 4 are written here. Each value comes from
                ' ComboboxItem.Value, while the backlight uses the raw SelectedIndex.
                dpmSettings.KeywordDisplayAreaStrings(1) = CType(CType(cmbDisplayInfo1.SelectedItem, ComboboxItem).Value, dpmDisplayAreaString)
                dpmSettings.KeywordDisplayAreaStrings(2) = CType(CType(cmbDisplayInfo2.SelectedItem, ComboboxItem).Value, dpmDisplayAreaString)
                dpmSettings.KeywordDisplayAreaStrings(3) = CType(CType(cmbDisplayInfo3.SelectedItem, ComboboxItem).Value, dpmDisplayAreaString)
                dpmSettings.KeywordDisplayAreaStrings(4) = CType(CType(cmbDisplayInfo4.SelectedItem, ComboboxItem).Value, dpmDisplayAreaString)
                dpmSettings.Backlight = CType(cmbBacklight.SelectedIndex, dpmBacklight)
            End If

            ' Whether the advanced tab is present in the tab control decides whether these two
            ' settings are saved. SliderJumpBackTime receives the combo index itself.
            If TabControlMain.TabPages.Contains(tpAdvanced) Then
                dpmSettings.CueReviewSound = chkAcousticFeedback.Checked
                dpmSettings.SliderJumpBackTime = cmbJumpBack.SelectedIndex
            End If

            ' save keyword usage and content strings
            For i As Integer = 0 To keywordDataTable.Columns.Count - 1
                ' Each column of keywordDataTable is one keyword. Row 0 holds its usage string and
                ' rows 1 onward hold its content strings. An empty usage clears the usage and
                ' every content slot. The table needs at least one row, and a DBNull cell makes
                ' CStr throw, which ends the save through the outer Catch.
                If String.IsNullOrEmpty(CStr(keywordDataTable.Rows(0)(i))) Then
                    dpmSettings.KeywordUsageString(i) = ""
                    For j As Integer = 0 To dpmSettings.KeywordContentCount - 1
                        dpmSettings.KeywordContentString(i, j) = ""
                    Next
                Else
                    dpmSettings.KeywordUsageString(i) = CStr(keywordDataTable.Rows(0)(i))
                    ' The loop is inclusive and skips j = 0, so table rows 1 to
                    ' KeywordContentCount fill content slots 0 to KeywordContentCount - 1.
                    ' Example: with KeywordContentCount 3 and a 3-row table, j=1 fills slot 0 and
                    ' j=2 fills slot 1. At j=3 the loop exits, so slot 2 keeps its previous value.
                    For j As Integer = 0 To dpmSettings.KeywordContentCount
                        If j > (keywordDataTable.Rows.Count - 1) Then Exit For
                        If j > 0 Then dpmSettings.KeywordContentString(i, j - 1) = CStr(keywordDataTable.Rows(j)(i))
                    Next
                End If
            Next

            ' Column 0 of keywordOptionsDataTable is skipped, and column i maps to keyword i - 1.
            ' Rows 0, 1 and 2 hold the barcode, voice and mandatory flags. The barcode and voice
            ' flags are first reset for every column and then set from the table.
            If gbKeywordOptions.Enabled Then
                dpmSettings.LinkKeywords = False
                For i As Integer = 1 To keywordOptionsDataTable.Columns.Count - 1
                    dpmSettings.KeywordBarcodeScan(i - 1) = False
                    dpmSettings.KeywordVoiceCommand(i - 1) = False
                Next
                For i As Integer = 1 To keywordOptionsDataTable.Columns.Count - 1
                    dpmSettings.KeywordBarcodeScan(i - 1) = CBool(keywordOptionsDataTable.Rows(0)(i))
                    dpmSettings.KeywordVoiceCommand(i - 1) = CBool(keywordOptionsDataTable.Rows(1)(i))
                    dpmSettings.KeywordMandatory(i - 1) = CBool(keywordOptionsDataTable.Rows(2)(i))
                    ' Every keyword gets the same voice command type, taken from the single
                    ' cmbVoiceCommandType combo.
                    dpmSettings.VoiceCommandType(i - 1) = CType(cmbVoiceCommandType.SelectedIndex, dpmVoiceCommandType)
                Next
            Else
                ' When the keyword options group is disabled, only this single barcode-to-keyword
                ' flag is saved.
                dpmSettings.ScanKeywordsFromBarcode = chkBarcodeIntoKeywords.Checked
            End If

            ' This line runs after both branches, so it sets the saved LinkKeywords value,
            ' replacing the False assigned above.
            dpmSettings.LinkKeywords = chkLinkedKeywords.Checked
            dpmSettings.EOLButtonEnabled = chkEnableEOL.Checked

            If is8000Series Then
                dpmSettings.PlusButtonEnabled = chkEnablePlus.Checked
                dpmSettings.MinusButtonEnabled = chkEnableMinus.Checked
                'there's a bug in DPM where we can't find out what the index should be in this usage.
                'so unless a selection is made, we override index this combo until a new selection is made
                If cmbSmart1StopEmpty.SelectedItem Is Nothing Then
                    ' The fallback depends on the device type: the ODIN model gets CANCEL and
                    ' every other model gets START_RECORDING.
                    If dpmDevice.DeviceType = dpmDeviceType.DPM_DEV_DS8100_ODIN Then
                        dpmSettings.SmartButtonConfiguration(dpmSmartButtons.DPM_BTN_SMART1, dpmRecordingState.DPM_RECSTATE_NOFILE) = dpmSmartButtonConfiguration.DPM_BTNCFG_CANCEL
                    Else
                        dpmSettings.SmartButtonConfiguration(dpmSmartButtons.DPM_BTN_SMART1, dpmRecordingState.DPM_RECSTATE_NOFILE) = dpmSmartButtonConfiguration.DPM_BTNCFG_START_RECORDING
                    End If
                Else : dpmSettings.SmartButtonConfiguration(dpmSmartButtons.DPM_BTN_SMART1, dpmRecordingState.DPM_RECSTATE_NOFILE) = CType(CType(cmbSmart1StopEmpty.SelectedItem, ComboboxItem).Value, dpmSmartButtonConfiguration)
                End If
                ' Smart button 2 has no combo in the two stopped states and is always set to PLAY.
                dpmSettings.SmartButtonConfiguration(dpmSmartButtons.DPM_BTN_SMART2, dpmRecordingState.DPM_RECSTATE_NOFILE) = dpmSmartButtonConfiguration.DPM_BTNCFG_PLAY
                ' If no item is selected, smart button 3 falls back to NEW_FILE when no file is
                ' loaded, and to FAST_FORWARD in the stopped state below.
                If cmbSmart3StopEmpty.SelectedItem Is Nothing Then
                    dpmSettings.SmartButtonConfiguration(dpmSmartButtons.DPM_BTN_SMART3, dpmRecordingState.DPM_RECSTATE_NOFILE) = dpmSmartButtonConfiguration.DPM_BTNCFG_NEW_FILE
                Else : dpmSettings.SmartButtonConfiguration(dpmSmartButtons.DPM_BTN_SMART3, dpmRecordingState.DPM_RECSTATE_NOFILE) = CType(CType(cmbSmart3StopEmpty.SelectedItem, ComboboxItem).Value, dpmSmartButtonConfiguration)
                End If

                ' The stopped state uses the same selection-or-fallback pattern as the no-file
                ' state above.
                If cmbSmart1Stop.SelectedItem Is Nothing Then
                    If dpmDevice.DeviceType = dpmDeviceType.DPM_DEV_DS8100_ODIN Then
                        dpmSettings.SmartButtonConfiguration(dpmSmartButtons.DPM_BTN_SMART1, dpmRecordingState.DPM_RECSTATE_STOPPED) = dpmSmartButtonConfiguration.DPM_BTNCFG_CANCEL
                    Else : dpmSettings.SmartButtonConfiguration(dpmSmartButtons.DPM_BTN_SMART1, dpmRecordingState.DPM_RECSTATE_STOPPED) = dpmSmartButtonConfiguration.DPM_BTNCFG_START_RECORDING
                    End If
                Else : dpmSettings.SmartButtonConfiguration(dpmSmartButtons.DPM_BTN_SMART1, dpmRecordingState.DPM_RECSTATE_STOPPED) = CType(CType(cmbSmart1Stop.SelectedItem, ComboboxItem).Value, dpmSmartButtonConfiguration)
                End If
                dpmSettings.SmartButtonConfiguration(dpmSmartButtons.DPM_BTN_SMART2, dpmRecordingState.DPM_RECSTATE_STOPPED) = dpmSmartButtonConfiguration.DPM_BTNCFG_PLAY
                If cmbSmart3Stop.SelectedItem Is Nothing Then
                    dpmSettings.SmartButtonConfiguration(dpmSmartButtons.DPM_BTN_SMART3, dpmRecordingState.DPM_RECSTATE_STOPPED) = dpmSmartButtonConfiguration.DPM_BTNCFG_FAST_FORWARD
                Else : dpmSettings.SmartButtonConfiguration(dpmSmartButtons.DPM_BTN_SMART3, dpmRecordingState.DPM_RECSTATE_STOPPED) = CType(CType(cmbSmart3Stop.SelectedItem, ComboboxItem).Value, dpmSmartButtonConfiguration)
                End If

                ' The If operator evaluates only the chosen branch, so the cast is never applied
                ' to a Nothing selection. The fallbacks are Backspace, Insert/Overwrite and None
                ' while recording; Backspace, Stop Recording and Fast Forward in pause; and
                ' Backspace, Pause and Fast Forward File in playback.
                dpmSettings.SmartButtonConfiguration(dpmSmartButtons.DPM_BTN_SMART1, dpmRecordingState.DPM_RECSTATE_RECORDING) = If(cmbSmart1Record.SelectedItem Is Nothing, dpmSmartButtonConfiguration.DPM_BTNCFG_BACKSPACE, CType(CType(cmbSmart1Record.SelectedItem, ComboboxItem).Value, dpmSmartButtonConfiguration))
                dpmSettings.SmartButtonConfiguration(dpmSmartButtons.DPM_BTN_SMART2, dpmRecordingState.DPM_RECSTATE_RECORDING) = If(cmbSmart2Record.SelectedItem Is Nothing, dpmSmartButtonConfiguration.DPM_BTNCFG_INSERT_OVERWRITE, CType(CType(cmbSmart2Record.SelectedItem, ComboboxItem).Value, dpmSmartButtonConfiguration))
                dpmSettings.SmartButtonConfiguration(dpmSmartButtons.DPM_BTN_SMART3, dpmRecordingState.DPM_RECSTATE_RECORDING) = If(cmbSmart3Record.SelectedItem Is Nothing, dpmSmartButtonConfiguration.DPM_BTNCFG_NONE, CType(CType(cmbSmart3Record.SelectedItem, ComboboxItem).Value, dpmSmartButtonConfiguration))

                dpmSettings.SmartButtonConfiguration(dpmSmartButtons.DPM_BTN_SMART1, dpmRecordingState.DPM_RECSTATE_PAUSE) = If(cmbSmart1RecordStandby.SelectedItem Is Nothing, dpmSmartButtonConfiguration.DPM_BTNCFG_BACKSPACE, CType(CType(cmbSmart1RecordStandby.SelectedItem, ComboboxItem).Value, dpmSmartButtonConfiguration))
                dpmSettings.SmartButtonConfiguration(dpmSmartButtons.DPM_BTN_SMART2, dpmRecordingState.DPM_RECSTATE_PAUSE) = If(cmbSmart2RecordStandby.SelectedItem Is Nothing, dpmSmartButtonConfiguration.DPM_BTNCFG_STOP_RECORDING, CType(CType(cmbSmart2RecordStandby.SelectedItem, ComboboxItem).Value, dpmSmartButtonConfiguration))
                dpmSettings.SmartButtonConfiguration(dpmSmartButtons.DPM_BTN_SMART3, dpmRecordingState.DPM_RECSTATE_PAUSE) = If(cmbSmart3RecordStandby.SelectedItem Is Nothing, dpmSmartButtonConfiguration.DPM_BTNCFG_FAST_FORWARD, CType(CType(cmbSmart3RecordStandby.SelectedItem, ComboboxItem).Value, dpmSmartButtonConfiguration))

                dpmSettings.SmartButtonConfiguration(dpmSmartButtons.DPM_BTN_SMART1, dpmRecordingState.DPM_RECSTATE_PLAYBACK) = If(cmbSmart1Playback.SelectedItem Is Nothing, dpmSmartButtonConfiguration.DPM_BTNCFG_BACKSPACE, CType(CType(cmbSmart1Playback.SelectedItem, ComboboxItem).Value, dpmSmartButtonConfiguration))
                dpmSettings.SmartButtonConfiguration(dpmSmartButtons.DPM_BTN_SMART2, dpmRecordingState.DPM_RECSTATE_PLAYBACK) = If(cmbSmart2Playback.SelectedItem Is Nothing, dpmSmartButtonConfiguration.DPM_BTNCFG_PAUSE, CType(CType(cmbSmart2Playback.SelectedItem, ComboboxItem).Value, dpmSmartButtonConfiguration))
                dpmSettings.SmartButtonConfiguration(dpmSmartButtons.DPM_BTN_SMART3, dpmRecordingState.DPM_RECSTATE_PLAYBACK) = If(cmbSmart3Playback.SelectedItem Is Nothing, dpmSmartButtonConfiguration.DPM_BTNCFG_FAST_FORWARD_FILE, CType(CType(cmbSmart3Playback.SelectedItem, ComboboxItem).Value, dpmSmartButtonConfiguration))
            Else
                ' Models that are not in the 8000 series get insert and delete button flags
                ' instead of smart-button assignments.
                dpmSettings.InsertButtonEnabled = chkEnableInsertOverwrite.Checked
                dpmSettings.DELButtonEnabled = chkEnableDelete.Checked
            End If

            ' A checked scan radio gives SCAN mode, and otherwise KEYBOARD mode is saved.
            dpmSettings.BarcodeMode = If(rbScanKeyboardMode.Checked, dpmBarcodeMode.DPM_BARCODEMODE_SCAN, dpmBarcodeMode.DPM_BARCODEMODE_KEYBOARD)
            If dpmCapabilities.BarcodeScanButton Then
                ' Each capability-gated setting below casts the combo's SelectedIndex directly to
                ' its enum.
                dpmSettings.BarcodeScanButton = CType(cmbScanButton.SelectedIndex, dpmBarcodeScanButton)
            End If

            If dpmCapabilities.FunctionKey Then
                dpmSettings.FunctionKey = CType(cmbFunKey.SelectedIndex, dpmFunSettings)
            End If
            If dpmCapabilities.FourPosSwitch Then
                dpmSettings.FourPosSwitch = CType(cmbSwitchType.SelectedIndex, dpmFourPosSwitch)
            End If

            If gbSecuritySettings.Enabled Then
                dpmSettings.ProtectDevice = chkLockConfiguration.Checked
                ' Append mode is written only for models that are not in the 8000 series.
                If Not is8000Series Then dpmSettings.AppendMode = chkAppendMode.Checked
                dpmSettings.ProhibitFileAlteration = chkProhibitAlteration.Checked
                ' The lock time is the inactivity period when that option is chosen, and 0
                ' otherwise. It goes through the same Decimal-to-Int32 rounding as the file
                ' counter.
                dpmSettings.LockTime = Convert.ToInt32(If(rbPinAfterInactivity.Checked, numInactivityPeriod.Value, Decimal.Zero))
            End If

            If dpmCapabilities.Security Then
                ' A PIN change is attempted only when clearing is ticked or a new PIN was typed.
                ' If the device has no PUK set, an empty PUK string is passed.
                If chkClearPin.Checked Or Not String.IsNullOrEmpty(txtPIN.Text) Then
                    Dim pukCode As String = String.Empty
                    If dpmDevice.PUKSet Then
                        ' try to get the PUK code from the user.
                        Using frm As New frmInputBox("Enter PUK code", "Enter PUK code", 4, True)
                            frm.Icon = Icon
                            ' Cancelling the PUK prompt returns False before the device write, and
                            ' Using still disposes the dialog.
                            If frm.ShowDialog() <> Windows.Forms.DialogResult.OK Then Return False
                            pukCode = frm.txtPassword.Text
                        End Using
                    End If
                    Try
                        If chkClearPin.Checked Then
                            ' Clearing the PIN writes "0000" rather than an empty string.
                            dpmDevice.PIN(pukCode) = "0000"
                        Else : dpmDevice.PIN(pukCode) = txtPIN.Text
                        End If
                    Catch exc As Exception
                        ' A failed PIN change is only reported. The save goes on, the settings are
                        ' still written, and the success message still appears.
                        MessageBox.Show("Unable to change PIN code (Wrong PUK entered)", "Error Setting PIN", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If
            End If

            ' Set encryption password on the device.
            If dpmCapabilities.Encryption Then
                ' When a change is requested, the old password is asked for every time, and
                ' cancelling that prompt aborts the save before the device write.
                If chkClearEncryption.Checked Or Not String.IsNullOrEmpty(txtEncryptionPassword.Text) Then
                    Try
                        Dim oldEncPass As String = String.Empty
                        ' try to get the old encryption password from the user.
                        Using frm As New frmInputBox("Enter encryption password", "Enter old encryption password", 0, False)
                            frm.Icon = Icon
                            If frm.ShowDialog() <> Windows.Forms.DialogResult.OK Then Return False
                            oldEncPass = frm.txtPassword.Text
                        End Using
                        If chkClearEncryption.Checked Then
                            ' Clearing the encryption password writes an empty string through the
                            ' same indexed property.
                            dpmDevice.EncryptionPassword(oldEncPass) = ""
                        Else : dpmDevice.EncryptionPassword(oldEncPass) = txtEncryptionPassword.Text
                        End If
                    Catch exc As Exception
                        ' As with the PIN, this failure is reported and the rest of the save still
                        ' proceeds.
                        MessageBox.Show("Unable to change encryption password (Old value was entered wrong)", "Error Setting Encryption Password", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If
            End If

            ' save the settings to the device.
            dpmDevice.DeviceSettings = dpmSettings

            ' The success message is reached only if assigning DeviceSettings did not throw.
            MessageBox.Show("Settings updated on DPM Device", "Update Complete", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Return True
        Catch ex As Exception
            ' The exception message is appended so the device's own error text reaches the user.
            MessageBox.Show("Error updateing settings on DPM Device: " + ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Calculates the amount of free space on a drive
    ''' </summary>
    ''' <param name="drive"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetFreeSpace(ByVal drive As String) As String
        ' The drive's free space comes from WMI, and any failure, such as an unknown drive, yields
        ' an empty string.
        Try
            ' This builds the WMI path Win32_LogicalDisk.DeviceID="X:", so drive must be in the
            ' DeviceID form, for example "C:".
            Dim mo As New Management.ManagementObject(String.Format("win32_logicaldisk.deviceid=""{0}""", drive))
            mo.Get()

            ' FreeSpace arrives as a boxed UInt64, and CLng converts it to a Long.
            Dim free As Long = CLng(mo("FreeSpace"))
            ' The thresholds are 1024^3, 1024^2 and 1024, and "/" produces a Double. For example,
            ' 1,610,612,736 bytes gives "1.50 GB" and 5,000 bytes gives "4.88 KB".
            If (free >= 1073741824) Then
                Return String.Format("{0:0.00} GB", free / 1024 / 1024 / 1024)
            ElseIf (free >= 1048576) Then
                Return String.Format("{0:0.00} MB", free / 1024 / 1024)
            ElseIf (free >= 1024) Then
                Return String.Format("{0:0.00} KB", free / 1024)
            ElseIf (free < 1024) Then
                ' The final ElseIf covers every value left over, so the String.Empty below comes
                ' only from a caught exception.
                Return String.Format("{0} Bytes", free)
            End If
        Catch ex As Exception
        End Try

        Return String.Empty
    End Function

    ''' <summary>
    ''' Given a stored value, this returns the combo's own ComboboxItem whose Value equals it. The
    ''' comparison is the Visual Basic "=" applied to two Object operands.
    ''' </summary>
    Private Function GetSelectedItem(ByVal cmb As ComboBox, ByVal selectedItem As Object) As ComboboxItem
        Try
            ' The match is by Value, not by reference, so the instance returned comes from
            ' cmb.Items itself. selectedItem is the device value itself. If nothing matches, or an
            ' item is not a ComboboxItem, the result is Nothing.
            Return CType(cmb.Items.Cast(Of Object)().Where(Function(item) CType(item, ComboboxItem).Value = selectedItem).FirstOrDefault(), ComboboxItem)
        Catch ex As Exception
        End Try
        ' This line is reached only when the lookup throws. A lookup with no match already returns
        ' Nothing from inside the Try.
        Return Nothing
    End Function

#End Region
End Class
