' Stand-in for Microsoft's ReportViewer (Microsoft.Reporting.WinForms), a report renderer that
' cannot be had here. It holds only the members the report forms call. RefreshReport reads the
' embedded .rdlc named by LocalReport.ReportEmbeddedResource from the assembly of the form that
' holds the viewer, and shows one grid row per item of the bound list with one column per field of
' the report's dataset whose name is the data source's Name. A missing report is shown as an error.

Public Class ReportDataSource
    Public Property Name As String
    Public Property Value As Object
End Class

Public Class LocalReport
    Public Property ReportEmbeddedResource As String
    Public ReadOnly Property DataSources As New List(Of ReportDataSource)
End Class

Public Class ReportViewer
    Inherits UserControl

    Public ReadOnly Property LocalReport As New LocalReport
    Private ReadOnly Grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}
    Private ReadOnly Title As New Label With {.Dock = DockStyle.Top, .Height = 24}

    Public Sub New()
        Controls.Add(Grid)
        Controls.Add(Title)
    End Sub

    Public Sub RefreshReport()
        Grid.Columns.Clear()
        Grid.Rows.Clear()
        Dim owner As Control = If(CType(FindForm(), Control), Me)
        Dim stream = owner.GetType().Assembly.GetManifestResourceStream(LocalReport.ReportEmbeddedResource)
        If stream Is Nothing Then
            Title.Text = "Error: the report definition '" & LocalReport.ReportEmbeddedResource & "' has not been specified"
            Return
        End If
        Dim rdl = XDocument.Load(stream)
        Dim ns = rdl.Root.Name.Namespace
        Title.Text = String.Join(" ", rdl.Descendants(ns + "Textbox").Take(1).Select(Function(t) t.Descendants(ns + "Value").First().Value))
        For Each source In LocalReport.DataSources
            Dim dataSet = rdl.Descendants(ns + "DataSet").FirstOrDefault(Function(d) d.Attribute("Name").Value = source.Name)
            If dataSet Is Nothing Then Continue For
            Dim fields = dataSet.Descendants(ns + "Field").Select(Function(f) f.Element(ns + "DataField").Value).ToList()
            For Each field In fields
                Grid.Columns.Add(field, field)
            Next
            Dim items = TryCast(source.Value, IEnumerable)
            If items Is Nothing Then Continue For
            For Each item In items
                Grid.Rows.Add(fields.Select(Function(f) item.GetType().GetProperty(f)?.GetValue(item)).ToArray())
            Next
        Next
    End Sub
End Class
