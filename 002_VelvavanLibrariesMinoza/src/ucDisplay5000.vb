''' <summary>
''' A user control that keeps two display-area combo boxes from offering the same setting. When
''' either selection changes, both lists are rebuilt from their master lists, the other box's
''' current choice is removed, and each box's previous selection is restored by value. The
''' isDataLoading flag makes the change handler ignore the selection events that this rebuild
''' raises. The control also fills the language box and shows the contrast slider's value as a
''' tooltip.
''' </summary>
Public Class ucDisplay5000
    Inherits System.Windows.Forms.UserControl

    'Member data
    Private _upperItems As List(Of ComboboxItem) = New List(Of ComboboxItem)({New ComboboxItem("File Name", DisplayAreaSetting.FileName), New ComboboxItem("Author ID", DisplayAreaSetting.AuthorID), New ComboboxItem("Worktype ID", DisplayAreaSetting.WorkType)})
    ''' <summary>
    ''' Level Meter and Rec Time appear only in this lower list, so they can never be chosen for the
    ''' upper area.
    ''' </summary>
    Private _lowerItems As List(Of ComboboxItem) = New List(Of ComboboxItem)({New ComboboxItem("File Name", DisplayAreaSetting.FileName), New ComboboxItem("Author ID", DisplayAreaSetting.AuthorID), New ComboboxItem("Worktype ID", DisplayAreaSetting.WorkType), New ComboboxItem("Level Meter", DisplayAreaSetting.LevelMeter), New ComboboxItem("Rec Time", DisplayAreaSetting.RecordingTime)})
    Private _contrastToolTip As ToolTip = New ToolTip()
    ''' <summary>
    ''' While True, UpdateComboBoxes ignores selection changes and no rebuild runs.
    ''' </summary>
    Public isDataLoading As Boolean

    Public Sub New()
        InitializeComponent()
        cmbLanguage.Items.Clear()
        cmbLanguage.Items.Add(LanguageSetting.English)
        cmbLanguage.Items.Add(LanguageSetting.French)
        cmbLanguage.Items.Add(LanguageSetting.Spanish)
        cmbUpperArea.Items.Clear()
        cmbUpperArea.Items.AddRange(_upperItems.ToArray)
        cmbLowerArea.Items.Clear()
        cmbLowerArea.Items.AddRange(_lowerItems.ToArray)
    End Sub

    Private Sub UpdateComboBoxes(ByVal sender As Object, ByVal e As EventArgs) Handles cmbUpperArea.SelectedValueChanged, cmbLowerArea.SelectedValueChanged
        If isDataLoading Then
            Return
        End If
        UpdateComboboxItems()
    End Sub

    Private Sub ContrastTrack_Scroll(ByVal sender As Object, ByVal e As EventArgs) Handles ContrastTrack.Scroll
        _contrastToolTip.SetToolTip(ContrastTrack, ContrastTrack.Value.ToString)
    End Sub

    Public Sub SetComboBoxItem(ByVal cmb As ComboBox, ByVal value As DisplayAreaSetting)
        ' Items are matched by Value, not by reference, because the boxes are refilled with the
        ' master instances. If no item matches, Nothing is assigned and the selection is cleared.
        cmb.SelectedItem = (From cItems As ComboboxItem In (From item In cmb.Items.Cast(Of Object) Select CType(item, ComboboxItem)) Where cItems.Value = value Select cItems).FirstOrDefault
    End Sub

    Public Sub DeleteComboBoxItem(ByVal cmb As ComboBox, ByVal optionItem As ComboboxItem)
        If optionItem Is Nothing Then
            Return
        End If

        Dim comboItem As ComboboxItem = (From cItems As ComboboxItem In (From item In cmb.Items.Cast(Of Object) Select CType(item, ComboboxItem)) Where cItems.Value = optionItem.Value Select cItems).FirstOrDefault

        ' BLANK entries are never removed, so both boxes may show BLANK at once.
        If comboItem IsNot Nothing AndAlso comboItem.Value <> DisplayAreaSetting.BLANK Then
            cmb.Items.Remove(comboItem)
        End If
    End Sub

    Public Sub UpdateComboboxItems()
        isDataLoading = True

        Dim upperItem As ComboboxItem = CType(cmbUpperArea.SelectedItem, ComboboxItem)
        Dim lowerItem As ComboboxItem = CType(cmbLowerArea.SelectedItem, ComboboxItem)

        'initialize values
        cmbUpperArea.Items.Clear()
        cmbUpperArea.Items.AddRange(_upperItems.ToArray)

        'update combobox with valid values
        DeleteComboBoxItem(cmbUpperArea, CType(cmbLowerArea.SelectedItem, ComboboxItem))
        If upperItem IsNot Nothing Then SetComboBoxItem(cmbUpperArea, CType(upperItem.Value, DisplayAreaSetting))

        'initialize values
        cmbLowerArea.Items.Clear()
        cmbLowerArea.Items.AddRange(_lowerItems.ToArray)

        'update combobox with valid values
        DeleteComboBoxItem(cmbLowerArea, CType(cmbUpperArea.SelectedItem, ComboboxItem))
        If lowerItem IsNot Nothing Then SetComboBoxItem(cmbLowerArea, CType(lowerItem.Value, DisplayAreaSetting))

        isDataLoading = False

    End Sub
End Class
