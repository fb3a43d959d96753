' Stand-in for Microsoft.Reporting.WinForms (ReportViewer, a report renderer, is not served here).
' RefreshReport shows the report file's name, each parameter and the rows of the data source in a
' grid; like the real control, it shows an error instead when the report file is missing or is
' not XML.
Namespace Global.Microsoft.Reporting.WinForms
    Public Class ReportViewer
        Inherits UserControl
        Public ReadOnly Property LocalReport As New LocalReport
        Friend ReadOnly Heading As New Label With {.Dock = DockStyle.Top, .AutoSize = True}
        Friend ReadOnly Grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}

        Public Sub New()
            Controls.Add(Grid)
            Controls.Add(Heading)
        End Sub

        Public Sub RefreshReport()
            Try
                Xml.Linq.XDocument.Load(LocalReport.ReportPath)
            Catch ex As Exception
                Heading.Text = ex.Message
                Return
            End Try
            Heading.Text = IO.Path.GetFileName(LocalReport.ReportPath)
            For Each Parameter As ReportParameter In LocalReport.Parameters
                Heading.Text &= vbCrLf & Parameter.Name & ": " & Parameter.Value
            Next
            Grid.DataSource = LocalReport.DataSources(0).Value
        End Sub
    End Class

    Public Class LocalReport
        Public Property ReportPath As String
        Public ReadOnly Property DataSources As New List(Of ReportDataSource)
        Friend ReadOnly Parameters As New List(Of ReportParameter)

        Public Sub SetParameters(ByVal parameter As ReportParameter)
            Parameters.Add(parameter)
        End Sub
    End Class

    Public Class ReportDataSource
        Public ReadOnly Property Value As Object

        ' The name is the report's data set; this stand-in shows the rows whatever it is.
        Public Sub New(ByVal name As String, ByVal dataSourceValue As Object)
            Value = dataSourceValue
        End Sub
    End Class

    Public Class ReportParameter
        Public ReadOnly Property Name As String
        Public ReadOnly Property Value As String

        Public Sub New(ByVal name As String, ByVal value As String)
            Me.Name = name
            Me.Value = value
        End Sub
    End Class
End Namespace
