Imports Velvavan.Libraries.Minoza
Imports Velvavan.Libraries.Minoza.StorageDevice

''' <summary>
''' xUnit creates one instance per test, giving each test its own Recorder and controller.
''' </summary>
Public Class MinozaLibraryTests
    Implements IDisposable

    Private ReadOnly _rec As New Recorder()
    Private _controller As DeviceController

    Public Sub Dispose() Implements IDisposable.Dispose
        ReleaseController()
        _rec.Dispose()
    End Sub

    Private Sub ReleaseController()
        Try
            ' Disposing the controller fails on the simulated recorder's managed objects, so the
            ' exception is swallowed here and in RecorderClock.
            If _controller IsNot Nothing Then _controller.Dispose()
        Catch ex As ArgumentException
            ' Marshal.ReleaseComObject refuses the stand-in's managed objects under Mono.
        End Try
    End Sub

    ''' <summary>
    ''' The simulated recorder as the library finds it, in a fresh DeviceController (a restart).
    ''' </summary>
    Private Function Connect() As Device
        ' The previous controller is released first, so every Connect reads the recorder anew, as
        ' after a restart.
        ReleaseController()
        _controller = DeviceController.GetInstance()
        Dim devices() As Device = Nothing
        _controller.GetDeviceList(devices)
        ' Single fails unless exactly one device is found.
        Return devices.Single()
    End Function

    Private Function LoadSettings() As MinozaSettings
        Dim settings As New MinozaSettings
        ' The load must succeed, so every test that uses LoadSettings starts from real recorder
        ' values.
        Assert.Equal(ResultCode.Success, settings.LoadFromDevice(Connect()))
        Return settings
    End Function

    <Fact>
    Public Sub Config_SavedAndLoadedBack()
        ' Every property gets a value other than its default, so a setting that was not saved
        ' cannot pass by accident.
        Dim config As New Config With {.AutomaticOffload = True, .DownloadPath = "dl", .SchedulePath = "sch", .IsSyncTime = True,
                                       .IsSelectFiles = True, .DeleteAfterDownload = True, .IgnoreDriveLetter = "E:", .ConversionFormat = AudioFormats.PCM_16x16}
        config.Save()
        Dim loaded As New Config
        loaded.Load()
        ' The values are compared as strings, so Booleans, strings and the enum fit into one
        ' array.
        Assert.Equal({"True", "dl", "sch", "True", "True", "True", "E:", "PCM_16x16"},
                     {loaded.AutomaticOffload.ToString(), loaded.DownloadPath, loaded.SchedulePath, loaded.IsSyncTime.ToString(),
                      loaded.IsSelectFiles.ToString(), loaded.DeleteAfterDownload.ToString(), loaded.IgnoreDriveLetter, loaded.ConversionFormat.ToString()})
    End Sub

    <Fact>
    Public Sub StorageDevice_ReadsFileMetadataAndSavesAsWav()
        ' The length argument is in seconds: 2 reads back below as a recording time of 2000,
        ' milliseconds.
        Dim fileName As String = _rec.AddRecording(_rec.Internal, "DS1.ds2", 2, "AuthorID=ANNA", "WorkTypeID=LETTER", "JobNumber=42",
                                                   "PriorityStatus=1", "StatusWord=4", "OptionItemName1=PATIENT", "OptionItemID1=1234")
        Dim storage As StorageDevice = Connect().storageDev
        ' FdInitialize has to succeed before a file can be selected.
        Assert.Equal(FileDownloadSDKResult.FD_S_OK, storage.FdInitialize())
        Dim handle As UInteger
        ' FdSelectFile hands back the handle that every following metadata call uses.
        Assert.Equal(FileDownloadSDKResult.FD_S_OK, storage.FdSelectFile(handle, fileName))
        Dim author As String = "", workType As String = "", job As UInteger, length As UInteger
        Dim status As StatusWord, options() As DssOptionItem = Nothing
        storage.FdDssGetAuthorID(handle, author)
        storage.FdDssGetWorkTypeID(handle, workType)
        storage.FdDssGetJobNumber(handle, job)
        storage.FdDssGetRecTimeLength(handle, length)
        storage.FdDssGetStatusWord(handle, status)
        storage.FdDssGetOptionItems(handle, options)
        ' The StatusWord=4 line reads back as StatusWord.Finished.
        Assert.Equal(("ANNA", "LETTER", 42UI, 2000UI, StatusWord.Finished), (author, workType, job, length, status))
        ' Option item 1 from the recording lines is element 0 of the returned array.
        Assert.Equal(("PATIENT", "1234"), (options(0).name, options(0).id))

        Dim target As String = Path.Combine(_rec.DataPath, "DS1.wav")
        Assert.Equal(FileDownloadSDKResult.FD_S_OK, storage.SaveAsWavFile(handle, target, "", CUInt(AudioFormats.PCM_8x16), 1UI))
        Assert.Equal(Tuple.Create(8000, 16), Recorder.WavFormat(target))
        ' A second save to the same target must fail, so an existing WAV is not overwritten.
        Assert.NotEqual(FileDownloadSDKResult.FD_S_OK, storage.SaveAsWavFile(handle, target, "", CUInt(AudioFormats.PCM_8x16), 1UI))
    End Sub

    <Fact>
    Public Sub MinozaSettings_ExportImportAndWriteToTheRecorder()
        Dim settings As MinozaSettings = LoadSettings()
        Assert.Equal("DS-7000", settings.modelName)
        Assert.True(settings.is7000Series)
        Dim exported As String = Path.Combine(_rec.DataPath, "settings.xml")
        settings.basicGeneralSet.beepEnableSetting = OnOffSetting.On
        settings.dvrInfo.jobNumber = 77
        ' The settings are changed only in memory and then exported to XML, not written to the
        ' recorder.
        settings.SaveToFile(exported)

        Dim other As MinozaSettings = LoadSettings()
        ' A fresh load still shows beep off, which proves the export left the recorder unchanged.
        Assert.Equal(OnOffSetting.Off, other.basicGeneralSet.beepEnableSetting)
        other.ImportSettingsFromFile(exported)
        Assert.Equal(OnOffSetting.On, other.basicGeneralSet.beepEnableSetting)
        ' SaveToDevice is what writes the imported values to the recorder.
        Assert.Equal(ResultCode.Success, other.SaveToDevice())

        Dim afterRestart As MinozaSettings = LoadSettings()
        Assert.Equal(OnOffSetting.On, afterRestart.basicGeneralSet.beepEnableSetting)
        ' The job number changed before the export also survives the import, the save and the
        ' reconnect.
        Assert.Equal(77UI, afterRestart.dvrInfo.jobNumber)
    End Sub

    ''' <summary>
    ''' Shows frmMinozaConfig on the settings, runs change on it, and presses OK.
    ''' </summary>
    Private Function Configure(ByVal settings As MinozaSettings, ByVal change As Action(Of frmMinozaConfig)) As DialogResult
        Using frm As New frmMinozaConfig(settings)
            ' The handler is set up before ShowDialog, which blocks until the form closes. It
            ' makes the change and presses OK inside the modal loop.
            WhenShown(Of frmMinozaConfig)(Sub(f)
                                               change(f)
                                               Click(f, "btnOK")
                                           End Sub)
            Return frm.ShowDialog()
        End Using
    End Function

    Private Shared Sub SelectTab(ByVal frm As frmMinozaConfig, ByVal page As String)
        Find(Of TabControl)(frm, "TabControlMain").SelectedTab = Find(Of TabPage)(frm, page)
    End Sub

    <Fact>
    Public Sub frmMinozaConfig_OKCarriesAChangedValueIntoTheSettings()
        Dim settings As MinozaSettings = LoadSettings()
        Assert.Equal(DialogResult.OK, Configure(settings, Sub(f)
                                                              ' The recorder starts with beep off, and the radio
                                                              ' buttons have to show that before anything is
                                                              ' changed.
                                                              Assert.True(Find(Of RadioButton)(f, "rbBeepOff").Checked)
                                                              Find(Of RadioButton)(f, "rbBeepOn").Checked = True
                                                              ' Ticking chkDisableErase turns into a denied
                                                              ' file-delete permission. The menu permission, left
                                                              ' alone, has to stay Allowed.
                                                              Find(Of CheckBox)(f, "chkDisableErase").Checked = True
                                                          End Sub))
        Assert.Equal(OnOffSetting.On, settings.basicGeneralSet.beepEnableSetting)
        Assert.Equal(EditFlag.Denied, settings.advanceGeneralData.fileDeletePermissionSetting)
        Assert.Equal(EditFlag.Allowed, settings.advanceGeneralData.menuSetPermissionSetting)
    End Sub

    <Fact>
    Public Sub frmMinozaConfig_AddAuthorAndWorktypeWithOptionItem_AnEmptyAuthorIDIsNotConfirmed()
        Dim settings As MinozaSettings = LoadSettings()
        Dim emptyID As DialogResult
        Configure(settings, Sub(f)
                                SelectTab(f, "tpAuthorList")
                                WhenShown(Of frmMinozaAddAuthor)(Sub(a)
                                                                     Click(a, "btnOK")
                                                                     ' OK with an empty author ID leaves DialogResult at
                                                                     ' None, so the dialog stays open for the second
                                                                     ' attempt.
                                                                     emptyID = a.DialogResult
                                                                     Find(Of TextBox)(a, "txtAuthorID").Text = "bob"
                                                                     Click(a, "btnOK")
                                                                 End Sub)
                                ' The add button sits inside the author list user control, so it
                                ' is looked up there. The add dialog runs as a nested modal form.
                                Click(Find(Of UserControl)(f, "UcAuthorList"), "btnAdd")
                                SelectTab(f, "tpWorkTypeList")
                                WhenShown(Of frmMinozaAddWorktype)(Sub(w)
                                                                       Find(Of TextBox)(w, "txtWorktypeID").Text = "memo"
                                                                       ' The option item dialog opens from inside the
                                                                       ' worktype dialog, so its handler is set up within
                                                                       ' the worktype handler.
                                                                       WhenShown(Of frmMinozaOptionItem)(Sub(o)
                                                                                                             Find(Of TextBox)(o, "txtLabel").Text = "patient"
                                                                                                             Click(o, "btnOK")
                                                                                                         End Sub)
                                                                       Click(w, "btnAdd")
                                                                       Click(w, "btnOK")
                                                                   End Sub)
                                Click(Find(Of UserControl)(f, "UcWorktypeList"), "btnAdd")
                            End Sub)
        Assert.Equal(DialogResult.None, emptyID)
        ' The ID typed in lower case is stored in upper case.
        Assert.Contains("BOB", settings.authorProfileList.authorIDList)
        Dim index As Integer = Array.IndexOf(settings.workTypeList.workTypeNameList, "MEMO")
        ' The option label lands in the option list at the same index as its worktype, and is also
        ' upper-cased.
        Assert.Equal("PATIENT", settings.workTypeList.optionItemDataList(index).labelList(0))
    End Sub

    ''' <summary>
    ''' ANNA and LETTER are the active author and worktype; folder 1 has MEMO.
    ''' </summary>
    <Fact>
    Public Sub frmMinozaConfig_TheActiveAuthorIDIsTaken_TheActiveWorktypeDeleted_TheFolderWorktypeBlanked()
        ' Folder assignments count worktypes from 1: the value 2 names WorkTypeName.1, MEMO, and 0
        ' means no worktype.
        File.WriteAllLines(Path.Combine(_rec.Folder, "device.ini"), {"AuthorProfileList.NumOfAuthorProfileListEntry=1", "AuthorProfileList.AuthorID.0=ANNA",
                                                                     "WorktypeList.NumOfWorktypeListEntry=2", "WorktypeList.WorkTypeName.0=LETTER",
                                                                     "WorktypeList.WorkTypeName.1=MEMO", "FolderPropertyList3.AssignedWorkType.0=2"})
        Dim settings As MinozaSettings = LoadSettings()
        ' The splash message contains a CR LF pair, to check how line breaks survive the dialog.
        settings.advanceGeneralData.splashMessageStr = "Good" & Microsoft.VisualBasic.ControlChars.CrLf & "day"
        Dim told As String = Nothing
        Configure(settings, Sub(f)
                                SelectTab(f, "tpAuthorList")
                                WhenShown(Of frmMinozaAddAuthor)(Sub(a)
                                                                     Find(Of TextBox)(a, "txtAuthorID").Text = "anna"
                                                                     WhenMessageShown(Sub(box)
                                                                                          ' box.Text is the caption of the message box that
                                                                                          ' appears when the author ID already exists,
                                                                                          ' ignoring case.
                                                                                          told = box.Text
                                                                                          box.Close()
                                                                                          ' Closing the add dialog as well leaves the author
                                                                                          ' list with its single entry.
                                                                                          a.Close()
                                                                                      End Sub)
                                                                     Click(a, "btnOK")
                                                                 End Sub)
                                Click(Find(Of UserControl)(f, "UcAuthorList"), "btnAdd")
                                SelectTab(f, "tpWorkTypeList")
                                Find(Of ListView)(f, "lvWorktypeList").Items(0).Selected = True
                                ' The first worktype is the active one, so deleting it has to
                                ' clear the active worktype.
                                Click(Find(Of UserControl)(f, "UcWorktypeList"), "btnDelete")
                                SelectTab(f, "tpFolders")
                                ' Index 0 of the folder worktype combo stands for no worktype and
                                ' is saved as 0.
                                Find(Of ComboBox)(f, "cmbWorkType").SelectedIndex = 0
                            End Sub)
        Assert.Equal("Author Property", told)
        Assert.Equal({"ANNA"}, settings.authorProfileList.authorIDList)
        Assert.Equal(WorkTypeList.noActiveWorkTypeListNumber, settings.workTypeList.activeWorkTypeList)
        Assert.Equal(0, settings.folderPropertyList.assignedWorkTypeList(0))
        ' The line break comes back as Environment.NewLine, whatever pair was put in.
        Assert.Equal("Good" & Environment.NewLine & "day", settings.advanceGeneralData.splashMessageStr)
    End Sub

    <Fact>
    Public Sub frmMinozaConfig_FolderRenameReachesTheRecorder_PasswordAndPinDialogs()
        Dim settings As MinozaSettings = LoadSettings()
        Configure(settings, Sub(f)
                                SelectTab(f, "tpFolders")
                                Find(Of TextBox)(f, "txtFolderName").Text = "Letters"
                                WhenShown(Of frmMinozaEncryptionPassword)(Sub(p)
                                                                              Find(Of TextBox)(p, "txtPassword").Text = "secret1"
                                                                              Find(Of TextBox)(p, "txtConfirmPass").Text = "secret1"
                                                                              Click(p, "btnOK")
                                                                          End Sub)
                                ' This button opens the encryption password dialog, which the
                                ' handler above fills with matching entries.
                                Click(f, "btnNewPassword")
                                SelectTab(f, "tpSecurity")
                                ' The old PIN passed here is the one the recorder starts with. The
                                ' new PIN is what the checks below expect.
                                WhenShown(Of frmMinozaSecurityPin)(Sub(p) PinDialog(p, "1111", "2468"))
                                Click(f, "btnPinCode")
                            End Sub)
        ' The password is stored for folder 0, in the list whose name is spelt
        ' "encryptionPasswardList".
        Assert.Equal("secret1", settings.folderPropertyList.encryptionPasswardList(0))
        Assert.Equal(ResultCode.Success, settings.SaveToDevice())
        ' The rename is checked after SaveToDevice and a fresh load, so it must have reached the
        ' recorder.
        Assert.Equal("Letters", LoadSettings().folderPropertyList.folderNameList(0))
        Dim odi As ODIDevice = settings.device.storageDev.odiDev
        Assert.Equal(ResultCode.ResError, odi.systemInfo.system3Info.SetPinCode("1111", "1357"))
        ' The PIN dialog changed the recorder's PIN at once: the old PIN is refused now and the
        ' new one is accepted.
        Assert.Equal(ResultCode.Success, odi.systemInfo.system3Info.SetPinCode("2468", "1357"))
    End Sub

    Private Shared Sub PinDialog(ByVal p As frmMinozaSecurityPin, ByVal oldPin As String, ByVal newPin As String)
        Find(Of TextBox)(p, "txtOldPin").Text = oldPin
        Find(Of TextBox)(p, "txtNewPin").Text = newPin
        ' The confirmation is always filled with the new PIN, so these tests never exercise a
        ' mismatch.
        Find(Of TextBox)(p, "txtConfirmPin").Text = newPin
        Click(p, "btnOK")
    End Sub

    <Fact>
    Public Sub frmMinozaSecurityPin_TellsAMalformedOrWrongPin()
        Dim odi As ODIDevice = Connect().storageDev.odiDev
        ' A known PIN is set first, so a wrong old PIN can be told apart from a right one.
        odi.systemInfo.system3Info.SetPinCode("0000", "1234")
        Dim told As New List(Of String)
        Using frm As New frmMinozaSecurityPin(odi)
            ' The three cases are a new PIN containing a letter, a new PIN of only 3 digits, and
            ' an old PIN that does not match the recorder.
            For Each pins As String() In {New String() {"1234", "12a4"}, New String() {"1234", "123"}, New String() {"9999", "5678"}}
                Dim entered() As String = pins
                WhenShown(Of frmMinozaSecurityPin)(Sub(p)
                                                       WhenMessageShown(Sub(box)
                                                                            told.Add(box.Text)
                                                                            box.Close()
                                                                            ' Each complaint closes its message box and the PIN
                                                                            ' dialog, so ShowDialog returns without OK.
                                                                            p.Close()
                                                                        End Sub)
                                                       PinDialog(p, entered(0), entered(1))
                                                   End Sub)
                Assert.NotEqual(DialogResult.OK, frm.ShowDialog())
            Next
        End Using
        Assert.Equal({"Error", "Error", "Error"}, told)
        ' After the three refused attempts the recorder still has the PIN set at the start.
        Assert.Equal(ResultCode.Success, odi.systemInfo.system3Info.SetPinCode("1234", "4321"))
    End Sub

    <Fact>
    Public Sub ucButtons_SecondLoadDoesNotRepeatItems()
        Using buttons As New ucButtons()
            buttons.InitializeControl("DS-7000")
            Dim count As Integer = Find(Of ComboBox)(buttons, "cmbNewModeF1").Items.Count
            ' Running InitializeControl a second time must not add the items again.
            buttons.InitializeControl("DS-7000")
            Assert.Equal(count, Find(Of ComboBox)(buttons, "cmbNewModeF1").Items.Count)
            ' The stop-mode combos for F1 and F2 must offer the same number of items.
            Assert.Equal(Find(Of ComboBox)(buttons, "cmbStopModeF2").Items.Count, Find(Of ComboBox)(buttons, "cmbStopModeF1").Items.Count)
        End Using
    End Sub

    Private Function FileTable() As MinozaDataSet.ODIDataTable
        Dim table As New MinozaDataSet.ODIDataTable
        For Each name As String In {"A.dss", "B.dss", "C.dss"}
            Dim row As MinozaDataSet.ODIRow = table.NewODIRow()
            row.ObjectID = Guid.NewGuid()
            ' FileName holds the full path of a real recording on the recorder's internal storage.
            row.FileName = _rec.AddRecording(_rec.Internal, name, 0.1)
            row.AuthorID = "ANNA"
            row.FileType = "DSS"
            row.RecordingStartDate = Date.Now
            row.RecordingEndDate = Date.Now
            table.AddODIRow(row)
        Next
        Return table
    End Function

    <Fact>
    Public Sub frmSelectFiles_KeepsOnlyTheTickedRows()
        Dim table As MinozaDataSet.ODIDataTable = FileTable()
        Using frm As New frmSelectFiles With {.FileList = table}
            WhenShown(Of frmSelectFiles)(Sub(f)
                                             Dim grid As DataGridView = Find(Of DataGridView)(f, "dgDPMFiles")
                                             For Each row As DataGridViewRow In grid.Rows
                                                 ' Every row except B.dss is ticked.
                                                 row.Cells("selected").Value = Not CType(row.DataBoundItem, Data.DataRowView)("FileName").ToString().EndsWith("B.dss")
                                             Next
                                             Click(f, "btnDownload")
                                         End Sub)
            Assert.Equal(DialogResult.OK, frm.ShowDialog())
        End Using
        ' The form removes the unticked rows from the table it was given, and does so in place.
        Assert.Equal({"A.dss", "C.dss"}, table.Select(Function(r) Path.GetFileName(r.FileName)).OrderBy(Function(n) n))
    End Sub

    <Fact>
    Public Sub frmFileInfo_WritesTheEditedValuesIntoItsRow()
        Dim row As MinozaDataSet.ODIRow = FileTable()(0)
        Using frm As New frmFileInfo With {.odi = row}
            WhenShown(Of frmFileInfo)(Sub(f)
                                          Find(Of TextBox)(f, "txtFileName").Text = "RENAMED"
                                          Find(Of TextBox)(f, "txtAuthor").Text = "bob-1"
                                          ' The author and field values contain punctuation and
                                          ' lower-case letters, to see how they are cleaned.
                                          Find(Of TextBox)(f, "txtFieldValue1").Text = "a.b"
                                          Click(f, "btnOK")
                                      End Sub)
            Assert.Equal(DialogResult.OK, frm.ShowDialog())
        End Using
        ' A new name keeps the recording's folder and its .dss extension.
        Assert.Equal(Path.Combine(_rec.Internal, "RENAMED.dss"), row.FileName)
        ' The hyphen and the full stop are dropped and the letters upper-cased.
        Assert.Equal(("BOB1", "AB"), (row.AuthorID, row.Field1Value))
    End Sub
End Class
