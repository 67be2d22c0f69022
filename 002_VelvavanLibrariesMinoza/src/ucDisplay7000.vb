''' <summary>
''' Lets a user choose what each of three display areas (upper, middle, lower) shows, and keeps
''' those three choices distinct; a separate box offers a language. The constructor fills each area
''' box from the shared displayItems list. When an area selection changes, the handler calls
''' UpdateComboboxItems. That method rebuilds each area's list, removes the entries chosen in the
''' other two areas and restores each box's earlier pick through SetComboBoxItem. The isDataLoading
''' flag is held True during the rebuild, so the selection events the rebuild raises do not re-enter
''' it.
''' </summary>
Public Class ucDisplay7000

    ''' <summary>
    ''' While True, UpdateComboBoxes ignores selection changes. UpdateComboboxItems sets it around
    ''' its own rebuild, and because it is Public, other code can set it too.
    ''' </summary>
    Public isDataLoading As Boolean

    ''' <summary>
    ''' Every area box is rebuilt from this list. The same ComboboxItem objects go into all three
    ''' boxes, so items are matched by Value rather than by reference.
    ''' </summary>
    Dim displayItems As New List(Of ComboboxItem)(New ComboboxItem() {New ComboboxItem("None", DisplayAreaSetting.BLANK),
                                                                      New ComboboxItem("Author ID", DisplayAreaSetting.AuthorID),
                                                                      New ComboboxItem("Worktype ID", DisplayAreaSetting.WorkType),
                                                                      New ComboboxItem("Option Item 1", DisplayAreaSetting.OptionItem1),
                                                                      New ComboboxItem("Option Item 2", DisplayAreaSetting.OptionItem2),
                                                                      New ComboboxItem("Option Item 3", DisplayAreaSetting.OptionItem3),
                                                                      New ComboboxItem("Option Item 4", DisplayAreaSetting.OptionItem4),
                                                                      New ComboboxItem("Option Item 5", DisplayAreaSetting.OptionItem5),
                                                                      New ComboboxItem("Option Item 6", DisplayAreaSetting.OptionItem6),
                                                                      New ComboboxItem("Option Item 7", DisplayAreaSetting.OptionItem7),
                                                                      New ComboboxItem("Option Item 8", DisplayAreaSetting.OptionItem8),
                                                                      New ComboboxItem("Option Item 9", DisplayAreaSetting.OptionItem9),
                                                                      New ComboboxItem("Option Item 10", DisplayAreaSetting.OptionItem10)})

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.cmbLanguage.Items.Clear()
        ' The language box holds LanguageSetting values directly rather than ComboboxItem objects,
        ' and it takes no part in the area exclusion logic.
        Me.cmbLanguage.Items.Add(LanguageSetting.English)
        Me.cmbLanguage.Items.Add(LanguageSetting.French)
        Me.cmbLanguage.Items.Add(LanguageSetting.Spanish)

        Me.cmbUpperArea.Items.Clear()
        Me.cmbUpperArea.Items.AddRange(displayItems.ToArray)

        Me.cmbMiddleArea.Items.Clear()
        Me.cmbMiddleArea.Items.AddRange(displayItems.ToArray)

        Me.cmbLowerArea.Items.Clear()
        Me.cmbLowerArea.Items.AddRange(displayItems.ToArray)
    End Sub


    Private Sub UpdateComboBoxes(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbUpperArea.SelectedValueChanged, cmbMiddleArea.SelectedValueChanged, cmbLowerArea.SelectedValueChanged
        ' Clearing and refilling the boxes inside UpdateComboboxItems raises this event again, and
        ' without this check the rebuild would recurse.
        If Me.isDataLoading Then
            Exit Sub
        End If
        UpdateComboboxItems()
    End Sub

    Public Sub SetComboBoxItem(ByVal cmb As ComboBox, ByVal value As DisplayAreaSetting)
        ' Selects the first item whose Value equals value. If no such item remains, for example
        ' because another area holds it, FirstOrDefault gives Nothing and the box is left with no
        ' selection. Every item must be a ComboboxItem or the cast throws.
        cmb.SelectedItem = (From item In cmb.Items _
                                Select ci = CType(item, ComboboxItem) _
                                Where ci.Value = value _
                                Select ci).FirstOrDefault
    End Sub

    Public Sub DeleteComboBoxItem(ByVal cmb As ComboBox, ByVal optionItem As ComboboxItem)
        If optionItem Is Nothing Then
            Exit Sub
        End If

        Dim item As ComboboxItem = (From item_temp In cmb.Items _
                                        Select ci = CType(item_temp, ComboboxItem) _
                                        Where ci.Value = optionItem.Value _
                                        Select ci).FirstOrDefault
        If item IsNot Nothing Then
            ' BLANK ("None") is never removed, so any number of areas can show nothing at once.
            If item.Value <> DisplayAreaSetting.BLANK Then
                cmb.Items.Remove(item)
            End If
        End If

    End Sub

    Public Sub UpdateComboboxItems()
        Me.isDataLoading = True
        ' All three selections are captured before any Clear, because clearing a box drops its
        ' SelectedItem.
        Dim selectedCmb As ComboboxItem = CType(Me.cmbUpperArea.SelectedItem, ComboboxItem)
        Dim selectedCmb2 As ComboboxItem = CType(Me.cmbMiddleArea.SelectedItem, ComboboxItem)
        Dim selectedCmb3 As ComboboxItem = CType(Me.cmbLowerArea.SelectedItem, ComboboxItem)

        Me.cmbUpperArea.Items.Clear()
        Me.cmbUpperArea.Items.AddRange(displayItems.ToArray)

        ' Lower and middle still hold their old selections at this point. The middle and lower
        ' rebuilds below read upper's restored selection, so the boxes must be rebuilt in this
        ' order.
        DeleteComboBoxItem(Me.cmbUpperArea, CType(Me.cmbLowerArea.SelectedItem, ComboboxItem))
        DeleteComboBoxItem(Me.cmbUpperArea, CType(Me.cmbMiddleArea.SelectedItem, ComboboxItem))
        If selectedCmb IsNot Nothing Then SetComboBoxItem(Me.cmbUpperArea, CType(selectedCmb.Value, DisplayAreaSetting))

        Me.cmbMiddleArea.Items.Clear()
        Me.cmbMiddleArea.Items.AddRange(displayItems.ToArray)
        DeleteComboBoxItem(Me.cmbMiddleArea, CType(Me.cmbUpperArea.SelectedItem, ComboboxItem))
        DeleteComboBoxItem(Me.cmbMiddleArea, CType(Me.cmbLowerArea.SelectedItem, ComboboxItem))
        If selectedCmb2 IsNot Nothing Then SetComboBoxItem(Me.cmbMiddleArea, CType(selectedCmb2.Value, DisplayAreaSetting))

        Me.cmbLowerArea.Items.Clear()
        Me.cmbLowerArea.Items.AddRange(displayItems.ToArray)
        DeleteComboBoxItem(Me.cmbLowerArea, CType(Me.cmbUpperArea.SelectedItem, ComboboxItem))
        DeleteComboBoxItem(Me.cmbLowerArea, CType(Me.cmbMiddleArea.SelectedItem, ComboboxItem))
        ' Example: with upper set to Author ID, middle to Worktype ID and lower to None, upper
        ' ends with 12 items (no Worktype ID) and middle with 12 (no Author ID). Lower ends with
        ' 11 items and None reselected.
        If selectedCmb3 IsNot Nothing Then SetComboBoxItem(Me.cmbLowerArea, CType(selectedCmb3.Value, DisplayAreaSetting))
        Me.isDataLoading = False
    End Sub

End Class
