''' <summary>
''' Lets a user assign a recorder function to each foot pedal, with the choices depending on
''' dictation or transcription mode, continuous or short-press operation, pedal model and whether
''' the device is 7000 series. SetItemLists fills four private option lists and records the series
''' flag. It must run before the pedal combos are filled, because UpdateAvailableItems copies from
''' those lists. Each change of mode, operation or model calls UpdateAvailableItems, which empties
''' and refills all four pedal combos and then applies per-model defaults through SetComboBoxItem.
''' The model handler also shows, hides or disables the top and listen pedals.
''' </summary>
Public Class ucHandsFree

    ''' <summary>
    ''' Member values 0 and 1 are compared directly with cmbPedalOperation.SelectedIndex, so their
    ''' order must match that combo's entries; an index of -1 matches neither.
    ''' </summary>
    Private Enum _Operation
        Continuous
        ShortPress
    End Enum

    ''' <summary>
    ''' Only SetItemLists rebuilds these lists and only UpdateAvailableItems reads them, so they
    ''' stay empty until SetItemLists has run.
    ''' </summary>
    Private _dictationContItemList As New List(Of ComboboxItem)
    Private _dictationShortItemList As New List(Of ComboboxItem)
    Private _transcriptionContItemList As New List(Of ComboboxItem)
    Private _transcriptionShortItemList As New List(Of ComboboxItem)
    ''' <summary>
    ''' Set by SetItemLists and read when the pedal model changes, to decide whether the top pedal
    ''' is usable with model index 0.
    ''' </summary>
    Private _is7000Series As Boolean

#Region "EventHandlers"
    Private Sub cmbFootPedalModel_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFootPedalModel.SelectedIndexChanged
        ' With model 0 the top pedal is visible but enabled only for 7000 series, model 1 shows
        ' and enables it, and index 2 or higher hides it; the listen pedal is hidden only for
        ' model 1.
        Me.lblTopPedal.Enabled = (_is7000Series OrElse cmbFootPedalModel.SelectedIndex > 0)
        Me.cmbTopPedal.Enabled = (_is7000Series OrElse cmbFootPedalModel.SelectedIndex > 0)
        Me.cmbTopPedal.Visible = (cmbFootPedalModel.SelectedIndex < 2)
        Me.lblTopPedal.Visible = (cmbFootPedalModel.SelectedIndex < 2)

        Me.cmbListenPedal.Visible = Not (cmbFootPedalModel.SelectedIndex = 1)
        Me.lblListenPedal.Visible = Not (cmbFootPedalModel.SelectedIndex = 1)

        ' A refill is needed here because the default selections depend on the model index.
        UpdateAvailableItems()
    End Sub

    Private Sub Operation_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbHandsFreeDictation.CheckedChanged, rbHandsFreeTranscription.CheckedChanged
        Dim rb As RadioButton = CType(sender, RadioButton)
        ' CheckedChanged fires for both the button being cleared and the one being set; acting
        ' only on the checked one refreshes the combos once per switch, with the new mode already
        ' in place.
        If rb.Checked Then UpdateAvailableItems()
    End Sub

    Private Sub cmbPedalOperation_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPedalOperation.SelectedIndexChanged
        UpdateAvailableItems()
    End Sub

#End Region

#Region " Methods "

    ''' <summary>
    ''' Selects the first item whose Value equals the given function; each entry in cmb.Items is
    ''' cast to ComboboxItem, so an item of any other type makes the query throw.
    ''' </summary>
    Public Sub SetComboBoxItem(ByVal cmb As ComboBox, ByVal value As FunctionID)
        cmb.SelectedItem = (From cbi As ComboboxItem In (From o In cmb.Items Select CType(o, ComboboxItem))
                     Where cbi.Value.Equals(value)
                     Select cbi).FirstOrDefault
    End Sub

    ''' <summary>
    ''' Rebuilds all four lists from scratch, so a second call with a different flag replaces the
    ''' 7000-series extras rather than appending them; the combos pick up the new lists only on the
    ''' next UpdateAvailableItems.
    ''' </summary>
    Public Sub SetItemLists(ByVal is7000Series As Boolean)
        _is7000Series = is7000Series
        _dictationContItemList.Clear()
        _dictationContItemList.Add(New ComboboxItem("REV/PLAY", FunctionID.FootSWRevButton))
        _dictationContItemList.Add(New ComboboxItem("REC/STOP", FunctionID.FootSWRecButton))
        _dictationContItemList.Add(New ComboboxItem("NEW", FunctionID.FootSWNewButton))
        _dictationContItemList.Add(New ComboboxItem("DISABLE", FunctionID.FootSWButtonDisable))
        ' 7000 series adds six continuous-dictation choices, so 4 base items become 10.
        If is7000Series Then
            _dictationContItemList.Add(New ComboboxItem("CUE/PLAY", FunctionID.FootSWFfButton))
            _dictationContItemList.Add(New ComboboxItem("INSERT/STOP", FunctionID.FootSWInsertButton))
            _dictationContItemList.Add(New ComboboxItem("STOP", FunctionID.FootSWStopButton))
            _dictationContItemList.Add(New ComboboxItem("EOF/BOF", FunctionID.FootSWEofBof))
            _dictationContItemList.Add(New ComboboxItem("INDEX", FunctionID.FootSWIndexButton))
            _dictationContItemList.Add(New ComboboxItem("PRIORITY", FunctionID.FootSWPriorityButton))
        End If


        ' Short press splits REV/PLAY into separate REW and PLAY/STOP entries, giving 5 base
        ' items, or 10 with the extras; STOP is offered only in continuous dictation.
        _dictationShortItemList.Clear()
        _dictationShortItemList.Add(New ComboboxItem("REW", FunctionID.FootSWRevButton))
        _dictationShortItemList.Add(New ComboboxItem("PLAY/STOP", FunctionID.FootSWPlayButton))
        _dictationShortItemList.Add(New ComboboxItem("REC/STOP", FunctionID.FootSWRecButton))
        _dictationShortItemList.Add(New ComboboxItem("NEW", FunctionID.FootSWNewButton))
        _dictationShortItemList.Add(New ComboboxItem("DISABLE", FunctionID.FootSWButtonDisable))
        If is7000Series Then
            _dictationShortItemList.Add(New ComboboxItem("FF", FunctionID.FootSWFfButton))
            _dictationShortItemList.Add(New ComboboxItem("INSERT/STOP", FunctionID.FootSWInsertButton))
            _dictationShortItemList.Add(New ComboboxItem("EOF/BOF", FunctionID.FootSWEofBof))
            _dictationShortItemList.Add(New ComboboxItem("INDEX", FunctionID.FootSWIndexButton))
            _dictationShortItemList.Add(New ComboboxItem("PRIORITY", FunctionID.FootSWPriorityButton))
        End If

        _transcriptionContItemList.Clear()
        _transcriptionContItemList.Add(New ComboboxItem("REV/PLAY", FunctionID.FootSWRevButton))
        _transcriptionContItemList.Add(New ComboboxItem("PLAY/STOP", FunctionID.FootSWPlayButton))
        _transcriptionContItemList.Add(New ComboboxItem("CUE/STOP", FunctionID.FootSWFfButton))
        _transcriptionContItemList.Add(New ComboboxItem("DISABLE", FunctionID.FootSWButtonDisable))
        ' Transcription gains only EOF/BOF on 7000 series, giving 5 items instead of 4.
        If is7000Series Then _transcriptionContItemList.Add(New ComboboxItem("EOF/BOF", FunctionID.FootSWEofBof))

        _transcriptionShortItemList.Clear()
        _transcriptionShortItemList.Add(New ComboboxItem("REW", FunctionID.FootSWRevButton))
        _transcriptionShortItemList.Add(New ComboboxItem("PLAY/STOP", FunctionID.FootSWPlayButton))
        _transcriptionShortItemList.Add(New ComboboxItem("FF", FunctionID.FootSWFfButton))
        _transcriptionShortItemList.Add(New ComboboxItem("DISABLE", FunctionID.FootSWButtonDisable))
        If is7000Series Then _transcriptionShortItemList.Add(New ComboboxItem("EOF/BOF", FunctionID.FootSWEofBof))
    End Sub

    ''' <summary>
    ''' Clearing first stops items piling up across repeated refreshes; all four pedals receive the
    ''' same list even when one is hidden.
    ''' </summary>
    Private Sub UpdateAvailableItems()
        cmbTopPedal.Items.Clear()
        cmbListenPedal.Items.Clear()
        cmbFFPedal.Items.Clear()
        cmbRewPedal.Items.Clear()

        ' If no mode is checked or the operation index is -1, no branch matches and the combos
        ' stay empty.
        If rbHandsFreeDictation.Checked AndAlso cmbPedalOperation.SelectedIndex = _Operation.Continuous Then

            cmbTopPedal.Items.AddRange(_dictationContItemList.ToArray)
            cmbListenPedal.Items.AddRange(_dictationContItemList.ToArray)
            cmbFFPedal.Items.AddRange(_dictationContItemList.ToArray)
            cmbRewPedal.Items.AddRange(_dictationContItemList.ToArray)

        ElseIf rbHandsFreeDictation.Checked AndAlso cmbPedalOperation.SelectedIndex = _Operation.ShortPress Then

            cmbTopPedal.Items.AddRange(_dictationShortItemList.ToArray)
            cmbListenPedal.Items.AddRange(_dictationShortItemList.ToArray)
            cmbFFPedal.Items.AddRange(_dictationShortItemList.ToArray)
            cmbRewPedal.Items.AddRange(_dictationShortItemList.ToArray)

        ElseIf rbHandsFreeTranscription.Checked AndAlso cmbPedalOperation.SelectedIndex = _Operation.Continuous Then

            cmbTopPedal.Items.AddRange(_transcriptionContItemList.ToArray)
            cmbListenPedal.Items.AddRange(_transcriptionContItemList.ToArray)
            cmbFFPedal.Items.AddRange(_transcriptionContItemList.ToArray)
            cmbRewPedal.Items.AddRange(_transcriptionContItemList.ToArray)

        ElseIf rbHandsFreeTranscription.Checked AndAlso cmbPedalOperation.SelectedIndex = _Operation.ShortPress Then

            cmbTopPedal.Items.AddRange(_transcriptionShortItemList.ToArray)
            cmbListenPedal.Items.AddRange(_transcriptionShortItemList.ToArray)
            cmbFFPedal.Items.AddRange(_transcriptionShortItemList.ToArray)
            cmbRewPedal.Items.AddRange(_transcriptionShortItemList.ToArray)
        End If

        ' Defaults are reapplied on every refresh, so any choice the user made before a mode,
        ' operation or model change is discarded.
        SetDefaultSelectedItems()
    End Sub

    ''' <summary>
    ''' Picks defaults from mode and pedal model only, not operation; a value missing from the
    ''' current list leaves that pedal unselected.
    ''' </summary>
    Private Sub SetDefaultSelectedItems()

        If rbHandsFreeDictation.Checked AndAlso cmbFootPedalModel.SelectedIndex = 0 Then
            ' PRIORITY exists only on 7000 series, so on other series the top pedal, already
            ' disabled for model 0, has no selection.
            SetComboBoxItem(cmbTopPedal, FunctionID.FootSWPriorityButton)
            SetComboBoxItem(cmbFFPedal, FunctionID.FootSWNewButton)
            SetComboBoxItem(cmbListenPedal, FunctionID.FootSWRecButton)
            SetComboBoxItem(cmbRewPedal, FunctionID.FootSWRevButton)
        ElseIf rbHandsFreeTranscription.Checked AndAlso cmbFootPedalModel.SelectedIndex = 0 Then
            ' EOF/BOF likewise exists only on 7000 series.
            SetComboBoxItem(cmbTopPedal, FunctionID.FootSWEofBof)
            SetComboBoxItem(cmbFFPedal, FunctionID.FootSWFfButton)
            SetComboBoxItem(cmbListenPedal, FunctionID.FootSWPlayButton)
            SetComboBoxItem(cmbRewPedal, FunctionID.FootSWRevButton)
        ElseIf rbHandsFreeDictation.Checked AndAlso cmbFootPedalModel.SelectedIndex > 0 Then
            SetComboBoxItem(cmbTopPedal, FunctionID.FootSWNewButton)
            ' If no item in the current list has that value, SetComboBoxItem clears the pedal's
            ' selection.
            SetComboBoxItem(cmbFFPedal, If(cmbFootPedalModel.SelectedIndex = 1, FunctionID.FootSWRevButton, FunctionID.FootSWNewButton))
            SetComboBoxItem(cmbListenPedal, FunctionID.FootSWRecButton)
            ' For model 1 in continuous dictation this gives top NEW, FF REV/PLAY, listen REC/STOP
            ' and rew REC/STOP; model 2 or above gives FF NEW and rew REV/PLAY instead.
            SetComboBoxItem(cmbRewPedal, If(cmbFootPedalModel.SelectedIndex = 1, FunctionID.FootSWRecButton, FunctionID.FootSWRevButton))
        ElseIf rbHandsFreeTranscription.Checked AndAlso cmbFootPedalModel.SelectedIndex > 0 Then
            ' Transcription follows the dictation pattern; FF is in both transcription lists, so
            ' the top pedal gets a selection on every series.
            SetComboBoxItem(cmbTopPedal, FunctionID.FootSWFfButton)
            SetComboBoxItem(cmbFFPedal, If(cmbFootPedalModel.SelectedIndex = 1, FunctionID.FootSWRevButton, FunctionID.FootSWFfButton))
            SetComboBoxItem(cmbListenPedal, FunctionID.FootSWPlayButton)
            SetComboBoxItem(cmbRewPedal, If(cmbFootPedalModel.SelectedIndex = 1, FunctionID.FootSWPlayButton, FunctionID.FootSWRevButton))
        End If
    End Sub

#End Region

End Class
