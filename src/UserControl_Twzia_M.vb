' Assigns students of one school (hom_id) to exam committees and undoes those assignments, keeping
' the counts and lists on the control in step with the database. Students are picked by class from
' up to three combo boxes and written into the committee chosen in ListBox1. The st_student flag
' TmTwzia and the committee's Tmtwzia field ('Yes'/'No') record which students and committees are
' assigned. Each write opens the shared conn if it is closed and closes it afterwards, while reads
' go through adapters built on connString. After each change the handlers re-run CountAll,
' Lod_LigaN_Add and Lod_LigaN so the counts, the grid of filled committees and the list of open
' committees match the tables.
Imports System.Data.OleDb
Public Class UserControl_Twzia_M
    ''' <summary>
    ''' Rebuilds the report data and reopens the print form. F_Print is closed first so that Show
    ''' starts it again with the new Report_V. The rows are cleared outside the Try, so a failing
    ''' query leaves Rep_Dataset empty and only shows the error.
    ''' </summary>
    Sub MyPrintReport(ByVal strSql As String, Name_Report As String)
        F_Print.Close()
        Rep_Dataset.Rows.Clear()
        Try
            Dim da As New OleDbDataAdapter(strSql, connString)
            da.Fill(Rep_Dataset)
            Report_V = Name_Report
            F_Print.Show() 'عرض المودل ليفمن الرابورت
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Releases the committee in the first selected grid row: its students lose their committee and
    ''' their assigned flag, and the committee goes back to 'No' so Lod_LigaN lists it again. Column
    ''' 0 of the grid holds the committee number (see Lod_LigaN_Add), and a selected row must exist;
    ''' Button2_Click checks this before calling.
    ''' </summary>
    Sub CanclOne_LgAn()
        If conn.State = ConnectionState.Closed Then
            conn.Open()
        End If
        Dim Cmd As New OleDbCommand("UPDATE st_student SET st_student.stud_Lgnah =null,TmTwzia = False WHERE (((st_student.stud_Lgnah)=?) AND ((hom_id)= ?));", conn)
        Cmd.Parameters.AddWithValue("@Lgnah", DataGridView1.Item(0, DataGridView1.SelectedRows.Item(0).Index).Value)
        Cmd.Parameters.AddWithValue("@hom_id", hom_id)
        Cmd.ExecuteNonQuery()
        Dim Cmd_2 As New OleDbCommand("UPDATE Tab_ts_ligan SET Tmtwzia ='No' WHERE num=? AND hom_id= ?;", conn)
        Cmd_2.Parameters.AddWithValue("@num", DataGridView1.Item(0, DataGridView1.SelectedRows.Item(0).Index).Value)
        Cmd_2.Parameters.AddWithValue("@hom_id", hom_id)
        Cmd_2.ExecuteNonQuery()
        conn.Close()
    End Sub
    ''' <summary>
    ''' Works like CanclOne_LgAn, but for every committee and student of the current hom_id, with
    ''' one statement per table.
    ''' </summary>
    Sub CanclALL_LgAn()
        If conn.State = ConnectionState.Closed Then
            conn.Open()
        End If
        Dim Cmd As New OleDbCommand("UPDATE st_student SET st_student.stud_Lgnah =null,TmTwzia = False WHERE hom_id= " & hom_id & " ", conn)
        Cmd.ExecuteNonQuery()
        Dim Cmd_2 As New OleDbCommand("UPDATE Tab_ts_ligan SET Tmtwzia ='No' WHERE hom_id= " & hom_id & ";", conn)
        Cmd_2.ExecuteNonQuery()
        conn.Close()
    End Sub
    ''' <summary>
    ''' Doubles single quotes so the text can sit inside a quoted SQL literal; for example O'Hara
    ''' becomes O''Hara. Nothing gives an empty string.
    ''' </summary>
    Private Shared Function QuoteText(ByVal value As String) As String
        If value Is Nothing Then
            Return ""
        End If
        Return value.Replace("'", "''")
    End Function
    ''' <summary>
    ''' Refreshes six count boxes from CoutTable. The three per-class boxes cover students of the
    ''' selected class who are not yet assigned and whose MsTBad is False, followed by the school
    ''' totals of unassigned, assigned and all students.
    ''' </summary>
    Sub CountAll()
        TextBox1.Text = CoutTable("SELECT st_student.ID_student, st_student.stud_SAF FROM st_student WHERE (((st_student.stud_SAF)='" & QuoteText(ComboBox2.Text) & "') AND ((st_student.TmTwzia)=False) AND ((st_student.MsTBad)=False) AND ((hom_id)= " & hom_id & "));")
        TextBox33.Text = CoutTable("SELECT st_student.ID_student, st_student.stud_SAF FROM st_student WHERE (((st_student.stud_SAF)='" & QuoteText(ComboBox3.Text) & "') AND ((st_student.TmTwzia)=False)  AND ((st_student.MsTBad)=False) AND ((hom_id)= " & hom_id & "));")
        TextBox4.Text = CoutTable("SELECT st_student.ID_student, st_student.stud_SAF FROM st_student WHERE (((st_student.stud_SAF)='" & QuoteText(ComboBox4.Text) & "') AND ((st_student.TmTwzia)=False)  AND ((st_student.MsTBad)=False) AND ((hom_id)= " & hom_id & "));")
        ' Grouping by ID_student, TmTwzia and hom_id yields one row per student id and flag value,
        ' so an id that appears on several rows is taken only once.
        TextAll_No_TMTwzia.Text = CoutTable("SELECT DISTINCT st_student.ID_student, st_student.TmTwzia,st_student.hom_id FROM st_student GROUP BY st_student.ID_student, st_student.TmTwzia, st_student.hom_id HAVING (((st_student.TmTwzia)=False) AND ((hom_id)= " & hom_id & "));")
        TextAll_TMTwzia.Text = CoutTable("SELECT DISTINCT st_student.ID_student, st_student.TmTwzia,st_student.hom_id FROM st_student GROUP BY st_student.ID_student, st_student.TmTwzia,st_student.hom_id HAVING (((st_student.TmTwzia)=True) AND ((hom_id)= " & hom_id & "));")
        TextAll_School_stud.Text = CoutTable("SELECT st_student.ID_student FROM st_student WHERE hom_id= " & hom_id & " ORDER BY st_student.ID_student;")
    End Sub
    ''' <summary>
    ''' Assigns up to Add unassigned students of class SaFV to committee AlLgnah, in stud_Number
    ''' order.
    ''' </summary>
    Sub Twzia(ByVal SaFV As String, ByVal Add As Integer, ByVal AlLgnah As String)
        Dim dts As New DataTable
        Dim Adp As New OleDbDataAdapter("SELECT st_student.ID_student, st_student.stud_SAF FROM st_student WHERE (((st_student.stud_SAF)=?) AND ((st_student.TmTwzia)=False) AND ((st_student.MsTBad)=False) AND ((hom_id)= ?)) ORDER BY st_student.stud_Number;", connString)
        Adp.SelectCommand.Parameters.AddWithValue("@SAF", SaFV)
        Adp.SelectCommand.Parameters.AddWithValue("@hom_id", hom_id)
        Adp.Fill(dts)
        Adp.Dispose()
        ' When no students match, nothing is written and the connection is not opened.
        If dts.Rows.Count = 0 Then
            Exit Sub
        Else
            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If
            ' The bound stops at the rows available. With Add 10 and 4 rows, the loop runs a = 0
            ' to 3; with Add 0 or less, the upper bound falls below 0 and no row is updated.
            For a As Integer = 0 To Math.Min(Add, dts.Rows.Count) - 1
                Dim Cmd As New OleDbCommand("UPDATE st_student SET st_student.stud_Lgnah = ?,TmTwzia = True WHERE ID_student=? AND hom_id= ?;", conn)
                Cmd.Parameters.AddWithValue("@Lgnah", AlLgnah)
                Cmd.Parameters.AddWithValue("@ID", dts.Rows(a)(0))
                Cmd.Parameters.AddWithValue("@hom_id", hom_id)
                Cmd.ExecuteNonQuery()
            Next
            conn.Close()
        End If
    End Sub
    ''' <summary>
    ''' Fills DataGridView1 with each committee that has students: column 0 holds the committee
    ''' number, column 1 its name and column 2 the student count. Other methods read the selected
    ''' row's columns 0 and 1, so this order must be kept. The inner join leaves out committees with
    ''' no students.
    ''' </summary>
    Sub Lod_LigaN_Add()
        Try
            Dim dt As New DataTable
            Dim da As New OleDbDataAdapter("SELECT st_student.stud_Lgnah,Tab_ts_ligan.name_Lgnah, Count(st_student.ID_student) AS CountمنID_student FROM Tab_ts_ligan INNER JOIN st_student ON Tab_ts_ligan.num = st_student.stud_Lgnah  WHERE st_student.hom_id = " & hom_id & "  GROUP BY st_student.stud_Lgnah,Tab_ts_ligan.name_Lgnah;", connString)
            da.Fill(dt)
            da.Dispose()
            ' The grid is emptied before refilling. If the query fails, its message is shown and
            ' the grid keeps its rows.
            DataGridView1.Rows.Clear()
            For r As Integer = 0 To dt.Rows.Count - 1
                DataGridView1.Rows.Add()
                DataGridView1.Item(0, r).Value = dt.Rows(r).Item(0)
                DataGridView1.Item(1, r).Value = dt.Rows(r).Item(1)
                DataGridView1.Item(2, r).Value = dt.Rows(r).Item(2)
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Binds ListBox1 to the committees whose Tmtwzia is 'No', shown by name. SelectedValue is the
    ''' committee number that Button1_Click assigns students to.
    ''' </summary>
    Sub Lod_LigaN()
        Try
            Dim dt As New DataTable
            Dim da As New OleDbDataAdapter("SELECT Tab_ts_ligan.num, Tab_ts_ligan.name_Lgnah FROM Tab_ts_ligan WHERE Tmtwzia='No' AND hom_id= " & hom_id & " ORDER BY Tab_ts_ligan.num;", connString)
            da.Fill(dt)
            da.Dispose()
            ListBox1.DataSource = dt
            ListBox1.DisplayMember = "name_Lgnah"
            ListBox1.ValueMember = "num"
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Each combo gets its own DataTable from its own adapter. Binding all three to one table would
    ''' make them share a currency manager, so choosing a class in one would change the others.
    ''' </summary>
    Sub Lod_SFoF()
        Try
            Dim dt As New DataTable
            Dim dt0 As New DataTable
            Dim dt1 As New DataTable
            Dim da As New OleDbDataAdapter("SELECT DISTINCT st_student.stud_SAF FROM st_student WHERE hom_id= " & hom_id & " ORDER BY st_student.stud_SAF;", connString)
            Dim da0 As New OleDbDataAdapter("SELECT DISTINCT st_student.stud_SAF FROM st_student WHERE hom_id= " & hom_id & " ORDER BY st_student.stud_SAF;", connString)
            Dim da1 As New OleDbDataAdapter("SELECT DISTINCT st_student.stud_SAF FROM st_student WHERE hom_id= " & hom_id & " ORDER BY st_student.stud_SAF;", connString)
            da.Fill(dt)
            da.Dispose()
            ComboBox2.DataSource = dt
            ComboBox2.DisplayMember = "stud_SAF"
            ComboBox2.ValueMember = "stud_SAF"

            da0.Fill(dt0)
            da0.Dispose()
            ComboBox3.DataSource = dt0
            ComboBox3.DisplayMember = "stud_SAF"
            ComboBox3.ValueMember = "stud_SAF"

            da1.Fill(dt1)
            da1.Dispose()
            ComboBox4.DataSource = dt1
            ComboBox4.DisplayMember = "stud_SAF"
            ComboBox4.ValueMember = "stud_SAF"
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The combos are bound first so the class texts that CountAll reads are already set. The
    ''' committee list and grid come next, then the counts.
    ''' </summary>
    Private Sub UserControl_Twzia_M_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Lod_SFoF()
        Lod_LigaN()
        Lod_LigaN_Add()
        CountAll()
    End Sub
    ''' <summary>
    ''' Assigns students from up to three classes to the committee selected in ListBox1, with one
    ''' call per non-empty count box, then marks the committee filled and refreshes everything.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If ListBox1.SelectedValue Is Nothing Then
            MsgBox("عفوا لايوجد لجان  ", MsgBoxStyle.OkOnly, "تنبة ")
            Exit Sub
        End If
        If ComboBox2.SelectedValue Is Nothing Then Exit Sub
        Dim Count1 As Integer
        If Not TextBox2.Text = "" Then
            ' The box must hold text that VB can convert to Integer, or this assignment throws. An
            ' empty box leaves the count at 0 and skips that class below.
            Count1 = TextBox2.Text
        End If
        Dim Count2 As Integer
        If Not TextBox3.Text = "" Then
            Count2 = TextBox3.Text
        End If
        Dim Count3 As Integer
        If Not TextBox44.Text = "" Then
            Count3 = TextBox44.Text
        End If

        If Not TextBox2.Text = "" Then
            ' The last argument passes the class's current available count as shown in TextBox1.
            Twzia_fornumber(ComboBox2.SelectedValue.ToString, Count1, ListBox1.SelectedValue.ToString, TextBox1.Text)
        End If
        If Not TextBox3.Text = "" Then
            Twzia_fornumber(ComboBox3.SelectedValue.ToString, Count2, ListBox1.SelectedValue.ToString, TextBox33.Text)
        End If
        If Not TextBox44.Text = "" Then
            Twzia_fornumber(ComboBox4.SelectedValue.ToString, Count3, ListBox1.SelectedValue.ToString, TextBox4.Text)
        End If
        ' The committee is marked 'Yes' only when it now holds students.
        If CoutTable("SELECT st_student.ID_student FROM st_student WHERE st_student.stud_Lgnah=? AND st_student.hom_id=?;", ListBox1.SelectedValue, hom_id) > 0 Then
            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If
            Dim Cmd_2 As New OleDbCommand("UPDATE Tab_ts_ligan SET Tmtwzia ='Yes' WHERE num=?  AND hom_id= ? ;", conn)
            Cmd_2.Parameters.AddWithValue("@num", ListBox1.SelectedValue)
            Cmd_2.Parameters.AddWithValue("@hom_id", hom_id)
            Cmd_2.ExecuteNonQuery()
            conn.Close()
        End If
        CountAll()
        Lod_LigaN_Add()
        Lod_LigaN()
        ' The boxes are reset to "0" rather than emptied, so a later click calls Twzia_fornumber
        ' for all three classes with a count of 0 unless the boxes are edited.
        TextBox2.Text = "0"
        TextBox3.Text = "0"
        TextBox44.Text = "0"
    End Sub
    ''' <summary>
    ''' After confirmation, releases every committee of this school and reloads the lists.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        If MsgBox("عفوا هل تريد حذف جميع اللجان المسجله  لا يمكن التراجع ", MsgBoxStyle.YesNo, "تنبية مهم جدا  ") = MsgBoxResult.Yes Then
            CanclALL_LgAn()
            ' The row count is read after cancelling but before reloading. If the grid was already
            ' empty, only the open committees are reloaded.
            If DataGridView1.RowCount = 0 Then
                MsgBox("عفوا لايوجد لجان  ", MsgBoxStyle.OkOnly, "تنبة ")
                Lod_LigaN()
            Else
                Lod_LigaN_Add()
                CountAll()
                Lod_LigaN()
            End If
        End If
    End Sub
    ''' <summary>
    ''' After confirmation, releases only the committee in the selected grid row; with no selection
    ''' it just warns.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If MsgBox("عفوا هل تريد حذف  اللجنة المسجله  لا يمكن التراجع ", MsgBoxStyle.YesNo, "تنبية مهم جدا  ") = MsgBoxResult.Yes Then
            If DataGridView1.SelectedRows.Count = 0 Then
                MsgBox("عفوا لايوجد لجان  ", MsgBoxStyle.OkOnly, "تنبة ")
            Else
                CanclOne_LgAn()
                Lod_LigaN_Add()
                CountAll()
                Lod_LigaN()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Prints the students of the selected committee, ordered by stud_Number. The committee name
    ''' goes into Name_Ljnah_v for the report, and the number from column 0 goes straight into the
    ''' query.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If DataGridView1.SelectedRows.Count = 0 Then Exit Sub
        Dim string_sql As String = "SELECT * FROM st_student WHERE stud_Lgnah=" & DataGridView1.Item(0, DataGridView1.SelectedRows.Item(0).Index).Value & " AND hom_id= " & hom_id & " ORDER BY st_student.stud_Number;"
        Name_Ljnah_v = DataGridView1.Item(1, DataGridView1.SelectedRows.Item(0).Index).Value
        MyPrintReport(string_sql, "Rep_Control_Kchf_Lgan.rdlc")
    End Sub
    ''' <summary>
    ''' Keeps TextBox1 in step with the class chosen in ComboBox2, using the same filter as the
    ''' first count in CountAll.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        TextBox1.Text = CoutTable("SELECT st_student.ID_student, st_student.stud_SAF FROM st_student WHERE (((st_student.stud_SAF)='" & QuoteText(ComboBox2.Text) & "') AND ((st_student.TmTwzia)=False) AND ((st_student.MsTBad)=False)  AND ((hom_id)= " & hom_id & "));")
    End Sub

    ''' <summary>
    ''' Same as the ComboBox2 handler, for ComboBox3 and TextBox33.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox3.SelectedIndexChanged
        TextBox33.Text = CoutTable("SELECT st_student.ID_student, st_student.stud_SAF FROM st_student WHERE (((st_student.stud_SAF)='" & QuoteText(ComboBox3.Text) & "') AND ((st_student.TmTwzia)=False) AND ((st_student.MsTBad)=False) AND ((hom_id)= " & hom_id & "));")
    End Sub

    ''' <summary>
    ''' Same as the ComboBox2 handler, for ComboBox4 and TextBox4.
    ''' </summary>
    Private Sub ComboBox4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox4.SelectedIndexChanged
        TextBox4.Text = CoutTable("SELECT st_student.ID_student, st_student.stud_SAF FROM st_student WHERE (((st_student.stud_SAF)='" & QuoteText(ComboBox4.Text) & "') AND ((st_student.TmTwzia)=False) AND ((st_student.MsTBad)=False) AND ((hom_id)= " & hom_id & "));")
    End Sub


End Class
