''' <summary>
''' A dialog for entering a new work type ID and building an ordered list of up to ten option items
''' in a list view. The ID box removes characters that file names disallow and uppercases the rest,
''' and OK is refused while that ID is in the list passed to the constructor. Add and Modify both go
''' through EditOptionItem, which opens a child dialog and copies its fields back into a list view
''' row. The Add button is disabled whenever the list reaches the cap, and Delete and the move
''' buttons keep one row selected.
''' </summary>
Public Class frmMinozaAddWorktype

#Region " class-level variables "

    ''' <summary>
    ''' Names already taken by other work types, checked against the uppercased ID. List.Contains is
    ''' case-sensitive, so names stored here in lower case would not be caught.
    ''' </summary>
    Private _workTypeNamesInUse As List(Of String)

#End Region

#Region " constant "

    ''' <summary>
    ''' Cap on option rows, checked when the form is shown and after each add or delete.
    ''' </summary>
    Private Const MAXOPTIONITEMS As Integer = 10

#End Region

#Region " form constructor "

    Public Sub New(ByVal WorkTypeNamesInUse As List(Of String))

        InitializeComponent()
        Me._workTypeNamesInUse = WorkTypeNamesInUse
        ' A width of -2 makes the column size itself to its header text.
        Me.lvOptionItems.Columns(4).Width = -2
        If (Not Globals.AppIcon Is Nothing) Then
            Me.Icon = Globals.AppIcon
        End If

    End Sub

#End Region

#Region " form event handlers "

    Private Sub frmMinozaAddWorktype_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        'disable the add button if necessary
        Me.btnAdd.Enabled = (Me.lvOptionItems.Items.Count < MAXOPTIONITEMS)

    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click

        'do not allow dups
        If Me._workTypeNamesInUse.Contains(Me.txtWorktypeID.Text.ToUpper()) Then

            MessageBox.Show(Me, "This Worktype ID already exists.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Else

            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()

        End If

    End Sub

    Private Sub txtWorktypeID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWorktypeID.TextChanged

        ' Strips backslash, slash, colon, asterisk, question mark, double quote, angle brackets,
        ' pipe and dot.
        Dim replacer As New Text.RegularExpressions.Regex("[\\/:*?""<>|.]")
        Dim origLength As Integer = Me.txtWorktypeID.TextLength
        Dim curSel As Integer = Me.txtWorktypeID.SelectionStart
        ' Setting Text moves the caret to the start, which is why its position was saved
        ' beforehand.
        Me.txtWorktypeID.Text = replacer.Replace(Me.txtWorktypeID.Text, "").ToUpper()

        ' The caret moves back by the number of characters removed; for "ab:c" with the caret at
        ' 3, the text becomes "ABC" and the caret goes to 3 - 1 = 2.
        curSel -= (origLength - Me.txtWorktypeID.TextLength)

        Me.txtWorktypeID.SelectionStart = If((curSel < 0), 0, curSel)

        ' OK stays disabled while the ID is empty.
        Me.btnOK.Enabled = (Me.txtWorktypeID.TextLength > 0)

    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        ' Every existing label counts as taken for a new row.
        Dim namesInUse As List(Of String) = (From lvi As ListViewItem In Me.lvOptionItems.Items Select lvi.Text.ToUpper()).ToList()
        Dim lvItem As New ListViewItem("")

        With lvItem.SubItems

            ' Fills columns 1 to 4: empty default value, initial value "Default", begin position
            ' 1, end position 20.
            .AddRange(New String() {"", "Default", "1", "20"})

        End With

        lvItem.Checked = True

        ' The row joins the list only if the child dialog returns OK.
        EditOptionItem(namesInUse, lvItem, True)

        'disable the add button if necessary
        Me.btnAdd.Enabled = (Me.lvOptionItems.Items.Count < MAXOPTIONITEMS)

    End Sub

    Private Sub btnModify_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnModify.Click

        If (Me.lvOptionItems.SelectedItems.Count > 0) Then

            ' The selected row is left out so that it can keep its own label.
            Dim namesInUse As List(Of String) = (From lvi As ListViewItem In Me.lvOptionItems.Items Where lvi.Index <> Me.lvOptionItems.SelectedItems(0).Index Select lvi.Text.ToUpper()).ToList()

            EditOptionItem(namesInUse, Me.lvOptionItems.SelectedItems(0), False)

            Me.lvOptionItems.Focus()

        End If

    End Sub

    Private Sub EditOptionItem(ByVal namesInUse As List(Of String), ByVal lvi As ListViewItem, ByVal isAdd As Boolean)

        Using oiForm As New frmMinozaOptionItem(namesInUse)

            With oiForm

                .txtLabel.Text = lvi.Text
                .txtDefaultValue.Text = lvi.SubItems(1).Text
                .cmbInitialValue.SelectedItem = lvi.SubItems(2).Text
                ' A stored position of "0" falls back to 1 for the begin position and 20 for the
                ' end position.
                .numBeginPosition.Value = If((lvi.SubItems(3).Text = "0"), 1, Convert.ToDecimal(lvi.SubItems(3).Text))
                .numEndPosition.Value = If((lvi.SubItems(4).Text = "0"), 20, Convert.ToDecimal(lvi.SubItems(4).Text))

                If (.ShowDialog(Me) = Windows.Forms.DialogResult.OK) Then

                    lvi.Text = .txtLabel.Text
                    lvi.SubItems(1).Text = .txtDefaultValue.Text
                    lvi.SubItems(2).Text = .cmbInitialValue.SelectedItem
                    lvi.SubItems(3).Text = .numBeginPosition.Value.ToString()
                    lvi.SubItems(4).Text = .numEndPosition.Value.ToString()

                    If (isAdd) Then

                        ' Modify edits the existing row in place, so only an add appends it.
                        Me.lvOptionItems.Items.Add(lvi)

                    End If

                End If

            End With

        End Using

    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        If (Me.lvOptionItems.SelectedItems.Count > 0) Then

            'store the selected index to set the selection after the removal
            Dim selIdx As Integer = Me.lvOptionItems.SelectedItems(0).Index

            'remove the item from the listview
            Me.lvOptionItems.Items.Remove(Me.lvOptionItems.SelectedItems(0))

            'disable the add button if necessary
            Me.btnAdd.Enabled = (Me.lvOptionItems.Items.Count < MAXOPTIONITEMS)

            Me.lvOptionItems.Focus()

            ' After removing the last row, the selection moves to the new last row. If the list is
            ' now empty, the index becomes -1 and nothing is selected.
            If (selIdx > (Me.lvOptionItems.Items.Count - 1)) Then

                selIdx = (Me.lvOptionItems.Items.Count - 1)

            End If

            If (selIdx >= 0) Then

                Me.lvOptionItems.Items(selIdx).Selected = True

            End If

        End If

    End Sub

    Private Sub btnMoveUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveUp.Click

        MoveListViewItem(True)

    End Sub

    Private Sub btnMoveDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMoveDown.Click

        MoveListViewItem(False)

    End Sub

#End Region

#Region " private methods "

    Private Sub MoveListViewItem(ByVal moveUp As Boolean)

        ' Focus is set before the early exits, so the list regains focus even when no move
        ' happens.
        Me.lvOptionItems.Focus()

        If (Me.lvOptionItems.SelectedItems.Count > 0) Then

            If (Me.lvOptionItems.Items.Count <= 1) Then
                Exit Sub
            End If

            Try

                Dim newIdx, curIdx As Integer
                Dim lvItem As ListViewItem

                With Me.lvOptionItems

                    curIdx = .SelectedItems(0).Index

                    If (moveUp AndAlso curIdx = 0) Then
                        Exit Sub
                    End If

                    If (Not moveUp AndAlso curIdx = (.Items.Count - 1)) Then
                        Exit Sub
                    End If

                    newIdx = If(moveUp, curIdx - 1, curIdx + 1)

                    ' Remove followed by Insert at the neighbouring index swaps two rows. Moving
                    ' index 1 down in three rows leaves two rows after the remove, then the insert
                    ' at 2 places the row last.
                    lvItem = .Items(curIdx)
                    .Items.Remove(lvItem)
                    .Items.Insert(newIdx, lvItem)

                    ' curIdx now holds the row that was swapped in, so it is deselected while the
                    ' moved row stays selected.
                    .Items(curIdx).Selected = False
                    .Items(newIdx).Selected = True

                    .Refresh()

                End With

            Catch ex As Exception

            End Try

        End If

    End Sub

#End Region

End Class
