''' <summary>
''' Dialog that shows a unit's serial number and accepts a numeric authorization code for it. The
''' caller sets DPMSN before showing the form, because the label and the expected code are both
''' built from it. Submitting first checks that the input is non-empty and numeric. It then compares
''' the input with the code that GetCode derives from DPMSN, and a match sets DialogResult to OK and
''' closes the form. Pressing Enter in the code box runs the same submit path.
''' </summary>
Public Class frmDPMRegWizard

    Public DPMSN As String

    Private Sub frmDPMRegWizard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        lblSerialNumber.Text = "Unit Serial Number: " & DPMSN
    End Sub

    Private Sub btnSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmit.Click
        Try

            txtByPass.Focus()
            ' {0} receives a line break and {1} receives the problem text.
            Dim Invalid As String = "Registration Wizard has found the following problem(s) with your registration request: {0}{1}{0}Please correct and submit again."
            If String.IsNullOrEmpty(txtByPass.Text) Then
                MessageBox.Show(Me, String.Format(Invalid, vbCrLf, "Invalid Parameter for Authorization Code"), "Wizard Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            ElseIf Not IsNumeric(txtByPass.Text) Then
                MessageBox.Show(Me, String.Format(Invalid, vbCrLf, "Authorization Code must be numeric."), "Wizard Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            Else
                ' The comparison is on text, so input with leading zeros or spaces fails even when
                ' it is numerically equal.
                If GetCode() = txtByPass.Text Then
                    DialogResult = DialogResult.OK
                    Me.Close()
                    Exit Sub
                End If
            End If

            ' Reached only when the input is numeric but does not match the derived code.
            MessageBox.Show(Me, "Invalid Bypass Code", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch
        End Try
    End Sub

    Private Function GetCode() As String
        ' Conversion errors are suppressed, and execution continues with the following line.
        On Error Resume Next
        Dim Num, Inv As Double

        Num = Convert.ToDouble(DPMSN)
        Inv = (Num * 32.34)
        Inv = Math.Sqrt(Inv)
        GetCode = CStr(Inv)
        ' CStr follows the current culture, so both separators are removed to leave only digits.
        GetCode = Replace(GetCode, ".", "")
        GetCode = Replace(GetCode, ",", "")
        ' Only the first eight digits are kept.
        If GetCode.Length > 8 Then
            GetCode = GetCode.Substring(0, 8)

        End If
    End Function

    Private Sub txtByPass_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtByPass.KeyDown
        ' Routing Enter through the button keeps a single validation path.
        If e.KeyCode = Keys.Enter Then
            btnSubmit.PerformClick()
        End If
    End Sub
End Class
