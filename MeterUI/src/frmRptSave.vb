''' <summary>
''' Loads like frmRptComp and frmRptOver: it binds OverList's GetOver result to the usage binding
''' source, then refreshes the viewer.
''' </summary>
Public Class frmRptSave

    Private Sub frmRptSave_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim storedRpts As New OverList
        Me.UsageBindingSource.DataSource = storedRpts.GetOver
        Me.ReportViewer1.RefreshReport()
    End Sub
End Class
