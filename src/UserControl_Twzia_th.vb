' A Windows Forms user control that, for the current hom_id, hands st_student rows out to
' Tab_ts_ligan entries, undoes those assignments, and prints a report of the students under a
' chosen entry. Load fills three stud_SAF pickers, the ListBox of entries whose Tmtwzia is 'No',
' and the grid of entries that already hold students. It then shows counts of students not yet
' assigned. Each button handler changes the data and then reloads the grid, the ListBox and the
' counts, so the lists always reflect the database. All queries share hom_id, conn and connString.
Imports System.Data.OleDb

Public Class UserControl_Twzia_th

    Sub MyPrintReport(ByVal strSql As String, ByVal Name_Report As String)
        ' F_Print is closed first and Rep_Dataset emptied, so the rows from an earlier report are
        ' not mixed into this one.
        F_Print.Close()
        Rep_Dataset.Rows.Clear()
        Try

            Dim da As New OleDbDataAdapter(strSql, connString)
            da.Fill(Rep_Dataset)
            ' Report_V is set before F_Print.Show, so the report name is in place when the form
            ' opens.
            Report_V = Name_Report
            F_Print.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    Sub CanclOne_LgAn() 'إلغاء لجنة محددة فقط
        ' The connection is closed again after both updates.
        If conn.State = ConnectionState.Closed Then conn.Open()
        ' Precondition: a grid row must be selected. Column 0 holds the stud_Lgnah value that
        ' Lod_LigaN_Add loaded, and it matches Tab_ts_ligan.num.
        Dim Cmd0 As OleDbCommand = New OleDbCommand("UPDATE st_student SET st_student.stud_Lgnah =null,TmTwzia = False WHERE (((st_student.stud_Lgnah)=?) AND ((hom_id)= ?));", conn)
        Cmd0.Parameters.AddWithValue("@stud_Lgnah", DataGridView1(0, DataGridView1.SelectedRows(0).Index).Value)
        Cmd0.Parameters.AddWithValue("@hom_id", hom_id)
        Cmd0.ExecuteNonQuery()

        ' Setting Tmtwzia back to 'No' makes this entry appear in ListBox1 again the next time
        ' Lod_LigaN runs.
        Dim Cmd As OleDbCommand = New OleDbCommand("UPDATE Tab_ts_ligan SET Tmtwzia ='No' WHERE num=? AND hom_id= ?;", conn)
        Cmd.Parameters.AddWithValue("@num", DataGridView1(0, DataGridView1.SelectedRows(0).Index).Value)
        Cmd.Parameters.AddWithValue("@hom_id", hom_id)
        Cmd.ExecuteNonQuery()
        conn.Close()
    End Sub
    Sub CanclALL_LgAn() 'إلغاء جميع اللجان
        If conn.State = ConnectionState.Closed Then conn.Open()
        ' Clears the assignment of every student under hom_id, not only those with a stud_Lgnah
        ' value.
        Dim Cmd0 As OleDbCommand = New OleDbCommand("UPDATE st_student SET st_student.stud_Lgnah =null,TmTwzia = False  WHERE hom_id= ? ", conn)
        Cmd0.Parameters.AddWithValue("@hom_id", hom_id)
        Cmd0.ExecuteNonQuery()

        Dim Cmd As OleDbCommand = New OleDbCommand("UPDATE Tab_ts_ligan SET Tmtwzia ='No'  WHERE hom_id= ? ;", conn)
        Cmd.Parameters.AddWithValue("@hom_id", hom_id)
        Cmd.ExecuteNonQuery()
        conn.Close()
    End Sub
    ''' <summary>
    ''' Counts the students of one stud_SAF value that are neither assigned (TmTwzia False) nor
    ''' flagged by MsTBad. For example, five such rows return "5". Any failure, such as an empty
    ''' connection, returns "0" instead of raising an error.
    ''' </summary>
    Private Function CountRemaining(ByVal saf As String) As String
        Try
            Using da As New OleDbDataAdapter("SELECT st_student.ID_student, st_student.stud_SAF FROM st_student WHERE (((st_student.stud_SAF)=?) AND ((st_student.TmTwzia)=False) AND ((st_student.MsTBad)=False) AND ((hom_id)= ?));", connString)
                da.SelectCommand.Parameters.AddWithValue("@stud_SAF", saf)
                da.SelectCommand.Parameters.AddWithValue("@hom_id", hom_id)
                Dim dt As New DataTable
                da.Fill(dt)
                Return dt.Rows.Count.ToString()
            End Using
        Catch ex As Exception
            Return "0"
        End Try
    End Function
    Sub CountAll()
        ' Each text box is paired with its own combo, so Button1 can use these counts as the limit
        ' passed to Twzia_fornumber.
        TextBox1.Text = CountRemaining(ComboBox2.Text)
        TextBox33.Text = CountRemaining(ComboBox3.Text)
        TextBox4.Text = CountRemaining(ComboBox4.Text)
        ' Grouping on ID_student, TmTwzia and hom_id makes each ID count once per flag. An ID
        ' stored on two unassigned rows adds 1, not 2.
        TextAll_No_TMTwzia.Text = CoutTable("SELECT DISTINCT st_student.ID_student, st_student.TmTwzia FROM st_student GROUP BY st_student.ID_student, st_student.TmTwzia,st_student.hom_id HAVING (((st_student.TmTwzia)=False) AND ((hom_id)= " & hom_id & "));")
        TextAll_TMTwzia.Text = CoutTable("SELECT DISTINCT st_student.ID_student, st_student.TmTwzia FROM st_student GROUP BY st_student.ID_student, st_student.TmTwzia ,st_student.hom_id HAVING (((st_student.TmTwzia)=True) AND ((hom_id)= " & hom_id & "));")
        TextAll_School_stud.Text = CoutTable("SELECT st_student.ID_student FROM st_student WHERE hom_id= " & hom_id & " ORDER BY st_student.ID_student;")
    End Sub
    Sub Lod_LigaN_Add()
        Try

        
            ' The inner join lists only entries that already hold at least one student. Grid
            ' columns are 0 = stud_Lgnah, 1 = name_Lgnah and 2 = student count, and other handlers
            ' read columns 0 and 1.
            Dim da As New OleDbDataAdapter("SELECT st_student.stud_Lgnah,Tab_ts_ligan.name_Lgnah, Count(st_student.ID_student) AS CountمنID_student FROM Tab_ts_ligan INNER JOIN st_student ON Tab_ts_ligan.num = st_student.stud_Lgnah  WHERE st_student.hom_id = " & hom_id & "  GROUP BY st_student.stud_Lgnah,Tab_ts_ligan.name_Lgnah;", connString)
            Dim dt As New DataTable
            da.Fill(dt)
            da.Dispose()
            ' The grid is cleared before rows are added, so row index ii lines up with table row
            ' ii.
            DataGridView1.Rows.Clear()

            For ii As Integer = 0 To dt.Rows.Count - 1

                DataGridView1.Rows.Add()

                DataGridView1.Item(0, ii).Value = dt.Rows(ii).Item(0)
                DataGridView1.Item(1, ii).Value = dt.Rows(ii).Item(1)
                DataGridView1.Item(2, ii).Value = dt.Rows(ii).Item(2)

            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    Sub Lod_LigaN()
        Try
            Dim strSql As String = "SELECT Tab_ts_ligan.num, Tab_ts_ligan.name_Lgnah" _
                     & " FROM Tab_ts_ligan WHERE Tmtwzia='No' AND hom_id= " & hom_id & " ORDER BY Tab_ts_ligan.num;"


            Dim da As New OleDbDataAdapter(strSql, connString)
            Dim dt As New DataTable
            da.Fill(dt)
            da.Dispose()
            ' ValueMember "num" makes ListBox1.SelectedValue the key that Button1 uses for
            ' stud_Lgnah and for the Tmtwzia update.
            ListBox1.DataSource = dt
            ListBox1.DisplayMember = "name_Lgnah"
            ListBox1.ValueMember = "num"

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
  



    Sub Lod_SFoF()
        Try

      
            ' Each combo gets its own DataTable. If they shared one source in the same
            ' BindingContext, changing the selection in one combo would move the others too.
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

    
    Private Sub UserControl_Twzia_th_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The combos are loaded before CountAll, so their Text values are ready to pass to
        ' CountRemaining.
        Lod_SFoF() 'تحميل الصفوف والدور
        Lod_LigaN() 'تحميل اللجان
        Lod_LigaN_Add() 'تحميل اللجان التي تم توزيعها لها
        CountAll() 'عدد الطلاب المتبقي
        ' Default grade picks. With grades A, B and C, ComboBox2 stays on A, ComboBox3 goes to B
        ' and ComboBox4 to C. With two grades, ComboBox4 falls back to index 0; with none, it
        ' stays empty.
        If ComboBox3.Items.Count >= 2 Then ComboBox3.SelectedIndex = 1
        If ComboBox4.Items.Count = 3 Then ComboBox4.SelectedIndex = 2 Else If ComboBox4.Items.Count > 0 Then ComboBox4.SelectedIndex = 0
        ' The three amount boxes start at "0". An empty box skips its Twzia_fornumber call in
        ' Button1.
        TextBox2.Text = "0"
        TextBox3.Text = "0"
        TextBox44.Text = "0"

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If ListBox1.SelectedValue Is Nothing Then
            MsgBox("عفوا لايوجد لجان  ", MsgBoxStyle.OkOnly, "تنبة ")
            Exit Sub
        End If
        If ComboBox2.SelectedValue Is Nothing Then Exit Sub
        Dim st1 As Integer
        ' st1, st2 and st3 stay 0 when their box is empty. In that case the matching
        ' Twzia_fornumber call is skipped anyway.
        If TextBox2.Text <> "" Then st1 = CInt(TextBox2.Text)
        Dim st2 As Integer
        If TextBox3.Text <> "" Then st2 = CInt(TextBox3.Text)
        Dim st3 As Integer
        If TextBox44.Text <> "" Then st3 = CInt(TextBox44.Text)
        ' Each call passes the stud_SAF value, the requested amount, the selected entry's num and
        ' the remaining count shown for that combo.
        If TextBox2.Text <> "" Then Twzia_fornumber(ComboBox2.SelectedValue.ToString, st1, ListBox1.SelectedValue.ToString, CInt(TextBox1.Text))
        If TextBox3.Text <> "" Then Twzia_fornumber(ComboBox3.SelectedValue.ToString, st2, ListBox1.SelectedValue.ToString, CInt(TextBox33.Text))
        If TextBox44.Text <> "" Then Twzia_fornumber(ComboBox4.SelectedValue.ToString, st3, ListBox1.SelectedValue.ToString, CInt(TextBox4.Text))
        ' The entry is marked 'Yes' only if at least one student now carries its num. An entry
        ' that received nobody stays in ListBox1.
        If CoutTable("SELECT st_student.ID_student FROM st_student WHERE st_student.stud_Lgnah=? AND st_student.hom_id=?;", ListBox1.SelectedValue, hom_id) > 0 Then
            If conn.State = ConnectionState.Closed Then conn.Open()
            Dim Cmd As OleDbCommand = New OleDbCommand("UPDATE Tab_ts_ligan SET Tmtwzia ='Yes' WHERE num=? AND hom_id= ? ;", conn)
            Cmd.Parameters.AddWithValue("@num", ListBox1.SelectedValue)
            Cmd.Parameters.AddWithValue("@hom_id", hom_id)
            Cmd.ExecuteNonQuery()
            conn.Close()
        End If
        ' The counts, grid and ListBox are refreshed in that order, and the amount boxes are
        ' reset, so each click starts from the new database state.
        CountAll()
        Lod_LigaN_Add() 'تحميل اللجان التي تم توزيعها لها
        Lod_LigaN()
        TextBox2.Text = "0"
        TextBox3.Text = "0"
        TextBox44.Text = "0"
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        If MsgBox("عفوا هل تريد حذف جميع اللجان المسجله  لا يمكن التراجع ", MsgBoxStyle.YesNo, "تنبية مهم جدا  ") = MsgBoxResult.Yes Then
            CanclALL_LgAn()
            ' RowCount is read before the grid is reloaded, so it reflects the entries shown
            ' before the cancel ran.
            If DataGridView1.RowCount <> 0 Then
                Lod_LigaN_Add() 'تحميل اللجان التي تم توزيعها لها
                CountAll()
                Lod_LigaN()
            Else
                MsgBox("عفوا لايوجد لجان  ", MsgBoxStyle.OkOnly, "تنبة ")
                Lod_LigaN()
            End If
        End If
    End Sub

   
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If MsgBox("عفوا هل تريد حذف  اللجنة المسجله  لا يمكن التراجع ", MsgBoxStyle.YesNo, "تنبية مهم جدا  ") = MsgBoxResult.Yes Then
            ' This check guarantees the selected row that CanclOne_LgAn reads.
            If DataGridView1.SelectedRows.Count <> 0 Then
                CanclOne_LgAn()
                Lod_LigaN_Add() 'تحميل اللجان التي تم توزيعها لها
                CountAll()
                Lod_LigaN()
            Else
                MsgBox("عفوا لايوجد لجان  ", MsgBoxStyle.OkOnly, "تنبة ")
            End If
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If DataGridView1.SelectedRows.Count = 0 Then Exit Sub
        Dim Strsql As String
        ' The selected row's stud_Lgnah value and hom_id choose the students, ordered by
        ' stud_Number.
        Strsql = "SELECT * FROM st_student WHERE stud_Lgnah=" & DataGridView1(0, DataGridView1.SelectedRows(0).Index).Value & " AND hom_id= " & hom_id & " ORDER BY st_student.stud_Number;"
        ' Name_Ljnah_v takes column 1 (name_Lgnah) of the same row, for the report to show.
        Name_Ljnah_v = DataGridView1(1, DataGridView1.SelectedRows(0).Index).Value
        MyPrintReport(Strsql, "Rep_Control_Kchf_Lgan.rdlc")
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        ' Text equals the value here, because DisplayMember and ValueMember are both stud_SAF.
        TextBox1.Text = CountRemaining(ComboBox2.Text)
    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox3.SelectedIndexChanged
        TextBox33.Text = CountRemaining(ComboBox3.Text)
    End Sub

    Private Sub ComboBox4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox4.SelectedIndexChanged
        TextBox4.Text = CountRemaining(ComboBox4.Text)

    End Sub
End Class
