''' <summary>
''' On load, sets the detailed usage binding source from a new DetailList's GetDetail, then
''' refreshes the report viewer so it shows those rows.
''' </summary>
Public Class frmrptDetailedCCNew

    Private Sub frmrptDetailedCCNew_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim storedRpts As New DetailList
        Me.DetailedUsageBindingSource.DataSource = storedRpts.GetDetail
        Me.ReportViewer1.RefreshReport()
    End Sub
End Class
