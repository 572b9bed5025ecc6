''' <summary>
''' Stores a new activation key in the Server key's value "Key". The key is stored trimmed and is
''' checked where the licence is read.
''' </summary>
Public Class frmActivate

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If Trim(Me.txtKey.Text) = "" Then
            MsgBox("Please enter an Activation key")
            Exit Sub
        End If
        My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server\", "Key", Trim(Me.txtKey.Text))
        Me.txtKey.Text = ""
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.txtKey.Text = ""
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
