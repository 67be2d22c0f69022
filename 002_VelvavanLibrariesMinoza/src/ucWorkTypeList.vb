''' <summary>
''' User control that edits a device's work-type list through a list view. LoadSettings copies each
''' entry of a WorkTypeList into a MinozaWorktype stored in a ListViewItem's Tag. The add, modify,
''' delete, move and set-active handlers then change only the list view and those Tag objects.
''' SaveSettings blanks every slot of the same WorkTypeList and writes the rows back in display
''' order. LoadSettings has to run first, because _workTypeList and the item cap come only from it;
''' until then the cap is 0, so AddWorktype disables Add.
''' </summary>
Public Class ucWorktypeList

    Private _workTypeList As WorkTypeList
    ''' <summary>
    ''' Capacity taken from the loaded list; it bounds the Add button and the number of slots
    ''' SaveSettings blanks.
    ''' </summary>
    Private _maxNumberOfItems As UInt16 = 0
    ''' <summary>
    ''' Maps stored input-button default codes to display text; SaveSettings' Select Case turns
    ''' these same three strings back into InputButtonDefault values, so the texts must match in
    ''' both places.
    ''' </summary>
    Private _InitialValue As New Dictionary(Of Integer, String)

    Public Sub New()
        _InitialValue.Add(0, "Default")
        _InitialValue.Add(1, "Blank")
        _InitialValue.Add(2, "Last input value")

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        lvWorktypeList.Columns(0).Width = -2
    End Sub

    ''' <summary>
    ''' Keeps the list for SaveSettings, then builds one MinozaWorktype for each of the first
    ''' workTypeListEntry entries and adds each through AddWorktype, which also updates the Add
    ''' button.
    ''' </summary>
    Public Sub LoadSettings(ByVal workTypeList As WorkTypeList)
        _workTypeList = workTypeList
        _maxNumberOfItems = _workTypeList.maxWorkTypeList
        lblRegisterWorktypes.Text = String.Format("Register up to {0} Worktype IDs to upload to the device.", _maxNumberOfItems)
        chkPromptWorktype.Checked = _workTypeList.promptSetting = OnOffSetting.On

        Dim activeWorkTypeList As Integer
        ' An active number above the maximum becomes -1, which no loop index equals, so no row is
        ' marked active; for example, with a maximum of 10, an active value of 12 loads with no
        ' "(Active)" row.
        If _workTypeList.activeWorkTypeList <= _workTypeList.maxWorkTypeList Then
            activeWorkTypeList = _workTypeList.activeWorkTypeList
        Else
            activeWorkTypeList = -1
        End If

        lvWorktypeList.Items.Clear()
        For wt As Integer = 0 To _workTypeList.workTypeListEntry - 1
            Dim w As New MinozaWorktype
            w.isActive = (wt = activeWorkTypeList)
            w.ID = _workTypeList.workTypeNameList(wt)
            w.Barcode = _workTypeList.barcodeOptionList(wt)

            ' Slots with an empty label are skipped, and SaveSettings writes the kept items to
            ' consecutive slots from 0, so a gap before a used slot closes on the next save.
            For i As Integer = 0 To SystemInformationSinceVer3.WORKTYPE_LIST_OPTIONITEM_COUNT - 1
                If Not String.IsNullOrEmpty(_workTypeList.optionItemDataList(wt).labelList(i)) Then
                    w.Optionitems.Add(New OptionItem() With {
                        .isInput = _workTypeList.optionItemDataList(wt).inputList(i) = OnOffSetting.On,
                        .Label = _workTypeList.optionItemDataList(wt).labelList(i),
                        .DefaultValue = _workTypeList.optionItemDataList(wt).defaultList(i),
                        .InitialValue = _InitialValue(_workTypeList.optionItemDataList(wt).inputButtonDefaultList(i)),
                        .BeginPosition = _workTypeList.optionItemDataList(wt).barcordStartDigitsList(i),
                        .EndPosition = _workTypeList.optionItemDataList(wt).barcordStopDigitsList(i)})
                End If
            Next

            AddWorktype(w)
        Next
    End Sub

    ''' <summary>
    ''' Every slot up to the cap is blanked first, so rows deleted in the UI leave no old data
    ''' behind; rows are then written in display order, and a row's list position becomes its slot
    ''' number.
    ''' </summary>
    Public Sub SaveSettings()

        For wt As Integer = 0 To _maxNumberOfItems - 1
            _workTypeList.workTypeNameList(wt) = ""
            _workTypeList.barcodeOptionList(wt) = BarcodeOption.All
            For i As Integer = 0 To SystemInformationSinceVer3.WORKTYPE_LIST_OPTIONITEM_COUNT - 1
                _workTypeList.optionItemDataList(wt).inputList(i) = OnOffSetting.Off
                _workTypeList.optionItemDataList(wt).labelList(i) = ""
                _workTypeList.optionItemDataList(wt).defaultList(i) = ""
                _workTypeList.optionItemDataList(wt).inputButtonDefaultList(i) = InputButtonDefault.Default
                _workTypeList.optionItemDataList(wt).barcordStartDigitsList(i) = 0
                _workTypeList.optionItemDataList(wt).barcordStopDigitsList(i) = 0
            Next
        Next

        _workTypeList.promptSetting = CType(If(chkPromptWorktype.Checked, 1, 0), OnOffSetting)
        ' The Add button is disabled once the row count reaches the cap, so this count fits the
        ' slots blanked above.
        _workTypeList.workTypeListEntry = CType(lvWorktypeList.Items.Count, UInt16)
        _workTypeList.activeWorkTypeList = WorkTypeList.noActiveWorkTypeListNumber
        For w As Integer = 0 To lvWorktypeList.Items.Count - 1
            Dim wt As MinozaWorktype = lvWorktypeList.Items(w).Tag

            ' If no entry is active, activeWorkTypeList keeps noActiveWorkTypeListNumber.
            If wt.isActive Then
                ' w is the row's current display position, so moving rows also changes the stored
                ' active number.
                _workTypeList.activeWorkTypeList = w
            End If
            _workTypeList.workTypeNameList(w) = wt.ID
            _workTypeList.barcodeOptionList(w) = wt.Barcode

            For i As Integer = 0 To wt.Optionitems.Count - 1
                Dim buttonDefault As InputButtonDefault

                ' Turns the display text that _InitialValue produced on load back into the enum
                ' value.
                Select Case wt.Optionitems(i).InitialValue
                    Case "Default"
                        buttonDefault = InputButtonDefault.Default
                    Case "Blank"
                        buttonDefault = InputButtonDefault.Blank
                    Case "Last input value"
                        buttonDefault = InputButtonDefault.Prev
                End Select
                _workTypeList.optionItemDataList(w).inputList(i) = CType(If(wt.Optionitems(i).isInput, 1, 0), Minoza.OnOffSetting)
                _workTypeList.optionItemDataList(w).labelList(i) = wt.Optionitems(i).Label
                _workTypeList.optionItemDataList(w).defaultList(i) = wt.Optionitems(i).DefaultValue
                _workTypeList.optionItemDataList(w).inputButtonDefaultList(i) = buttonDefault
                ' Convert.ToByte throws OverflowException for a position outside 0 to 255.
                _workTypeList.optionItemDataList(w).barcordStartDigitsList(i) = Convert.ToByte(wt.Optionitems(i).BeginPosition)
                _workTypeList.optionItemDataList(w).barcordStopDigitsList(i) = Convert.ToByte(wt.Optionitems(i).EndPosition)
            Next
        Next
    End Sub

    Public Sub AddWorktype(ByVal wt As MinozaWorktype)
        ' "(Active)" exists only in the row text; SaveSettings reads the MinozaWorktype in Tag,
        ' not the text.
        Dim lvi As ListViewItem = lvWorktypeList.Items.Add(If(wt.isActive, wt.ID & " (Active)", wt.ID))
        lvi.Tag = wt
        ' For example, with a cap of 5, Add is disabled once the fifth row is added.
        btnAdd.Enabled = lvWorktypeList.Items.Count < _maxNumberOfItems
    End Sub

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Passes the upper-cased IDs of every existing row as names in use, and True, so
        ' EditWorkType appends the new work type only if the dialog returns OK.
        EditWorkType(New MinozaWorktype, (From lvi In lvWorktypeList.Items.Cast(Of Object)() Select lvi = DirectCast(lvi, ListViewItem) Select CType(lvi.Tag, MinozaWorktype).ID.ToUpper).ToList, True)
    End Sub

    Private Sub btnModify_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnModify.Click
        If lvWorktypeList.SelectedItems.Count > 0 Then
            Dim wt As MinozaWorktype = CType(lvWorktypeList.SelectedItems(0).Tag, MinozaWorktype)

            ' Leaves the selected row's own ID out of the names in use, so keeping the same ID is
            ' not treated as a clash.
            EditWorkType(wt, (From lvi In lvWorktypeList.Items.Cast(Of Object)() Select lvi = DirectCast(lvi, ListViewItem) Where lvi.Index <> lvWorktypeList.SelectedItems(0).Index Select CType(lvi.Tag, MinozaWorktype).ID.ToUpper).ToList, False)
            ' Rebuilds the row text from wt so a changed ID shows, keeping the "(Active)" suffix
            ' when the row is active.
            lvWorktypeList.SelectedItems(0).Text = If(wt.isActive, wt.ID & " (Active)", wt.ID)
        End If
    End Sub

    ''' <summary>
    ''' Fills the dialog from wt and writes back into wt only on OK, replacing all its option items;
    ''' a new work type reaches the list only when isAdd is set and OK was pressed, so cancelling an
    ''' add discards it.
    ''' </summary>
    Private Sub EditWorkType(ByVal wt As MinozaWorktype, ByVal WorkTypeNamesInUse As List(Of String), ByVal isAdd As Boolean)
        Using frm As New frmMinozaAddWorktype(WorkTypeNamesInUse)
            frm.txtWorktypeID.Text = wt.ID
            ' A barcode value other than All or Individual, such as UnSupport, leaves the radio
            ' buttons as the dialog set them.
            If wt.Barcode = BarcodeOption.All Then
                frm.rbBatchScanning.Checked = True
            ElseIf wt.Barcode = BarcodeOption.Individual Then
                frm.rbIndividualScanning.Checked = True
            End If

            For Each Item As OptionItem In wt.Optionitems
                Dim lvi As ListViewItem = frm.lvOptionItems.Items.Add(Item.Label)
                ' Subitem order is default value, initial value, begin position, end position; the
                ' OK branch reads them back by index, with SubItems(0) holding the label.
                lvi.SubItems.AddRange(New String() {Item.DefaultValue, Item.InitialValue, Item.BeginPosition.ToString, Item.EndPosition.ToString})
                lvi.Checked = Item.isInput
            Next

            If frm.ShowDialog(Me.Parent) = Windows.Forms.DialogResult.OK Then
                wt.ID = frm.txtWorktypeID.Text
                ' Individual checked gives 1 (Individual), otherwise 0 (All), matching the
                ' BarcodeOption values.
                wt.Barcode = CType(If(frm.rbIndividualScanning.Checked, 1, 0), BarcodeOption)

                wt.Optionitems.Clear()
                For Each lvi As ListViewItem In frm.lvOptionItems.Items
                    ' Convert.ToInt16 throws FormatException if a position cell holds non-numeric
                    ' text.
                    wt.Optionitems.Add(New OptionItem() With {
                                                              .isInput = lvi.Checked,
                                                              .Label = lvi.SubItems(0).Text,
                                                              .DefaultValue = lvi.SubItems(1).Text,
                                                              .InitialValue = lvi.SubItems(2).Text,
                                                              .BeginPosition = Convert.ToInt16(lvi.SubItems(3).Text),
                                                              .EndPosition = Convert.ToInt16(lvi.SubItems(4).Text)})
                Next

                If isAdd Then
                    AddWorktype(wt)
                End If
            End If
        End Using
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If lvWorktypeList.SelectedItems.Count > 0 Then
            ' Remembers the position so the selection moves to the row that took its place;
            ' deleting index 4 of 5 rows leaves 4 rows, so the index clamps to 3, and an emptied
            ' list gives -1, so nothing is selected.
            Dim deletedIndex As Integer = lvWorktypeList.SelectedItems(0).Index
            lvWorktypeList.Items.Remove(lvWorktypeList.SelectedItems(0))
            btnAdd.Enabled = lvWorktypeList.Items.Count < _maxNumberOfItems

            lvWorktypeList.Focus()

            If deletedIndex > lvWorktypeList.Items.Count - 1 Then
                deletedIndex = lvWorktypeList.Items.Count - 1
            End If

            If deletedIndex >= 0 Then
                lvWorktypeList.Items(deletedIndex).Selected = True
            End If
        End If
    End Sub

    Private Sub lvWorktypeList_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvWorktypeList.MouseDoubleClick
        btnModify.PerformClick()
    End Sub

    Private Sub btnMoveUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMoveUp.Click
        MoveListViewItem(True)
    End Sub

    Private Sub btnMoveDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMoveDown.Click
        MoveListViewItem(False)
    End Sub

    ''' <summary>
    ''' Moves the selected row one place by removing it and inserting it at the neighbouring index;
    ''' nothing happens with fewer than two rows.
    ''' </summary>
    Private Sub MoveListViewItem(ByVal moveUp As Boolean)
        lvWorktypeList.Focus()
        If lvWorktypeList.SelectedItems.Count > 0 Then
            If lvWorktypeList.Items.Count > 1 Then
                Try
                    With lvWorktypeList
                        Dim PrevIndex, NewIndex As Integer
                        PrevIndex = .SelectedItems.Item(0).Index
                        ' The first row cannot move up and the last row cannot move down.
                        If (moveUp AndAlso PrevIndex = 0) OrElse (Not moveUp AndAlso PrevIndex = .Items.Count - 1) Then Return
                        NewIndex = If(moveUp, PrevIndex - 1, PrevIndex + 1)
                        Dim selItem As ListViewItem = .Items.Item(PrevIndex)
                        .Items.Remove(selItem)
                        .Items.Insert(NewIndex, selItem)
                        ' After the insert, PrevIndex holds the row that was passed over; for
                        ' example, moving index 2 up puts the former index-1 row at 2, which is
                        ' deselected, while the moved row at 1 is selected.
                        .Items.Item(PrevIndex).Selected = False
                        .Items.Item(NewIndex).Selected = True
                        .Refresh()
                    End With
                Catch
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears the flag on every row before marking the selected one, so at most one row is active
    ''' afterwards.
    ''' </summary>
    Private Sub btnSetActive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetActive.Click
        If lvWorktypeList.SelectedItems.Count > 0 Then
            Dim Index As Integer = lvWorktypeList.SelectedItems(0).Index

            For Each Item As ListViewItem In lvWorktypeList.Items
                ' Resetting the text to the bare ID strips any earlier "(Active)" suffix.
                Item.Text = CType(Item.Tag, MinozaWorktype).ID
                CType(Item.Tag, MinozaWorktype).isActive = False
            Next Item

            ' Index was read before the loop; the text is now the bare ID, so appending adds
            ' exactly one suffix.
            lvWorktypeList.Items(Index).Text = lvWorktypeList.Items(Index).Text & " (Active)"
            CType(lvWorktypeList.Items(Index).Tag, MinozaWorktype).isActive = True
            lvWorktypeList.Refresh()
            lvWorktypeList.Focus()

        End If
    End Sub
End Class
