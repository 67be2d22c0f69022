Imports Velvavan.Libraries.DPM
Imports Velvavan.Libraries.Minoza

''' <summary>
''' The licence check: no test here makes or tries the authorization code that passes it.
''' </summary>
Public Class RegistrationTests

    <Fact>
    Public Sub ARegisteredRecorderPassesWithNoDialog()
        ' Any form that appears is closed. The test relies on Shown to prove that no form became
        ' visible at all.
        Using rec As New Recorder(), dlg As New Dialogs(Sub(frm) frm.Close())
            Assert.True(Registration.RegisterRecorder(Nothing, rec.DataPath, Recorder.Serial))
            Assert.Empty(dlg.Shown)
        End Using
    End Sub

    ''' <summary>
    ''' code Nothing closes the wizard without submitting; any other code is submitted first.
    ''' "1" is not the code: the wizard's codes are longer. No test knows the right one.
    ''' </summary>
    <Theory>
    <InlineData(Nothing, Nothing)>
    <InlineData("", "Invalid Parameter for Authorization Code")>
    <InlineData("12a", "Authorization Code must be numeric.")>
    <InlineData("1", "Invalid Bypass Code")>
    Public Sub AnUnregisteredRecorderIsRefused_UnlessItsCodeIsGiven(ByVal code As String, ByVal complaint As String)
        ' Passing False leaves out the licence file, so the recorder counts as unregistered.
        Using rec As New Recorder(False)
            Dim notice As String = Nothing, serial As String = Nothing
            Dim result As Boolean
            Using dlg As New Dialogs(Sub(frm)
                                         If TypeOf frm Is frmMessageBox Then
                                             ' The notice is read before OK is clicked, because
                                             ' the wizard appears only after it.
                                             notice = Find(Of Label)(frm, "lblMessage").Text
                                             Click(frm, "btnOK")
                                         ElseIf TypeOf frm Is frmDPMRegWizard Then
                                             serial = Find(Of Label)(frm, "lblSerialNumber").Text
                                             If code IsNot Nothing Then
                                                 Find(Of TextBox)(frm, "txtByPass").Text = code
                                                 Click(frm, "btnSubmit")
                                             End If
                                             ' The wizard is closed in every case, so after a
                                             ' wrong code or no code RegisterRecorder must return.
                                             frm.Close()
                                         End If
                                     End Sub)
                result = Registration.RegisterRecorder(Nothing, rec.DataPath, Recorder.Serial)
                ' Without a code, no message box may appear. With any code, exactly one box
                ' appears and its text contains the expected complaint.
                If complaint Is Nothing Then Assert.Empty(dlg.Messages) Else Assert.Contains(complaint, Assert.Single(dlg.Messages))
            End Using
            Assert.False(result)
            Assert.StartsWith("The connected device has not been registered", notice)
            Assert.Equal("Unit Serial Number: " & Recorder.Serial, serial)
            ' No attempt writes a licence file.
            Assert.Empty(Directory.GetFiles(Path.Combine(rec.DataPath, "License")))
        End Using
    End Sub
End Class
