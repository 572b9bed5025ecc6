''' <summary>
''' On load, sets the purchase binding source to a new LicPurchList's GetLicPurch result, then
''' refreshes the report viewer to render it.
''' </summary>
Public Class frmRptLicPurch

    Private Sub frmRptLicPurch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim storedRpts As New LicPurchList
        Me.LicPurchBindingSource.DataSource = storedRpts.GetLicPurch
        Me.ReportViewer1.RefreshReport()
    End Sub
End Class
