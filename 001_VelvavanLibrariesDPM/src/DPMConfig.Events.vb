' Event handlers for a form that configures a connected dictation device through the DPMCONTROLLib
' control. The device-ready event fills the shared fields dpmDevice, dpmSettings, dpmCapabilities,
' isReady and is8000Series from device 0. It then builds the two keyword DataTables behind the
' keyword grids and calls LoadDPMSettings. The reset, grid, radio-button and checkbox handlers
' read those fields, so they assume the ready event has already run. TimerReadyCheck closes the
' form if that event never arrives, and the disconnect event sets isDisconnected so later device
' events are ignored and the form closes on TimerClose's tick.
Imports DPMCONTROLLib

Partial Public Class DPMConfig
    Inherits Form

    ''' <summary>
    ''' Handles the Click event of the btnReset control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="System.EventArgs" /> instance containing the event data.</param>
    Private Sub btnReset_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReset.Click
        Try
            ' A reset is refused only when the device reports the Security capability and a PUK is
            ' already set; without Security the PUK state is not checked at all.
            If dpmCapabilities.Security AndAlso dpmDevice.PUKSet Then
                MessageBox.Show("Device reset is not possible due to the following reason:" & ControlChars.NewLine & _
                                "PUK code is already define.", "Reset Device", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End If
            If MessageBox.Show("You are about to reset your Digital Pocket Memo device to factory defaults.  All previously defined settings will be lost." & ControlChars.NewLine & ControlChars.NewLine & "Are you sure you wish to continue?", "Reset Device", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                Select Case dpmDevice.DeviceType
                    ' These three device types have their own factory reset, after which
                    ' dpmSettings is read back from the device. Every other type takes the Case
                    ' Else path, where each default is written field by field and then assigned
                    ' back to the device.
                    Case dpmDeviceType.dpmDeviceType_DS_2600_Series, dpmDeviceType.dpmDeviceType_DS_7000_Series, dpmDeviceType.dpmDeviceType_DS_8000_Series
                        dpmDevice.ResetToFactoryDefaults()
                        dpmSettings = dpmDevice.DeviceSettings
                    Case Else
                        'Device Settings
                        dpmSettings.DeviceBeep = True
                        ' Noise reduction is switched back on only when its checkbox is enabled on
                        ' the form, so a device whose form disables the option keeps its current
                        ' value.
                        If chkNoiseReduction.Enabled Then
                            dpmSettings.NoiseReduction = True
                        End If
                        dpmSettings.RecordNotify = False
                        dpmSettings.OneFile = False
                        dpmSettings.VoiceActivation = False
                        dpmSettings.DLSButtonEnabled = True
                        dpmSettings.RecordingMode = dpmCompressionMode.dpmCompressionMode_Four
                        dpmSettings.MicrophoneSensitivity = dpmMicrophoneSensitivity.dpmMicrophoneSensitivity_Medium
                        dpmSettings.ProMode = False
                        dpmSettings.FileNamePrefixType = dpmFilenamePrefixType.dpmFilenamePrefixType_None
                        dpmSettings.FileNamePrefixString = String.Empty
                        dpmSettings.FileCounterSource = dpmFileCounterSource.dpmFileCounterSource_Known
                        ' A failure to set the counter is swallowed here so the remaining defaults
                        ' are still written and the device is still updated.
                        Try
                            dpmSettings.FileCounter = 0
                        Catch Ex As Exception
                            'Do Nothing
                        End Try
                        dpmSettings.Appearance = dpmAppearance.dpmAppearance_Standard
                        dpmSettings.LowerArea = dpmLowerArea.dpmLowerArea_Guide
                        dpmSettings.TotalTimeType = dpmTotalTimeType.dpmTotalTimeType_TotalTime
                        dpmSettings.DateTimeFormat = dpmDateTimeFormat.dpmDateTimeFormat_MM_DD_YY_HH_MM_SS
                        dpmSettings.DownloadMode = DownloadMode.AfterConnecting
                        dpmSettings.DownloadFilter = DownloadFilter.All
                        dpmSettings.DeleteFilesAfterDownload = True
                        dpmSettings.CueReviewSound = False
                        dpmSettings.SliderJumpBackTime = 0
                        ' The keyword count is taken from keywordDataTable's columns, which the
                        ' ready event creates once per keyword up to five. Each keyword's name is
                        ' cleared, and so is each of its KeywordContentCount content slots.
                        For keywordIndex As Integer = 0 To keywordDataTable.Columns.Count - 1
                            dpmSettings.KeywordUsageString(keywordIndex) = String.Empty
                            For contentIndex As Integer = 0 To dpmSettings.KeywordContentCount - 1
                                dpmSettings.KeywordContentString(keywordIndex, contentIndex) = String.Empty
                            Next
                        Next

                        ' Only these four device types get default keyword names and contents. All
                        ' other types keep the empty strings written by the loop above.
                        If dpmDevice.DeviceType = dpmDeviceType.dpmDeviceType_ProMobile_8000_Series Or dpmDevice.DeviceType = dpmDeviceType.dpmDeviceType_ProMobile_8000_Stand Or dpmDevice.DeviceType = dpmDeviceType.dpmDeviceType_ProMobile_DS_8500 Or dpmDevice.DeviceType = dpmDeviceType.dpmDeviceType_ProMobile_8000_II Then
                            dpmSettings.KeywordUsageString(0) = "Author"
                            dpmSettings.KeywordUsageString(1) = "Work Type"

                            ' The first content entry of keyword 0 is the device type's enum
                            ' member name, with every "3_" in it replaced by a space.
                            dpmSettings.KeywordContentString(0, 0) = dpmDevice.DeviceType.ToString.Replace("3_", " ")
                            dpmSettings.KeywordContentString(1, 0) = "Memo"
                            dpmSettings.KeywordContentString(1, 1) = "Letter"
                            dpmSettings.KeywordContentString(1, 2) = "Fax"
                            dpmSettings.KeywordContentString(1, 3) = "Report"
                        End If

                        dpmSettings.ScanKeywordsFromBarcode = False
                        dpmSettings.LinkKeywords = False
                        ' Column 0 of keywordOptionsDataTable is Description, so the loop starts
                        ' at 1 and subtracts one to reach the keyword index. For example, the
                        ' Author column at index 1 maps to keyword 0.
                        For keywordIndex As Integer = 1 To keywordOptionsDataTable.Columns.Count - 1
                            dpmSettings.KeywordBarcodeScan(keywordIndex - 1) = False
                            dpmSettings.KeywordVoiceCommand(keywordIndex - 1) = False
                        Next

                        For keywordIndex As Integer = 1 To keywordOptionsDataTable.Columns.Count - 1
                            dpmSettings.KeywordMandatory(keywordIndex - 1) = False
                            dpmSettings.VoiceCommandType(keywordIndex - 1) = dpmVoiceCommandType.dpmVoiceCommandType_Always
                        Next

                        dpmSettings.EOLButtonEnabled = True
                        dpmSettings.InsertButtonEnabled = True
                        dpmSettings.DELButtonEnabled = True
                        dpmSettings.FunctionKey = dpmFunSettings.dpmFunSettings_EOL_Insert_DEL
                        dpmSettings.FourPosSwitch = dpmFourPosSwitch.dpmFourPosSwitch_Recording_Mode
                        dpmSettings.BarcodeMode = dpmBarcodeMode.dpmBarcodeMode_Unknown
                        dpmSettings.BarcodeScanButton = dpmBarcodeScanButton.dpmBarcodeScanButton_Btn7
                        dpmSettings.ProtectDevice = False
                        If dpmCapabilities.Security Then
                            ' When the device supports security, the indexed PIN property is
                            ' called with an empty argument and given the value "0000".
                            dpmDevice.PIN("") = "0000"
                        End If
                        dpmSettings.AppendMode = False
                        dpmSettings.ProhibitFileAlteration = False
                        dpmSettings.LockTime = 0
                        ' The Case Else defaults are applied by assigning the edited settings
                        ' object back to the device's DeviceSettings property.
                        dpmDevice.DeviceSettings = dpmSettings
                End Select
                ' Both branches have updated dpmSettings by this point, so reloading the form
                ' shows the reset values whichever path was taken.
                LoadDPMSettings()

                MessageBox.Show("The device has been successfully reset.", "Reset Successful", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            ' Any exception from a device call or a settings assignment ends the reset here, and
            ' the success message is not shown.
            MessageBox.Show("Error resetting device to factory defaults: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Device disconnected event.
    ''' </summary>
    ''' <param name="deviceId">The device id - equals zero when one device is connected.</param>
    Private Sub dpmctrl_DPMEventDeviceDisconnected(ByVal deviceId As Int32) Handles dpmctrl.DPMEventDeviceDisconnected
        ' isDisconnected makes the disconnect message appear at most once. Once it is set, the
        ' ready handler also returns early.
        If isDisconnected Then
            Return
        End If
        isDisconnected = True
        MessageBox.Show("Device has been disconnected", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' The form is closed later, on TimerClose's tick, rather than from inside the device event
        ' handler.
        TimerClose.Enabled = True
    End Sub

    ''' <summary>
    ''' Device ready event.
    ''' </summary>
    ''' <param name="deviceId">The device id - equals zero when one device is connected.</param>
    Private Sub dpmctrl_DPMEventDeviceReady(ByVal deviceId As Int32) Handles dpmctrl.DPMEventDeviceReady
        If isDisconnected Then
            Return
        End If
        Console.WriteLine("Device Ready: " & deviceId.ToString)
        Try
            If dpmctrl Is Nothing Then
                Me.Close()
            End If
            ' Device 0 is always used, whatever deviceId the event carries, which matches the
            ' single-device case described for deviceId.
            dpmDevice = dpmctrl.DPMDevice(0)
            dpmSettings = dpmDevice.DeviceSettings
            dpmCapabilities = dpmDevice.DeviceCapacilities
            isReady = True

            ' is8000Series covers the same three types that use the device-side factory reset. It
            ' renames the Typist column to Delivery, controls whether gbDisplayInfo can be shown
            ' and gates cmbSwitchType's handler.
            is8000Series = dpmDevice.DeviceType = dpmDeviceType.dpmDeviceType_DS_2600_Series OrElse dpmDevice.DeviceType = dpmDeviceType.dpmDeviceType_DS_7000_Series OrElse dpmDevice.DeviceType = dpmDeviceType.dpmDeviceType_DS_8000_Series

            'Initialize Keyword DataGridView Control
            keywordDataTable.Columns.Clear()
            ' Columns are added in a fixed order, one per keyword, up to five. A KeywordUsageCount
            ' of 3 gives Author, WorkType and Comment, and any count of 5 or more gives all five
            ' columns.
            If dpmSettings.KeywordUsageCount > 0 Then
                keywordDataTable.Columns.Add("Author", GetType(String))
            End If
            If dpmSettings.KeywordUsageCount > 1 Then
                keywordDataTable.Columns.Add("WorkType", GetType(String))
            End If
            If dpmSettings.KeywordUsageCount > 2 Then
                keywordDataTable.Columns.Add("Comment", GetType(String))
            End If
            If dpmSettings.KeywordUsageCount > 3 Then
                keywordDataTable.Columns.Add("Typist", GetType(String))
            End If
            If dpmSettings.KeywordUsageCount > 4 Then
                keywordDataTable.Columns.Add("Title", GetType(String))
            End If
            dgKeywords.DataSource = keywordDataTable
            For Each dgcTextBox As DataGridViewTextBoxColumn In dgKeywords.Columns
                dgcTextBox.MaxInputLength = 15
                ' The grid width is split evenly between the columns. For example, a width of 500
                ' with 3 columns gives 166.67, which is stored as 167 when converted to the
                ' Integer Width.
                dgcTextBox.Width = dgKeywords.Width / dgKeywords.Columns.Count
                If is8000Series AndAlso dgcTextBox.HeaderText = "Typist" Then
                    dgcTextBox.HeaderText = "Delivery"
                End If
            Next

            'Initialize Keyword Options DataGridView Control
            keywordOptionsDataTable.Columns.Clear()
            ' Description is always column 0, and the reset and the options handlers rely on that
            ' by skipping or offsetting index 0.
            keywordOptionsDataTable.Columns.Add("Description", GetType(String))
            If dpmSettings.KeywordUsageCount > 0 Then
                keywordOptionsDataTable.Columns.Add("Author", GetType(Boolean))
            End If
            If dpmSettings.KeywordUsageCount > 1 Then
                keywordOptionsDataTable.Columns.Add("WorkType", GetType(Boolean))
            End If
            If dpmSettings.KeywordUsageCount > 2 Then
                keywordOptionsDataTable.Columns.Add("Comment", GetType(Boolean))
            End If
            If dpmSettings.KeywordUsageCount > 3 Then
                keywordOptionsDataTable.Columns.Add("Typist", GetType(Boolean))
            End If
            If dpmSettings.KeywordUsageCount > 4 Then
                keywordOptionsDataTable.Columns.Add("Title", GetType(Boolean))
            End If
            dgKeywordOptions.DataSource = keywordOptionsDataTable

            keywordDataTable.Rows.Clear()
            ' The loop is inclusive, so it adds one more row than KeywordContentCount. A count of
            ' 4 adds 5 rows, each with one empty string per keyword column. Row 0 is the one
            ' styled and frozen separately.
            For i As Integer = 0 To dpmSettings.KeywordContentCount
                keywordDataTable.Rows.Add(Enumerable.Repeat(Of Object)(String.Empty, keywordDataTable.Columns.Count).ToArray())
            Next

            keywordOptionsDataTable.Rows.Clear()
            ' The row order Barcode = 0, Voice Command = 1, Mandatory = 2 is hard-coded in
            ' dgKeywordOptions_CellValueChanged and in the capability filters of
            ' TabControlMain_SelectedIndexChanged.
            keywordOptionsDataTable.Rows.Add("Barcode")
            keywordOptionsDataTable.Rows.Add("Voice Command")
            keywordOptionsDataTable.Rows.Add("Mandatory")

            For Each dgcColumn As DataGridViewColumn In dgKeywordOptions.Columns
                ' A column stays visible only if its DataPropertyName matches a column in
                ' keywordOptionsDataTable, which hides the options for keywords the device does
                ' not use.
                dgcColumn.Visible = keywordOptionsDataTable.Columns.Contains(dgcColumn.DataPropertyName)
                If dgcColumn.Visible AndAlso dgcColumn.Name <> "colDescription" Then
                    ' The space left after colDescription is shared among the keyword columns. For
                    ' example, (600 - 150) / 5 gives 90 per column.
                    dgcColumn.Width = (dgKeywordOptions.Width - dgKeywordOptions.Columns("colDescription").Width) / dpmSettings.KeywordUsageCount
                End If
                If is8000Series AndAlso dgcColumn.HeaderText = "Typist" Then
                    dgcColumn.HeaderText = "Delivery"
                End If
            Next
            LoadDPMSettings()
        Catch ex As Exception
            ' Any failure while reading the device or building the grids closes the form.
            MessageBox.Show("Error Initializing DPM Controller: " & ex.Message)
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Handles the CellFormatting event of the dgKeywords control.
    ''' Change style of Keyword Names.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="System.Windows.Forms.DataGridViewCellFormattingEventArgs" /> instance containing the event data.</param>
    Private Sub dgKeywords_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgKeywords.CellFormatting
        ' The bold AliceBlue style for row 0 is reapplied on every formatting pass of every cell,
        ' so it stays in place however the rows are rebuilt.
        dgKeywords.Rows(0).DefaultCellStyle.BackColor = Color.AliceBlue
        dgKeywords.Rows(0).DefaultCellStyle.Font = New Font(dgKeywords.Font.FontFamily, dgKeywords.Font.Size, FontStyle.Bold)
    End Sub

    ''' <summary>
    ''' Handles the CellEndEdit event of the dgKeywords control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="DataGridViewCellEventArgs" /> instance containing the event data.</param>
    Private Sub dgKeywords_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgKeywords.CellEndEdit
        ' Ending an edit on a cell left as DBNull stores an empty string instead, so the keyword
        ' cells always hold strings.
        If IsDBNull(keywordDataTable.Rows(e.RowIndex).Item(e.ColumnIndex)) Then
            keywordDataTable.Rows(e.RowIndex).Item(e.ColumnIndex) = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' Handles the CellClick event of the dgKeywords control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="DataGridViewCellEventArgs" /> instance containing the event data.</param>
    Private Sub dgKeywords_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgKeywords.CellClick
        dgKeywords.BeginEdit(True)
        ' BeginEdit(True) selects all the text, so SelectionLength equals the text length. Using
        ' it as SelectionStart moves the caret to the end; for "Memo", the caret lands at position
        ' 4.
        DirectCast(dgKeywords.EditingControl, TextBox).SelectionStart = DirectCast(dgKeywords.EditingControl, TextBox).SelectionLength
    End Sub

    ''' <summary>
    ''' Handles the KeyDown event of the dgKeywords control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="System.Windows.Forms.KeyEventArgs" /> instance containing the event data.</param>
    Private Sub dgKeywords_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgKeywords.KeyDown
        ' Delete empties every selected cell in the DataTable. The grid's row and column indexes
        ' are used directly as table indexes, which assumes the grid shows the table in its own
        ' row and column order.
        If e.KeyCode = Keys.Delete AndAlso dgKeywords.SelectedCells IsNot Nothing Then
            For Each cell As DataGridViewCell In dgKeywords.SelectedCells
                keywordDataTable.Rows(cell.RowIndex).Item(cell.ColumnIndex) = String.Empty
            Next
        End If
    End Sub

    ''' <summary>
    ''' Handles the CellValueChanged event of the dgKeywords control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="DataGridViewCellEventArgs" /> instance containing the event data.</param>
    Private Sub dgKeywords_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgKeywords.CellValueChanged
        ' Negative indexes come from header cells, which have no backing data.
        If e.RowIndex < 0 Or e.ColumnIndex < 0 Then
            Return
        End If
        ' DBNull becomes an empty string, and any other value passes through StripInvalidCharacter
        ' before it is written back to the table.
        keywordDataTable.Rows(e.RowIndex).Item(e.ColumnIndex) = If(IsDBNull(keywordDataTable.Rows(e.RowIndex).Item(e.ColumnIndex)), _
                                                                   String.Empty, _
                                                                   StripInvalidCharacter(CStr(keywordDataTable.Rows(e.RowIndex).Item(e.ColumnIndex))))
    End Sub

#Region "Keyword Options"

    ''' <summary>
    ''' Handle keyword option checkbox
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="DataGridViewCellEventArgs" /> instance containing the event data.</param>
    Private Sub dgKeywordOptions_CellContentClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgKeywordOptions.CellContentClick
        ' Committing right away makes a checkbox click raise CellValueChanged at once, instead of
        ' waiting until the cell loses focus.
        dgKeywordOptions.CommitEdit(DataGridViewDataErrorContexts.Commit)
    End Sub


    ''' <summary>
    ''' Handle conditional editing of the barcode and voice command rows
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="System.Windows.Forms.DataGridViewCellEventArgs" /> instance containing the event data.</param>
    Private Sub dgKeywordOptions_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgKeywordOptions.CellValueChanged
        'barcode and voice command cannot both be checked for the same keyword
        If e.RowIndex < 0 Or e.ColumnIndex < 0 Then
            Return
        End If
        ' Barcode (row 0) and Voice Command (row 1) exclude each other for a keyword. When the
        ' cell just checked has its partner in the same column also checked, the partner is
        ' cleared.
        If e.RowIndex = 0 AndAlso dgKeywordOptions.Rows(e.RowIndex).Cells(e.ColumnIndex).Value AndAlso dgKeywordOptions.Rows(1).Cells(e.ColumnIndex).Value Then
            dgKeywordOptions.Rows(1).Cells(e.ColumnIndex).Value = False
        ElseIf e.RowIndex = 1 AndAlso dgKeywordOptions.Rows(e.RowIndex).Cells(e.ColumnIndex).Value AndAlso dgKeywordOptions.Rows(0).Cells(e.ColumnIndex).Value Then
            dgKeywordOptions.Rows(0).Cells(e.ColumnIndex).Value = False
        End If

        'update rules according to current setup, then lock the rows of missing capabilities again
        If e.RowIndex < 2 Then
            ' Changes to the Barcode or Voice Command rows rerun the Keyword Options tab logic.
            ' That applies the option rules again and then disables the rows for capabilities the
            ' device lacks.
            TabControlMain_SelectedIndexChanged(TabControlMain, EventArgs.Empty)
        End If
    End Sub

#End Region

    Private Sub TabControlMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TabControlMain.SelectedIndexChanged
        ' On the Keywords tab, row 0 is frozen so it stays in view when the grid scrolls, provided
        ' the grid has any rows.
        If TabControlMain.SelectedTab.Equals(tpKeywords) Then
            If dgKeywords.Rows.Count <= 0 Then
                Return
            End If
            dgKeywords.Rows(0).Frozen = True
            Return
        End If

        If TabControlMain.SelectedTab.Equals(tpKeywordOptions) Then
            ' ApplyKeywordOptionRules runs before the capability filters below, so cells for
            ' unsupported capabilities end up disabled whatever the rules set.
            If gbKeywordOptions.Enabled Then
                ApplyKeywordOptionRules()
            End If
            If Not gbKeywordOptions.Enabled Then
                Return
            End If
            ' Each filter takes the row of its capability (Barcode 0, Voice Command 1,
            ' Mandatory 2) and skips column 0, so only that row's keyword checkbox cells are
            ' disabled, never the descriptions.
            If Not dpmCapabilities.KeywordBarcodeScan Then
                For Each checkCell As DataGridViewCheckBoxCell In From row As DataGridViewRow In dgKeywordOptions.Rows _
                                                                  From cell As DataGridViewCell In row.Cells _
                                                                  Where row.Index = 0 AndAlso cell.ColumnIndex > 0 _
                                                                  Select cell
                    SetCellEnabled(checkCell, False)
                Next
            End If
            If Not dpmCapabilities.KeywordVoiceCommand Then
                For Each checkCell As DataGridViewCheckBoxCell In From row As DataGridViewRow In dgKeywordOptions.Rows _
                                                                  From cell As DataGridViewCell In row.Cells _
                                                                  Where row.Index = 1 AndAlso cell.ColumnIndex > 0 _
                                                                  Select cell
                    SetCellEnabled(checkCell, False)
                Next
                ' Without voice command support, the voice command type selector is disabled along
                ' with its row.
                cmbVoiceCommandType.Enabled = False
            End If
            If Not dpmCapabilities.KeywordMandatory Then
                For Each checkCell As DataGridViewCheckBoxCell In From row As DataGridViewRow In dgKeywordOptions.Rows _
                                                                  From cell As DataGridViewCell In row.Cells _
                                                                  Where row.Index = 2 AndAlso cell.ColumnIndex > 0 _
                                                                  Select cell
                    SetCellEnabled(checkCell, False)
                Next
            End If
            Return
        End If
    End Sub

    Private Sub rbClassicDSS_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbClassicDSS.CheckedChanged
        ' The recording format can be chosen only in DSS Pro mode. Classic mode forces the item
        ' whose text is "DSS", or no selection if there is no such item.
        cmbRecFormat.Enabled = rbDSSpro.Checked
        If rbClassicDSS.Checked Then
            cmbRecFormat.SelectedItem = cmbRecFormat.Items.Cast(Of Object)().Where(Function(x) x IsNot Nothing AndAlso x.ToString = "DSS").FirstOrDefault()
        End If
        ' Encryption settings are enabled only outside classic mode, and only when the device
        ' reports the Encryption capability.
        gbDSSEncryption.Enabled = Not rbClassicDSS.Checked AndAlso dpmCapabilities.Encryption
    End Sub

    Private Sub rbPrefixUserDefined_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbPrefixUserDefined.CheckedChanged
        ' Each of these radio handlers enables its related input only while its radio button is
        ' checked.
        txtPrefix.Enabled = rbPrefixUserDefined.Checked
    End Sub

    Private Sub rbStartNewSequence_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbStartNewSequence.CheckedChanged
        numNewSequence.Enabled = rbStartNewSequence.Checked
    End Sub

    Private Sub rbFilesWithAuthorName_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbFilesWithAuthorName.CheckedChanged
        txtKeyword1Match.Enabled = rbFilesWithAuthorName.Checked
    End Sub

    Private Sub rbPinAfterInactivity_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbPinAfterInactivity.CheckedChanged
        numInactivityPeriod.Enabled = rbPinAfterInactivity.Checked
    End Sub

    Private Sub rbAdvancedDisplay_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbAdvancedDisplay.CheckedChanged
        ' The display info group appears only for the three is8000Series device types with the
        ' advanced display option selected.
        gbDisplayInfo.Visible = is8000Series AndAlso rbAdvancedDisplay.Checked
    End Sub


    ''' <summary>
    ''' Handles the CheckedChanged event of the chkClearPin control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="System.EventArgs" /> instance containing the event data.</param>
    Private Sub chkClearPin_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkClearPin.CheckedChanged
        ' Checking Clear PIN empties both PIN boxes and locks them, so a PIN cannot be entered
        ' while the PIN is set to be cleared.
        If chkClearPin.Checked Then
            txtPIN.Text = String.Empty
            txtPinConfirm.Text = String.Empty
        End If
        txtPIN.Enabled = Not chkClearPin.Checked
        txtPinConfirm.Enabled = Not chkClearPin.Checked
    End Sub

    ''' <summary>
    ''' Handles the CheckedChanged event of the chkClearEncryption control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="System.EventArgs" /> instance containing the event data.</param>
    Private Sub chkClearEncryption_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkClearEncryption.CheckedChanged
        ' Checking Clear Encryption empties the password box and locks it while the option stays
        ' checked.
        If chkClearEncryption.Checked Then
            txtEncryptionPassword.Text = String.Empty
        End If
        txtEncryptionPassword.Enabled = Not chkClearEncryption.Checked
    End Sub

    Private Sub txtPIN_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPIN.KeyPress,
                                                                                                                       txtPinConfirm.KeyPress
        ' Backspace is let through so digits can still be deleted. Every other non-digit key press
        ' is marked handled and never reaches the box.
        If e.KeyChar = Convert.ToChar(Keys.Back) Then
            Return
        End If
        If Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbSwitchType_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbSwitchType.SelectedIndexChanged
        If Not is8000Series Then
            Return
        End If
        ' Index 1 disables the three record-standby selectors and their label. Any other index,
        ' including -1 for no selection, enables them. Devices outside is8000Series are left
        ' untouched.
        Dim manual As Boolean = cmbSwitchType.SelectedIndex <> 1
        lblRecordStandby.Enabled = manual
        cmbSmart1RecordStandby.Enabled = manual
        cmbSmart2RecordStandby.Enabled = manual
        cmbSmart3RecordStandby.Enabled = manual
    End Sub

    Private Sub TimerReadyCheck_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles TimerReadyCheck.Tick
        ' The timer is switched off first so the check runs only once. If the ready event has not
        ' set isReady by then, the form reports the device as missing and closes.
        TimerReadyCheck.Enabled = False
        If Not isReady Then
            MessageBox.Show("DPM Device is not connected", "DPM Configuration", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Close()
        End If
    End Sub

    ''' <summary>
    ''' Handles the Tick event of the TimerClose control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="EventArgs" /> instance containing the event data.</param>
    Private Sub TimerClose_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles TimerClose.Tick
        Close()
    End Sub

    ''' <summary>
    ''' Handles the TextChanged event of the textboxes control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="EventArgs" /> instance containing the event data.</param>
    Private Sub textbox_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtPrefix.TextChanged,
                                                                                          txtKeyword1Match.TextChanged
        ' sender is used late-bound as a text box. The caret position is measured before any
        ' characters are stripped.
        Dim caretPosition As Integer = sender.SelectionStart
        If sender.Text.Length > 0 AndAlso caretPosition > 0 Then
            ' If the character just before the caret fails ValidateInput, the caret is moved back
            ' one place to account for its removal. For example, in "AB#C" with the caret at 3, a
            ' rejected "#" moves the caret to 2.
            If Not ValidateInput(sender.Text.Substring(caretPosition - 1, 1)) Then
                caretPosition -= 1
            End If
        End If

        sender.Text = StripInvalidCharacter(sender.Text)
        ' The caret is clamped to the new text length, because stripping may have made the text
        ' shorter than the saved position.
        sender.SelectionStart = If(caretPosition > sender.Text.Length, sender.Text.Length, caretPosition)
    End Sub
End Class
