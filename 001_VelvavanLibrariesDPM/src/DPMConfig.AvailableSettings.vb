' Adapts the DPM configuration form to the connected device type and to the capabilities the
' device reports, and keeps the cells of the keyword options grid consistent with one another.
' SetAvailableDPMSettings first fills the recording format list and sets per-family flags in one
' Select Case. It then applies shared visibility rules driven by the is8000Series field and, only
' when dpmCapabilities is set, shows or hides groups per capability. ApplyKeywordOptionRules reads
' the checkbox cells of the first grid rows to enable, check or lock other cells, and leaves their
' look and read-only state to SetCellEnabled. Two regex helpers share one allowed character set:
' one removes every other character and the other tests that a string uses only those characters.
Partial Public Class DPMConfig
    Inherits System.Windows.Forms.Form

#Region "Available settings"

    ''' <summary>
    ''' Runs in three stages: the Select Case sets per-device items and flags, the shared
    ''' flag-driven visibility rules follow, and the capability-based rules run last. The capability
    ''' rules are skipped entirely when dpmCapabilities is Nothing.
    ''' </summary>
    Private Sub SetAvailableDPMSettings(ByVal deviceType As DPMCONTROLLib.dpmDeviceType)
        ' Every device type starts from a list holding only SP, and the Case branches below append
        ' to it. A type with no matching branch therefore keeps that single item.
        Me.cmbRecFormat.Items.Clear()
        Me.cmbRecFormat.Items.Add(New ComboboxItem("SP (DSS 12kHz)", DPMCONTROLLib.dpmCompressionMode.dpmDss1Sp))

        ' Reset on every call so that a later device outside the values 26, 27 and 28 does not
        ' inherit the layout set for those values.
        is8000Series = False

        ' These flags are only collected inside the Select Case and are acted on after it, so
        ' several branches can share the same hide logic.
        Dim tabAdvancedRemoved As Boolean = False
        Dim noLowerArea As Boolean = False
        Dim noSecurity As Boolean = False


        Select Case deviceType
            Case DPMCONTROLLib.dpmDeviceType.dpmMicroModule, DPMCONTROLLib.dpmDeviceType.dpmMicroModule2, DPMCONTROLLib.dpmDeviceType.dpmMicroModuleDR, DPMCONTROLLib.dpmDeviceType.dpmMicroModuleDR2
                'MM1, MM1.1, MM1DR, MM1DR.1
                Me.rbClassicDSS.Checked = True
                gbDSSmode.Enabled = False
                chkNoiseReduction.Enabled = False
                noLowerArea = True
                gbRecordingTime.Visible = True
                gbRecordingTime.Enabled = True

                gbSecuritySettings.Visible = False
                gbSecuritySettings.Enabled = False

                gbDownloadMode.Enabled = True
                chkEnableInsertOverwrite.Enabled = True
                chkEnableDelete.Enabled = True

                tabAdvancedRemoved = True
            Case DPMCONTROLLib.dpmDeviceType.dpmMicronia, DPMCONTROLLib.dpmDeviceType.dpmMicronia2
                'Micronia, Micronia Wless
                cmbRecFormat.Items.Add(New ComboboxItem("QP (DS2 16kHz)", DPMCONTROLLib.dpmCompressionMode.dpmDs2Qp))

                gbDSSmode.Enabled = False
                chkNoiseReduction.Enabled = False

                noSecurity = True
            ' This branch and the micro-module branch are the only ones that make the recording
            ' time group visible.
            Case DPMCONTROLLib.dpmDeviceType.dpmPocketDictRS
                'DPMD2810
                cmbRecFormat.Items.Add(New ComboboxItem("HQ (MP3 32kHz)", DPMCONTROLLib.dpmCompressionMode.dpmMp3Hq))
                cmbRecFormat.Items.Add(New ComboboxItem("XHQ (MP3 44kHz)", DPMCONTROLLib.dpmCompressionMode.dpmMp3Xhq))
                cmbRecFormat.Items.Add(New ComboboxItem("PCM Stereo", DPMCONTROLLib.dpmCompressionMode.dpmPcmStereo))

                gbRecordingTime.Visible = True
                gbRecordingTime.Enabled = True
                gbRecordingTime.Enabled = False

                noLowerArea = True
                tabAdvancedRemoved = True
                noSecurity = True
            Case DPMCONTROLLib.dpmDeviceType.dpmPocketDictLight, DPMCONTROLLib.dpmDeviceType.dpmPocketDictLightST
                cmbRecFormat.Items.Add(New ComboboxItem("LP (DSS 8kHz)", DPMCONTROLLib.dpmCompressionMode.dpmDss1Lp))
                cmbRecFormat.Items.Add(New ComboboxItem("QP (DS2 16kHz)", DPMCONTROLLib.dpmCompressionMode.dpmDs2Qp))
            ' The device type values 26, 27 and 28 use per-profile format lists, display area
            ' lists and smart button lists instead of the single cmbRecFormat list.
            Case CType(26, DPMCONTROLLib.dpmDeviceType), CType(27, DPMCONTROLLib.dpmDeviceType), CType(28, DPMCONTROLLib.dpmDeviceType)
                ' The same item objects are added to all four profile combos, so one array
                ' instance backs every list.
                Dim recordingFormatItems() As Object = {New ComboboxItem("DSS SP", DPMCONTROLLib.dpmCompressionMode.dpmDss1Sp), New ComboboxItem("DSS QP", DPMCONTROLLib.dpmCompressionMode.dpmDs2Qp), New ComboboxItem("PCM stereo", DPMCONTROLLib.dpmCompressionMode.dpmPcmStereo), New ComboboxItem("PCM mono", DPMCONTROLLib.dpmCompressionMode.dpmPcmMono), New ComboboxItem("MP3 Stereo", DPMCONTROLLib.dpmCompressionMode.dpmMp3Stereo)}

                Dim displayAreaItems() As Object = {New ComboboxItem("Off", DPMCONTROLLib.dpmDisplayAreaString.dpmDisplayOff), New ComboboxItem("Author", DPMCONTROLLib.dpmDisplayAreaString.dpmDisplayAuthor), New ComboboxItem("Work type", DPMCONTROLLib.dpmDisplayAreaString.dpmDisplayWorkType), New ComboboxItem("Comment", DPMCONTROLLib.dpmDisplayAreaString.dpmDisplayComment), New ComboboxItem("Delivery", DPMCONTROLLib.dpmDisplayAreaString.dpmDisplayDelivery), New ComboboxItem("Barcode", DPMCONTROLLib.dpmDisplayAreaString.dpmDisplayBarcode), New ComboboxItem("Current date & time", DPMCONTROLLib.dpmDisplayAreaString.dpmDisplayCurrentDateTime), New ComboboxItem("Creation date & time of dictation file", DPMCONTROLLib.dpmDisplayAreaString.dpmDisplayCreationDateTime)}

                ' Clearing before AddRange keeps repeated calls from piling up duplicate entries.
                cmbDictateRecFormat.Items.Clear()
                cmbSRRecFormat.Items.Clear()
                cmbMeetingRecFormat.Items.Clear()
                cmbPersonalRecFormat.Items.Clear()
                cmbDictateRecFormat.Items.AddRange(recordingFormatItems)
                cmbSRRecFormat.Items.AddRange(recordingFormatItems)
                cmbMeetingRecFormat.Items.AddRange(recordingFormatItems)
                cmbPersonalRecFormat.Items.AddRange(recordingFormatItems)

                cmbDisplayInfo1.Items.Clear()
                cmbDisplayInfo2.Items.Clear()
                cmbDisplayInfo3.Items.Clear()
                cmbDisplayInfo4.Items.Clear()
                cmbDisplayInfo1.Items.AddRange(displayAreaItems)
                cmbDisplayInfo2.Items.AddRange(displayAreaItems)
                cmbDisplayInfo3.Items.AddRange(displayAreaItems)
                cmbDisplayInfo4.Items.AddRange(displayAreaItems)

                'Add Smart button options to drop-downs
                cmbSmart1StopEmpty.Items.Clear()
                cmbSmart1Stop.Items.Clear()
                cmbSmart1Record.Items.Clear()
                cmbSmart1RecordStandby.Items.Clear()
                cmbSmart1Playback.Items.Clear()

                ' The Smart2 stop lists receive only a single Main menu entry, while Smart1 and
                ' Smart3 get the full shared arrays.
                cmbSmart2StopEmpty.Items.Clear()
                cmbSmart2Stop.Items.Clear()
                cmbSmart2Record.Items.Clear()
                cmbSmart2RecordStandby.Items.Clear()
                cmbSmart2Playback.Items.Clear()

                cmbSmart3StopEmpty.Items.Clear()
                cmbSmart3Stop.Items.Clear()
                cmbSmart3Record.Items.Clear()
                cmbSmart3RecordStandby.Items.Clear()
                cmbSmart3Playback.Items.Clear()

                cmbSmart1StopEmpty.Items.AddRange(smartButtonStopNewItems)
                cmbSmart2StopEmpty.Items.Add(New ComboboxItem("Main menu", DPMCONTROLLib.dpmSmartButtonConfiguration.dpmBtnMainMenu))
                cmbSmart3StopEmpty.Items.AddRange(smartButtonStopNewItems)

                cmbSmart1Stop.Items.AddRange(smartButtonStopItems)
                cmbSmart2Stop.Items.Add(New ComboboxItem("Main menu", DPMCONTROLLib.dpmSmartButtonConfiguration.dpmBtnMainMenu))
                cmbSmart3Stop.Items.AddRange(smartButtonStopItems)

                cmbSmart1Record.Items.AddRange(smartButtonRecordItems)
                cmbSmart2Record.Items.AddRange(smartButtonRecordItems)
                cmbSmart3Record.Items.AddRange(smartButtonRecordItems)

                cmbSmart1RecordStandby.Items.AddRange(smartButtonRecordStandbyItems)
                cmbSmart2RecordStandby.Items.AddRange(smartButtonRecordStandbyItems)
                cmbSmart3RecordStandby.Items.AddRange(smartButtonRecordStandbyItems)

                cmbSmart1Playback.Items.AddRange(smartButtonPlayItems)
                cmbSmart2Playback.Items.AddRange(smartButtonPlayItems)
                cmbSmart3Playback.Items.AddRange(smartButtonPlayItems)

                is8000Series = True
                Me.btnReset.Visible = True
                'Change the appearance title
                rbStandardDisplay.Text = "Classic display"
                noLowerArea = True

                pbRequirePinAt.Visible = False
                pbJumpBack.Visible = False
                pbAcousticFeedback.Visible = False
                chkLinkedKeywords.Visible = False

                ' Only value 28 adds the Scan barcode entry. Insert at index 7 or 9 needs at least
                ' that many items already in the list, otherwise Items.Insert throws
                ' ArgumentOutOfRangeException.
                If deviceType = CType(28, DPMCONTROLLib.dpmDeviceType) Then
                    cmbSmart1StopEmpty.Items.Insert(7, New ComboboxItem("Scan barcode", CType(14, DPMCONTROLLib.dpmSmartButtonConfiguration)))
                    cmbSmart3StopEmpty.Items.Insert(7, New ComboboxItem("Scan barcode", CType(14, DPMCONTROLLib.dpmSmartButtonConfiguration)))

                    cmbSmart1Stop.Items.Insert(9, New ComboboxItem("Scan barcode", CType(14, DPMCONTROLLib.dpmSmartButtonConfiguration)))
                    cmbSmart3Stop.Items.Insert(9, New ComboboxItem("Scan barcode", CType(14, DPMCONTROLLib.dpmSmartButtonConfiguration)))
                End If
        End Select

        ' These assignments run for every device type because is8000Series is always reset first.
        ' With is8000Series True, the profile, edit mode, backlight and smart button groups show,
        ' and the single-format, sensitivity and DSS groups hide.
        chkEnableInsertOverwrite.Visible = Not is8000Series
        chkEnableDelete.Visible = Not is8000Series

        chkAppendMode.Visible = Not is8000Series
        pbAppendMode.Visible = Not is8000Series

        chkEnableMinus.Visible = is8000Series
        chkEnablePlus.Visible = is8000Series

        gbRecordingProfiles.Visible = is8000Series
        gbRecordingFormat.Visible = Not is8000Series
        gbMicrophoneSensitivity.Visible = Not is8000Series
        gbDSSmode.Visible = Not is8000Series

        gbEditMode.Visible = is8000Series
        gbBacklight.Visible = is8000Series
        gbSmartButtons.Visible = is8000Series


        ' The Contains check lets the method run again without failing when the tab page was
        ' already removed.
        If (tabAdvancedRemoved AndAlso Me.TabControlMain.TabPages.Contains(Me.tpAdvanced)) Then Me.TabControlMain.TabPages.Remove(Me.tpAdvanced)

        ' The security controls are greyed out rather than hidden, apart from the tooltip picture.
        If noSecurity Then
            Me.pbRequirePinAt.Visible = False
            Me.lblRequirePin.Enabled = False
            Me.rbPinAtPowerOn.Enabled = False
            Me.rbPinAfterInactivity.Enabled = False
            Me.lblInactivityPeriod.Enabled = False
            Me.numInactivityPeriod.Enabled = False
        End If

        If noLowerArea Then
            gbLowerArea.Visible = False
            gbLowerArea.Enabled = False
            pbLowerAreaToolTip.Visible = False
        End If

        ' Without capabilities, the groups below keep whatever visibility and enabled state they
        ' already had.
        If dpmCapabilities Is Nothing Then Return

        'Display barcode options based on capabilities
        gbAddFunctionKey.Visible = dpmCapabilities.FunctionKey
        If Not dpmCapabilities.FunctionKey Then
            ' Setting the column to an absolute width of zero collapses the hidden function key
            ' group's space in the barcode layout.
            TableLayoutPanelBarcode.ColumnStyles(0).SizeType = System.Windows.Forms.SizeType.Absolute
            TableLayoutPanelBarcode.ColumnStyles(0).Width = 0
        End If
        gbScanButton.Visible = dpmCapabilities.BarcodeScanButton

        'Disable DSS Encryption option (document level encryption) for systems not supporting it
        gbDSSEncryption.Visible = dpmCapabilities.Encryption

        'Disable Slide style option if not available
        gbSlideStyle.Visible = dpmCapabilities.FourPosSwitch

        gbChangePin.Visible = dpmCapabilities.Security

        ' A device with only one display mode has nothing to choose, so the appearance group is
        ' disabled.
        gbAppearance.Enabled = dpmCapabilities.DisplayModeCount > 1

        ' Example: a micro-module list holds only SP, so Count is 1 and the group is disabled. A
        ' Micronia list holds SP and QP, so Count is 2 and it stays enabled.
        gbRecordingFormat.Enabled = cmbRecFormat.Items.Count > 1

        'Enable/Disable scanned barcode action per device options
        gbScanMode.Enabled = dpmCapabilities.BarcodeEvent

        'Enable barcode options only if it's supported by the device
        gbBarcodeSettings.Visible = (dpmCapabilities.BarcodeEvent OrElse dpmCapabilities.BarcodeScanButton)

        'Disable keyword management options if not supported by the device
        If Not (dpmCapabilities.KeywordBarcodeScan OrElse dpmCapabilities.KeywordVoiceCommand OrElse dpmCapabilities.KeywordMandatory) Then
            ' Only in this branch is chkBarcodeIntoKeywords set from ScanKeywordsFromBarcode. When
            ' keyword options are supported, the checkbox keeps its earlier state.
            gbKeywordOptions.Enabled = False
            gbKeywordOptions.Visible = False

            chkBarcodeIntoKeywords.Visible = dpmCapabilities.ScanKeywordsFromBarcode
            chkBarcodeIntoKeywords.Enabled = dpmCapabilities.ScanKeywordsFromBarcode
        Else
            gbKeywordOptions.Enabled = True
            gbKeywordOptions.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Each query below flattens the grid into (row, cell) pairs and filters by row index and by
    ''' exact type DataGridViewCheckBoxCell, so subclasses of that cell type are not counted.
    ''' </summary>
    Private Sub ApplyKeywordOptionRules()
        ' An empty grid means no keyword rules apply, and the capability checks below are never
        ' reached.
        If (dgKeywordOptions.Rows.Count <= 0) Then
            'Not applicable for V1 devices. Only V2 can display the available keyword options
            Return
        End If

        ' The linked keywords checkbox is enabled only when row 0 contains no checkbox cells at
        ' all. A single checkbox cell in that row disables it.
        chkLinkedKeywords.Enabled = Not dgKeywordOptions.Rows.OfType(Of DataGridViewRow).SelectMany(Function(dr) dr.Cells.OfType(Of DataGridViewCell)(), Function(dr, item) New With {.dr = dr, .item = item}).Where(Function(c) c.dr.Index = 0 AndAlso ((GetType(DataGridViewCheckBoxCell)).Equals(c.item.GetType))).Select(Function(c) c.item).Any()
        ' Unchecking on disable ensures a setting the user can no longer change is not left on.
        If (Not chkLinkedKeywords.Enabled) Then
            chkLinkedKeywords.Checked = False
        End If

        ' This counts all checkbox cells in row 1, checked or not. The combo is enabled only if
        ' the device supports voice command keywords and that count is at most two.
        cmbVoiceCommandType.Enabled = (dpmCapabilities.KeywordVoiceCommand AndAlso dgKeywordOptions.Rows.OfType(Of DataGridViewRow).SelectMany(Function(dr) dr.Cells.OfType(Of DataGridViewCell)(), Function(dr, item) New With {.dr = dr, .item = item}).Where(Function(c) c.dr.Index = 1 AndAlso ((GetType(DataGridViewCheckBoxCell)).Equals(c.item.GetType))).Select(Function(c) c.item).Count() <= 2)
        If (Not cmbVoiceCommandType.Enabled) Then
            ' Falls back to the first entry, which requires the combo to hold at least one item.
            cmbVoiceCommandType.SelectedIndex = 0
        End If

        ' This is the number of checked checkbox cells in row 2. For example,
        ' three checked cells give recordCount 3, so every scan-action cell below is forced on
        ' and locked.
        Dim recordCount As Integer = dgKeywordOptions.Rows.OfType(Of DataGridViewRow).SelectMany(Function(dr) dr.Cells.OfType(Of DataGridViewCell)(), Function(dr, item) New With {.dr = dr, .item = item}).Where(Function(c) c.dr.Index = 2 AndAlso ((GetType(DataGridViewCheckBoxCell)).Equals(c.item.GetType)) AndAlso True.Equals(c.item.Value)).Select(Function(c) c.item).Count()

        'Key press (s) : check automatically % disable if Recording is checked
        For Each cell As DataGridViewCheckBoxCell In dgKeywordOptions.Rows.OfType(Of DataGridViewRow).SelectMany(Function(dr) dr.Cells.OfType(Of DataGridViewCell)(), Function(dr, item) New With {.dr = dr, .item = item}).Where(Function(c) c.dr.Index = DPMCONTROLLib.dpmKeywordOptions.dpmKWOScanAction AndAlso ((GetType(DataGridViewCheckBoxCell)).Equals(c.item.GetType))).Select(Function(c) DirectCast(c.item, DataGridViewCheckBoxCell))
            ' With recordCount 0 or 1, nothing is forced and every cell is enabled. From 2 upward,
            ' unchecked cells are set to True and all of them are locked.
            If recordCount > 1 AndAlso Not True.Equals(cell.Value) Then
                cell.Value = True
            End If

            ' The lock is recomputed on every call, so cells unlock again once the count drops
            ' back to 1 or 0.
            SetCellEnabled(cell, recordCount <= 1)
        Next

        ' Same rule as above, with the checked cells of the dpmKWORecord row driving the
        ' dpmKWOBarcodeScan row.
        Dim barcodeCount As Integer = dgKeywordOptions.Rows.OfType(Of DataGridViewRow).SelectMany(Function(dr) dr.Cells.OfType(Of DataGridViewCell)(), Function(dr, item) New With {.dr = dr, .item = item}).Where(Function(c) c.dr.Index = DPMCONTROLLib.dpmKeywordOptions.dpmKWORecord AndAlso ((GetType(DataGridViewCheckBoxCell)).Equals(c.item.GetType)) AndAlso True.Equals(c.item.Value)).Select(Function(c) c.item).Count()
        For Each cell As DataGridViewCheckBoxCell In dgKeywordOptions.Rows.OfType(Of DataGridViewRow).SelectMany(Function(dr) dr.Cells.OfType(Of DataGridViewCell)(), Function(dr, item) New With {.dr = dr, .item = item}).Where(Function(c) c.dr.Index = DPMCONTROLLib.dpmKeywordOptions.dpmKWOBarcodeScan AndAlso ((GetType(DataGridViewCheckBoxCell)).Equals(c.item.GetType))).Select(Function(c) DirectCast(c.item, DataGridViewCheckBoxCell))
            ' Cells whose value is Nothing or False both count as not checked here and are forced
            ' on.
            If barcodeCount > 1 AndAlso Not True.Equals(cell.Value) Then
                cell.Value = True
            End If

            ' This applies the same read-only styling rule as for the scan-action row.
            SetCellEnabled(cell, barcodeCount <= 1)
        Next

        ' Runs last, so it can re-enable row 2 cells that the loops above locked. Every
        ' non-description cell in row 2 must be a checkbox cell, or the DirectCast throws
        ' InvalidCastException.
        For Each cell As DataGridViewCheckBoxCell In dgKeywordOptions.Rows(2).Cells.OfType(Of DataGridViewCell)().Where(Function(item) item.ColumnIndex <> colDescription.Index).Select(Function(item) DirectCast(item, DataGridViewCheckBoxCell))
            ' A column is unlocked only when the same column in both row 0 and row 1 is unchecked.
            If dgKeywordOptions.Rows(0).Cells(cell.ColumnIndex).Value = False AndAlso dgKeywordOptions.Rows(1).Cells(cell.ColumnIndex).Value = False Then
                SetCellEnabled(cell, True)
            End If
        Next
    End Sub

    ''' <summary>
    ''' ReadOnly is what actually blocks edits. The flat style and grey colours only signal the
    ''' locked state, and enabling restores black text and the standard style.
    ''' </summary>
    Private Sub SetCellEnabled(ByVal cell As DataGridViewCheckBoxCell, ByVal enabled As Boolean)
        With cell
            If enabled Then
                .FlatStyle = FlatStyle.Standard
                .Style.ForeColor = Color.Black
                .Style.SelectionForeColor = Color.Black
                .ReadOnly = False
            Else
                .FlatStyle = FlatStyle.Flat
                .Style.ForeColor = Color.DarkGray
                .Style.SelectionForeColor = Color.DarkGray
                .ReadOnly = True
            End If
        End With
    End Sub

    ''' <summary>
    ''' Removes every character outside the allowed set, for example "Ab%c!" becomes "Abc". An input
    ''' made only of disallowed characters yields an empty string.
    ''' </summary>
    Private Function StripInvalidCharacter(ByVal value As String) As String
        Return System.Text.RegularExpressions.Regex.Replace(value, "[^ A-Za-z0-9_\-/#*+@&'çàâèéêîôûßÄäÖöÜüÅåÆæ]", "")
    End Function

    ''' <summary>
    ''' Needs at least one character, and every character must come from the same set
    ''' StripInvalidCharacter keeps. An empty string returns False, and \z rejects a trailing
    ''' newline that $ would allow. For example, "Dr Smith" passes and "Dr. Smith" fails on the
    ''' period.
    ''' </summary>
    Private Function ValidateInput(ByVal value As String) As Boolean
        Return System.Text.RegularExpressions.Regex.IsMatch(value, "^[ A-Za-z0-9_\-/#*+@&'çàâèéêîôûßÄäÖöÜüÅåÆæ]+\z")
    End Function

#End Region

End Class
