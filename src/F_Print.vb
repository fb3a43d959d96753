Imports Microsoft.Reporting.WinForms
Public Class F_Print
    ''' <summary>
    ''' Shows the report file named by Report_V, from beside the program, with Rep_Dataset as its
    ''' data set and Name_Ljnah_v as its committee name.
    ''' </summary>
    Private Sub F_Print_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ReportViewer1.LocalReport.ReportPath = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, Report_V)
        ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("DataSet1", Rep_Dataset))
        ReportViewer1.LocalReport.SetParameters(New ReportParameter("Name_Ljnah", Name_Ljnah_v))
        ReportViewer1.RefreshReport()
    End Sub
End Class
