''' <summary>
''' Edits how many months of usage the service keeps (MeterDelete, default 24 as the service reads
''' it). frmAuditMaint is the same dialog for the inventory (AuditDelete).
''' </summary>
Public Class frmMeterMaint
    Protected ValueName As String = "MeterDelete"

    Private Sub frmMeterMaint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.nudMonths.Value = Val(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server", ValueName, "24"))
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server", ValueName, CStr(Me.nudMonths.Value))
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
