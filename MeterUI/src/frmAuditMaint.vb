''' <summary>
''' Edits how many months of inventory the service keeps (AuditDelete, default 24).
''' </summary>
Public Class frmAuditMaint
    Inherits frmMeterMaint

    Public Sub New()
        MyBase.New()
        ValueName = "AuditDelete"
        Me.Text = "Inventory Data Maintenance"
    End Sub
End Class
