''' <summary>
''' Lists the committees for the current hom_id with their numbers, names and student counts, and
''' lets the user clear one or all committee assignments or print one committee's students. On load
''' it fills Comb_SAF with the distinct stud_SAF values and fills the grid through Lod_LigaN_Add;
''' each action that changes assignments reloads the grid afterward. Writes go through the shared
''' connection conn, which is opened when closed and closed after the writes, while reads build
''' their own adapters from connString. Grid column 0 holds the committee number, column 1 its name
''' and column 2 its student count.
''' </summary>
Public Class UserControl_Twzia_sfof
    Public dt_FSL As New DataTable
    ''' <summary>
    ''' F_Print is closed and Rep_Dataset emptied before the fill, so the report opens only on fresh
    ''' rows; if the query fails, the message is shown and F_Print stays closed.
    ''' </summary>
    Public Sub MyPrintReport(ByVal strSql As String, ByVal Name_Report As String)
        F_Print.Close()
        Rep_Dataset.Rows.Clear()
        Try
            Dim da As New OleDb.OleDbDataAdapter(strSql, connString)
            da.Fill(Rep_Dataset)
            Report_V = Name_Report
            F_Print.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Students for hom_id lose their committee and TmTwzia flag, then every committee row for
    ''' hom_id gets Tmtwzia 'No'.
    ''' </summary>
    Sub CanclALL_LgAn()
        ' Open is called only when the connection is closed, because opening an already open
        ' connection throws.
        If conn.State = ConnectionState.Closed Then conn.Open()
        Dim SqlText0 As String = "UPDATE st_student SET st_student.stud_Lgnah =null,TmTwzia = False " & "WHERE hom_id= ? "
        Dim Cmd0 As New OleDb.OleDbCommand(SqlText0, conn)
        ' OleDb binds ? placeholders by position, so the parameter name is not used to match.
        Cmd0.Parameters.AddWithValue("@hom_id", hom_id)
        Cmd0.ExecuteNonQuery()

        Dim SqlText As String = "UPDATE Tab_ts_ligan SET Tmtwzia ='No' " & "WHERE hom_id= ? ;"
        Dim Cmd As New OleDb.OleDbCommand(SqlText, conn)
        Cmd.Parameters.AddWithValue("@hom_id", hom_id)
        Cmd.ExecuteNonQuery()
        conn.Close()
    End Sub
    ''' <summary>
    ''' An error is shown, and the grid may keep its old rows or be only partly filled.
    ''' </summary>
    Sub Lod_LigaN_Add()
        Try
            Dim dt As New DataTable
            ' The inner join leaves out students whose stud_Lgnah is null or matches no num, so
            ' cleared students drop out of the counts; grouping gives one row per committee.
            Dim da As New OleDb.OleDbDataAdapter("SELECT st_student.stud_Lgnah,Tab_ts_ligan.name_Lgnah, Count(st_student.ID_student) AS CountمنID_student FROM Tab_ts_ligan INNER JOIN st_student ON Tab_ts_ligan.num = st_student.stud_Lgnah WHERE st_student.hom_id= ? GROUP BY st_student.stud_Lgnah,Tab_ts_ligan.name_Lgnah;", connString)
            da.SelectCommand.Parameters.AddWithValue("@hom_id", hom_id)
            da.Fill(dt)
            da.Dispose()
            ' Rows are added one by one and filled by index i, so the grid is emptied first to
            ' keep row i in line with table row i.
            Me.DataGridView1.Rows.Clear()

            For i As Integer = 0 To dt.Rows.Count - 1
                DataGridView1.Rows.Add()
                DataGridView1.Item(0, i).Value = dt.Rows(i).Item(0)
                DataGridView1.Item(1, i).Value = dt.Rows(i).Item(1)
                DataGridView1.Item(2, i).Value = dt.Rows(i).Item(2)
            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    Sub Lod_SFoF()

        Try
            Dim dt As New DataTable
            Dim da As New OleDb.OleDbDataAdapter("SELECT DISTINCT st_student.stud_SAF FROM st_student WHERE hom_id= ? ORDER BY st_student.stud_SAF;", connString)
            da.SelectCommand.Parameters.AddWithValue("@hom_id", hom_id)
            da.Fill(dt)
            da.Dispose()
            ' Binding makes the combo's Text the chosen stud_SAF value, which the distribute
            ' button passes on.
            Me.Comb_SAF.DataSource = dt
            Me.Comb_SAF.DisplayMember = "stud_SAF"
            Me.Comb_SAF.ValueMember = "stud_SAF"
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub UserControl_Twzia_sfof_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Lod_SFoF()
        Lod_LigaN_Add()
    End Sub

    Private Sub Buttn_TwziaFsl_Click(sender As Object, e As EventArgs) Handles Buttn_TwziaFsl.Click
        Twzia_sfof(Comb_SAF.Text)
        Lod_LigaN_Add()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If MsgBox("عفوا هل تريد حذف  اللجنة المسجله  لا يمكن التراجع ", MsgBoxStyle.YesNo, "تنبية مهم جدا  ") = MsgBoxResult.Yes Then

            If Not (Me.DataGridView1.SelectedRows.Count = 0) Then
                If conn.State = ConnectionState.Closed Then conn.Open()

                Dim SqlText0 As String = "UPDATE st_student SET st_student.stud_Lgnah =null,TmTwzia = False WHERE (((st_student.stud_Lgnah)= ? ) AND ((hom_id)= ? ));"
                Dim Cmd0 As New OleDb.OleDbCommand(SqlText0, conn)
                ' Only the first selected row is used, and its column 0 committee number binds to
                ' the first ?, ahead of hom_id.
                Cmd0.Parameters.AddWithValue("@stud_Lgnah", Me.DataGridView1.Item(0, DataGridView1.SelectedRows(0).Index).Value)
                Cmd0.Parameters.AddWithValue("@hom_id", hom_id)
                Cmd0.ExecuteNonQuery()


                Dim SqlText As String = "UPDATE Tab_ts_ligan SET Tmtwzia ='No' WHERE num= ? AND hom_id= ? ;"
                Dim Cmd As New OleDb.OleDbCommand(SqlText, conn)
                Cmd.Parameters.AddWithValue("@num", Me.DataGridView1.Item(0, DataGridView1.SelectedRows(0).Index).Value)
                Cmd.Parameters.AddWithValue("@hom_id", hom_id)
                Cmd.ExecuteNonQuery()

                conn.Close()
                Lod_LigaN_Add()
            Else
                MsgBox("عفوا لايوجد لجان  ", , "تنبة ")
            End If
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If DataGridView1.SelectedRows.Count = 0 Then Exit Sub

        ' For committee 3 and hom_id 7 this yields "WHERE stud_Lgnah=3 AND hom_id= 7", with both
        ' values joined into the text.
        Dim strSql As String = "SELECT * FROM st_student WHERE stud_Lgnah=" & Me.DataGridView1.Item(0, DataGridView1.SelectedRows(0).Index).Value & " AND hom_id= " & hom_id & " ORDER BY st_student.stud_Number;"
        Name_Ljnah_v = Me.DataGridView1.Item(1, DataGridView1.SelectedRows(0).Index).Value
        MyPrintReport(strSql, "Rep_Control_Kchf_Lgan.rdlc")
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        If MsgBox("عفوا هل تريد حذف جميع اللجان المسجله  لا يمكن التراجع ", MsgBoxStyle.YesNo, "تنبية مهم جدا  ") = MsgBoxResult.Yes Then

            ' The grid row count then decides between a second clear with a grid reload, or a
            ' notice when the grid has no rows.
            CanclALL_LgAn()
            If Not (Me.DataGridView1.RowCount = 0) Then

                CanclALL_LgAn()
                Lod_LigaN_Add()
            Else
                MsgBox("عفوا لايوجد لجان  ", , "تنبة ")
            End If
        End If
    End Sub
End Class
