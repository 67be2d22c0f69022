' Maintains an ordered list of author IDs in a three-column list view holding display text,
' priority and an active flag, with the bare ID kept in each item's Tag. Adding and modifying go
' through a modal dialog that is given the other rows' IDs and a priority index, and the dialog's
' result is written back into the row. Rows can also be reordered, deleted or marked active. The
' Add button stays enabled only while the row count is below maxAuthors, so that field should be
' set before AddAuthor runs.
Imports System.Windows.Forms

Public Partial Class ucAuthorList
    ''' <summary>
    ''' Row limit. With its default of 0, the first AddAuthor call disables Add.
    ''' </summary>
    Public maxAuthors As Integer

    Public Sub New()
        Me.InitializeComponent()
        ' A width of -2 sizes the priority column to its header text.
        Me.lvAuthorList.Columns(1).Width = -2
    End Sub

    Public Sub AddAuthor(ByVal author As String, ByVal priorityLevel As Integer, ByVal isDefault As Boolean)
        ' The active row gets an " (Active)" suffix on its display text, so Tag keeps the bare ID
        ' that the other handlers compare and rebuild text from.
        Dim i As ListViewItem = Me.lvAuthorList.Items.Add(If(isDefault, author & " (Active)", author))
        i.SubItems.Add(CStr(priorityLevel))
        i.SubItems.Add(CStr(isDefault))
        i.Tag = author
        ' Example: with maxAuthors 3, the third added row makes Count 3, so Add is disabled.
        Me.btnAdd.Enabled = (Me.lvAuthorList.Items.Count < Me.maxAuthors)
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        Using addAuthor As New frmMinozaAddAuthor

            ' Passes every current ID to the dialog and preselects priority index 7.
            addAuthor.currentAuthorList = (From lv In lvAuthorList.Items.Cast(Of ListViewItem)() _
                                           Select CStr(lv.Tag)).ToList
            addAuthor.cmbPriority.SelectedIndex = 7

            If addAuthor.ShowDialog(Parent) = Windows.Forms.DialogResult.OK Then
                ' The new ID is upper-cased and is never active, and the priority is stored as the
                ' combo index.
                Me.AddAuthor(addAuthor.txtAuthorID.Text.ToUpper, addAuthor.cmbPriority.SelectedIndex, False)
            End If

        End Using

    End Sub

    Private Sub btnModify_Click(sender As Object, e As EventArgs) Handles btnModify.Click
        If Me.lvAuthorList.SelectedItems.Count <= 0 Then
            Exit Sub
        End If

        Using addAuthor As New frmMinozaAddAuthor

            ' The active state is read from the suffix so it can be put back on the edited text.
            Dim isDefaultAuthor As Boolean = Me.lvAuthorList.SelectedItems(0).Text.EndsWith(" (Active)")
            ' The selected row is excluded by comparing display text, so any row with the same
            ' text is excluded as well.
            addAuthor.currentAuthorList = (From lv In lvAuthorList.Items.Cast(Of ListViewItem)() _
                                           Where lv.Text <> lvAuthorList.SelectedItems(0).Text _
                                           Select CStr(lv.Tag)).ToList
            addAuthor.txtAuthorID.Text = CStr(Me.lvAuthorList.SelectedItems(0).Tag)
            ' The priority column holds a combo index as text, and text that is not a number
            ' throws here.
            addAuthor.cmbPriority.SelectedIndex = Convert.ToInt16(Me.lvAuthorList.SelectedItems(0).SubItems(1).Text)
            If addAuthor.ShowDialog(Parent) = Windows.Forms.DialogResult.OK Then
                Me.lvAuthorList.SelectedItems(0).Text = addAuthor.txtAuthorID.Text & If(isDefaultAuthor, " (Active)", "")
                Me.lvAuthorList.SelectedItems(0).Tag = addAuthor.txtAuthorID.Text
                Me.lvAuthorList.SelectedItems(0).SubItems(1).Text = addAuthor.cmbPriority.SelectedIndex.ToString
            End If

        End Using

    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        If Me.lvAuthorList.SelectedItems.Count <= 0 Then
            Exit Sub
        End If

        ' The index is saved so that a neighbour can be reselected after removal.
        Dim intIndex As Integer = Me.lvAuthorList.SelectedItems(0).Index
        Me.lvAuthorList.Items.Remove(Me.lvAuthorList.SelectedItems(0))
        Me.btnAdd.Enabled = (Me.lvAuthorList.Items.Count < Me.maxAuthors)
        Me.lvAuthorList.Focus()

        ' Example: deleting index 2 of 3 rows leaves 2 rows, so the index is clamped to 1. An
        ' emptied list gives -1 and nothing is selected.
        If intIndex > Me.lvAuthorList.Items.Count - 1 Then intIndex = Me.lvAuthorList.Items.Count - 1
        If intIndex >= 0 Then
            Me.lvAuthorList.Items(intIndex).Selected = True
        End If
    End Sub

    Private Sub lvAuthorList_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles lvAuthorList.MouseDoubleClick
        btnModify.PerformClick()
    End Sub

    Private Sub btnMoveUp_Click(sender As Object, e As EventArgs) Handles btnMoveUp.Click
        MoveListViewItem(True)
    End Sub

    Private Sub btnMoveDown_Click(sender As Object, e As EventArgs) Handles btnMoveDown.Click
        MoveListViewItem()
    End Sub

    ''' <summary>
    ''' Moves the selected row down by default and up when moveUp is True, stopping at either end.
    ''' </summary>
    Private Sub MoveListViewItem(Optional ByVal moveUp As Boolean = False)
        With Me.lvAuthorList
            .Focus()
            If .SelectedItems.Count > 0 Then
                If .Items.Count <= 1 Then
                    Exit Sub
                End If


                Try
                    Dim intIndex, intNewIndex As Integer
                    Dim selectedItem As ListViewItem

                    intIndex = .SelectedItems.Item(0).Index
                    If moveUp AndAlso intIndex = 0 Then
                        Exit Sub
                    End If
                    If Not moveUp AndAlso intIndex = .Items.Count - 1 Then
                        Exit Sub
                    End If

                    intNewIndex = If(moveUp, intIndex - 1, intIndex + 1)

                    selectedItem = .Items(intIndex)
                    ' Removes the row and reinserts it at the neighbouring index. Moving index 2
                    ' up puts it at 1, and the row shifted into index 2 is deselected.
                    .Items.Remove(selectedItem)
                    .Items.Insert(intNewIndex, selectedItem)
                    .Items(intIndex).Selected = False
                    .Items(intNewIndex).Selected = True
                    .Refresh()
                Catch
                    'Ignore this error
                End Try
            End If

        End With

    End Sub

    Private Sub btnSetActive_Click(sender As Object, e As EventArgs) Handles btnSetActive.Click
        If Me.lvAuthorList.SelectedItems.Count <= 0 Then
            Exit Sub
        End If
        Dim intIndex As Integer = Me.lvAuthorList.SelectedItems(0).Index

        ' Every row's text is rebuilt from its Tag, which clears any suffix, so only the selected
        ' row ends up active.
        For Each i As ListViewItem In lvAuthorList.Items
            i.Text = CType(i.Tag, String)
            i.SubItems(2).Text = "False"
        Next

        Me.lvAuthorList.Items(intIndex).Text += " (Active)"
        Me.lvAuthorList.Items(intIndex).SubItems(2).Text = "True"
        Me.lvAuthorList.Refresh()
        Me.lvAuthorList.Focus()
    End Sub

End Class
