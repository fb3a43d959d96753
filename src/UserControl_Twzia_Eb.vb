' Assigns students to numbered Tab_ts_ligan rows and undoes those assignments, and every query is
' limited to the current hom_id. On load it fills four class combo boxes, the list of rows still
' marked Tmtwzia 'No', and the grid of rows that already have students with their counts, then
' refreshes the counters. Button1 sends each combo box's class, its typed number and the selected
' list entry to Twzia_fornumber, then re-reads the counts and marks the entry 'Yes' if any student
' now points to it. Button2 and Button4 clear one or all assignments and reload the same views,
' and Button3 prints the students of the selected grid row. Writing methods open and close the
' shared conn themselves, while reads use adapters built from connString.
Imports System.Data.OleDb
Public Class UserControl_Twzia_Eb

    ''' <summary>
    ''' The print form is closed before Rep_Dataset is emptied and refilled, and Report_V and the
    ''' new rows are both set before F_Print.Show. If the query fails, its message is shown and the
    ''' form stays closed.
    ''' </summary>
    Sub MyPrintReport(strSql As String, Name_Report As String)
        'طباعة تقارير حسب الكويري 
        F_Print.Close()
        Rep_Dataset.Rows.Clear()
        Try
            Dim da As New OleDbDataAdapter(strSql, connString)
            da.Fill(Rep_Dataset)
            Report_V = Name_Report
            F_Print.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Undoes the assignment of the selected grid row in two steps. First, every student of this
    ''' hom_id whose stud_Lgnah equals the row's first cell gets null and TmTwzia False. Then that
    ''' Tab_ts_ligan row is set back to 'No', so Lod_LigaN lists it again. A selected row is
    ''' required, and Button2 checks SelectedRows.Count before calling.
    ''' </summary>
    Sub CanclOne_LgAn()
        If conn.State = ConnectionState.Closed Then conn.Open()
        Dim str0 As String = "UPDATE st_student SET st_student.stud_Lgnah =null,TmTwzia = False " _
                                 & "WHERE (((st_student.stud_Lgnah)=?) AND ((hom_id)= " &
                                          hom_id & "));"
        Dim Cmd0 As OleDbCommand = New OleDbCommand(str0, conn)
        ' OleDb binds ? markers by position, so the parameter name is not used. The value is cell
        ' 0, the stud_Lgnah key that Lod_LigaN_Add put in the grid.
        Cmd0.Parameters.AddWithValue("@Lgnah", DataGridView1.Rows.Item(DataGridView1.SelectedRows(0).Index).Cells(0).Value)
        Cmd0.ExecuteNonQuery()


        ' Tmtwzia here is a text column holding 'Yes' or 'No', unlike the Boolean TmTwzia on
        ' st_student.
        Dim str As String = "UPDATE Tab_ts_ligan SET Tmtwzia ='No' WHERE num=?" _
                                     & " AND hom_id= " & hom_id & " ;"
        Dim Cmd As OleDbCommand = New OleDbCommand(str, conn)
        Cmd.Parameters.AddWithValue("@Num", DataGridView1.Rows.Item(DataGridView1.SelectedRows(0).Index).Cells(0).Value)
        Cmd.ExecuteNonQuery()
        conn.Close()
    End Sub
    ''' <summary>
    ''' Runs the same two updates as CanclOne_LgAn without the number filter, so every student and
    ''' every Tab_ts_ligan row of this hom_id is reset.
    ''' </summary>
    Sub CanclALL_LgAn()
        If conn.State = ConnectionState.Closed Then conn.Open()
        Dim str0 As String = "UPDATE st_student SET st_student.stud_Lgnah =null,TmTwzia = False " _
                                 & "WHERE hom_id= " & hom_id & " "
        Dim Cmd0 As OleDbCommand = New OleDbCommand(str0, conn)
        Cmd0.ExecuteNonQuery()

        Dim str As String = "UPDATE Tab_ts_ligan SET Tmtwzia ='No' WHERE hom_id= " & hom_id & " ;"
        Dim Cmd As OleDbCommand = New OleDbCommand(str, conn)
        Cmd.ExecuteNonQuery()

        conn.Close()
    End Sub
    ''' <summary>
    ''' Each of the four counter boxes gets the CoutTable result for students of its combo box's
    ''' stud_SAF with TmTwzia and MsTBad both False. Single quotes in the combo text are doubled, so
    ''' a class O'Neil becomes the single literal 'O''Neil'. Runs on load, after each assignment or
    ''' cancel, and on every combo selection change.
    ''' </summary>
    Sub CountAll()
        TextBox1.Text = CoutTable("SELECT st_student.ID_student, st_student.stud_SAF FROM st_student" _
                                  & " WHERE (((st_student.stud_SAF)='" & ComboBox2.Text.Replace("'", "''") & "') AND ((st_student.TmTwzia)=False)" _
                                   & " AND ((st_student.MsTBad)=False) AND (( st_student.hom_id)= " & hom_id & "));")

        TextBox33.Text = CoutTable("SELECT st_student.ID_student, st_student.stud_SAF FROM st_student" _
                                  & " WHERE (((st_student.stud_SAF)='" & ComboBox3.Text.Replace("'", "''") & "') AND ((st_student.TmTwzia)=False) " _
                                  & " AND ((st_student.MsTBad)=False) AND (( st_student.hom_id)= " & hom_id & "));")

        TextBox4.Text = CoutTable("SELECT st_student.ID_student, st_student.stud_SAF FROM st_student" _
                                  & " WHERE (((st_student.stud_SAF)='" & ComboBox4.Text.Replace("'", "''") & "') AND ((st_student.TmTwzia)=False) " _
                                 & " AND ((st_student.MsTBad)=False) AND (( st_student.hom_id)= " & hom_id & "));")

        TextBox6.Text = CoutTable("SELECT st_student.ID_student, st_student.stud_SAF FROM st_student" _
                                  & " WHERE (((st_student.stud_SAF)='" & ComboBox5.Text.Replace("'", "''") & "') AND ((st_student.TmTwzia)=False) " _
                                   & " AND ((st_student.MsTBad)=False) AND (( st_student.hom_id)= " & hom_id & "));")

        'للنظرة الشاملة 
        TextAll_No_TMTwzia.Text = CoutTable("SELECT DISTINCT st_student.ID_student, st_student.TmTwzia,st_student.hom_id" _
         & " FROM st_student GROUP BY st_student.ID_student, st_student.TmTwzia,st_student.hom_id" _
                                   & " HAVING (((st_student.TmTwzia)=False) AND ((st_student.hom_id)= " & hom_id & "));")
        TextAll_TMTwzia.Text = CoutTable("SELECT DISTINCT st_student.ID_student, st_student.TmTwzia,st_student.hom_id" _
         & " FROM st_student GROUP BY st_student.ID_student, st_student.TmTwzia,st_student.hom_id" _
                                   & " HAVING (((st_student.TmTwzia)=True) AND ((st_student.hom_id)= " & hom_id & "));")
        ' This last figure covers every student of this hom_id, whatever the flags.
        TextAll_School_stud.Text = CoutTable("SELECT st_student.ID_student FROM st_student" _
                           & " WHERE st_student.hom_id= " & hom_id & " ORDER BY st_student.ID_student;")
    End Sub
    ''' <summary>
    ''' The inner join keeps only Tab_ts_ligan numbers that some student's stud_Lgnah refers to.
    ''' Each grid row therefore holds a number, its name and its student count. Cell 0 is the key
    ''' read by the cancel and print buttons, and cell 1 is the name passed to the report.
    ''' </summary>
    Sub Lod_LigaN_Add()
        Dim dt As New DataTable
        Try


            Dim da As New OleDbDataAdapter("SELECT st_student.stud_Lgnah,Tab_ts_ligan.name_Lgnah, Count(st_student.ID_student) AS CountمنID_student " _
                                           & "FROM Tab_ts_ligan INNER JOIN st_student ON Tab_ts_ligan.num = st_student.stud_Lgnah  WHERE st_student.hom_id = " & hom_id & "" _
                                           & "  GROUP BY st_student.stud_Lgnah,Tab_ts_ligan.name_Lgnah;", connString)
            da.Fill(dt)
            da.Dispose()
            ' Rows are cleared and then re-added by index, so grid row i matches dt row i. With no
            ' assignments the grid stays empty.
            DataGridView1.Rows.Clear()


            For i As Integer = 0 To dt.Rows.Count - 1
                DataGridView1.Rows.Add()
                DataGridView1.Rows(i).Cells(0).Value = dt.Rows(i)(0)
                DataGridView1.Rows(i).Cells(1).Value = dt.Rows(i)(1)
                DataGridView1.Rows(i).Cells(2).Value = dt.Rows(i)(2)
            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Only rows still marked 'No' are listed, ordered by num. ValueMember makes SelectedValue the
    ''' num that Button1 assigns students to. When none remain, SelectedValue is Nothing and Button1
    ''' stops.
    ''' </summary>
    Sub Lod_LigaN()
        Dim dt As New DataTable
        Try
            Dim da As New OleDbDataAdapter("SELECT Tab_ts_ligan.num, Tab_ts_ligan.name_Lgnah FROM Tab_ts_ligan WHERE Tmtwzia='No' AND  hom_id = " & hom_id & "  ORDER BY Tab_ts_ligan.num;", connString)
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
    ''' Each combo box gets its own DataTable. Binding all four to one table would give them one
    ''' shared current position, so picking a class in one would move the others.
    ''' </summary>
    Sub Lod_SFoF()
        Try
            Dim dt As New DataTable
            Dim dt0 As New DataTable
            Dim dt1 As New DataTable
            Dim dt2 As New DataTable
            Dim da As New OleDbDataAdapter("SELECT DISTINCT st_student.stud_SAF" _
                                                   & " FROM st_student  WHERE hom_id = " & hom_id & "  ORDER BY st_student.stud_SAF;", connString)
            Dim da0 As New OleDbDataAdapter("SELECT DISTINCT st_student.stud_SAF" _
                                                & " FROM st_student  WHERE hom_id = " & hom_id & "  ORDER BY st_student.stud_SAF;", connString)
            Dim da1 As New OleDbDataAdapter("SELECT DISTINCT st_student.stud_SAF" _
                                                           & " FROM st_student  WHERE hom_id = " & hom_id & "  ORDER BY st_student.stud_SAF;", connString)
            Dim da2 As New OleDbDataAdapter("SELECT DISTINCT st_student.stud_SAF" _
                                                           & " FROM st_student  WHERE hom_id = " & hom_id & "  ORDER BY st_student.stud_SAF;", connString)

            da.Fill(dt)
            da.Dispose()
            ' Setting DataSource can move the selection and raise SelectedIndexChanged, which runs
            ' CountAll while the later combo boxes are still unfilled.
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

            da2.Fill(dt2)
            da2.Dispose()
            ComboBox5.DataSource = dt2
            ComboBox5.DisplayMember = "stud_SAF"
            ComboBox5.ValueMember = "stud_SAF"
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The combo boxes and the list must be filled before CountAll reads their text. The four
    ''' number boxes then start at "0".
    ''' </summary>
    Private Sub UserControl_Twzia_Eb_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Lod_SFoF()
        Lod_LigaN()
        Lod_LigaN_Add()
        CountAll()
        TextBox2.Text = "0"
        TextBox3.Text = "0"
        TextBox44.Text = "0"
        TextBox5.Text = "0"
    End Sub

    ''' <summary>
    ''' Stops when no list entry is left or ComboBox2 has no value. Every number box that is not
    ''' empty sends its combo's class, the number, the selected num and the matching counter text to
    ''' Twzia_fornumber, in order from ComboBox2 to ComboBox5.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If ListBox1.SelectedValue Is Nothing Then
            MsgBox("عفوا لايوجد لجان  ",, "تنبة ")
            Exit Sub
        End If
        If ComboBox2.SelectedValue Is Nothing Then Exit Sub
        Dim val1 As Integer
        ' The text is converted to Integer implicitly, so "12" gives 12 and a box left at "0"
        ' passes 0.
        If TextBox2.Text <> "" Then val1 = TextBox2.Text
        Dim val2 As Integer
        If TextBox3.Text <> "" Then val2 = TextBox3.Text
        Dim val3 As Integer
        If TextBox44.Text <> "" Then val3 = TextBox44.Text
        Dim val4 As Integer
        If TextBox5.Text <> "" Then val4 = TextBox5.Text

        If TextBox2.Text <> "" Then
            Twzia_fornumber(ComboBox2.SelectedValue.ToString, val1, ListBox1.SelectedValue.ToString, TextBox1.Text)

        End If

        If TextBox3.Text <> "" Then
            Twzia_fornumber(ComboBox3.SelectedValue.ToString, val2, ListBox1.SelectedValue.ToString, TextBox33.Text)

        End If

        If TextBox44.Text <> "" Then
            Twzia_fornumber(ComboBox4.SelectedValue.ToString, val3, ListBox1.SelectedValue.ToString, TextBox4.Text)

        End If

        If TextBox5.Text <> "" Then
            Twzia_fornumber(ComboBox5.SelectedValue.ToString, val4, ListBox1.SelectedValue.ToString, TextBox6.Text)

        End If

        ' Counters and the grid are refreshed before the check below, and the number boxes go back
        ' to "0" for the next round.
        CountAll()
        Lod_LigaN_Add()
        TextBox2.Text = "0"
        TextBox3.Text = "0"
        TextBox44.Text = "0"
        TextBox5.Text = "0"

        ' If CoutTable for students pointing at the selected num in this hom_id is above zero,
        ' that row is marked 'Yes', and Lod_LigaN then reloads the list without it. If nothing was
        ' assigned, the row stays 'No' and can still be chosen.
        If CoutTable("SELECT st_student.ID_student FROM st_student WHERE st_student.stud_Lgnah=? AND st_student.hom_id=?;", ListBox1.SelectedValue, hom_id) > 0 Then
            If conn.State = ConnectionState.Closed Then conn.Open()
            Dim str As String = "UPDATE Tab_ts_ligan SET Tmtwzia ='Yes' WHERE num=?" _
                                     & " AND hom_id= " & hom_id & ";"
            Dim Cmd As OleDbCommand = New OleDbCommand(str, conn)
            Cmd.Parameters.AddWithValue("@Num", ListBox1.SelectedValue)
            Cmd.ExecuteNonQuery()
            conn.Close()
        End If
        Lod_LigaN()
    End Sub

    ''' <summary>
    ''' After confirmation all assignments are reset. The grid is not reloaded until later, so
    ''' RowCount still shows the earlier state, and the message appears only when the grid was
    ''' already empty.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        If MsgBox("عفوا هل تريد حذف جميع اللجان المسجله  لا يمكن التراجع ",
                  MsgBoxStyle.YesNo, "تنبية مهم جدا  ") = MsgBoxResult.Yes Then
            CanclALL_LgAn()
            If DataGridView1.RowCount <> 0 Then
                CanclALL_LgAn()
                Lod_LigaN_Add()
                CountAll()
                Lod_LigaN()
            Else
                MsgBox("عفوا لايوجد لجان  ",, "تنبة ")
                Lod_LigaN()
            End If

        Else
            Exit Sub
        End If


    End Sub

    ''' <summary>
    ''' A selected grid row is required because CanclOne_LgAn reads SelectedRows(0).
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If MsgBox("عفوا هل تريد حذف  اللجنة المسجله  لا يمكن التراجع ",
                  MsgBoxStyle.YesNo, "تنبية مهم جدا  ") = MsgBoxResult.Yes Then
            If DataGridView1.SelectedRows.Count <> 0 Then
                CanclOne_LgAn()
                Lod_LigaN_Add()
                CountAll()
                Lod_LigaN()
            Else
                MsgBox("عفوا لايوجد لجان  ",, "تنبة ")
            End If

        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Selects the st_student rows whose stud_Lgnah equals the selected grid row's number, ordered
    ''' by stud_Number. The row's name is stored in Name_Ljnah_v before MyPrintReport, so it is set
    ''' by the time F_Print opens.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If DataGridView1.SelectedRows.Count = 0 Then Exit Sub
        Dim strSql As String = "SELECT * FROM st_student WHERE stud_Lgnah=" &
            DataGridView1.Rows.Item(DataGridView1.SelectedRows(0).Index).Cells(0).Value &
            " AND hom_id= " & hom_id & " ORDER BY st_student.stud_Number;"
        Name_Ljnah_v = DataGridView1.Rows.Item(DataGridView1.SelectedRows(0).Index).Cells(1).Value
        MyPrintReport(strSql, "Rep_Control_Kchf_Lgan.rdlc")
    End Sub

    ''' <summary>
    ''' A change in any class box refreshes all counters, because CountAll recomputes the four
    ''' together.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        CountAll()
    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox3.SelectedIndexChanged
        CountAll()
    End Sub

    Private Sub ComboBox4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox4.SelectedIndexChanged
        CountAll()
    End Sub

    Private Sub ComboBox5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox5.SelectedIndexChanged
        CountAll()
    End Sub
End Class
