''' <summary>
''' Test helpers: the database beside the program made from its schema, the program's main window,
''' its screens, the MsgBox windows that a click opens, and the previews.
''' </summary>
Module Program
    ' Three grades of school 1 (علي is excluded), three open committees, and school 2's student
    ' in its own committee 9, which no action of school 1 may touch.
    Public Const Students As String =
        "INSERT INTO st_student (ID_student, Stud_name, stud_SAF, stud_FSL, stud_Number, stud_Lgnah, TmTwzia, MsTBad, hom_id) VALUES " &
        "(1,'أحمد','الأول','1',1,NULL,0,0,1),(2,'محمد','الأول','1',2,NULL,0,0,1),(3,'علي','الأول','2',3,NULL,0,1,1),(4,'خالد','الأول','2',4,NULL,0,0,1)," &
        "(5,'سعد','الثاني','1',6,NULL,0,0,1),(6,'فهد','الثاني','1',5,NULL,0,0,1),(7,'ناصر','الثاني','2',7,NULL,0,0,1),(8,'زيد','الثاني','3',8,NULL,0,0,1)," &
        "(9,'عمر','الثالث','1',9,NULL,0,0,1),(10,'بدر','الثالث','1',10,NULL,0,0,1),(11,'حمد','الثالث','1',11,NULL,0,0,1),(12,'يوسف','الثالث','1',12,NULL,0,0,1)," &
        "(13,'سالم','الأول','1',1,9,1,0,2);" &
        "INSERT INTO Tab_ts_ligan (num, name_Lgnah, Tmtwzia, hom_id) VALUES (1,'لجنة 1','No',1),(2,'لجنة 2','No',1),(3,'لجنة 3','No',1),(9,'لجنة 9','Yes',2);"

    ' Committee 1 holds students 1 and 2, committee 2 students 5 and 6.
    Public Const Assigned As String =
        "UPDATE st_student SET stud_Lgnah=1, TmTwzia=1 WHERE ID_student IN (1,2); UPDATE st_student SET stud_Lgnah=2, TmTwzia=1 WHERE ID_student IN (5,6);" &
        "UPDATE Tab_ts_ligan SET Tmtwzia='Yes' WHERE num IN (1,2);"

    ''' <summary>
    ''' Makes the database beside the program from the schema and the rows, then opens the main
    ''' window, as the program starts.
    ''' </summary>
    Function Start(ByVal rows As String) As F_Main
        For Each Open As Form In Application.OpenForms.Cast(Of Form).ToList()
            Open.Close()
        Next
        IO.File.Delete(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Tellara.db"))
        Execute(IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Tellara.sql")) & rows)
        Dim Main As New F_Main
        Main.Show()
        Application.DoEvents()
        Return Main
    End Function

    Sub Execute(ByVal sql As String)
        Using Db As New SqliteConnection(connString)
            Db.Open()
            Call New SqliteCommand(sql, Db).ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' The assigned students as ID-committee, then each committee with its Tmtwzia.
    ''' </summary>
    Function State() As String
        Return Rows("SELECT (SELECT group_concat(ID_student || '-' || stud_Lgnah, ' ') FROM st_student WHERE TmTwzia OR stud_Lgnah IS NOT NULL) || ' | ' || (SELECT group_concat(num || Tmtwzia, ' ') FROM Tab_ts_ligan)")(0)(0)
    End Function

    Function Rows(ByVal sql As String) As DataRowCollection
        Dim dt As New DataTable
        Call New SqliteDataAdapter(sql, connString).Fill(dt)
        Return dt.Rows
    End Function

    ''' <summary>
    ''' Opens the screen's tab, which loads it.
    ''' </summary>
    Function Screen(Of T As UserControl)(ByVal main As F_Main) As T
        Dim Page As TabPage = main.TabControl1.TabPages.Cast(Of TabPage).First(Function(p) TypeOf p.Controls(0) Is T)
        main.TabControl1.SelectedTab = Page
        Application.DoEvents()
        Return Page.Controls(0)
    End Function

    ''' <summary>
    ''' Clicks the button, answering Yes to each MsgBox that opens; returns the boxes' titles.
    ''' </summary>
    Function Click(ByVal button As Button) As List(Of String)
        Dim Titles As New List(Of String)
        Dim Closer As New Timer With {.Interval = 50}
        AddHandler Closer.Tick, Sub()
                                    For Each Box As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                                        Titles.Add(Box.Text)
                                        Box.DialogResult = DialogResult.Yes
                                    Next
                                End Sub
        Closer.Start()
        button.PerformClick()
        Closer.Dispose()
        Application.DoEvents()
        Return Titles
    End Function

    Function Find(ByVal screen As UserControl, ByVal name As String) As Control
        Return screen.Controls.Find(name, True)(0)
    End Function

    Sub SelectRow(ByVal grid As DataGridView, ByVal committee As Integer)
        grid.ClearSelection()
        grid.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells(0).Value = committee).Selected = True
    End Sub

    Function Grid(ByVal grid_view As DataGridView) As String()
        Return grid_view.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join(" ", r.Cells(0).Value, r.Cells(1).Value, r.Cells(2).Value)).ToArray()
    End Function

    ''' <summary>
    ''' The preview window of that type, and what its report shows: the heading, then the values of
    ''' the column in each row.
    ''' </summary>
    Function Preview(Of T As F_Print)(ByVal column As String) As String()
        Dim Viewer = Application.OpenForms.OfType(Of T).Single().ReportViewer1
        Return {Viewer.Heading.Text}.Concat(Viewer.Grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(column).Value))).ToArray()
    End Function
End Module
