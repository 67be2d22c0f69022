' Fills the button-assignment combo boxes of a user control with choices that depend on a model
' name, and rearranges the labels that picture each button layout. InitializeControl must run
' before SetComboBoxItem, because SetComboBoxItem only searches the items InitializeControl has
' loaded. Calling InitializeControl again clears and rebuilds the new, stop and rec lists. The
' play list is built once with the control and reused on every call.
Imports Microsoft.VisualBasic
Imports System.Windows.Forms
Public Class ucButtons
    ''' <summary>
    ''' These three lists are rebuilt on every InitializeControl call, so their contents always
    ''' match the last model name passed in.
    ''' </summary>
    Private _newItems As New List(Of ComboboxItem)()
    Private _stopItems As New List(Of ComboboxItem)()
    Private _RecItems As New List(Of ComboboxItem)()
    ''' <summary>
    ''' Fixed choices for the play-mode boxes; no model name changes this list and it is never
    ''' cleared.
    ''' </summary>
    Private _playnewItems As New List(Of ComboboxItem)(New ComboboxItem() {New ComboboxItem("Insert", FunctionID.InsertRecMode), New ComboboxItem("Speed", FunctionID.SpeedButton), New ComboboxItem("Index", FunctionID.IndexButton), New ComboboxItem("Pending", FunctionID.PendingButton), New ComboboxItem("Priority", FunctionID.PriorityMode), New ComboboxItem("Lock", FunctionID.FileLock)})
    Public Sub InitializeControl(ByVal modelName As String)
        ' The AddRange calls below append, so every combo box in the layout is emptied first to
        ' keep repeated calls from duplicating entries.
        For Each cmb As ComboBox In From c In Me.TableLayoutPanelButtons.Controls Where TypeOf c Is ComboBox Select c
            cmb.Items.Clear()
        Next
        _newItems.Clear()
        _stopItems.Clear()
        _RecItems.Clear()
        ' The order of the Add calls is the order shown in the boxes, and "Disable" is added last
        ' so it closes each list.
        _newItems.Add(New ComboboxItem("Folder", FunctionID.FolderButton))
        _newItems.Add(New ComboboxItem("Priority", FunctionID.PriorityMode))
        If modelName = "DS-3400" Then
            _newItems.Add(New ComboboxItem("Menu", FunctionID.MenuButton))
        End If
        _newItems.Add(New ComboboxItem("Information", FunctionID.Information))
        _newItems.Add(New ComboboxItem("Rec Mode", FunctionID.RecordingMode))
        _newItems.Add(New ComboboxItem("Mic Sensitivity", FunctionID.MicSenseMode))
        _newItems.Add(New ComboboxItem("VCVA", FunctionID.VCVAMode))
        ' Plain string comparisons pick the extras; any other value gets only the base list. For
        ' example, "DS-7000" yields 10 new-mode entries, while a name matching neither check
        ' yields 7.
        If modelName = "DS-7000" OrElse modelName = "DS-3500" Then
            _newItems.Add(New ComboboxItem("Folder Copy", FunctionID.FolderCopy))
            _newItems.Add(New ComboboxItem("All Copy", FunctionID.AllCopy))
            _newItems.Add(New ComboboxItem("Wifi", FunctionID.WifiButton))
        End If
        _newItems.Add(New ComboboxItem("Disable", FunctionID.Disable))
        _stopItems.Add(New ComboboxItem("Folder", FunctionID.FolderButton))
        _stopItems.Add(New ComboboxItem("Priority", FunctionID.PriorityMode))
        If modelName = "DS-3400" Then
            _stopItems.Add(New ComboboxItem("Menu", FunctionID.MenuButton))
        End If
        _stopItems.Add(New ComboboxItem("Information", FunctionID.Information))
        _stopItems.Add(New ComboboxItem("Pending", FunctionID.PendingButton))
        _stopItems.Add(New ComboboxItem("Lock", FunctionID.FileLock))
        _stopItems.Add(New ComboboxItem("Insert", FunctionID.InsertRecMode))
        _stopItems.Add(New ComboboxItem("Mic Sensitivity", FunctionID.MicSenseMode))
        _stopItems.Add(New ComboboxItem("VCVA", FunctionID.VCVAMode))
        _stopItems.Add(New ComboboxItem("New", FunctionID.NewButton))
        If modelName = "DS-7000" OrElse modelName = "DS-3500" Then
            _stopItems.Add(New ComboboxItem("File Copy", FunctionID.FileCopy))
            _stopItems.Add(New ComboboxItem("Folder Copy", FunctionID.FolderCopy))
            _stopItems.Add(New ComboboxItem("All Copy", FunctionID.AllCopy))
            _stopItems.Add(New ComboboxItem("Wifi", FunctionID.WifiButton))
            _stopItems.Add(New ComboboxItem("Index", FunctionID.IndexButton))
        End If
        _stopItems.Add(New ComboboxItem("Disable", FunctionID.Disable))
        _RecItems.Add(New ComboboxItem("Verbal", FunctionID.VerbalButton))
        _RecItems.Add(New ComboboxItem("Index", FunctionID.IndexButton))
        ' This check matches "DS5000ID" exactly as written, without a hyphen.
        If modelName = "DS-5000" OrElse modelName = "DS5000ID" Then
            _RecItems.Add(New ComboboxItem("Display", FunctionID.DisplayButton))
        End If
        _RecItems.Add(New ComboboxItem("Disable", FunctionID.Disable))
        ' Each box gets its own array and item collection, so selections are independent, but the
        ' three boxes in a row hold the same ComboboxItem objects.
        cmbNewModeF1.Items.AddRange(_newItems.ToArray())
        cmbNewModeF2.Items.AddRange(_newItems.ToArray())
        cmbNewModeF3.Items.AddRange(_newItems.ToArray())
        cmbStopModeF1.Items.AddRange(_stopItems.ToArray())
        cmbStopModeF2.Items.AddRange(_stopItems.ToArray())
        cmbStopModeF3.Items.AddRange(_stopItems.ToArray())
        cmbRecModeF1.Items.AddRange(_RecItems.ToArray())
        cmbRecModeF2.Items.AddRange(_RecItems.ToArray())
        cmbRecModeF3.Items.AddRange(_RecItems.ToArray())
        cmbPlayModeF1.Items.AddRange(_playnewItems.ToArray())
        cmbPlayModeF2.Items.AddRange(_playnewItems.ToArray())
        cmbPlayModeF3.Items.AddRange(_playnewItems.ToArray())
        ' Only the two model names checked here change the label layout; other names keep the
        ' designer layout.
        If modelName = "DS-3500" Then
            lblTypeBNew.Text = "NEW"
            lblTypeBNew.ForeColor = Color.Black
            lblTypeB1.Text = "REC"
            lblTypeB1.ForeColor = Color.Red
            ' A FlowLayoutPanel lays out its children by index, so moving lblTypeB4 to index 1
            ' makes it the second label shown.
            FlowLayoutPanelTypeB.Controls.SetChildIndex(Me.lblTypeB4, 1)
            Me.rbTypeC.Visible = False
            Me.lblTypeCNew.Visible = False
            Me.FlowLayoutPanelTypeC.Visible = False
        ElseIf modelName = "DS-3400" Then
            lblTypeA3.Text = "FF"
            lblTypeA3.ForeColor = Color.Black
            lblTypeBNew.Text = "NEW"
            lblTypeBNew.ForeColor = Color.Black
            lblTypeCNew.Text = "NEW"
            lblTypeCNew.ForeColor = Color.Black
            lblTypeB1.Text = "REC"
            lblTypeB1.ForeColor = Color.Red
            lblTypeC1.Text = "REC"
            lblTypeC1.ForeColor = Color.Red
            ' Each SetChildIndex shifts the indices of the other labels, so these moves depend on
            ' running in this order.
            FlowLayoutPanelTypeA.Controls.SetChildIndex(Me.lblTypeA4, 1)
            FlowLayoutPanelTypeA.Controls.SetChildIndex(Me.lblTypeA2, 3)
            FlowLayoutPanelTypeB.Controls.SetChildIndex(Me.lblTypeB2, 2)
            FlowLayoutPanelTypeC.Controls.SetChildIndex(Me.lblTypeC2, 3)
            FlowLayoutPanelTypeC.Controls.SetChildIndex(Me.lblTypeC4, 1)
        End If
    End Sub

    ''' <summary>
    ''' Selects the first item whose Value equals value; when none matches, FirstOrDefault returns
    ''' Nothing and no item is left selected. DirectCast requires every entry in the box to be a
    ''' ComboboxItem.
    ''' </summary>
    Public Sub SetComboBoxItem(ByVal cmb As ComboBox, ByVal value As FunctionID)
        cmb.SelectedItem = (From cmbnew As ComboboxItem In (From c In cmb.Items() Select DirectCast(c, ComboboxItem)) Where cmbnew.Value = value Select cmbnew).FirstOrDefault()
    End Sub
End Class
