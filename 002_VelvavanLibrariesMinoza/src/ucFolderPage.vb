''' <summary>
''' Edits per-folder settings held in a FolderPropertyList, where every per-folder list is indexed
''' by the folder's position in cmbFolder. LoadSettings stores the folder and work type lists,
''' records which folders are already encrypted, fills cmbFolder and selects the first folder.
''' Selecting a folder copies its enable state, name, work type, auto-lock and encryption choice
''' into the controls. Each control's change handler then writes its value back to the list entry at
''' cmbFolder.SelectedIndex. cmbFolder is filled only by LoadSettings, so the handlers run only
''' after both lists are set.
''' </summary>
Public Class ucFolderPage

    Private _folderPropertyList As FolderPropertyList = Nothing
    Private _workTypeList As WorkTypeList
    ''' <summary>
    ''' Indices of folders whose encryption flag was On at load; these folders may have encryption
    ''' turned on again without a new password.
    ''' </summary>
    Private _EncryptedFolderList As New List(Of Integer)

    Private Sub cmbFolder_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFolder.SelectedIndexChanged

        If _folderPropertyList.folderPropertyList(cmbFolder.SelectedIndex) = EnableSetting.Enable Then
            rbEnabled.Checked = True
        ElseIf _folderPropertyList.folderPropertyList(cmbFolder.SelectedIndex) = EnableSetting.Disable Then
            rbDisabled.Checked = True
        End If

        txtFolderName.Text = _folderPropertyList.folderNameList(cmbFolder.SelectedIndex)

        cmbWorkType.Items.Clear()
        ' The blank item at index 0 shifts work types by one, so a stored value n selects
        ' workTypeNameList(n - 1). For example, a stored 2 shows the second work type.
        cmbWorkType.Items.Add("")

        For i As Integer = 0 To _workTypeList.workTypeListEntry - 1
            cmbWorkType.Items.Add(_workTypeList.workTypeNameList(i))
        Next

        ' A stored index past the end falls back to the blank item. For example, three work types
        ' give four items, so a stored 5 selects index 0.
        If cmbWorkType.Items.Count > _folderPropertyList.assignedWorkTypeList(cmbFolder.SelectedIndex) Then
            cmbWorkType.SelectedIndex = _folderPropertyList.assignedWorkTypeList(cmbFolder.SelectedIndex)
        Else
            cmbWorkType.SelectedIndex = 0
        End If

        If _folderPropertyList.deleteLockFlgList(cmbFolder.SelectedIndex) = LockSetting.Lock Then
            rbAutoLockON.Checked = True
        ElseIf _folderPropertyList.deleteLockFlgList(cmbFolder.SelectedIndex) = LockSetting.Unlock Then
            rbAutoLockOFF.Checked = True
        End If

        ' The list is rebuilt for each folder: No/Standard/High on version 301 or later with a
        ' supported format, and No/Yes otherwise.
        cmbEncryption.Items.Clear()
        cmbEncryption.Items.Add("No")
        If _folderPropertyList.version >= 301 Then
            If _folderPropertyList.encryptionFormatList(cmbFolder.SelectedIndex) <> EncryptionFormat.UnSupport Then
                cmbEncryption.Items.Add("Standard")
                cmbEncryption.Items.Add("High")
            Else
                cmbEncryption.Items.Add("Yes")
            End If
        Else
            cmbEncryption.Items.Add("Yes")
        End If


        ' An encrypted folder maps High to index 2 and any other format to index 1.
        If _folderPropertyList.encryptionflgList(cmbFolder.SelectedIndex) = OnOffSetting.On Then
            If _folderPropertyList.encryptionFormatList(cmbFolder.SelectedIndex) = EncryptionFormat.High Then
                cmbEncryption.SelectedIndex = 2
            Else
                cmbEncryption.SelectedIndex = 1
            End If
        Else
            cmbEncryption.SelectedIndex = 0
        End If

    End Sub

    Private Sub rbEnabled_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbEnabled.CheckedChanged

        If cmbFolder.SelectedIndex < 0 Then
            Exit Sub
        End If

        ' CheckedChanged fires both when the button is checked and when it is unchecked, so this
        ' one handler records both states.
        _folderPropertyList.folderPropertyList(cmbFolder.SelectedIndex) = If(rbEnabled.Checked, EnableSetting.Enable, EnableSetting.Disable)

    End Sub

    Private Sub txtFolderName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFolderName.TextChanged

        If cmbFolder.SelectedIndex < 0 Then
            Exit Sub
        End If

        ' An empty name is not stored, so the list keeps the last non-empty text.
        If txtFolderName.TextLength > 0 Then
            _folderPropertyList.folderNameList(cmbFolder.SelectedIndex) = txtFolderName.Text
        End If

    End Sub

    Private Sub cmbWorkType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbWorkType.SelectedIndexChanged

        If cmbFolder.SelectedIndex < 0 Then
            Exit Sub
        End If

        ' Index 0 is the blank entry and is stored as 0; -1 comes from clearing the items, so it
        ' is not written back.
        If cmbWorkType.SelectedIndex < 0 Then
            Exit Sub
        End If

        _folderPropertyList.assignedWorkTypeList(cmbFolder.SelectedIndex) = CType(cmbWorkType.SelectedIndex, Byte)

    End Sub

    Private Sub rbAutoLockOFF_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbAutoLockOFF.CheckedChanged

        If cmbFolder.SelectedIndex < 0 Then
            Exit Sub
        End If

        ' As with rbEnabled, both transitions of this one button update the lock flag.
        _folderPropertyList.deleteLockFlgList(cmbFolder.SelectedIndex) = If(rbAutoLockOFF.Checked, LockSetting.Unlock, LockSetting.Lock)

    End Sub

    Private Sub cmbEncryption_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbEncryption.SelectedIndexChanged

        If cmbFolder.SelectedIndex < 0 Then
            Exit Sub
        End If

        If cmbEncryption.SelectedIndex < 0 Then
            Exit Sub
        End If

        ' Choosing "No" clears only the flag and leaves the stored format and password as they
        ' are.
        If cmbEncryption.SelectedIndex = 0 Then
            _folderPropertyList.encryptionflgList(cmbFolder.SelectedIndex) = OnOffSetting.Off
        Else
            ' Encryption can be turned on only for a folder that was encrypted at load or that has
            ' a password from btnNewPassword. Otherwise the choice reverts to "No".
            If _EncryptedFolderList.Contains(cmbFolder.SelectedIndex) = False AndAlso String.IsNullOrEmpty(_folderPropertyList.encryptionPasswardList(cmbFolder.SelectedIndex)) = True Then
                MessageBox.Show(Me, "Please input encryption password." _
                , "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' Setting index 0 re-enters this handler, which records the flag as Off.
                cmbEncryption.SelectedIndex = 0
                Exit Sub
            End If
            _folderPropertyList.encryptionflgList(cmbFolder.SelectedIndex) = OnOffSetting.On

            ' The format is written only when the three-item list is shown; the two-item "Yes"
            ' list leaves it unchanged.
            If _folderPropertyList.version >= 301 Then
                If _folderPropertyList.encryptionFormatList(cmbFolder.SelectedIndex) <> EncryptionFormat.UnSupport Then
                    If cmbEncryption.SelectedIndex = 1 Then
                        _folderPropertyList.encryptionFormatList(cmbFolder.SelectedIndex) = EncryptionFormat.Standard
                    ElseIf cmbEncryption.SelectedIndex = 2 Then
                        _folderPropertyList.encryptionFormatList(cmbFolder.SelectedIndex) = EncryptionFormat.High
                    End If
                End If
            End If

        End If

    End Sub

    Private Sub btnNewPassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewPassword.Click

        If cmbFolder.SelectedIndex < 0 Then
            Exit Sub
        End If

        Using dlg As New frmMinozaEncryptionPassword
            ' The password is stored only on OK, so cancelling keeps any earlier password.
            If dlg.ShowDialog(Me.Parent) = Windows.Forms.DialogResult.OK Then
                _folderPropertyList.encryptionPasswardList(cmbFolder.SelectedIndex) = dlg.txtPassword.Text
            End If
        End Using

    End Sub

    Public Sub LoadSettings(ByVal folderPropertyList As FolderPropertyList _
      , ByVal workTypeList As WorkTypeList)

        _folderPropertyList = folderPropertyList
        _workTypeList = workTypeList

        ' Captured before any edits, so later changes to the flags do not alter which folders may
        ' skip the password check.
        For i As Integer = 0 To _folderPropertyList.encryptionflgList.Count - 1
            If _folderPropertyList.encryptionflgList(i) = OnOffSetting.On Then
                _EncryptedFolderList.Add(i)
            End If
        Next

        cmbFolder.Items.Clear()
        cmbFolder.Items.AddRange(_folderPropertyList.folderNameList)
        ' Selecting index 0 raises cmbFolder_SelectedIndexChanged, which fills the other controls
        ' for the first folder.
        cmbFolder.SelectedIndex = 0

    End Sub
    
End Class
