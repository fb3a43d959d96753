''' <summary>
''' Each job run as a user runs it: from the main window, on a database that the test made.
''' </summary>
Public Class JobTests
    <Fact>
    Public Sub Start_EachScreenLoadsItsLists()
        Dim Main As F_Main = Start(Students)
        Assert.True(Main.Visible)
        Assert.Equal(6, Main.TabControl1.TabPages.Count)
        ' The grades are in the text order of their names, so the third grade comes before the
        ' second.
        Dim Grades = {"الأول", "الثالث", "الثاني"}
        ' Only school 1's committees still marked 'No' are listed. Committee 9 belongs to school 2
        ' and is already 'Yes'.
        Dim Open = {"لجنة 1", "لجنة 2", "لجنة 3"}
        Dim Eb = Screen(Of UserControl_Twzia_Eb)(Main)
        Assert.Equal(Grades, Eb.ComboBox5.Items.Cast(Of DataRowView).Select(Function(r) r(0)))
        Assert.Equal(Open, Eb.ListBox1.Items.Cast(Of DataRowView).Select(Function(r) r(1)))
        Dim M = Screen(Of UserControl_Twzia_M)(Main)
        Assert.Equal(Grades, M.ComboBox4.Items.Cast(Of DataRowView).Select(Function(r) r(0)))
        Assert.Equal(Open, M.ListBox1.Items.Cast(Of DataRowView).Select(Function(r) r(1)))
        Dim Th = Screen(Of UserControl_Twzia_th)(Main)
        Assert.Equal(Grades, Th.ComboBox4.Items.Cast(Of DataRowView).Select(Function(r) r(0)))
        Assert.Equal(Open, Th.ListBox1.Items.Cast(Of DataRowView).Select(Function(r) r(1)))
        Assert.Equal(Grades, Screen(Of UserControl_Twzia_sfof)(Main).Comb_SAF.Items.Cast(Of DataRowView).Select(Function(r) r(0)))
        Assert.Equal(Grades, Screen(Of UserControl_kshF)(Main).ListBox1.Items.Cast(Of DataRowView).Select(Function(r) r(0)))
        Dim TSHiH = Screen(Of UserControl_TSHiH)(Main)
        ' The correction screen also lists committee 9, though it belongs to school 2 and is
        ' marked 'Yes'.
        Assert.Equal({"لجنة 1", "لجنة 2", "لجنة 3", "لجنة 9"}, TSHiH.Comb_Lajnh.Items.Cast(Of DataRowView).Select(Function(r) r(1)))
        Assert.Equal({"نموذج تصحيح"}, TSHiH.ComboBox2.Items.Cast(Of DataRowView).Select(Function(r) r(1)))
    End Sub

    <Fact>
    Public Sub PrimaryStage_PutsTwoGradesIntoOneCommittee()
        Dim Eb = Screen(Of UserControl_Twzia_Eb)(Start(Students))
        ' The excluded student is not counted as remaining; the school totals count everyone.
        Assert.Equal({"3", "12", "0", "12"}, {Eb.TextBox1.Text, Eb.TextAll_School_stud.Text, Eb.TextAll_TMTwzia.Text, Eb.TextAll_No_TMTwzia.Text})
        ' Counts of 0 put nobody in, and the committee stays open.
        Eb.ListBox1.SelectedValue = 1L
        ' An empty list means that no MsgBox opened.
        Assert.Empty(Click(Eb.Button1))
        Assert.Equal({"لجنة 1", "لجنة 2", "لجنة 3"}, Eb.ListBox1.Items.Cast(Of DataRowView).Select(Function(r) r(1)))
        Eb.ComboBox3.SelectedValue = "الثاني"
        Eb.ListBox1.SelectedValue = 2L
        Eb.TextBox2.Text = "2"
        Eb.TextBox3.Text = "3"
        Eb.TextBox44.Text = ""
        Eb.TextBox5.Text = ""
        ' TextBox2's 2 takes the first grade's two lowest stud_Number, students 1 and 2.
        ' TextBox3's 3 takes the second grade's students 6, 5 and 7, whose numbers are 5, 6 and 7.
        ' The empty boxes add nobody.
        Assert.Empty(Click(Eb.Button1))
        Assert.Equal({"1", "2", "5", "6", "7"}, Rows("SELECT ID_student FROM st_student WHERE stud_Lgnah=2 AND TmTwzia ORDER BY ID_student").Cast(Of DataRow).Select(Function(r) CStr(r(0))))
        Assert.Equal({"لجنة 1", "لجنة 3"}, Eb.ListBox1.Items.Cast(Of DataRowView).Select(Function(r) r(1)))
        ' A grid row is the committee number, its name and its student count: 2 + 3 = 5.
        Assert.Equal({"2 لجنة 2 5"}, Grid(Eb.DataGridView1))
        ' The first grade has 3 − 2 = 1 left (student 4, with the excluded student 3 not counted),
        ' and the second grade 4 − 3 = 1 (student 8). That makes 5 assigned and 12 − 5 = 7 not.
        Assert.Equal({"1", "1", "5", "7"}, {Eb.TextBox1.Text, Eb.TextBox33.Text, Eb.TextAll_TMTwzia.Text, Eb.TextAll_No_TMTwzia.Text})
        ' One grade in two boxes, together asking for more than its four: the second takes what is left.
        Eb.ComboBox2.SelectedValue = "الثالث"
        Eb.ComboBox3.SelectedValue = "الثالث"
        Eb.ListBox1.SelectedValue = 1L
        Eb.TextBox2.Text = "3"
        Eb.TextBox3.Text = "3"
        Assert.Empty(Click(Eb.Button1))
        ' There is no message. The first box takes students 9, 10 and 11, and the second box's 3
        ' is cut down to student 12, the only one left.
        Assert.Equal({"9", "10", "11", "12"}, Rows("SELECT ID_student FROM st_student WHERE stud_Lgnah=1 ORDER BY ID_student").Cast(Of DataRow).Select(Function(r) CStr(r(0))))
        ' No committee left open: assigning says so.
        Assert.Equal({"تنبة "}, Click(Screen(Of UserControl_Twzia_Eb)(Start(Students & "UPDATE Tab_ts_ligan SET Tmtwzia='Yes';")).Button1))
    End Sub

    <Fact>
    Public Sub IntermediateStage_AssignsThroughTwziaFornumberAndRefusesMoreThanRemain()
        Dim M = Screen(Of UserControl_Twzia_M)(Start(Students))
        ' Empty count boxes put nobody in, and the committee stays open.
        M.ListBox1.SelectedValue = 1L
        Assert.Empty(Click(M.Button1))
        Assert.Equal({"لجنة 1", "لجنة 2", "لجنة 3"}, M.ListBox1.Items.Cast(Of DataRowView).Select(Function(r) r(1)))
        M.ComboBox3.SelectedValue = "الثالث"
        M.ListBox1.SelectedValue = 1L
        M.TextBox2.Text = "1"
        M.TextBox3.Text = "4"
        M.TextBox44.Text = "0"
        ' One student of the first grade and four of the third make the 5 in the grid row;
        ' TextBox44's 0 adds nobody.
        Assert.Empty(Click(M.Button1))
        Assert.Equal({"1 لجنة 1 5"}, Grid(M.DataGridView1))
        ' The first grade has 3 − 1 = 2 left, and the third grade 4 − 4 = 0.
        Assert.Equal({"2", "0", "5"}, {M.TextBox1.Text, M.TextBox33.Text, M.TextAll_TMTwzia.Text})
        ' Three students of the first grade remain: asking for four is refused and assigns nobody.
        M.ListBox1.SelectedValue = 2L
        M.TextBox2.Text = "4"
        Assert.Equal({"تنبية هام جدا "}, Click(M.Button1))
        ' Still the same five of school 1, because the refusal comes before any update. The
        ' hom_id=1 filter leaves out school 2's student 13.
        Assert.Equal(5, Rows("SELECT ID_student FROM st_student WHERE TmTwzia AND hom_id=1").Count)
        ' Committee 2 gets no row, as nobody was put in it.
        Assert.Equal({"1 لجنة 1 5"}, Grid(M.DataGridView1))
        ' No committee left open: assigning says so.
        Assert.Equal({"تنبة "}, Click(Screen(Of UserControl_Twzia_M)(Start(Students & "UPDATE Tab_ts_ligan SET Tmtwzia='Yes';")).Button1))
    End Sub

    <Fact>
    Public Sub SecondaryStage_AssignsThroughTwziaFornumber()
        Dim Th = Screen(Of UserControl_Twzia_th)(Start(Students))
        ' Three grades: the second and third grade boxes start on the second and third grade.
        Assert.Equal({"الأول", "الثالث", "الثاني"}, {Th.ComboBox2.Text, Th.ComboBox3.Text, Th.ComboBox4.Text})
        Th.ListBox1.SelectedValue = 3L
        Th.TextBox2.Text = "0"
        Th.TextBox3.Text = "2"
        Th.TextBox44.Text = "1"
        ' Committee 3 takes nobody from the first grade and students 9 and 10 from the third. From
        ' the second it takes student 6, whose stud_Number 5 is below student 5's 6.
        Assert.Empty(Click(Th.Button1))
        Assert.Equal({"6", "9", "10"}, Rows("SELECT ID_student FROM st_student WHERE stud_Lgnah=3 ORDER BY ID_student").Cast(Of DataRow).Select(Function(r) CStr(r(0))))
        Assert.Equal({"3 لجنة 3 3"}, Grid(Th.DataGridView1))
        Assert.Equal({"لجنة 1", "لجنة 2"}, Th.ListBox1.Items.Cast(Of DataRowView).Select(Function(r) r(1)))
        ' The first grade has 3 left with none taken, the third 4 − 2 = 2, and the second 4 − 1 =
        ' 3.
        Assert.Equal({"3", "2", "3"}, {Th.TextBox1.Text, Th.TextBox33.Text, Th.TextBox4.Text})
        ' No committee left open: assigning says so.
        Assert.Equal({"تنبة "}, Click(Screen(Of UserControl_Twzia_th)(Start(Students & "UPDATE Tab_ts_ligan SET Tmtwzia='Yes';")).Button1))
        ' No students yet: the screen opens with no grades, and assigning puts nobody in.
        Th = Screen(Of UserControl_Twzia_th)(Start("INSERT INTO Tab_ts_ligan (num, name_Lgnah, hom_id) VALUES (1,'لجنة 1',1);"))
        ' This database has one committee and no students, so the grade boxes are empty.
        Th.ListBox1.SelectedValue = 1L
        Assert.Empty(Click(Th.Button1))
        ' Committee 1 is still listed: nobody was put in, so it is not marked done.
        Assert.Equal({"لجنة 1"}, Th.ListBox1.Items.Cast(Of DataRowView).Select(Function(r) r(1)))
    End Sub

    <Fact>
    Public Sub ByGradeAndClass_GivesEachClassACommitteeAndStopsWhenNoneIsLeft()
        Dim Sfof = Screen(Of UserControl_Twzia_sfof)(Start(Students & "INSERT INTO Tab_ts_ligan (num, name_Lgnah, hom_id) VALUES (4,'لجنة 4',1);"))
        Sfof.Comb_SAF.SelectedValue = "الثاني"
        ' The grade's classes 1, 2 and 3 take committees 1, 2 and 3, the lowest open numbers in
        ' order. Committee 4 stays open.
        Assert.Empty(Click(Sfof.Buttn_TwziaFsl))
        ' Class 1 has students 5 and 6; classes 2 and 3 have one each.
        Assert.Equal({"1 لجنة 1 2", "2 لجنة 2 1", "3 لجنة 3 1"}, Grid(Sfof.DataGridView1))
        Assert.Equal({"1 1", "1 1", "2 2", "3 3"}, Rows("SELECT stud_FSL, stud_Lgnah FROM st_student WHERE stud_SAF='الثاني' ORDER BY ID_student").Cast(Of DataRow).Select(Function(r) r(0) & " " & r(1)))
        ' The first grade has two classes and one committee is left: the first class gets it,
        ' then the message; the excluded student stays out.
        Sfof.Comb_SAF.SelectedValue = "الأول"
        ' Class 1 (students 1 and 2) takes committee 4. Class 2, which has student 4, then finds
        ' no committee open.
        Assert.Equal({"تنبة "}, Click(Sfof.Buttn_TwziaFsl))
        Assert.Equal({"1 4", "2 4", "3 ", "4 "}, Rows("SELECT ID_student, stud_Lgnah FROM st_student WHERE stud_SAF='الأول' AND hom_id=1 ORDER BY ID_student").Cast(Of DataRow).Select(Function(r) r(0) & " " & r(1)))
        ' Every committee is now 'Yes': 1 to 4 of school 1 and 9 of school 2.
        Assert.Equal(0, Rows("SELECT num FROM Tab_ts_ligan WHERE Tmtwzia='No'").Count)
    End Sub
    ''' <summary>
    ''' The four distribution screens give their grid and their buttons the same names, so the tests
    ''' below run on each screen and find the controls by name.
    ''' </summary>
    ReadOnly DistributionScreens As Func(Of F_Main, UserControl)() = {AddressOf Screen(Of UserControl_Twzia_Eb), AddressOf Screen(Of UserControl_Twzia_M),
                                                                     AddressOf Screen(Of UserControl_Twzia_th), AddressOf Screen(Of UserControl_Twzia_sfof)}

    <Fact>
    Public Sub CancelOneCommittee_FreesItsStudentsOfThisSchoolOnly()
        For Each Open In DistributionScreens
            ' Each screen gets a new database, so one screen's cancelling does not carry into the
            ' next.
            Dim S As UserControl = Open(Start(Students & Assigned))
            ' No row selected: nothing is cancelled.
            Dim Grid_view As DataGridView = Find(S, "DataGridView1")
            Grid_view.ClearSelection()
            ' Click answers Yes to the first box. With no row selected the second box follows, and
            ' State is unchanged.
            Assert.Equal({"تنبية مهم جدا  ", "تنبة "}, Click(Find(S, "Button2")))
            Assert.Equal("1-1 2-1 5-2 6-2 13-9 | 1Yes 2Yes 3No 9Yes", State())
            ' Selects the row whose first cell is committee 1.
            SelectRow(Grid_view, 1)
            Assert.Equal({"تنبية مهم جدا  "}, Click(Find(S, "Button2")))
            ' Students 1 and 2 are gone from State, so both their committee and their TmTwzia were
            ' cleared, and committee 1 is 'No' again. School 2's 13-9 and committee 9 are
            ' untouched.
            Assert.Equal("5-2 6-2 13-9 | 1No 2Yes 3No 9Yes", State())
            Assert.Equal({"2 لجنة 2 2"}, Grid(Find(S, "DataGridView1")))
        Next
    End Sub

    <Fact>
    Public Sub CancelAllCommittees_FreesEveryStudentOfThisSchoolOnly()
        For Each Open In DistributionScreens
            Dim S As UserControl = Open(Start(Students & Assigned))
            ' One box, answered Yes.
            Assert.Equal({"تنبية مهم جدا  "}, Click(Find(S, "Button4")))
            ' Committees 1 to 3 of school 1 are all 'No', including 3, which held nobody.
            ' Committee 9 of school 2 keeps its 'Yes' and its student.
            Assert.Equal("13-9 | 1No 2No 3No 9Yes", State())
            Assert.Empty(Grid(Find(S, "DataGridView1")))
        Next
        ' A committee marked done with no students and an empty grid: it is open again and listed.
        Dim Eb = Screen(Of UserControl_Twzia_Eb)(Start(Students & "UPDATE Tab_ts_ligan SET Tmtwzia='Yes' WHERE num=1;"))
        ' Two boxes appear here, as when nothing is selected for cancelling, yet committee 1 is
        ' still reopened.
        Assert.Equal({"تنبية مهم جدا  ", "تنبة "}, Click(Eb.Button4))
        Assert.Equal({"لجنة 1", "لجنة 2", "لجنة 3"}, Eb.ListBox1.Items.Cast(Of DataRowView).Select(Function(r) r(1)))
    End Sub

    <Fact>
    Public Sub CommitteeSheet_ShowsTheCommitteesStudentsByNumberUnderItsName()
        For Each Open In DistributionScreens
            Dim S As UserControl = Open(Start(Students & Assigned))
            ' No row selected: no preview.
            Dim Grid_view As DataGridView = Find(S, "DataGridView1")
            Grid_view.ClearSelection()
            ' There is no message and no preview window.
            Assert.Empty(Click(Find(S, "Button3")))
            Assert.Empty(Application.OpenForms.OfType(Of F_Print)())
            SelectRow(Grid_view, 2)
            Assert.Empty(Click(Find(S, "Button3")))
            ' The heading is the report file followed by the committee parameter. فهد, student 6
            ' with stud_Number 5, comes before سعد, student 5 with stud_Number 6.
            Assert.Equal({"Rep_Control_Kchf_Lgan.rdlc" & vbCrLf & "Name_Ljnah: لجنة 2", "فهد", "سعد"}, Preview(Of F_Print)("Stud_name"))
        Next
    End Sub

    <Fact>
    Public Sub GradeSheet_ListsTheGradesClassesAndShowsTheChosenClass()
        Dim KshF = Screen(Of UserControl_kshF)(Start(Students))
        ' The first grade's classes are listed as the screen opens.
        Assert.Equal({"1", "2"}, KshF.ListBox2.Items.Cast(Of DataRowView).Select(Function(r) r(0)))
        KshF.ListBox1.SelectedValue = "الثاني"
        ' Choosing the second grade reloads the class list with its three classes.
        Assert.Equal({"1", "2", "3"}, KshF.ListBox2.Items.Cast(Of DataRowView).Select(Function(r) r(0)))
        KshF.ListBox2.SelectedValue = "1"
        Assert.Empty(Click(KshF.Button2))
        Assert.StartsWith("Rep_Kchf_DrgaT.rdlc", Preview(Of F_Print)("Stud_name")(0))
        ' Here سعد comes before فهد, the reverse of the committee sheet.
        Assert.Equal({"سعد", "فهد"}, Preview(Of F_Print)("Stud_name").Skip(1))
    End Sub

    <Fact>
    Public Sub CorrectionForms_ShowTheSampleTheCommitteeTheGradeAndOneStudent()
        Dim TSHiH = Screen(Of UserControl_TSHiH)(Start(Students & Assigned))
        Assert.Empty(Click(TSHiH.Button1))
        ' The 11 entries are the heading and ten rows.
        Assert.Equal(11, Preview(Of F_Print_tshih)("ID_student").Length)
        TSHiH.Comb_Lajnh.SelectedValue = 2L
        Assert.Empty(Click(TSHiH.Button2))
        ' Only committee 2's students 6 and 5 appear, under its name.
        Assert.Equal({"Rep_TSHiH_Tlab.rdlc" & vbCrLf & "Name_Ljnah: لجنة 2", "6", "5"}, Preview(Of F_Print_tshih)("ID_student"))
        ' The tab is chosen first, as a user would choose it, so that its controls are shown when
        ' they are used.
        TSHiH.TabControl1.SelectedTab = TSHiH.TabPage2
        TSHiH.Comb_Saf.SelectedValue = "الثالث"
        Assert.Empty(Click(TSHiH.Button3))
        ' The four students of the third grade.
        Assert.Equal({"9", "10", "11", "12"}, Preview(Of F_Print_tshih)("ID_student").Skip(1))
        TSHiH.TabControl1.SelectedTab = TSHiH.TabPage3
        TSHiH.Comb_Lajnh_stud.SelectedValue = 1L
        ' Choosing committee 1 loads its two students into the student list.
        Assert.Equal({"أحمد", "محمد"}, TSHiH.Comb_Student.Items.Cast(Of DataRowView).Select(Function(r) r("Stud_name")))
        TSHiH.Comb_Student.SelectedValue = 2L
        Assert.Empty(Click(TSHiH.Button4))
        ' Only the chosen student, number 2, is shown.
        Assert.Equal({"محمد"}, Preview(Of F_Print_tshih)("Stud_name").Skip(1))
        ' No template listed: the previews open nothing.
        TSHiH = Screen(Of UserControl_TSHiH)(Start(Students & "DELETE FROM [tab-Report];"))
        ' With the template table empty, no button opens a preview or a message.
        Assert.Empty(Click(TSHiH.Button1))
        Assert.Empty(Click(TSHiH.Button2))
        TSHiH.TabControl1.SelectedTab = TSHiH.TabPage2
        Assert.Empty(Click(TSHiH.Button3))
        TSHiH.TabControl1.SelectedTab = TSHiH.TabPage3
        Assert.Empty(Click(TSHiH.Button4))
        Assert.Empty(Application.OpenForms.OfType(Of F_Print_tshih)())
    End Sub

    <Fact>
    Public Sub CorrectionForms_OnTheCourseSystemTakeGradesAndSectionsFromMgrrat()
        ' Rows in st_student_mgrrat make Sech_MrHlah return 1, so grades and sections are read
        ' from that table.
        Dim TSHiH = Screen(Of UserControl_TSHiH)(Start(Students & "INSERT INTO st_student_mgrrat VALUES ('أول ثانوي','أ'),('أول ثانوي','ب'),('ثاني ثانوي','ج');"))
        Assert.Equal({"أول ثانوي", "ثاني ثانوي"}, TSHiH.Comb_Saf.Items.Cast(Of DataRowView).Select(Function(r) r(0)))
        ' These are the sections of the first grade listed, أول ثانوي.
        Assert.Equal({"أ", "ب"}, TSHiH.Comb_Madh2.Items.Cast(Of DataRowView).Select(Function(r) r(0)))
        TSHiH.Comb_Saf.SelectedValue = "ثاني ثانوي"
        ' Choosing another grade reloads its sections.
        Assert.Equal({"ج"}, TSHiH.Comb_Madh2.Items.Cast(Of DataRowView).Select(Function(r) r(0)))
    End Sub
End Class
