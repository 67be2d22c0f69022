' Copies a device's current configuration into the controls of the configuration form.
' LoadDPMSettings reads three objects the form already holds: dpmSettings for the configurable
' values, dpmDevice for fixed device facts, and dpmCapabilities for feature flags. It first calls
' SetAvailableDPMSettings with the device type. It then writes each setting into its check box,
' radio button, combo box or keyword table, using is8000Series to choose between the four-profile
' controls and the single-profile controls. Many blocks run only when a group box is enabled, a
' tab page is present or a capability flag is true; otherwise those controls keep their current
' state. Finally it fills the read-only device text boxes and appends a capability summary to the
' rich text box.
Option Strict On
Option Explicit On

Imports System.IO
Imports DPMCONTROLLib

Partial Public Class DPMConfig
    Inherits System.Windows.Forms.Form

#Region "  Declarations  "

#End Region

#Region "  LoadDPMSettings()  "

    ''' <summary>
    ''' Only pushes values into controls and writes nothing back to the device. Any Select Case
    ''' below that has no Case Else leaves its radio buttons unchanged when the device reports a
    ''' value that is not listed.
    ''' </summary>
    Private Sub LoadDPMSettings()

        ' This call comes before every Enabled, TabPages and capability check below, so anything
        ' it changes in those controls is already in place when the checks run.
        Me.SetAvailableDPMSettings(Me.dpmDevice.DeviceType)

        Me.chkDeviceBeep.Checked = Me.dpmSettings.DeviceBeep
        Me.chkNoiseReduction.Checked = Me.dpmSettings.NoiseReduction
        Me.chkRecordBeep.Checked = Me.dpmSettings.RecordNotify
        Me.chkRecordOneFile.Checked = Me.dpmSettings.OneFile
        Me.chkVoiceActivated.Checked = Me.dpmSettings.VoiceActivation
        Me.chkIndexSpokenInstructions.Checked = Me.dpmSettings.DLSButtonEnabled

        'Start Recording Profiles
        If Me.is8000Series = True Then
            ' The pairing is not one to one by name. DpmdPERSONAL checks rbRecDictate, while every
            ' value not listed, including DpmdUserDefinedProfile, falls through to rbRecPersonal.
            Select Case Me.dpmSettings.ActiveRecordingProfile
                Case dpmRecordingProfile.DpmdPERSONAL
                    Me.rbRecDictate.Checked = True
                Case dpmRecordingProfile.DpmdSPEECHRECOG
                    Me.rbRecSpeechRecognition.Checked = True
                Case dpmRecordingProfile.DpmdMEETING
                    Me.rbRecMeeting.Checked = True
                Case Else
                    Me.rbRecPersonal.Checked = True
            End Select
            ' The directivity and sensitivity enums are used directly as combo indexes, so each
            ' combo's items must be in the enum's numeric order. For example, a value of 2 selects
            ' the third item. A value past the last item makes SelectedIndex throw
            ' ArgumentOutOfRangeException.
            Me.cmbDictateMicDirDesk.SelectedIndex = CInt(Me.dpmSettings.RecordingProfile(dpmRecordingProfile.DpmdPERSONAL).MicrophoneDirectivity(dpmDevicePosition.DpmdPOSITIONDESKTOP))
            Me.cmbDictateMicDirHand.SelectedIndex = CInt(Me.dpmSettings.RecordingProfile(dpmRecordingProfile.DpmdPERSONAL).MicrophoneDirectivity(dpmDevicePosition.DpmdPOSITIONHANDHELD))
            Me.cmbDictateMicSens.SelectedIndex = CInt(Me.dpmSettings.RecordingProfile(dpmRecordingProfile.DpmdPERSONAL).MicrophoneSensitivity)
            ' The recording format is matched by item rather than by index. GetSelectedItem
            ' receives both the combo and the device's RecordingMode, and its result becomes the
            ' selection.
            Me.cmbDictateRecFormat.SelectedItem = Me.GetSelectedItem(Me.cmbDictateRecFormat, Me.dpmSettings.RecordingProfile(dpmRecordingProfile.DpmdPERSONAL).RecordingMode)

            Me.cmbSRMicDirDesk.SelectedIndex = CInt(Me.dpmSettings.RecordingProfile(dpmRecordingProfile.DpmdSPEECHRECOG).MicrophoneDirectivity(dpmDevicePosition.DpmdPOSITIONDESKTOP))
            Me.cmbSRMicDirHand.SelectedIndex = CInt(Me.dpmSettings.RecordingProfile(dpmRecordingProfile.DpmdSPEECHRECOG).MicrophoneDirectivity(dpmDevicePosition.DpmdPOSITIONHANDHELD))
            Me.cmbSRMicSens.SelectedIndex = CInt(Me.dpmSettings.RecordingProfile(dpmRecordingProfile.DpmdSPEECHRECOG).MicrophoneSensitivity)
            Me.cmbSRRecFormat.SelectedItem = Me.GetSelectedItem(Me.cmbSRRecFormat, Me.dpmSettings.RecordingProfile(dpmRecordingProfile.DpmdSPEECHRECOG).RecordingMode)

            Me.cmbMeetingMicDirDesk.SelectedIndex = CInt(Me.dpmSettings.RecordingProfile(dpmRecordingProfile.DpmdMEETING).MicrophoneDirectivity(dpmDevicePosition.DpmdPOSITIONDESKTOP))
            Me.cmbMeetingMicDirHand.SelectedIndex = CInt(Me.dpmSettings.RecordingProfile(dpmRecordingProfile.DpmdMEETING).MicrophoneDirectivity(dpmDevicePosition.DpmdPOSITIONHANDHELD))
            Me.cmbMeetingMicSens.SelectedIndex = CInt(Me.dpmSettings.RecordingProfile(dpmRecordingProfile.DpmdMEETING).MicrophoneSensitivity)
            Me.cmbMeetingRecFormat.SelectedItem = Me.GetSelectedItem(Me.cmbMeetingRecFormat, Me.dpmSettings.RecordingProfile(dpmRecordingProfile.DpmdMEETING).RecordingMode)

            ' The "Personal" combo row is filled from the DpmdUserDefinedProfile profile, not from
            ' DpmdPERSONAL; DpmdPERSONAL feeds the Dictate row above.
            Me.cmbPersonalMicDirDesk.SelectedIndex = CInt(Me.dpmSettings.RecordingProfile(dpmRecordingProfile.DpmdUserDefinedProfile).MicrophoneDirectivity(dpmDevicePosition.DpmdPOSITIONDESKTOP))
            Me.cmbPersonalMicDirHand.SelectedIndex = CInt(Me.dpmSettings.RecordingProfile(dpmRecordingProfile.DpmdUserDefinedProfile).MicrophoneDirectivity(dpmDevicePosition.DpmdPOSITIONHANDHELD))
            Me.cmbPersonalMicSens.SelectedIndex = CInt(Me.dpmSettings.RecordingProfile(dpmRecordingProfile.DpmdUserDefinedProfile).MicrophoneSensitivity)
            Me.cmbPersonalRecFormat.SelectedItem = Me.GetSelectedItem(Me.cmbPersonalRecFormat, Me.dpmSettings.RecordingProfile(dpmRecordingProfile.DpmdUserDefinedProfile).RecordingMode)

            ' The edit mode enum is used as an index, with the same ordering rule as the
            ' microphone combos.
            Me.cmbEditMode.SelectedIndex = CInt(Me.dpmSettings.EditMode)
        Else 'Start Single Recording Profile
            ' Devices outside the 8000 series have one global recording mode and sensitivity, so
            ' the four-profile combos above are not touched in this branch.
            Me.cmbRecFormat.SelectedItem = Me.GetSelectedItem(Me.cmbRecFormat, Me.dpmSettings.RecordingMode)
            ' Both radio buttons are assigned explicitly from the same flag, so exactly one of
            ' them ends up checked whatever their prior state.
            Me.rbDSSpro.Checked = Me.dpmSettings.ProMode
            Me.rbClassicDSS.Checked = Not Me.dpmSettings.ProMode
            ' There is no Case Else here, so a sensitivity outside LOW, MEDIUM and HIGH leaves all
            ' three radio buttons as they were.
            Select Case Me.dpmSettings.MicrophoneSensitivity
                Case dpmMicrophoneSensitivity.DpmdLOW
                    Me.rbLow.Checked = True
                Case dpmMicrophoneSensitivity.DpmdMEDIUM
                    Me.rbMedium.Checked = True
                Case dpmMicrophoneSensitivity.DpmdHIGH
                    Me.rbHigh.Checked = True
            End Select
        End If

        Select Case Me.dpmSettings.FileNamePrefixType
            Case dpmFilenamePrefixType.DpmdAUTHORED
                Me.rbPrefixAuthor.Checked = True
            Case dpmFilenamePrefixType.DpmdUSERDEFINED
                Me.rbPrefixUserDefined.Checked = True
        End Select
        Me.txtPrefix.Text = Me.dpmSettings.FileNamePrefixString
        ' Values above the control's Maximum are replaced with 0, because assigning a Value beyond
        ' Maximum would throw. For example, with Maximum 9999, a counter of 12000 shows 0 and a
        ' counter of 42 shows 42.
        Me.numNewSequence.Value = If(Me.dpmSettings.FileCounter > numNewSequence.Maximum, 0, CDec(Me.dpmSettings.FileCounter))

        Select Case Me.dpmSettings.Appearance
            Case dpmAppearance.DpmdSTANDARD
                Me.rbStandardDisplay.Checked = True
            Case dpmAppearance.DpmdADVANCED
                Me.rbAdvancedDisplay.Checked = True
        End Select

        ' The lower-area choice is loaded only while its group box is enabled; a disabled group
        ' keeps whatever radio state it had.
        If Me.gbLowerArea.Enabled = True Then
            Select Case Me.dpmSettings.LowerArea
                Case dpmLowerArea.DpmdLOWERAREA_AUTHOR
                    Me.rbLowerAreaAuthor.Checked = True
                Case dpmLowerArea.DpmdLOWERAREA_FILE
                    Me.rbLowerAreaFile.Checked = True
            End Select
        End If

        If Me.gbRecordingTime.Enabled = True Then
            Select Case Me.dpmSettings.TotalTimeType
                Case dpmTotalTimeType.DpmdTOTALTIMETYPE_USED
                    Me.rbUsedTime.Checked = True
                Case dpmTotalTimeType.DpmdTOTALTIMETYPE_REMAIN
                    Me.rbRemainingTime.Checked = True
            End Select
        End If

        If is8000Series = True Then
            ' The keyword display areas are read with indexes 1 to 4, not 0 to 3, and each is
            ' matched by item through GetSelectedItem.
            Me.cmbDisplayInfo1.SelectedItem = Me.GetSelectedItem(Me.cmbDisplayInfo1, Me.dpmSettings.KeywordDisplayAreaStrings(1))
            Me.cmbDisplayInfo2.SelectedItem = Me.GetSelectedItem(Me.cmbDisplayInfo2, Me.dpmSettings.KeywordDisplayAreaStrings(2))
            Me.cmbDisplayInfo3.SelectedItem = Me.GetSelectedItem(Me.cmbDisplayInfo3, Me.dpmSettings.KeywordDisplayAreaStrings(3))
            Me.cmbDisplayInfo4.SelectedItem = Me.GetSelectedItem(Me.cmbDisplayInfo4, Me.dpmSettings.KeywordDisplayAreaStrings(4))
            ' The backlight enum maps straight to a combo index, so the item order must follow the
            ' enum.
            Me.cmbBacklight.SelectedIndex = CInt(Me.dpmSettings.Backlight)
        End If

        ' DateTimeFormat 24H checks the box and every other value clears it.
        Me.chkTimeFormat.Checked = Me.dpmSettings.DateTimeFormat = dpmDateTimeFormat.DPM_DATETIMEFORMAT_24H

        ' DLVC corresponds to the "after pressing DL" radio button. Any other mode leaves both
        ' download-mode buttons unchanged.
        Select Case Me.dpmSettings.DownloadMode
            Case DownloadMode.AfterConnecting
                Me.rbAfterConnecting.Checked = True
            Case DownloadMode.DLVC
                Me.rbAfterPressingDL.Checked = True
        End Select

        ' The Keyword1 filter is shown as "files with author name". The txtKeyword1Match box below
        ' holds the string that this filter matches against.
        Select Case Me.dpmSettings.DownloadFilter
            Case DownloadFilter.All
                Me.rbAllFiles.Checked = True
            Case DownloadFilter.EOL
                Me.rbEOLfiles.Checked = True
            Case DownloadFilter.Selected
                Me.rbFileSelection.Checked = True
            Case DownloadFilter.Keyword1
                Me.rbFilesWithAuthorName.Checked = True
        End Select

        Me.txtKeyword1Match.Text = Me.dpmSettings.Keyword1String

        Me.chkDeleteFilesAfterDownload.Checked = Me.dpmSettings.DeleteFilesAfterDownload

        ' The jump-back and acoustic-feedback controls are set only when the Advanced tab is still
        ' in the tab control.
        If Me.TabControlMain.TabPages.Contains(Me.tpAdvanced) Then
            Me.chkAcousticFeedback.Checked = Me.dpmSettings.CueReviewSound
            ' SliderJumpBackTime is used as the index with no conversion, so 0 selects the first
            ' entry of cmbJumpBack.
            Me.cmbJumpBack.SelectedIndex = Me.dpmSettings.SliderJumpBackTime
        End If


        ' Each column of keywordDataTable is one keyword. Row 0 holds the keyword name and rows 1
        ' to KeywordContentCount hold its values, so the table needs KeywordContentCount + 1 rows.
        ' For example, keyword 2, content 3 lands in row 4, column 2.
        For keywordIndex = 0 To Me.keywordDataTable.Columns.Count - 1

            'Keywords
            Me.keywordDataTable.Rows(0)(keywordIndex) = Me.dpmSettings.KeywordUsageString(keywordIndex).Trim()

            'Keyword Options
            If Me.gbKeywordOptions.Enabled = True Then
                ' The options table is shifted one column to the right, so keyword 0 goes to
                ' column 1 and column 0 is never written. Rows 0, 1 and 2 hold the barcode-scan,
                ' voice-command and mandatory flags.
                Me.keywordOptionsDataTable.Rows(0).Item(keywordIndex + 1) = Me.dpmSettings.KeywordBarcodeScan(keywordIndex)
                Me.keywordOptionsDataTable.Rows(1).Item(keywordIndex + 1) = Me.dpmSettings.KeywordVoiceCommand(keywordIndex)
                Me.keywordOptionsDataTable.Rows(2).Item(keywordIndex + 1) = Me.dpmSettings.KeywordMandatory(keywordIndex)
            End If

            'KeywordContents
            For contentIndex = 0 To Me.dpmSettings.KeywordContentCount - 1
                ' Values are trimmed so that padding returned by the device does not show in the
                ' grid.
                Me.keywordDataTable.Rows(contentIndex + 1)(keywordIndex) = Me.dpmSettings.KeywordContentString(keywordIndex, contentIndex).Trim()
            Next
        Next

        ' This check box is set only when the device reports barcode-to-keyword support; otherwise
        ' it keeps its current state.
        If Me.dpmCapabilities.ScanKeywordsFromBarcode = True Then
            Me.chkBarcodeIntoKeywords.Checked = Me.dpmSettings.ScanKeywordsFromBarcode
        End If
        Me.chkLinkedKeywords.Checked = Me.dpmSettings.LinkKeywords

        ' Only entry 0 of VoiceCommandType is read, and its enum value is used as the combo index.
        Me.cmbVoiceCommandType.SelectedIndex = CInt(Me.dpmSettings.VoiceCommandType(0))

        Me.chkEnableEOL.Checked = Me.dpmSettings.EOLButtonEnabled

        ' The 8000 series has plus, minus and smart buttons, while other devices have insert and
        ' delete buttons. Each branch leaves the other branch's controls untouched.
        If is8000Series = True Then
            Me.chkEnablePlus.Checked = Me.dpmSettings.PlusButtonEnabled
            Me.chkEnableMinus.Checked = Me.dpmSettings.MinusButtonEnabled

            Me.cmbSmart1StopEmpty.SelectedItem = Me.GetSelectedItem(Me.cmbSmart1StopEmpty, Me.dpmSettings.SmartButtonConfiguration(dpmSmartButtons.DpmdSMARTBUTTON1, dpmRecordingState.DpmdRECORDINGSTATE_STOPEMPTY))
            ' Smart button 2 has no device value loaded for the STOPEMPTY state; its combo is
            ' always reset to the first item.
            Me.cmbSmart2StopEmpty.SelectedIndex = 0
            Me.cmbSmart3StopEmpty.SelectedItem = Me.GetSelectedItem(Me.cmbSmart3StopEmpty, Me.dpmSettings.SmartButtonConfiguration(dpmSmartButtons.DpmdSMARTBUTTON3, dpmRecordingState.DpmdRECORDINGSTATE_STOPEMPTY))

            Me.cmbSmart1Stop.SelectedItem = Me.GetSelectedItem(Me.cmbSmart1Stop, Me.dpmSettings.SmartButtonConfiguration(dpmSmartButtons.DpmdSMARTBUTTON1, dpmRecordingState.DpmdRECORDINGSTATE_STOP))
            ' The same applies to smart button 2 in the STOP state: index 0, no device lookup.
            Me.cmbSmart2Stop.SelectedIndex = 0
            Me.cmbSmart3Stop.SelectedItem = Me.GetSelectedItem(Me.cmbSmart3Stop, Me.dpmSettings.SmartButtonConfiguration(dpmSmartButtons.DpmdSMARTBUTTON3, dpmRecordingState.DpmdRECORDINGSTATE_STOP))

            ' Each smart-button combo is filled by looking up the configuration for one button and
            ' one recording state, then matching it by item.
            Me.cmbSmart1Record.SelectedItem = Me.GetSelectedItem(Me.cmbSmart1Record, Me.dpmSettings.SmartButtonConfiguration(dpmSmartButtons.DpmdSMARTBUTTON1, dpmRecordingState.DpmdRECORDINGSTATE_RECORD))
            Me.cmbSmart2Record.SelectedItem = Me.GetSelectedItem(Me.cmbSmart2Record, Me.dpmSettings.SmartButtonConfiguration(dpmSmartButtons.DpmdSMARTBUTTON2, dpmRecordingState.DpmdRECORDINGSTATE_RECORD))
            Me.cmbSmart3Record.SelectedItem = Me.GetSelectedItem(Me.cmbSmart3Record, Me.dpmSettings.SmartButtonConfiguration(dpmSmartButtons.DpmdSMARTBUTTON3, dpmRecordingState.DpmdRECORDINGSTATE_RECORD))

            Me.cmbSmart1RecordStandby.SelectedItem = Me.GetSelectedItem(Me.cmbSmart1RecordStandby, Me.dpmSettings.SmartButtonConfiguration(dpmSmartButtons.DpmdSMARTBUTTON1, dpmRecordingState.DpmdRECORDINGSTATE_STANDBY))
            Me.cmbSmart2RecordStandby.SelectedItem = Me.GetSelectedItem(Me.cmbSmart2RecordStandby, Me.dpmSettings.SmartButtonConfiguration(dpmSmartButtons.DpmdSMARTBUTTON2, dpmRecordingState.DpmdRECORDINGSTATE_STANDBY))
            Me.cmbSmart3RecordStandby.SelectedItem = Me.GetSelectedItem(Me.cmbSmart3RecordStandby, Me.dpmSettings.SmartButtonConfiguration(dpmSmartButtons.DpmdSMARTBUTTON3, dpmRecordingState.DpmdRECORDINGSTATE_STANDBY))

            Me.cmbSmart1Playback.SelectedItem = Me.GetSelectedItem(Me.cmbSmart1Playback, Me.dpmSettings.SmartButtonConfiguration(dpmSmartButtons.DpmdSMARTBUTTON1, dpmRecordingState.DpmdRECORDINGSTATE_PLAYBACK))
            Me.cmbSmart2Playback.SelectedItem = Me.GetSelectedItem(Me.cmbSmart2Playback, Me.dpmSettings.SmartButtonConfiguration(dpmSmartButtons.DpmdSMARTBUTTON2, dpmRecordingState.DpmdRECORDINGSTATE_PLAYBACK))
            Me.cmbSmart3Playback.SelectedItem = Me.GetSelectedItem(Me.cmbSmart3Playback, Me.dpmSettings.SmartButtonConfiguration(dpmSmartButtons.DpmdSMARTBUTTON3, dpmRecordingState.DpmdRECORDINGSTATE_PLAYBACK))
        Else
            Me.chkEnableInsertOverwrite.Checked = Me.dpmSettings.InsertButtonEnabled
            Me.chkEnableDelete.Checked = Me.dpmSettings.DELButtonEnabled

        End If


        ' Any barcode mode other than DpmdBARCODESCAN selects the barcode-event option, so exactly
        ' one of the two radio buttons is always checked here.
        If Me.dpmSettings.BarcodeMode = dpmBarcodeMode.DpmdBARCODESCAN Then
            Me.rbScanKeyboardMode.Checked = True
        Else
            Me.rbScanBarcodeEvent.Checked = True
        End If

        ' The scan-button, function-key and switch combos below are each loaded only when the
        ' matching capability flag is true, with the enum value used as the index.
        If Me.dpmCapabilities.BarcodeScanButton = True Then
            Me.cmbScanButton.SelectedIndex = CInt(Me.dpmSettings.BarcodeScanButton)
        End If

        If Me.dpmCapabilities.FunctionKey = True Then
            Me.cmbFunKey.SelectedIndex = CInt(Me.dpmSettings.FunctionKey)
        End If

        If Me.dpmCapabilities.FourPosSwitch = True Then
            Me.cmbSwitchType.SelectedIndex = CInt(Me.dpmSettings.FourPosSwitch)
        End If

        Me.chkLockConfiguration.Checked = Me.dpmSettings.ProtectDevice

        ' The security options are read only while their group box is enabled.
        If Me.gbSecuritySettings.Enabled = True Then
            Me.chkAppendMode.Checked = Me.dpmSettings.AppendMode
            Me.chkProhibitAlteration.Checked = Me.dpmSettings.ProhibitFileAlteration

            ' A positive LockTime means the PIN is requested after inactivity; for example, 5 puts
            ' 5 in numInactivityPeriod. Zero or a negative value selects PIN at power-on and
            ' leaves numInactivityPeriod unchanged.
            If Me.dpmSettings.LockTime > 0 Then
                Me.rbPinAfterInactivity.Checked = True
                Me.numInactivityPeriod.Value = CDec(Me.dpmSettings.LockTime)
            Else
                Me.rbPinAtPowerOn.Checked = True
            End If
        End If

        ' The device type is shown as its numeric enum value rather than a name.
        Me.txtDeviceType.Text = CStr(CInt(Me.dpmDevice.DeviceType))
        ' Any exception from reading OEMString is caught and ignored, so txtOemString keeps its
        ' previous text and loading continues.
        Try
            Me.txtOemString.Text = Me.dpmDevice.OEMString
        Catch ex As Exception
        End Try
        Me.txtFirmware.Text = Me.dpmDevice.FirmwareVersion
        Me.txtBuild.Text = CStr(Me.dpmDevice.BuildNumber)
        Me.txtMac.Text = Me.dpmDevice.MACAddress
        Me.txtDriveLetter.Text = Me.dpmDevice.DriveLetter
        ' A trailing backslash is trimmed before the drive is passed to GetFreeSpace, so "E:\" is
        ' passed as "E:".
        Me.txtFreeSpace.Text = Me.GetFreeSpace(Me.dpmDevice.DriveLetter.TrimEnd("\"c))
        ' The last button event is shown as its numeric enum value.
        Me.txtLastButton.Text = CStr(CInt(Me.dpmDevice.LastButtonEvent))
        Me.txtFilesOnDPM.Text = CStr(Me.dpmDevice.FileCount)

        'Device Capabilities
        Me.rtfDeviceCapabilities.AppendText("Vendor Id:" & vbTab + vbTab + CStr(Me.dpmCapabilities.VendorId) & vbNewLine)
        ' The extra tabs after the shorter labels line up the values in a column. AppendText adds
        ' to whatever the box already holds, so running this method again without clearing it
        ' appends a second copy of the list.
        Me.rtfDeviceCapabilities.AppendText("Device Name:" & vbTab + vbTab + Me.dpmCapabilities.DeviceName & vbNewLine)
        Me.rtfDeviceCapabilities.AppendText("Display Modes:" & vbTab + vbTab + CStr(Me.dpmCapabilities.DisplayModeCount) & vbNewLine)
        Me.rtfDeviceCapabilities.AppendText("Keywords:" & vbTab + vbTab + CStr(Me.dpmCapabilities.KeywordUsageMax) & vbNewLine)
        Me.rtfDeviceCapabilities.AppendText("Keyword Values:" & vbTab + vbTab + CStr(Me.dpmCapabilities.KeywordContentMax) & vbNewLine)
        Me.rtfDeviceCapabilities.AppendText("Instruction:" & vbTab + vbTab + CStr(Me.dpmCapabilities.Instruction) & vbNewLine)
        Me.rtfDeviceCapabilities.AppendText("Priority:" & vbTab + vbTab + vbTab + CStr(Me.dpmCapabilities.Priority) & vbNewLine)
        Me.rtfDeviceCapabilities.AppendText("Keywords Read-Only:" & vbTab + CStr(Me.dpmCapabilities.KeywordsReadOnly) & vbNewLine)
        Me.rtfDeviceCapabilities.AppendText("Required Input Type:" & vbTab + CStr(Me.dpmCapabilities.RequiredInputType) & vbNewLine)
        Me.rtfDeviceCapabilities.AppendText("User String Max:" & vbTab + vbTab + CStr(Me.dpmCapabilities.UserStringMax) & vbNewLine)
        Me.rtfDeviceCapabilities.AppendText("Link Keywords:" & vbTab + vbTab + CStr(Me.dpmCapabilities.LinkKeywords) & vbNewLine)
        Me.rtfDeviceCapabilities.AppendText("Scan Keyword From Barcode:" & vbTab + CStr(Me.dpmCapabilities.ScanKeywordsFromBarcode) & vbNewLine)
        Me.rtfDeviceCapabilities.AppendText("Barcode Scan Button:" & vbTab + CStr(Me.dpmCapabilities.BarcodeScanButton) & vbNewLine)
        Me.rtfDeviceCapabilities.AppendText("9284 BC Module Support: " & vbTab + CStr(Me.dpmCapabilities.KeywordBarcodeScan) & vbNewLine)
        Me.rtfDeviceCapabilities.AppendText("Keyword Voice Commands: " & vbTab + CStr(Me.dpmCapabilities.KeywordVoiceCommand) & vbNewLine)
        Me.rtfDeviceCapabilities.AppendText("Keyword Mandatory Setting: " & vbTab + CStr(Me.dpmCapabilities.KeywordMandatory) & vbNewLine)
        ' The voice-command maximum is read once for each command type, ALPHA and KEYWORD, giving
        ' two separate lines.
        Me.rtfDeviceCapabilities.AppendText("Max Alpha Voice Commands: " & vbTab + CStr(Me.dpmCapabilities.KeywordVoiceCommandMax(dpmVoiceCommandType.DpmdVOICECOMMANDTYPE_ALPHA)) & vbNewLine)
        Me.rtfDeviceCapabilities.AppendText("Max KW Voice Commands: " & vbTab + CStr(Me.dpmCapabilities.KeywordVoiceCommandMax(dpmVoiceCommandType.DpmdVOICECOMMANDTYPE_KEYWORD)) & vbNewLine)
        Me.rtfDeviceCapabilities.AppendText("Quality Play: " & vbTab + vbTab + CStr(Me.dpmCapabilities.QualityPlay) & vbNewLine)
        Me.rtfDeviceCapabilities.AppendText("Barcode Event: " & vbTab + vbTab + CStr(Me.dpmCapabilities.BarcodeEvent) & vbNewLine)
        Me.rtfDeviceCapabilities.AppendText("Function Key: " & vbTab + vbTab + CStr(Me.dpmCapabilities.FunctionKey) & vbNewLine)
        Me.rtfDeviceCapabilities.AppendText("Encryption: " & vbTab + vbTab + CStr(Me.dpmCapabilities.Encryption) & vbNewLine)
        Me.rtfDeviceCapabilities.AppendText("Security: " & vbTab + vbTab + vbTab + CStr(Me.dpmCapabilities.Security) & vbNewLine)
        Me.rtfDeviceCapabilities.AppendText("Prohibit File Alteration: " & vbTab + CStr(Me.dpmCapabilities.ProhibitFileAlteration) & vbNewLine)
        ' This is the last entry appended. The summary lists flags even for features whose
        ' controls were skipped above.
        Me.rtfDeviceCapabilities.AppendText("Four Pos. Switch: " & vbTab + vbTab + CStr(Me.dpmCapabilities.FourPosSwitch) & vbNewLine)

    End Sub

#End Region

End Class
