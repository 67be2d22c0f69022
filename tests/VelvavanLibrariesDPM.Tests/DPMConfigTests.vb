Imports DPMCONTROLLib
Imports Velvavan.Libraries.DPM

''' <summary>
''' The DPM configuration dialog against a DS 8000 simulated by the stand-in.
''' </summary>
Public Class DPMConfigTests

    ''' <summary>
    ''' Opens the dialog as DpmController.ConfigureDPM does, for the connected recorder, runs drive
    ''' once it shows the recorder and closes it if drive left it open. Returns the texts of the
    ''' message boxes shown. A PUK prompt is answered with input, a file dialog with fileName.
    ''' </summary>
    Private Function Configure(ByVal drive As Action(Of DPMConfig), Optional ByVal fileName As String = Nothing, Optional ByVal input As String = Nothing) As List(Of String)
        ' The device type is read from the first device the control reports, which the test takes
        ' to be the simulated recorder created by the caller; the dialog's constructor needs this
        ' type.
        Dim deviceType As dpmDeviceType = New DPMControlClass().DPMDevice(0).DeviceType
        Dim driven As Boolean
        Using dlg As New Dialogs(Sub(frm)
                                     If TypeOf frm Is frmInputBox Then
                                         ' The PUK box has to refuse a letter before the answer is
                                         ' typed, so the prompt is known to accept digits only.
                                         Assert.False(Takes(Find(Of TextBox)(frm, "txtPassword"), "x"c))
                                         Find(Of TextBox)(frm, "txtPassword").Text = input
                                         Click(frm, "btnOK")
                                     ElseIf TypeOf frm Is DPMConfig Then
                                         ' WaitFor gives up after ten seconds. The trailing
                                         ' Visible check separates the two ways the wait can end:
                                         ' the MAC field was filled once the recorder loaded, or
                                         ' the dialog disappeared before that.
                                         Assert.True(WaitFor(Function() Find(Of TextBox)(frm, "txtMac").Text <> "" OrElse Not frm.Visible) AndAlso frm.Visible, "the dialog closed before it showed the recorder")
                                         ' Assertions that fail inside drive are caught by
                                         ' Dialogs.Answer, which closes the form. Dialogs.Dispose
                                         ' then throws them again, so they still fail the test.
                                         drive(DirectCast(frm, DPMConfig))
                                         driven = True
                                         ' drive may already have hidden the dialog, for example
                                         ' by clicking OK. The form is closed here only when it is
                                         ' still showing.
                                         If frm.Visible Then frm.Close()
                                     End If
                                 End Sub) With {.FileName = fileName}
            Using frm As New DPMConfig(Drawing.SystemIcons.Application, deviceType)
                ' ShowDialog blocks until the dialog closes. The Dialogs timer keeps ticking
                ' inside this modal loop, and that is what runs the answer lambda above.
                frm.ShowDialog()
            End Using
            ' Without this flag, a dialog that never became visible to the timer would let the
            ' test pass without running any of its checks.
            Assert.True(driven)
            ' The list is returned from inside the Using block. Dispose runs afterwards and can
            ' still throw a failure recorded while answering a form.
            Return dlg.Messages
        End Using
    End Function

    Private Shared Function Text(ByVal cfg As DPMConfig, ByVal name As String) As String
        ' Find searches nested containers and demands exactly one control with the name, so a
        ' misspelt or duplicated name fails here.
        Return Find(Of Control)(cfg, name).Text
    End Function

    Private Shared Function Checked(ByVal cfg As DPMConfig, ByVal name As String) As Boolean
        ' Checked is called late-bound through Object, so the same helper serves both check boxes
        ' and radio buttons.
        Return DirectCast(Find(Of Control)(cfg, name), Object).Checked
    End Function

    Private Shared Function Cell(ByVal cfg As DPMConfig, ByVal grid As String, ByVal row As Integer, ByVal col As Integer) As DataGridViewCell
        Return Find(Of DataGridView)(cfg, grid).Rows(row).Cells(col)
    End Function

    <Fact>
    Public Sub EveryTabShowsTheRecordersSettings()
        ' Each recorder.ini line below is checked against one tab of the dialog in the lambda that
        ' follows.
        Using rec As New Recorder("FirmwareVersion=2.10", "DeviceSettings.DeviceBeep=True", "DeviceSettings.RecordingProfile.2.RecordingMode=8",
                                  "DeviceSettings.KeywordDisplayAreaStrings.1=1", "DeviceSettings.DownloadFilter=3", "DeviceSettings.Keyword1String=ANNA",
                                  "DeviceSettings.CueReviewSound=True", "DeviceSettings.KeywordUsageString.0=Author", "DeviceSettings.KeywordContentString.0.0=ANNA",
                                  "DeviceSettings.KeywordMandatory.1=True", "DeviceSettings.SmartButtonConfiguration.0.2=2", "DeviceSettings.LockTime=5")
            Dim messages As List(Of String) = Configure(
                Sub(cfg)
                    Assert.True(Checked(cfg, "chkDeviceBeep"))
                    ' Profile 2 sets mode 8, and the third combo (meeting) is the one expected to
                    ' read PCM mono, so recording profiles are numbered from 0. The three profiles
                    ' that are not set keep the DSS SP default.
                    Assert.Equal({"DSS SP", "DSS SP", "PCM mono", "DSS SP"}, {"cmbDictateRecFormat", "cmbSRRecFormat", "cmbMeetingRecFormat", "cmbPersonalRecFormat"}.Select(Function(c) Text(cfg, c)))
                    Assert.Equal("Author", Text(cfg, "cmbDisplayInfo1"))
                    Assert.True(Checked(cfg, "rbFilesWithAuthorName"))
                    Assert.Equal("ANNA", Text(cfg, "txtKeyword1Match"))
                    Assert.True(Checked(cfg, "chkAcousticFeedback"))
                    ' In dgKeywords, row 0 holds the keyword's usage string and row r holds its
                    ' content string r-1, with column c belonging to keyword c.
                    Assert.Equal({"Author", "ANNA"}, {Cell(cfg, "dgKeywords", 0, 0).Value, Cell(cfg, "dgKeywords", 1, 0).Value})
                    ' In dgKeywordOptions, row 0 is barcode scan, row 1 is voice command and row 2
                    ' is mandatory, and column c belongs to keyword c-1. So KeywordMandatory.1
                    ' appears at row 2, column 2.
                    Assert.Equal(True, Cell(cfg, "dgKeywordOptions", 2, 2).Value)
                    Assert.Equal("Set instruction", Text(cfg, "cmbSmart1Record"))
                    Assert.True(Checked(cfg, "rbPinAfterInactivity"))
                    Assert.Equal("5", Text(cfg, "numInactivityPeriod"))
                    ' The serial appears in the MAC field because the Recorder writes it as
                    ' MACAddress. The type 28 comes from its DeviceType line.
                    Assert.Equal({Recorder.Serial, "28", "2.10"}, {Text(cfg, "txtMac"), Text(cfg, "txtDeviceType"), Text(cfg, "txtFirmware")})
                End Sub)
            ' Loading the settings must not raise any message box.
            Assert.Empty(messages)
        End Using
    End Sub

    ''' <summary>
    ''' The recorder.ini gives no recording format: the recorder has its default one.
    ''' </summary>
    <Fact>
    Public Sub OkSavesAChange_WhichTheRecorderHoldsAndTheDialogShowsAgain()
        Using rec As New Recorder("DeviceSettings.DeviceBeep=True")
            Dim messages As List(Of String) = Configure(
                Sub(cfg)
                    Find(Of CheckBox)(cfg, "chkDeviceBeep").Checked = False
                    ' Index 0 of the smart-button combo is saved as value 1, as the check on
                    ' SmartButtonConfiguration.0.2 below shows.
                    Find(Of ComboBox)(cfg, "cmbSmart1Record").SelectedIndex = 0
                    Find(Of TabControl)(cfg, "TabControlMain").SelectedTab = Find(Of TabPage)(cfg, "tpKeywordOptions")
                    ' Row 2, column 1 is the mandatory option of keyword 0, which is saved as
                    ' KeywordMandatory.0.
                    Cell(cfg, "dgKeywordOptions", 2, 1).Value = True
                    Assert.True(cfg.Visible)
                    Click(cfg, "btnOK")
                    ' OK both saves the settings and hides the dialog.
                    Assert.False(cfg.Visible)
                End Sub)
            Assert.Equal({"Settings updated on DPM Device"}, messages)
            ' The values are read from recorder.ini directly, not from the dialog, so this checks
            ' what the recorder actually holds.
            Assert.Equal({"False", "1", "True"}, {"DeviceBeep", "SmartButtonConfiguration.0.2", "KeywordMandatory.0"}.Select(Function(k) rec.Setting("DeviceSettings." & k)))
            ' A second, fresh dialog on the same recorder has to show the saved values, which
            ' completes the round trip through recorder.ini.
            Configure(Sub(cfg)
                          Assert.False(Checked(cfg, "chkDeviceBeep"))
                          Assert.Equal("Set index", Text(cfg, "cmbSmart1Record"))
                          Assert.Equal(True, Cell(cfg, "dgKeywordOptions", 2, 1).Value)
                      End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub ExportWritesTheSettingsToAFile_ImportLoadsThemFromOne()
        Using rec As New Recorder("DeviceSettings.DeviceBeep=True")
            Dim ini As String = Path.Combine(rec.Root, "settings.ini")
            ' The export's save dialog is answered with the path given as fileName.
            Configure(Sub(cfg) Click(cfg, "btnExport"), ini)
            Assert.Contains("DeviceBeep=True", File.ReadAllLines(ini))

            ' The exported file is edited outside the dialog so that the import has a visible
            ' change to load.
            File.WriteAllLines(ini, File.ReadAllLines(ini).Select(Function(l) l.Replace("DeviceBeep=True", "DeviceBeep=False")))
            Dim messages As List(Of String) = Configure(
                Sub(cfg)
                    Click(cfg, "btnImport")
                    Assert.False(Checked(cfg, "chkDeviceBeep"))
                End Sub, ini)
            Assert.Equal({"Settings imported successfully"}, messages)
            ' The dialog was closed without OK, yet the recorder holds the imported value.
            ' Importing therefore writes to the recorder itself.
            Assert.Equal("False", rec.Setting("DeviceSettings.DeviceBeep"))
        End Using
    End Sub

    <Fact>
    Public Sub ResetRestoresTheRecordersDefaults()
        Using rec As New Recorder("DeviceSettings.DeviceBeep=True")
            Dim messages As List(Of String) = Configure(
                Sub(cfg)
                    ' Dialogs answers any confirmation box with Yes, so the reset goes ahead.
                    Click(cfg, "btnReset")
                    Assert.False(Checked(cfg, "chkDeviceBeep"))
                End Sub)
            ' Only the last message is checked, since other boxes may come before the success
            ' notice.
            Assert.Equal("The device has been successfully reset.", messages.Last())
            ' An empty string means the key is gone from recorder.ini, because Setting returns ""
            ' when a key is missing.
            Assert.Equal("", rec.Setting("DeviceSettings.DeviceBeep"))
        End Using
    End Sub

    <Fact>
    Public Sub PinTakesDigitsOnly_MustBeConfirmed_AndIsSetWithThePuk()
        Using rec As New Recorder("PUK=9999", "PIN=0000")
            Dim messages As List(Of String) = Configure(
                Sub(cfg)
                    ' The PIN box refuses a letter and takes a digit.
                    Assert.Equal({False, True}, {Takes(Find(Of TextBox)(cfg, "txtPIN"), "a"c), Takes(Find(Of TextBox)(cfg, "txtPIN"), "7"c)})
                    Find(Of TextBox)(cfg, "txtPIN").Text = "1234"
                    Find(Of TextBox)(cfg, "txtPinConfirm").Text = "1243"
                    ' The confirmation differs from the PIN, so OK shows a message and leaves the
                    ' recorder's PIN unchanged, as the next line checks.
                    Click(cfg, "btnOK")
                    Assert.Equal("0000", rec.Setting("PIN"))
                    Find(Of TextBox)(cfg, "txtPinConfirm").Text = "1234"
                    ' Now the two entries match. The PUK prompt that follows is answered with
                    ' input, and the new PIN is saved.
                    Click(cfg, "btnOK")
                End Sub, input:="9999")
            ' The messages arrive in order: the mismatch complaint from the first OK, then the
            ' confirmation from the second.
            Assert.Equal({"Pin code and confirmed pin code do not match", "Settings updated on DPM Device"}, messages)
            Assert.Equal("1234", rec.Setting("PIN"))
        End Using
    End Sub

    <Fact>
    Public Sub KeywordGridStripsInvalidCharacters_AndTakes15AtMost()
        Using rec As New Recorder("DeviceSettings.KeywordUsageString.0=Author")
            Configure(Sub(cfg)
                          ' Row 1, column 0 is the first content string of keyword 0. Assigning
                          ' the value from code is enough for the grid to strip the characters it
                          ' refuses, here the full stop and the exclamation mark.
                          Cell(cfg, "dgKeywords", 1, 0).Value = "Dr. Smith!"
                          Assert.Equal("Dr Smith", Cell(cfg, "dgKeywords", 1, 0).Value)
                          ' Every keyword column is limited to 15 characters of input.
                          Assert.All(Find(Of DataGridView)(cfg, "dgKeywords").Columns.Cast(Of DataGridViewTextBoxColumn)(), Sub(c) Assert.Equal(15, c.MaxInputLength))
                          Click(cfg, "btnOK")
                      End Sub)
            ' The cleaned text, not the typed text, reaches the recorder.
            Assert.Equal("Dr Smith", rec.Setting("DeviceSettings.KeywordContentString.0.0"))
        End Using
    End Sub

    <Fact>
    Public Sub KeywordOptions_ABarcodeKeywordIsSaved()
        Using rec As New Recorder()
            Configure(Sub(cfg)
                          Find(Of TabControl)(cfg, "TabControlMain").SelectedTab = Find(Of TabPage)(cfg, "tpKeywordOptions")
                          ' Row 0, column 1 is the barcode option of keyword 0.
                          Cell(cfg, "dgKeywordOptions", 0, 1).Value = True
                          Click(cfg, "btnOK")
                      End Sub)
            ' Only the option that was ticked is saved as True. The voice command option stays
            ' False.
            Assert.Equal({"True", "False"}, {rec.Setting("DeviceSettings.KeywordBarcodeScan.0"), rec.Setting("DeviceSettings.KeywordVoiceCommand.0")})
        End Using
        ' Only the row of the capability the recorder lacks is locked, also after a tick elsewhere.
        Using rec As New Recorder("DeviceCapacilities.KeywordVoiceCommand=False")
            Configure(Sub(cfg)
                          Find(Of TabControl)(cfg, "TabControlMain").SelectedTab = Find(Of TabPage)(cfg, "tpKeywordOptions")
                          ' Only row 1, voice command, is read-only, because the recorder reports
                          ' that capability as False.
                          Assert.Equal({False, True, False}, Enumerable.Range(0, 3).Select(Function(r) Cell(cfg, "dgKeywordOptions", r, 1).ReadOnly))
                          Cell(cfg, "dgKeywordOptions", 0, 1).Value = True
                          ' Ticking another row must not change which rows are locked.
                          Assert.Equal({False, True, False}, Enumerable.Range(0, 3).Select(Function(r) Cell(cfg, "dgKeywordOptions", r, 1).ReadOnly))
                      End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub ClosesWhenTheRecorderIsDisconnected()
        Using rec As New Recorder()
            Dim messages As List(Of String) = Configure(
                Sub(cfg)
                    ' Deleting the recorder's folder simulates unplugging it, and the dialog is
                    ' expected to close by itself.
                    Directory.Delete(rec.Folder, True)
                    Assert.True(WaitFor(Function() Not cfg.Visible))
                End Sub)
            Assert.Equal({"Device has been disconnected"}, messages)
        End Using
    End Sub

    ' Format, display-area and smart-button combos are preselected from the recorder's values.
    <Fact>
    Public Sub OkStraightAway_KeepsTheFormatDisplayAndSmartButtonValues()
        ' None of these values is changed in the dialog, so OK has to write them back exactly as
        ' the preselected combos hold them.
        Using rec As New Recorder("DeviceSettings.RecordingProfile.1.RecordingMode=9", "DeviceSettings.KeywordDisplayAreaStrings.4=7", "DeviceSettings.SmartButtonConfiguration.2.4=16")
            Dim messages As List(Of String) = Configure(Sub(cfg) Click(cfg, "btnOK"))
            Assert.Equal({"Settings updated on DPM Device"}, messages)
            Assert.Equal({"9", "7", "16"}, {"RecordingProfile.1.RecordingMode", "KeywordDisplayAreaStrings.4", "SmartButtonConfiguration.2.4"}.Select(Function(k) rec.Setting("DeviceSettings." & k)))
        End Using
    End Sub

    <Fact>
    Public Sub OkSavesTheLastValueOfEachKeyword()
        ' With three content strings there are rows 1 to 3. Row 3 of column 1 is therefore content
        ' string 2 of keyword 1, saved as KeywordContentString.1.2.
        Using rec As New Recorder("DeviceSettings.KeywordContentCount=3", "DeviceSettings.KeywordUsageString.1=Work Type")
            Configure(Sub(cfg)
                          Cell(cfg, "dgKeywords", 3, 1).Value = "Letter"
                          Click(cfg, "btnOK")
                      End Sub)
            Assert.Equal("Letter", rec.Setting("DeviceSettings.KeywordContentString.1.2"))
        End Using
    End Sub

    <Fact>
    Public Sub OpensForARecorderWithFewerThanFourKeywords()
        ' A usage count of 2 gives the keyword grid two columns instead of four, and column 1
        ' shows usage string 1.
        Using rec As New Recorder("DeviceSettings.KeywordUsageCount=2", "DeviceSettings.KeywordUsageString.1=Work Type")
            Configure(Sub(cfg)
                          Assert.Equal(2, Find(Of DataGridView)(cfg, "dgKeywords").Columns.Count)
                          Assert.Equal("Work Type", Cell(cfg, "dgKeywords", 0, 1).Value)
                      End Sub)
        End Using
    End Sub
End Class
