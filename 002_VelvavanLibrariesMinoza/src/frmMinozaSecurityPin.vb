Public Class frmMinozaSecurityPin
    Private _odi As ODIDevice

    ''' <summary>
    ''' Changes the recorder's PIN through the security settings of the given device.
    ''' </summary>
    Public Sub New(ByVal odi As ODIDevice)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _odi = odi
        If Globals.AppIcon IsNot Nothing Then Me.Icon = Globals.AppIcon
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' A PIN is 4 to 8 digits (SecuritySetting.pinCode).
        Dim isPin As Func(Of String, Boolean) = Function(pin) pin.Length >= 4 AndAlso pin.Length <= 8 AndAlso pin.All(AddressOf Char.IsDigit)
        If Not isPin(txtOldPin.Text) OrElse Not isPin(txtNewPin.Text) Then
            MessageBox.Show(Me, "A PIN must be 4 to 8 digits.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        ElseIf txtNewPin.Text <> txtConfirmPin.Text Then
            MessageBox.Show(Me, "New PIN and Confirmation PIN do not match.  Please re-enter the PIN.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        ElseIf _odi.systemInfo.system3Info.SetPinCode(txtOldPin.Text, txtNewPin.Text) <> ResultCode.Success Then
            MessageBox.Show(Me, "The PIN could not be changed.  Please check the old PIN.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub
End Class
