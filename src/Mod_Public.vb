Imports System.Data.OleDb
''' <summary>
''' The values and routines that every screen shares: the database connection, the school shown
''' (hom_id) and what the next report preview shows.
''' </summary>
Module Mod_Public
    Public connString As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Tellara.db")
    Public conn As New OleDbConnection(connString)
    Public hom_id As Integer = 1
    ' Filled by each screen's MyPrintReport and shown by F_Print as the report's data set.
    Public Rep_Dataset As New DataTable
    Public Report_V As String
    Public Name_Ljnah_v As String

    ''' <summary>
    ''' The number of rows that the query returns; Values fill its "?" marks in order.
    ''' </summary>
    Function CoutTable(ByVal strSql As String, ByVal ParamArray Values() As Object) As Integer
        Dim dt As New DataTable
        Dim da As New OleDbDataAdapter(strSql, connString)
        For Each Value As Object In Values
            da.SelectCommand.Parameters.AddWithValue("?", Value)
        Next
        da.Fill(dt)
        da.Dispose()
        Return dt.Rows.Count
    End Function
    ''' <summary>
    ''' 1 for a school on the course system (its students are in st_student_mgrrat), else 0.
    ''' </summary>
    Function Sech_MrHlah() As Integer
        If CoutTable("SELECT st_student_mgrrat.stud_SAF FROM st_student_mgrrat;") > 0 Then Return 1
        Return 0
    End Function
    ''' <summary>
    ''' bagy_add is the remaining count shown beside the grade. Assignment is refused when more
    ''' students are asked for than remain.
    ''' </summary>
    Sub Twzia_fornumber(SaFV As String, Add As Integer, AlLgnah As String, bagy_add As Integer)
        If bagy_add < Add Then
            MsgBox("فضلا العدد المتبقي بالصف " & SaFV & " أصغر من العدد المراد توزيعة", , "تنبية هام جدا ")
            Exit Sub
        End If
        Dim dt As New DataTable

        Dim da As New OleDbDataAdapter("SELECT st_student.ID_student, st_student.stud_SAF FROM st_student " _
                                       & "WHERE (((st_student.stud_SAF)=?) AND ((st_student.TmTwzia)=False) AND (( hom_id)= " &
                                          hom_id & ")) ORDER BY st_student.stud_Number;", connString)
        da.SelectCommand.Parameters.AddWithValue("@SaF", SaFV)
        da.Fill(dt)
        da.Dispose()
        If dt.Rows.Count = 0 Then Exit Sub
        Dim str As String
        Dim Cmd As OleDbCommand
        If conn.State = ConnectionState.Closed Then conn.Open()
        ' The first Add rows by stud_Number are taken, at most the rows there are. For example,
        ' Add = 3 assigns rows 0, 1 and 2, the three lowest numbers still unassigned. Add = 0
        ' assigns nobody.
        For i As Integer = 0 To Math.Min(Add, dt.Rows.Count) - 1
            str = "UPDATE st_student SET st_student.stud_Lgnah = ?,TmTwzia = True " _
                           & "WHERE ID_student=? AND hom_id = " & hom_id & " ;"
            Cmd = New OleDbCommand(str, conn)
            ' OleDb parameters are matched by position, not by name, so they must be added in the
            ' order of the ? marks.
            Cmd.Parameters.AddWithValue("@Lgnah", AlLgnah)
            Cmd.Parameters.AddWithValue("@ID", dt.Rows(i)(0).ToString)
            Cmd.ExecuteNonQuery()
        Next
        conn.Close()
    End Sub
    ''' <summary>
    ''' Gives each class of the grade a committee of its own: the class's unassigned students who
    ''' are not excluded go into the next open committee, which is then marked 'Yes'. Stops with a
    ''' message when no open committee is left; the classes done so far stay done.
    ''' </summary>
    Sub Twzia_sfof(ByVal SaFV As String)
        Dim dt_FSL As New DataTable
        Dim da As New OleDbDataAdapter("SELECT DISTINCT st_student.stud_FSL FROM st_student WHERE (((st_student.stud_SAF)=?) AND ((st_student.TmTwzia)=False) AND ((st_student.MsTBad)=False) AND ((hom_id)= ?)) ORDER BY st_student.stud_FSL;", connString)
        da.SelectCommand.Parameters.AddWithValue("@SAF", SaFV)
        da.SelectCommand.Parameters.AddWithValue("@hom_id", hom_id)
        da.Fill(dt_FSL)
        da.Dispose()
        For Each FSL As DataRow In dt_FSL.Rows
            Dim dt_Lgnah As New DataTable
            Dim da_Lgnah As New OleDbDataAdapter("SELECT TOP 1 Tab_ts_ligan.num FROM Tab_ts_ligan WHERE Tmtwzia='No' AND hom_id= ? ORDER BY Tab_ts_ligan.num;", connString)
            da_Lgnah.SelectCommand.Parameters.AddWithValue("@hom_id", hom_id)
            da_Lgnah.Fill(dt_Lgnah)
            da_Lgnah.Dispose()
            If dt_Lgnah.Rows.Count = 0 Then
                MsgBox("عفوا لايوجد لجان  ", , "تنبة ")
                Exit Sub
            End If
            If conn.State = ConnectionState.Closed Then conn.Open()
            Dim Cmd As New OleDbCommand("UPDATE st_student SET st_student.stud_Lgnah = ?,TmTwzia = True WHERE stud_SAF=? AND stud_FSL=? AND TmTwzia=False AND MsTBad=False AND hom_id= ?;", conn)
            Cmd.Parameters.AddWithValue("@Lgnah", dt_Lgnah.Rows(0)(0))
            Cmd.Parameters.AddWithValue("@SAF", SaFV)
            Cmd.Parameters.AddWithValue("@FSL", FSL(0))
            Cmd.Parameters.AddWithValue("@hom_id", hom_id)
            Cmd.ExecuteNonQuery()
            Dim Cmd_2 As New OleDbCommand("UPDATE Tab_ts_ligan SET Tmtwzia ='Yes' WHERE num=? AND hom_id= ?;", conn)
            Cmd_2.Parameters.AddWithValue("@num", dt_Lgnah.Rows(0)(0))
            Cmd_2.Parameters.AddWithValue("@hom_id", hom_id)
            Cmd_2.ExecuteNonQuery()
            conn.Close()
        Next
    End Sub
End Module
