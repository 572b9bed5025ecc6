''' <summary>
''' On load, binds a new InstalledList's GetInstalled result to the installed binding source before
''' refreshing the report viewer, so the report renders that data.
''' </summary>
Public Class frmRptInstalled

    Private Sub frmRptInstalled_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim storedRpts As New InstalledList
        Me.InstalledBindingSource.DataSource = storedRpts.GetInstalled
        Me.ReportViewer1.RefreshReport()
    End Sub
End Class
