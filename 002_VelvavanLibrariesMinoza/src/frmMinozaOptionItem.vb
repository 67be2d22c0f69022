Imports System.Text.RegularExpressions

Public Class frmMinozaOptionItem
    Inherits System.Windows.Forms.Form

#Region "Private Fields"
    Private _optionitemNamesInUse As List(Of String)
#End Region

#Region "Constructor"
    Public Sub New(ByVal OptionitemNamesInUse As List(Of String))

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _optionitemNamesInUse = OptionitemNamesInUse
        If Globals.AppIcon IsNot Nothing Then Me.Icon = Globals.AppIcon
    End Sub
#End Region

#Region "Form Events"
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' The label is already upper-cased by the TextChanged handler, so the list must hold
        ' upper-case names for duplicates to be found.
        If _optionitemNamesInUse.Contains(txtLabel.Text.ToUpper) Then
            MessageBox.Show(Me, "This Option Item already exists.", "Option Item Property", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub numBeginPosition_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numBeginPosition.ValueChanged
        numEndPosition.Minimum = numBeginPosition.Value
        ' End stays within Begin..Begin+19, capped at 255: Begin 10 allows 10-29, Begin 240 allows
        ' 240-255.
        numEndPosition.Maximum = If(numBeginPosition.Value + 19 > 255, 255, numBeginPosition.Value + 19)
    End Sub

    ''' <summary>
    ''' Setting Text raises TextChanged again; the second pass finds nothing to strip, so it stops
    ''' there.
    ''' </summary>
    Private Sub RemoveInvalidMinozaCharacters(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLabel.TextChanged, txtDefaultValue.TextChanged
        Dim match As String = "[\\/:*?""<>|.]"
        Dim ReInvalidMinozaCharacters As New Regex(match)

        Dim txt As TextBox = DirectCast(sender, TextBox)
        'get the current text length before updating the textbox.text 
        Dim oldTextLength As Integer = txt.TextLength
        ' Typing ':' as the fourth character puts the caret at 4; it is stripped, so the caret
        ' moves back to 3.
        Dim selectionStart As Integer = txt.SelectionStart
        'Remove the invalid characters and convert the text to upper case
        txt.Text = ReInvalidMinozaCharacters.Replace(txt.Text, "").ToUpper
        'adjust the selection start based on the difference in the old and new text lengths
        selectionStart = selectionStart - (oldTextLength - txt.TextLength)
        'check that the selection start is not less than zero
        If selectionStart < 0 Then selectionStart = 0
        'update the selectionStart -- this makes the function process better when removing characters from the text box
        txt.SelectionStart = selectionStart

        btnOK.Enabled = txtLabel.TextLength > 0
    End Sub
#End Region

End Class
