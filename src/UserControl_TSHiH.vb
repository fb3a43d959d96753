' Loads report and filter choices from an OleDb database into combo boxes and prints the chosen
' report over students of the current hom_id. Load fills every list, and selection changes
' cascade: a new committee in Comb_Lajnh_stud reloads Comb_Student, and a new class reloads
' sections when Sech_MrHlah() returns 1. Each print button builds a st_student query, binds its
' filter value to the ? placeholder, and passes ComboBox2's value as the report name.
' MyPrintReport then refills Rep_Dataset, sets Report_V and reopens F_Print_tshih.
Imports System.Data.OleDb
Public Class UserControl_TSHiH
    ''' <summary>
    ''' Entry point for queries with no ? placeholders; it forwards an empty value list.
    ''' </summary>
    Sub MyPrintReport(ByVal strSql As String, ByVal Name_Report As String)
        MyPrintReport(strSql, Name_Report, New Object() {})
    End Sub
    ''' <summary>
    ''' OleDb binds parameters by position, not by name, so Values must match the ? placeholders in
    ''' strSql in the same order.
    ''' </summary>
    Private Sub MyPrintReport(ByVal strSql As String, ByVal Name_Report As String, ByVal ParamArray Values() As Object)
        ' The form is closed first so that, after the refill, Show opens it again with the new
        ' rows.
        F_Print_tshih.Close()
        ' Fill appends to an existing table, so without this clear the previous report's rows
        ' would stay mixed in; columns are kept.
        Rep_Dataset.Rows.Clear() ' حذف البيانات القديمة
        Try
            Dim da As New OleDbDataAdapter(strSql, connString)
            For Each paramValue As Object In Values
                da.SelectCommand.Parameters.AddWithValue("?", paramValue)
            Next
            da.Fill(Rep_Dataset) ' Fill the same DataTable
            ' Report_V gets the report name before the form is shown, so the new name is already
            ' set when it opens.
            Report_V = Name_Report
            F_Print_tshih.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Sub Lod_form_TsHih()
        Try
            Dim da As Data.OleDb.OleDbDataAdapter
            Dim dt As New DataTable
            ' Only reports whose noa is 'Tshih' are offered, in the order of the ترتيب column;
            ' name_Repo becomes the report name used when printing.
            da = New Data.OleDb.OleDbDataAdapter("SELECT [tab-Report].name_Repo, [tab-Report].asm_r FROM [tab-Report] WHERE ((([tab-Report].noa)='Tshih')) ORDER BY [tab-Report].ترتيب;", connString)
            da.Fill(dt)
            da.Dispose()
            ComboBox2.DataSource = dt
            ComboBox2.DisplayMember = "asm_r"
            ComboBox2.ValueMember = "name_Repo"
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Sub Lod_student()
        Try
            Dim da As Data.OleDb.OleDbDataAdapter
            Dim dt As New DataTable
            da = New Data.OleDb.OleDbDataAdapter("SELECT * " &
                                                   "FROM st_student  WHERE (((st_student.stud_Lgnah)=?))" &
                                                   "ORDER BY Stud_name;", connString)
            ' Limits the list to students of the committee chosen in Comb_Lajnh_stud, so
            ' Lod_LigaN_Add must bind that combo first.
            da.SelectCommand.Parameters.AddWithValue("?", Comb_Lajnh_stud.SelectedValue)
            da.Fill(dt)
            da.Dispose()
            Comb_Student.DataSource = dt
            Comb_Student.DisplayMember = "Stud_name"
            Comb_Student.ValueMember = "ID_student"
        Catch ex As Exception

        End Try
    End Sub
    Sub Lod_ShobA()
        Try
            Dim da As Data.OleDb.OleDbDataAdapter
            Dim dt As New DataTable
            ' Sections of the class selected in Comb_Saf; stud_FSL is both shown and used as the
            ' value, so the value is the section text itself.
            da = New Data.OleDb.OleDbDataAdapter("SELECT DISTINCT st_student_mgrrat.stud_FSL FROM st_student_mgrrat  WHERE (((st_student_mgrrat.stud_SAF)=?));", connString)
            da.SelectCommand.Parameters.AddWithValue("?", Comb_Saf.SelectedValue)
            da.Fill(dt)
            da.Dispose()
            Comb_Madh2.DataSource = dt
            Comb_Madh2.DisplayMember = "stud_FSL"
            Comb_Madh2.ValueMember = "stud_FSL"
        Catch ex As Exception

        End Try
    End Sub
    Sub Lod_SAF()
        Try
            ' When Sech_MrHlah() returns 1, classes come sorted from st_student_mgrrat, the table
            ' Lod_ShobA reads; otherwise they come unsorted from st_student.
            If Sech_MrHlah() = 1 Then
                Dim da As Data.OleDb.OleDbDataAdapter
                Dim dt As New DataTable
                da = New Data.OleDb.OleDbDataAdapter("SELECT DISTINCT st_student_mgrrat.stud_SAF FROM st_student_mgrrat ORDER BY st_student_mgrrat.stud_SAF;", connString)
                da.Fill(dt)
                da.Dispose()
                Comb_Saf.DisplayMember = "stud_SAF"
                Comb_Saf.ValueMember = "stud_SAF"
                Comb_Saf.DataSource = dt
            Else
                Dim da As Data.OleDb.OleDbDataAdapter
                Dim dt As New DataTable
                da = New Data.OleDb.OleDbDataAdapter("SELECT DISTINCT st_student.stud_SAF FROM st_student;", connString)
                da.Fill(dt)
                da.Dispose()
                Comb_Saf.DataSource = dt
                Comb_Saf.DisplayMember = "stud_SAF"
                Comb_Saf.ValueMember = "stud_SAF"
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try
    End Sub
    Sub Lod_LigaN_Add()
        Try
            Dim da As Data.OleDb.OleDbDataAdapter
            Dim dt As New DataTable
            ' num is the value passed to the committee filter, and name_Lgnah is the text shown
            ' and later copied to Name_Ljnah_v.
            da = New Data.OleDb.OleDbDataAdapter("SELECT Tab_ts_ligan.num, Tab_ts_ligan.name_Lgnah FROM Tab_ts_ligan;", connString)
            da.Fill(dt)
            da.Dispose()
            Comb_Lajnh.DataSource = dt
            Comb_Lajnh.DisplayMember = "name_Lgnah"
            Comb_Lajnh.ValueMember = "num"

            ' Each combo gets its own copy of the table. Under one BindingContext one table would
            ' share one position, so picking a committee in one would also move the other.
            Comb_Lajnh_stud.DataSource = dt.Copy()
            Comb_Lajnh_stud.DisplayMember = "name_Lgnah"
            Comb_Lajnh_stud.ValueMember = "num"

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Sub Lod_MWAD_MgRrat()
        Try
            Dim da As Data.OleDb.OleDbDataAdapter
            Dim dt As New DataTable
            ' Fills Comb_Lajnh_Madh with the distinct classes of st_student_mgrrat, each class
            ' text serving as both display and value.
            da = New Data.OleDb.OleDbDataAdapter("SELECT DISTINCT st_student_mgrrat.stud_SAF FROM st_student_mgrrat ORDER BY st_student_mgrrat.stud_SAF;", connString)
            da.Fill(dt)
            da.Dispose()
            Comb_Lajnh_Madh.DataSource = dt
            Comb_Lajnh_Madh.DisplayMember = "stud_SAF"
            Comb_Lajnh_Madh.ValueMember = "stud_SAF"
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub UserControl_TSHiH_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Committees are bound before Lod_student, whose query reads Comb_Lajnh_stud. Binding
        ' Comb_Saf in Lod_SAF can raise its SelectedIndexChanged, which reloads sections.
        Lod_MWAD_MgRrat()
        Lod_LigaN_Add()
        Lod_ShobA()
        TabPage2.Text = "حسب الصف"
        Label6.Text = "الصف"
        Lod_LigaN_Add()
        Lod_student()
        Lod_SAF()
        Lod_form_TsHih()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If ComboBox2.SelectedValue Is Nothing Then Exit Sub
        ' Returns the first 10 students of hom_id in class, section and number order. hom_id is
        ' joined into the SQL text, not bound as a parameter.
        Dim strsql = "SELECT  TOP 10 * FROM st_student WHERE hom_id = " & hom_id & " ORDER BY st_student.stud_SAF, st_student.stud_FSL, st_student.stud_Number;"
        MyPrintReport(strsql, ComboBox2.SelectedValue.ToString)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If ComboBox2.SelectedValue Is Nothing Then Exit Sub
        ' Keeps the committee's display name in Name_Ljnah_v before printing; its SelectedValue
        ' fills the single ? in the query.
        Name_Ljnah_v = Comb_Lajnh.Text
        Dim strsql = "SELECT * FROM st_student WHERE (((st_student.stud_Lgnah)=?) AND ((hom_id) = " & hom_id & ")) ORDER BY st_student.stud_SAF, st_student.stud_FSL, st_student.stud_Number;"
        MyPrintReport(strsql, ComboBox2.SelectedValue.ToString, Comb_Lajnh.SelectedValue)
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If ComboBox2.SelectedValue Is Nothing Then Exit Sub
        ' The selected class is bound to the ? placeholder, giving every student of that class
        ' within hom_id.
        Dim strsql = "SELECT * FROM st_student WHERE (((st_student.stud_SAF)=?)  AND ((hom_id) = " & hom_id & ")) ORDER BY st_student.stud_SAF, st_student.stud_FSL, st_student.stud_Number;"
        MyPrintReport(strsql, ComboBox2.SelectedValue.ToString, Comb_Saf.SelectedValue)
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        If ComboBox2.SelectedValue Is Nothing Then Exit Sub
        ' Matches one student by ID_student; the ID comes from Comb_Student's ValueMember.
        Dim strsql = "SELECT * FROM st_student WHERE (((st_student.ID_student)=?) AND ((hom_id)= " & hom_id & "));"
        MyPrintReport(strsql, ComboBox2.SelectedValue.ToString, Comb_Student.SelectedValue)
    End Sub

    Private Sub Comb_Lajnh_stud_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Comb_Lajnh_stud.SelectedIndexChanged
        ' Each committee change re-queries the student list, so Comb_Student only holds that
        ' committee's students.
        Lod_student()
    End Sub

    Private Sub Comb_Saf_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Comb_Saf.SelectedIndexChanged
        ' Sections are reloaded only in mode 1, the only mode in which Comb_Saf's classes come
        ' from st_student_mgrrat.
        If Sech_MrHlah() = 1 Then
            Lod_ShobA()
        End If
    End Sub
End Class
