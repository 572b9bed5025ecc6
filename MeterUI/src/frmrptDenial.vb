''' <summary>
''' On load, binds a new DenialList's GetDenials result to the denial binding source, then refreshes
''' the report viewer to render it.
''' </summary>
Public Class frmrptDenial

    Private Sub frmrptDenial_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim storedRpts As New DenialList
        Me.DenialBindingSource.DataSource = storedRpts.GetDenials
        Me.ReportViewer1.RefreshReport()
    End Sub
End Class
