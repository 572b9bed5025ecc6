''' <summary>
''' On load, fills the usage binding source from a new OverList's GetOver, then refreshes the report
''' viewer so the report draws those rows.
''' </summary>
Public Class frmRptOver

    Private Sub frmRptOver_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim storedRpts As New OverList
        Me.UsageBindingSource.DataSource = storedRpts.GetOver
        Me.ReportViewer1.RefreshReport()
    End Sub
End Class
