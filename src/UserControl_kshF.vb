' Lets the user pick a stud_SAF value and then a stud_FSL value among students for the current
' hom_id, and prints a report of the matching students. Loading fills ListBox1; each selection
' change in ListBox1 refills ListBox2; Button2 builds the query from both choices and passes it to
' MyPrintReport, which fills the shared Rep_Dataset, sets Report_V and shows F_Print.
Imports System
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports Microsoft.Reporting.WinForms
Public Class UserControl_kshF
    Sub MyPrintReport(strSql As String, Name_Report As String) ' طباعة
        ' Rows are cleared before the Try, so a failed query leaves the report with no rows from
        ' the previous run.
        Rep_Dataset.Rows.Clear()
        Try
            ' F_Print is closed first so that showing it again picks up the new Report_V and rows.
            F_Print.Close()

            Dim da As New OleDb.OleDbDataAdapter(strSql, connString)
            da.Fill(Rep_Dataset)
            Report_V = Name_Report
            F_Print.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub ' طباعة
    Sub Lod_shoab()
        Try
            Dim dt As New DataTable
            Dim da As New OleDbDataAdapter("SELECT DISTINCT st_student.stud_FSL FROM st_student WHERE (((st_student.stud_SAF)=?) AND ((hom_id)=" & hom_id & "));", connString)
            ' OleDb matches the ? placeholder by position, not by the parameter name.
            da.SelectCommand.Parameters.AddWithValue("@SAF", ListBox1.SelectedValue.ToString)
            da.Fill(dt)
            da.Dispose()
            ListBox2.DataSource = dt
            ListBox2.DisplayMember = "stud_FSL"
            ListBox2.ValueMember = "stud_FSL"
        Catch ex As Exception
        End Try
    End Sub
    Sub Lod_SAF()
        Try
            Dim dt As New DataTable
            Dim da As New OleDbDataAdapter("SELECT DISTINCT st_student.stud_SAF FROM st_student WHERE hom_id = " & hom_id & " ORDER BY st_student.stud_SAF;", connString)
            da.Fill(dt)
            da.Dispose()
            ListBox1.DisplayMember = "stud_SAF"
            ListBox1.ValueMember = "stud_SAF"
            ' Assigning DataSource can raise SelectedIndexChanged, which loads ListBox2 for the
            ' first value.
            ListBox1.DataSource = dt
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub UserControl_kshF_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Lod_SAF()
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        Lod_shoab()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Quotes are doubled, so O'Neil becomes O''Neil inside the SQL literal.
        Dim strSql As String = "SELECT * FROM st_student WHERE stud_SAF='" & ListBox1.Text.Replace("'", "''") & "' AND stud_FSL='" & ListBox2.Text.Replace("'", "''") & "' AND hom_id = " & hom_id & "  ORDER BY st_student.Stud_name;"

        MyPrintReport(strSql, "Rep_Kchf_DrgaT.rdlc")
    End Sub
End Class
