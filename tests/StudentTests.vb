Imports System.Data.SqlClient
Imports System.Reflection
Imports BCLEFM
Imports Ixdador

''' <summary>
''' The student screens of Master › Student Management and Batch Management, and Utility › Import ›
''' Import Student, on a database made from the program's scripts and its default rows.
''' </summary>
<Collection("SqlServer")>
Public Class StudentTests
    Implements IDisposable

    Private ReadOnly fixture As SqlServerFixture

    Public Sub New(ByVal fixture As SqlServerFixture)
        Me.fixture = fixture
    End Sub

    ' Every screen a test left open is closed here: left to Mono's finalizer, disposing one failed
    ' (GDI+ error laying out a date picker) and the test run ended without its summary.
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each frm As Form In Application.OpenForms.Cast(Of Form)().ToList()
            frm.Close()
            frm.Dispose()
        Next
    End Sub

    ' A database with the program's default rows (session 1 with its classes, class I with sections A
    ' and B, student group Primary, branch Delhi, college Demo).
    Private Function StudentDatabase() As String
        Dim strCon As String = fixture.NewDatabase()
        m_Variable.G_ConString = strCon
        m_Variable.blnSqlServer = True
        m_Variable.intGlobalUserID = 1
        ModMain.Default_Data_Creation_SQL("SQL")
        Return strCon
    End Function

    Private Shared Function Query(ByVal strCon As String, ByVal strSql As String) As DataTable
        Dim dt As New DataTable
        Using con As New SqlConnection(strCon)
            Using da As New SqlDataAdapter(strSql, con)
                da.Fill(dt)
            End Using
        End Using
        Return dt
    End Function

    ' Runs the action, answering every message box with the given answer; returns "caption: text".
    ' The boxes are disposed afterwards, while the screen that owns them is still whole (Mono's
    ' message box is never disposed, and its finalizer lays its owner out again).
    Private Shared Function Answering(ByVal answer As DialogResult, ByVal act As Action) As List(Of String)
        Dim boxes As New List(Of String)
        Dim answered As New List(Of Form)
        Using tmr As New Timer()
            tmr.Interval = 50
            AddHandler tmr.Tick, Sub()
                                     For Each box As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                         If box.GetType().Name = "MessageBoxForm" AndAlso box.DialogResult = DialogResult.None Then
                                             Dim fld As FieldInfo = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                             boxes.Add(box.Text & ": " & If(fld Is Nothing, "", CStr(fld.GetValue(box))))
                                             answered.Add(box)
                                             box.DialogResult = answer
                                         End If
                                     Next
                                 End Sub
            tmr.Start()
            act()
            tmr.Stop()
        End Using
        For Each box As Form In answered
            box.Dispose()
        Next
        Return boxes
    End Function

    ' Clicks the button, answering Yes to every message box.
    Private Shared Function Click(ByVal btn As Button) As List(Of String)
        Return Answering(DialogResult.Yes, AddressOf btn.PerformClick)
    End Function

    Private Shared Function Shown(Of T As Form)(ByVal frm As T) As T
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    Private Const strSaved As String = "Save: Record saved successfully."

    <Fact>
    Public Sub Session_master_saves_a_session_and_assigns_it_classes_of_its_length()
        Dim strCon As String = StudentDatabase()
        Dim frm = Shown(New frmSessionMaster("NEW", Nothing, "Session Master", 0, Nothing, "SQL"))
        ' The start snaps to the 1st of its month, the end to the last day of its month.
        frm.dtp_SessionStart.Value = #4/15/2027#
        frm.dtp_SessionEnd.Value = #3/10/2028#
        Assert.Equal("12", frm.txt_duartion.Text)
        Assert.Equal({strSaved}, Click(frm.btn_Save).ToArray())
        Dim dt As DataTable = Query(strCon, "select id, start_date, end_date, total_duration, is_default from session_master where start_date='2027-04-01'")
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal(#3/31/2028#, dt.Rows(0)("end_date"))
        Dim intSession As Integer = CInt(dt.Rows(0)("id"))

        ' Assign Class lists the classes of 12 months; nothing ticked is refused.
        frm = Shown(New frmSessionMaster("ASSIGN_CLASS", "", "Session Master", intSession, Nothing, "SQL"))
        Assert.True(frm.dgv_Session.RowCount > 2)
        Assert.Contains("Assign Class: Please assign atleast one class", Click(frm.btn_Save))
        frm.dgv_Session("chk", 0).Value = 1
        frm.dgv_Session("chk", 2).Value = 1
        Dim intFirst As Integer = CInt(frm.dgv_Session("id", 0).Value)
        Assert.Equal({strSaved}, Click(frm.btn_Save).ToArray())
        dt = Query(strCon, "select class_id from session_master_tra where session_id=" & intSession & " order by class_id")
        Assert.Equal(2, dt.Rows.Count)
        Assert.Equal(intFirst, CInt(dt.Rows(0)("class_id")))

        ' Opened again, the two classes are ticked; untick one and it is unassigned.
        frm = Shown(New frmSessionMaster("ASSIGN_CLASS", "", "Session Master", intSession, Nothing, "SQL"))
        Assert.Equal(1, CInt(frm.dgv_Session("chk", 0).Value))
        frm.dgv_Session("chk", 0).Value = 0
        Assert.Equal({strSaved}, Click(frm.btn_Save).ToArray())
        Assert.Equal(1, Query(strCon, "select class_id from session_master_tra where session_id=" & intSession).Rows.Count)
    End Sub

    <Fact>
    Public Sub Session_delete_refuses_the_default_session_and_one_with_students()
        Dim strCon As String = StudentDatabase()
        Assert.Equal("The default session can't be deleted.", Delete(strCon, "SESSION_MST", 1))
        Query(strCon, "exec sp_AddSession 2,'2027-04-01','2028-03-31','2027-28',12,12,'',0")
        Query(strCon, "insert into student_master (student_id, admin_no, Card_no, class_id, session_id, stu_Fname, Is_delete) values (90, '900', '9000', 1, 2, 'Test', 'N')")
        Assert.Equal("Session is in use by students and can't be deleted.", Delete(strCon, "SESSION_MST", 2))
        Query(strCon, "exec sp_DeleteStudent 90")
        Assert.Equal("", Delete(strCon, "SESSION_MST", 2))
        Assert.Equal(0, Query(strCon, "select * from session_master where id=2").Rows.Count)
    End Sub
    ' The list's rows of a tag, as the list panel loads them; Row picks the one it hands a form.
    Private Shared Function List(ByVal strCon As String, ByVal strTag As String) As DataTable
        Using master As New TORMENEXCommonMaster(strCon, strTag, "SQL", 1)
            Return master.GetMaster(0, "SQL").Tables("Master_info")
        End Using
    End Function

    Private Shared Function Row(ByVal dt As DataTable, ByVal strFilter As String) As DataTable
        dt.DefaultView.RowFilter = strFilter
        Return dt.DefaultView.ToTable()
    End Function

    ' The list's Delete: the reason the record can't go, or "" once it is gone.
    Private Shared Function Delete(ByVal strCon As String, ByVal strTag As String, ByVal intId As Integer) As String
        Using master As New TORMENEXCommonMaster(strCon, strTag, "SQL", 1)
            Return master.Validate_Deletion(intId, "SQL", "0")
        End Using
    End Function

    <Fact>
    Public Sub Class_master_saves_a_class_of_two_years_and_refuses_its_display_name_again()
        Dim strCon As String = StudentDatabase()
        Dim frm = Shown(New frm_ClassMaster("NEW", Nothing, "Class Master", 0, Nothing, "", "SQL"))
        frm.txt_classname.Text = "Diploma"
        frm.txt_displayname.Text = "DIP"
        frm.txt_year.Text = "2"
        Assert.Equal("24", frm.txt_duartion.Text)
        Assert.Equal(2, frm.dgv_Semester.RowCount)
        Assert.Equal({"Save: Do you want to save the record?", "Update: Record updated successfully."}, Click(frm.btn_Save).ToArray())
        Dim dtTop As DataTable = Query(strCon, "select id, parent_id, total_duration, duration_type from class_master where class_name='Diploma' and parent_id<1")
        Assert.Equal(1, dtTop.Rows.Count)
        Assert.Equal(-1, CInt(dtTop.Rows(0)("parent_id")))
        Assert.Equal(24, CInt(dtTop.Rows(0)("total_duration")))
        Dim dtYears As DataTable = Query(strCon, "select disp_name from class_master where parent_id=" & CInt(dtTop.Rows(0)("id")) & " order by order_no")
        Assert.Equal({"DIP-Year1", "DIP-Year2"}, dtYears.Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray())

        frm = Shown(New frm_ClassMaster("NEW", Nothing, "Class Master", 0, Nothing, "", "SQL"))
        frm.txt_classname.Text = "Diploma Two"
        frm.txt_displayname.Text = "DIP"
        Dim boxes As List(Of String) = Click(frm.btn_Save)
        Assert.Single(boxes)
        Assert.Contains("Display", boxes(0), StringComparison.OrdinalIgnoreCase)
        Assert.Equal(0, Query(strCon, "select * from class_master where class_name='Diploma Two'").Rows.Count)
    End Sub

    ' Modify keeps a year's id, so its sections stay under it and take the class's new name; years
    ' added to a class that had none get free ids, not those of the classes made after it.
    <Fact>
    Public Sub Class_master_modify_keeps_its_years_sections_and_gives_added_years_free_ids()
        Dim strCon As String = StudentDatabase()
        For Each strClass As String In {"Diploma", "Certificate", "Other"}
            Dim frmNew = Shown(New frm_ClassMaster("NEW", Nothing, "Class Master", 0, Nothing, "", "SQL"))
            frmNew.txt_classname.Text = strClass
            frmNew.txt_displayname.Text = strClass.Substring(0, 3).ToUpper
            If strClass = "Diploma" Then frmNew.txt_year.Text = "2"
            Click(frmNew.btn_Save)
        Next
        Dim intDiploma As Integer = CInt(Query(strCon, "select id from class_master where class_name='Diploma' and parent_id<1").Rows(0)(0))
        Dim intYear1 As Integer = CInt(Query(strCon, "select id from class_master where parent_id=" & intDiploma & " and disp_name='DIP-Year1'").Rows(0)(0))
        Query(strCon, "exec sp_AddClassMaster 900,'Diploma','DIP-Year1','A',30,0,'Yearly',12,0,0,1," & intYear1)

        Dim frm = Shown(New frm_ClassMaster("MODIFY", Nothing, "CLASS_MST", intDiploma, Row(List(strCon, "CLASS_MST"), "id=" & intDiploma), "", "SQL"))
        frm.txt_classname.Text = "Diploma Course"
        Assert.Equal({"Update: Do you want to update the record?", "Update: Record updated successfully."}, Click(frm.btn_Save).ToArray())
        Assert.Equal({CObj(intYear1), "Diploma Course"}, Query(strCon, "select parent_id, class_name from class_master where id=900").Rows(0).ItemArray)
        Assert.Equal(1, Query(strCon, "select * from class_master where id=" & intYear1 & " and parent_id=" & intDiploma).Rows.Count)

        Dim intCertificate As Integer = CInt(Query(strCon, "select id from class_master where class_name='Certificate'").Rows(0)(0))
        frm = Shown(New frm_ClassMaster("MODIFY", Nothing, "CLASS_MST", intCertificate, Row(List(strCon, "CLASS_MST"), "id=" & intCertificate), "", "SQL"))
        frm.txt_year.Text = "2"
        Assert.Equal({"Update: Do you want to update the record?", "Update: Record updated successfully."}, Click(frm.btn_Save).ToArray())
        Assert.Equal(2, Query(strCon, "select * from class_master where parent_id=" & intCertificate).Rows.Count)
        Assert.Equal(1, Query(strCon, "select * from class_master where class_name='Other' and parent_id=0").Rows.Count)
    End Sub

    <Fact>
    Public Sub Class_master_assigns_sections_and_refuses_to_delete_a_class_students_are_in()
        Dim strCon As String = StudentDatabase()
        Dim frm = Shown(New frm_ClassMaster("NEW", Nothing, "Class Master", 0, Nothing, "", "SQL"))
        frm.txt_classname.Text = "Eleventh"
        frm.txt_displayname.Text = "ELV"
        Click(frm.btn_Save)
        Dim intClass As Integer = CInt(Query(strCon, "select id from class_master where class_name='Eleventh'").Rows(0)(0))

        Dim frmSection = Shown(New FrmSection("ASSIGN_SECTION", "", "CLASS_MST", intClass, Row(List(strCon, "CLASS_MST"), "id=" & intClass), "", "SQL"))
        Assert.Equal({"Error: Please Add row"}, Click(frmSection.btn_Save).ToArray())
        For Each strSection As String In {"A", "B"}
            frmSection.btn_add.PerformClick()
            Dim intRow As Integer = frmSection.dgv_Semester.RowCount - 1
            frmSection.dgv_Semester("section_name", intRow).Value = strSection
            frmSection.dgv_Semester("tot_student", intRow).Value = "30"
            frmSection.dgv_Semester("order_no", intRow).Value = CStr(intRow + 1)
        Next
        Assert.Equal({strSaved}, Click(frmSection.btn_Save).ToArray())
        Dim dt As DataTable = Query(strCon, "select id, section_name, tot_student from class_master where parent_id=" & intClass & " order by order_no")
        Assert.Equal({"A", "B"}, dt.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("section_name"))).ToArray())
        Assert.Equal(30, CInt(dt.Rows(0)("tot_student")))

        ' A student in section B keeps the class; once the student is gone it can be deleted.
        Query(strCon, "insert into student_master (student_id, admin_no, Card_no, class_id, session_id, stu_Fname, Is_delete) values (90, '900', '9000', " & CInt(dt.Rows(1)("id")) & ", 1, 'Test', 'N')")
        Assert.Equal("Class is in use by students and can't be deleted.", Delete(strCon, "CLASS_MST", intClass))
        Query(strCon, "exec sp_DeleteStudent 90")
        Assert.Equal("", Delete(strCon, "CLASS_MST", intClass))
        Assert.Equal(0, Query(strCon, "select * from class_master where id=" & intClass & " or parent_id=" & intClass).Rows.Count)
    End Sub
    <Fact>
    Public Sub Student_group_saves_its_second_weekly_off_weeks_and_shows_them_again()
        Dim strCon As String = StudentDatabase()
        Dim frm = Shown(New frm_StudentGroupMaster("NEW", "Student Group", 0, New DataTable, "", "SQL"))
        frm.txt_CategoryName.Text = "Primary"
        Assert.Equal({"Duplicate Group Name   : Please Check Group Name, Already Exist !"}, Click(frm.btn_Save).ToArray())
        frm.txt_CategoryName.Text = "Senior"
        frm.ddl_WeeklyOff_II.SelectedIndex = 0
        Assert.Equal({"Both Weekly off are same: Please Check Weekly Off !"}, Click(frm.btn_Save).ToArray())
        frm.ddl_WeeklyOff_II.SelectedIndex = 6
        Assert.Equal({"Select : Please Select second weekly off !"}, Click(frm.btn_Save).ToArray())
        frm.dgv_WeeklyII_Status("chk", 1).Value = 1
        frm.dgv_WeeklyII_Status("chk", 5).Value = 1
        frm.dgv_WeeklyII_Status("Day_status", 5).Value = "Half Day"
        frm.dtp_Applicable.Value = #6/1/2026#
        Assert.Equal({"Save: Do you want to save the record?", strSaved}, Click(frm.btn_Save).ToArray())

        Dim dtGroup As DataTable = Row(List(strCon, "STUCATEGORY"), "name='Senior'")
        Assert.Equal(1, dtGroup.Rows.Count)
        Assert.Equal("Sunday", dtGroup.Rows(0)("first_weekly_off"))
        Assert.Equal("Saturday", dtGroup.Rows(0)("second_weekly_off"))
        Dim intGroup As Integer = CInt(dtGroup.Rows(0)("id"))
        Dim dtWeeks As DataTable = Query(strCon, "select weekday_no, day_status, date_apply from student_secondweeklyoff_tra where studentgroup_id=" & intGroup & " order by weekday_no")
        Assert.Equal({2, 100}, dtWeeks.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("weekday_no"))).ToArray())
        Assert.Equal("Half Day", dtWeeks.Rows(1)("day_status"))
        Assert.Equal(#6/1/2026#, dtWeeks.Rows(0)("date_apply"))
        Assert.True(Query(strCon, "select * from studentgroup_master_tra where id=" & intGroup).Rows.Count > 0)

        ' Modify shows the ticked weeks and their status.
        frm = Shown(New frm_StudentGroupMaster("MODIFY", "Student Group", intGroup, dtGroup, "", "SQL"))
        Assert.Equal("Saturday", frm.ddl_WeeklyOff_II.Text)
        Assert.Equal({0, 1, 0, 0, 0, 1}, Enumerable.Range(0, 6).Select(Function(i) CInt(frm.dgv_WeeklyII_Status("chk", i).Value)).ToArray())
        Assert.Equal("Half Day", frm.dgv_WeeklyII_Status("Day_status", 5).Value)
    End Sub

    <Fact>
    Public Sub Subject_master_saves_a_subject_and_refuses_its_name_or_short_name_again()
        Dim strCon As String = StudentDatabase()
        Dim frm = Shown(New frm_SubjectMaster("NEW", "SUBJECTMST", 0, New DataTable, "", "SQL"))
        frm.txt_name.Text = "Mathematics"
        frm.txt_disp_name.Text = "MATH"
        frm.txt_remarks.Text = "Core"
        Assert.Equal({"Save: Do you want to save the record?", strSaved}, Click(frm.btn_Save).ToArray())
        Dim dt As DataTable = Row(List(strCon, "SUBJECTMST"), "sub_name='Mathematics'")
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal("MATH", dt.Rows(0)("disp_name"))
        Assert.Equal("Core", dt.Rows(0)("remarks"))

        frm = Shown(New frm_SubjectMaster("NEW", "SUBJECTMST", 0, New DataTable, "", "SQL"))
        frm.txt_name.Text = "Maths"
        frm.txt_disp_name.Text = "MATH"
        Assert.Equal({"Display Name Already Exist   : Please Check Display Name !"}, Click(frm.btn_Save).ToArray())
        frm.txt_name.Text = "Mathematics"
        frm.txt_disp_name.Text = "MAT"
        Assert.Equal({"Name Already Exist   : Please Check Name !"}, Click(frm.btn_Save).ToArray())

        ' Modify changes the name under the same id.
        frm = Shown(New frm_SubjectMaster("MODIFY", "SUBJECTMST", CInt(dt.Rows(0)("id")), dt, "", "SQL"))
        Assert.Equal("Mathematics", frm.txt_name.Text)
        frm.txt_name.Text = "Applied Mathematics"
        Assert.Equal({"Update: Do you want to update the record?", "Update: Record updated successfully."}, Click(frm.btn_Save).ToArray())
        Assert.Equal("Applied Mathematics", Query(strCon, "select sub_name from subject_master where id=" & CInt(dt.Rows(0)("id"))).Rows(0)(0))
    End Sub
    ' A click on a grid's check box cell, as the grid hands it on (CellContentClick).
    Private Shared Sub ClickCell(ByVal dgv As DataGridView, ByVal strColumn As String, ByVal intRow As Integer)
        dgv.CurrentCell = dgv(dgv.Columns(strColumn).Index, intRow)
        Dim mi As MethodInfo = GetType(DataGridView).GetMethod("OnCellContentClick", BindingFlags.NonPublic Or BindingFlags.Instance)
        mi.Invoke(dgv, {New DataGridViewCellEventArgs(dgv.Columns(strColumn).Index, intRow)})
        Application.DoEvents()
    End Sub

    ' The dates are compared as days: an end the day before the start is refused whatever time of
    ' day the pickers hold.
    <Fact>
    Public Sub Batch_master_refuses_an_end_the_day_before_its_start()
        Dim strCon As String = StudentDatabase()
        Dim frm = Shown(New frm_BatchMaster("NEW", "Batch Master", 0, New DataTable, "SQL"))
        frm.txt_BatchCode.Text = "B1"
        frm.txt_BatchName.Text = "Morning"
        frm.dtpFrom.Value = #1/10/2027 9:00:00 AM#
        frm.dtpend_date.Value = #1/9/2027 10:00:00 AM#
        Assert.Equal({"Invalid date selection: Please check...End Date should be greater than start Date"}, Click(frm.btn_Save).ToArray())
        Assert.Equal(0, Query(strCon, "select * from batch_master").Rows.Count)
        frm.Close()
    End Sub

    <Fact>
    Public Sub Batch_master_saves_a_batch_and_its_subjects_by_weekday_and_shows_them_on_its_calendar()
        Dim strCon As String = StudentDatabase()
        Query(strCon, "exec sp_AddSubject 1,'Mathematics','MATH','Language','',0")
        Dim frm = Shown(New frm_BatchMaster("NEW", "Batch Master", 0, New DataTable, "SQL"))
        frm.txt_BatchCode.Text = "B1"
        frm.txt_BatchName.Text = "Morning"
        frm.dtpFrom.Value = #12/14/2026#
        frm.dtpend_date.Value = #1/14/2027#
        frm.dtp_StartTime.Value = #12/14/2026 9:00:00 AM#
        frm.dtp_EndTime.Value = #12/14/2026 11:30:00 AM#
        frm.Chk_IsActive.Checked = True
        Assert.Equal({"Save: Do you want to save the record?", strSaved}, Click(frm.btn_Save).ToArray())
        Dim dtBatch As DataTable = Row(List(strCon, "BATCHMST"), "batch_code='B1'")
        Assert.Equal(1, dtBatch.Rows.Count)
        Dim intBatch As Integer = CInt(dtBatch.Rows(0)("id"))
        Dim dtSaved As DataTable = Query(strCon, "select start_date, end_date, start_time, end_time from batch_master where id=" & intBatch)
        Assert.Equal(#1/14/2027#, dtSaved.Rows(0)("end_date"))
        Assert.Equal("09:00", CDate(dtSaved.Rows(0)("start_time")).ToString("HH:mm"))
        Assert.Equal("11:30", CDate(dtSaved.Rows(0)("end_time")).ToString("HH:mm"))

        ' A second batch may share neither the code nor the name, and ends after it starts.
        frm = Shown(New frm_BatchMaster("NEW", "Batch Master", 0, New DataTable, "SQL"))
        frm.txt_BatchCode.Text = "B1"
        frm.txt_BatchName.Text = "Evening"
        Assert.Equal({"Duplicate Batch Code: Please Check Batch Code...."}, Click(frm.btn_Save).ToArray())
        frm.txt_BatchCode.Text = "B2"
        frm.txt_BatchName.Text = "Morning"
        Assert.Equal({"Duplicate Batch Name: Please Check Batch Name...."}, Click(frm.btn_Save).ToArray())
        frm.txt_BatchName.Text = "Evening"
        frm.dtpFrom.Value = #1/10/2027#
        frm.dtpend_date.Value = #1/9/2027#
        Assert.Equal({"Invalid date selection: Please check...End Date should be greater than start Date"}, Click(frm.btn_Save).ToArray())
        frm.Close()

        ' Assign Subjects: tick Mathematics, then Monday with it; every Monday of the batch gets it.
        Dim frmAssign = New frmAssignBatchSubjetcs("NEW", "Assign Subjects", intBatch, dtBatch, "SQL")
        frmAssign.intBatchId = intBatch
        frmAssign.batchname = "Morning"
        frmAssign.dtStartDate = #12/14/2026#
        frmAssign.dtEndDate = #1/14/2027#
        Shown(frmAssign)
        Assert.Equal({"Insufficient Data: Please select day for assign subject...."}, Click(frmAssign.btn_Save).ToArray())
        ClickCell(frmAssign.dgv_subject, "chk", 0)
        Assert.Equal(1, CInt(frmAssign.dgv_subject("chk", 0).Value))
        ClickCell(frmAssign.dgv_daySub, "chk", 0)
        Assert.Equal("Monday", frmAssign.dgv_daySub("days", 0).Value)
        Assert.Equal({"None is Selected in Subject: No subject selected for the day' Monday'"}, Click(frmAssign.btn_Save).ToArray())
        frmAssign.dgv_daySub("subject", 0).Value = "Mathematics"
        Assert.Equal({"Save: Do you want to save the record?", "Try again: Insert Assign Batch Subjects Success", strSaved}, Click(frmAssign.btn_Save).ToArray())
        Dim dtDays As DataTable = Query(strCon, "select batch_date from assign_batch_subject where batch_id=" & intBatch & " and sub_id=1 order by batch_date")
        Assert.Equal({#12/14/2026#, #12/21/2026#, #12/28/2026#, #1/4/2027#, #1/11/2027#}, dtDays.Rows.Cast(Of DataRow).Select(Function(r) CDate(r(0))).ToArray())

        ' View Subjects: the month calendar, Monday first, with the subject on its days.
        frmAssign = New frmAssignBatchSubjetcs("MODIFY", "View Subjects", intBatch, dtBatch, "SQL")
        frmAssign.intBatchId = intBatch
        frmAssign.batchname = "Morning"
        frmAssign.dtStartDate = #12/14/2026#
        frmAssign.dtEndDate = #1/14/2027#
        Shown(frmAssign)
        Dim dgv As DataGridView = frmAssign.dgv_daySub
        Assert.Equal("Monday", dgv.Columns(0).HeaderText)
        Assert.Equal("Sunday", dgv.Columns(6).HeaderText)
        Dim cells As List(Of String) = (From r As DataGridViewRow In dgv.Rows, c As DataGridViewCell In r.Cells Select CStr(c.Value)).ToList()
        Assert.Contains("14-MATH", cells)
        Assert.Contains("28-MATH", cells)
        Assert.Contains("15", cells)
        frmAssign.Close()
    End Sub

    <Fact>
    Public Sub Assign_subjects_stores_each_date_under_its_batch_and_subject_and_keeps_them_when_another_batch_goes()
        Dim strCon As String = StudentDatabase()
        Query(strCon, "exec sp_AddSubject 1,'English','ENG','Language','',0")
        Query(strCon, "exec sp_AddSubject 2,'Mathematics','MATH','Language','',0")
        Query(strCon, "exec sp_Insert_batchmaster 1,'B01','Morning','12/14/2026','12/15/2026','','12/14/2026 09:00','12/14/2026 11:00',1,0")
        Query(strCon, "exec sp_Insert_batchmaster 2,'B02','Evening','12/14/2026','12/15/2026','','12/14/2026 17:00','12/14/2026 19:00',1,0")
        Dim frmAssign = New frmAssignBatchSubjetcs("NEW", "Assign Subjects", 1, New DataTable, "SQL")
        frmAssign.intBatchId = 1
        frmAssign.dtStartDate = #12/14/2026#
        frmAssign.dtEndDate = #12/15/2026#
        Shown(frmAssign)
        ClickCell(frmAssign.dgv_subject, "chk", 0)
        ClickCell(frmAssign.dgv_subject, "chk", 1)
        ClickCell(frmAssign.dgv_daySub, "chk", 0)
        ClickCell(frmAssign.dgv_daySub, "chk", 1)
        frmAssign.dgv_daySub("subject", 0).Value = "English"
        frmAssign.dgv_daySub("subject", 1).Value = "Mathematics"
        Click(frmAssign.btn_Save)
        Using master As New TORMENEXCommonMaster(strCon, "BATCHMST", "SQL", 1)
            master.DeleteMaster(2, Now.Date, 0, "SQL")
        End Using
        Dim dt As DataTable = Query(strCon, "select batch_id, sub_id from assign_batch_subject order by batch_date")
        Assert.Equal({"1-1", "1-2"}, dt.Rows.Cast(Of DataRow).Select(Function(r) r(0) & "-" & r(1)).ToArray())
    End Sub

    ' View Subjects' calendar menu: Assign Subject gives a free date its subject, Modify Assign changes
    ' a date's subject (the subject is picked in frm_AssignSub).
    <Fact>
    Public Sub View_subjects_calendar_assigns_and_changes_a_dates_subject()
        Dim strCon As String = StudentDatabase()
        Query(strCon, "exec sp_AddSubject 1,'English','ENG','Language','',0")
        Query(strCon, "exec sp_AddSubject 2,'Mathematics','MATH','Language','',0")
        Query(strCon, "exec sp_insert_Assignbatchsub 1,1,'12/14/2026',1,'12/1/2026',1")
        Dim frmAssign = New frmAssignBatchSubjetcs("MODIFY", "View Subjects", 1, New DataTable, "SQL")
        frmAssign.intBatchId = 1
        frmAssign.dtStartDate = #12/14/2026#
        frmAssign.dtEndDate = #12/15/2026#
        Dim dgv As DataGridView = Shown(frmAssign).dgv_daySub
        Dim Pick = Function(ByVal strDay As String, ByVal item As ToolStripMenuItem) As List(Of String)
                       dgv.ClearSelection()
                       Dim cell As DataGridViewCell = (From r As DataGridViewRow In dgv.Rows, c As DataGridViewCell In r.Cells Where CStr(c.Value) Like strDay & "*" AndAlso Not CStr(c.Value) Like strDay & "#*" Select c).First()
                       cell.Selected = True
                       Using tmr As New Timer With {.Interval = 50}
                           AddHandler tmr.Tick, Sub()
                                                    For Each frmSub As frm_AssignSub In Application.OpenForms.OfType(Of frm_AssignSub)().Where(Function(f) f.Visible).ToList()
                                                        frmSub.ddl_sub.SelectedIndex = 1
                                                        frmSub.btn_Save.PerformClick()
                                                    Next
                                                End Sub
                           tmr.Start()
                           Return Answering(DialogResult.Yes, AddressOf item.PerformClick)
                       End Using
                   End Function
        Assert.Equal({strSaved}, Pick("15", frmAssign.AssignSubToolStripMenuItem).ToArray())
        Assert.Equal({"Update: Record updated successfully."}, Pick("14", frmAssign.ModifyAssignToolStripMenuItem).ToArray())
        Dim dt As DataTable = Query(strCon, "select batch_date, sub_id from assign_batch_subject where batch_id=1 order by batch_date")
        Assert.Equal({"14-2", "15-2"}, dt.Rows.Cast(Of DataRow).Select(Function(r) CDate(r(0)).Day & "-" & r(1)).ToArray())
        frmAssign.Close()
    End Sub

    ' A click on another day's Subject cell keeps the day grid's Select column in view, so that day's
    ' box is ticked by a click on it.
    <Fact>
    Public Sub Assign_subjects_ticks_a_day_after_its_subject_cell_was_clicked()
        Dim strCon As String = StudentDatabase()
        Query(strCon, "exec sp_AddSubject 1,'English','ENG','Language','',0")
        Dim frmAssign = New frmAssignBatchSubjetcs("NEW", "Assign Subjects", 1, New DataTable, "SQL")
        frmAssign.dtStartDate = #12/14/2026#
        frmAssign.dtEndDate = #12/15/2026#
        Dim dgv As DataGridView = Shown(frmAssign).dgv_daySub
        ClickCell(frmAssign.dgv_subject, "chk", 0)
        CustomGridViewTests.ClickCell(dgv, dgv.Columns("subject").Index, 1)
        CustomGridViewTests.ClickCell(dgv, dgv.Columns("chk").Index, 1)
        Assert.Equal(1, CInt(dgv("chk", 1).Value))
    End Sub
    ' A new student's screen with the fields the program requires filled (school, branch and class as
    ' the combos first offer them).
    Private Shared Function NewStudent(ByVal strAdmission As String, ByVal strCard As String, ByVal strName As String) As frmStudentMaster
        Dim frm = Shown(New frmStudentMaster("NEW", Nothing, 0, "", "SQL"))
        frm.txt_Admission.Text = strAdmission
        frm.txt_att_card.Text = strCard
        frm.txt_stuFName.Text = strName
        frm.txt_Fathers.Text = "Ravi"
        frm.txt_mother.Text = "Sita"
        Return frm
    End Function

    <Fact>
    Public Sub Student_master_saves_a_student_then_modify_strikes_it_off_with_its_parents()
        Dim strCon As String = StudentDatabase()
        Dim frm = NewStudent("301", "7001", "Asha")
        ' The class list names each section with its class; a student goes into one.
        Assert.Equal("Nursery A", frm.ddl_Class.Text)
        frm.ddl_Class.Text = "I B"
        Assert.Equal("1", frm.txt_RollNo.Text)
        Assert.Equal({"Save: Do you want to save the record?", strSaved}, Click(frm.btn_Save).ToArray())
        Dim dt As DataTable = Query(strCon, "select student_id, Card_no, stu_Fname, father_name, mother_name, class_id, session_id, struck_off from student_master where admin_no='301'")
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal("7001", dt.Rows(0)("Card_no"))
        Assert.Equal("Ravi", dt.Rows(0)("father_name"))
        Assert.Equal(3, CInt(dt.Rows(0)("class_id")))
        Dim intStudent As Integer = CInt(dt.Rows(0)("student_id"))

        ' The admission and card numbers are the student's own.
        frm = NewStudent("301", "7002", "Meena")
        Assert.Equal({"Duplicate Admission  Number: Please Check Student Admission Number...."}, Click(frm.btn_Save).ToArray())
        frm.txt_Admission.Text = "302"
        frm.txt_att_card.Text = "7001"
        Assert.Equal({"Duplicate Student Card Number: Please Check Student Card Number...."}, Click(frm.btn_Save).ToArray())
        frm.Close()

        ' Modify, as the list opens it with the selected student's record: strike off, with a reason,
        ' and the father's e-mail.
        Dim dtSelected As DataTable
        Using master As New TORMENEXCommonMaster(strCon, "STUDENTMST_SELECTED", "SQL", 1)
            dtSelected = master.GetMaster(intStudent, "SQL").Tables(0)
        End Using
        frm = Shown(New frmStudentMaster("MODIFY", dtSelected, 0, "Asha", "SQL"))
        Assert.Equal("Asha", frm.txt_stuFName.Text)
        Assert.Equal("301", frm.txt_Admission.Text)
        Assert.Equal("I B", frm.ddl_Class.Text)
        Assert.Equal("NO", frm.DDLSTRUCKOFF.Text.ToUpper())
        frm.DDLSTRUCKOFF.Text = "YES"
        frm.txtRemarks.Text = "Fee due"
        frm.txtFEmail.Text = "ravi@example.com"
        frm.ddlGQualifiction.Text = "MA"
        Assert.Equal({"Update: Do you want to update the record?", strSaved}, Click(frm.btn_Save).ToArray())
        ' The guardian's qualification is his own, not the father's (none given).
        Assert.Equal(19, CInt(Query(strCon, "select g_qualification from parent_detail where student_id=" & intStudent).Rows(0)(0)))
        dt = Query(strCon, "select s.struck_off, s.struck_remarks, s.class_id, p.f_email from student_master s left join parent_detail p on p.student_id=s.student_id where s.student_id=" & intStudent)
        Assert.Equal("Y", dt.Rows(0)("struck_off"))
        Assert.Equal("Fee due", dt.Rows(0)("struck_remarks"))
        Assert.Equal("ravi@example.com", dt.Rows(0)("f_email"))
        Assert.Equal(3, CInt(dt.Rows(0)("class_id")))
    End Sub

    ' A college named with an apostrophe is the one the student is saved under.
    <Fact>
    Public Sub Student_master_saves_a_student_under_a_college_named_with_an_apostrophe()
        Dim strCon As String = StudentDatabase()
        Query(strCon, "insert into school_master (id, code, school_nm) values (2, 'SM', 'St. Mary''s')")
        Dim frm = NewStudent("301", "7001", "Asha")
        Assert.Empty(Answering(DialogResult.OK, Sub()
                                                    frm.ddl_School.Text = "St. Mary's"
                                                    frm.ddl_Class.Text = "I B"
                                                End Sub))
        Assert.Equal({"Save: Do you want to save the record?", strSaved}, Click(frm.btn_Save).ToArray())
        Dim dt As DataTable = Query(strCon, "select school_id, branch_id, class_id from student_master where admin_no='301'")
        Assert.Equal(2, CInt(dt.Rows(0)("school_id")))
        Assert.Equal(3, CInt(dt.Rows(0)("class_id")))
    End Sub

    <Fact>
    Public Sub Student_photo_chosen_in_Modify_is_kept_in_tbl_image_and_shown_in_View()
        Dim strCon As String = StudentDatabase()
        Assert.Equal({"Save: Do you want to save the record?", strSaved}, Click(NewStudent("301", "7001", "Asha").btn_Save).ToArray())
        Dim intStudent As Integer = CInt(Query(strCon, "select student_id from student_master where admin_no='301'").Rows(0)(0))
        Dim Selected = Function() As DataTable
                           Using master As New TORMENEXCommonMaster(strCon, "STUDENTMST_SELECTED", "SQL", 1)
                               Return master.GetMaster(intStudent, "SQL").Tables(0)
                           End Using
                       End Function
        Dim strPhoto As String = EmployeeMasterTests.Photo()
        Dim frm = Shown(New frmStudentMaster("MODIFY", Selected(), 0, "Asha", "SQL"))
        Assert.Null(frm.pic_EmpImage.Image)
        EmployeeMasterTests.ClickLink(frm.LinkLbl_EMPImage, strPhoto)
        Assert.Equal({"Update: Do you want to update the record?", strSaved}, Click(frm.btn_Save).ToArray())
        Assert.Equal(IO.File.ReadAllBytes(strPhoto), CType(Query(strCon, "select img_data from tbl_image where emp_id=" & intStudent & " and img_tag='Student_Photo'").Rows(0)(0), Byte()))
        frm = Shown(New frmStudentMaster("VIEW", Selected(), 0, "Asha", "SQL"))
        Assert.NotNull(frm.pic_EmpImage.Image)
        frm.Close()
        IO.File.Delete(strPhoto)
    End Sub

    <Fact>
    Public Sub Student_list_shows_struck_off_students_deletes_one_and_refuses_a_new_one_beyond_the_licence_count()
        Dim strCon As String = StudentDatabase()
        For Each strRow As String In {"90,'900','9000','Asha','N'", "91,'901','9001','Meena','Y'"}
            Query(strCon, "insert into student_master (student_id, admin_no, Card_no, stu_Fname, struck_off, class_id, session_id, school_id, branch_id, stu_group_id, left_date, Is_delete) " &
                          "values (" & strRow & ", 1, 1, 1, 1, 1, '1900-01-01', 'N')")
        Next
        Dim intLicence As Integer = m_Variable.intValid_Stu
        Try
            Using host As New Form
                Dim ctl As New StudentUserControlMain("STUDENTMST", "Student Master")
                host.Controls.Add(ctl)
                host.Show()
                Application.DoEvents()
                Assert.Equal(2, ctl.DgvMain.RowCount)
                ctl.ddl_StuStatus.SelectedIndex = 1
                Application.DoEvents()
                Assert.Equal("Struck Off", ctl.ddl_StuStatus.Text)
                Assert.Equal(1, ctl.DgvMain.RowCount)
                Assert.Equal("Meena ", ctl.DgvMain("Student Name", 0).Value)

                ' Delete keeps the row, marked deleted, and the list no longer shows it.
                ctl.ddl_StuStatus.SelectedIndex = 0
                Application.DoEvents()
                ctl.DgvMain.CurrentCell = ctl.DgvMain("Student Name", 1)
                ctl.DgvMain.CurrentCell = ctl.DgvMain("Student Name", 0)
                Assert.Equal("Asha ", ctl.DgvMain.CurrentCell.Value)
                Assert.Equal({"Delete: Do you want to delete the record?"}, Click(ctl.btn_Delete).ToArray())
                Assert.Equal("Y", Query(strCon, "select Is_delete from student_master where student_id=90").Rows(0)(0))
                Assert.Equal(1, ctl.DgvMain.RowCount)

                m_Variable.intValid_Stu = 1
                Assert.Equal({"Upgrade License: Please upgrade license to add more Students."}, Click(ctl.btn_New).ToArray())
                Assert.DoesNotContain(Application.OpenForms.Cast(Of Form)(), Function(f) TypeOf f Is frmStudentMaster)
            End Using
        Finally
            m_Variable.intValid_Stu = intLicence
        End Try
    End Sub
    ' The list's class filter finds a class named with an apostrophe.
    <Fact>
    Public Sub Student_list_filters_on_a_class_named_with_an_apostrophe()
        Dim strCon As String = StudentDatabase()
        Query(strCon, "insert into class_master (id, class_name, disp_name, section_name, parent_id) values (90, 'Children''s', 'CH', '', 0)")
        Query(strCon, "insert into session_master_tra (session_id, class_id) values (1, 90)")
        For Each strRow As String In {"90,'900','9000','Asha',90", "91,'901','9001','Meena',1"}
            Query(strCon, "insert into student_master (student_id, admin_no, Card_no, stu_Fname, class_id, struck_off, session_id, school_id, branch_id, stu_group_id, left_date, Is_delete) " &
                          "values (" & strRow & ", 'N', 1, 1, 1, 1, '1900-01-01', 'N')")
        Next
        Using host As New Form
            Dim ctl As New StudentUserControlMain("STUDENTMST", "Student Master")
            host.Controls.Add(ctl)
            host.Show()
            Application.DoEvents()
            Assert.Equal(2, ctl.DgvMain.RowCount)
            ctl.ddl_Class.Text = "Children's"
            Application.DoEvents()
            Assert.Equal("Children's", ctl.ddl_Class.Text)
            Assert.Equal(1, ctl.DgvMain.RowCount)
            Assert.Equal("Asha ", ctl.DgvMain("Student Name", 0).Value)
        End Using
    End Sub
    <Fact>
    Public Sub Import_student_adds_the_good_rows_and_lists_the_others_with_their_reasons()
        Dim strCon As String = StudentDatabase()
        Dim strFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "students-" & Guid.NewGuid().ToString("N") & ".csv")
        IO.File.WriteAllLines(strFile, {
            "*School Name,*Session,*Class Name,*Section,Semester,*Admission No,*Card No,Enroll No,*First Name,Last Name,*Branch,Gender,Birth Date(yyyy-MM-dd),Admission Date(yyyy-MM-dd),*Father Name,Father Mobile,Father Email,*Mother Name,Mother Mobile,Mother Email,Student Aadhar No,Address",
            "Demo,01/04/2026 - 31/03/2027,I,A,,201,6001,11,Ravi,Kumar,Delhi,Male,2018-05-02,2026-04-01,Mohan,9000000001,m@example.com,Lata,9000000002,,1234,Street 1",
            "Demo,01/04/2026 - 31/03/2027,I,B,,202,6002,12,Meena,Shah,Delhi,Female,2018-07-09,2026-04-01,Raj,,,Uma,,,,",
            "Demo,01/04/2026 - 31/03/2027,Z,A,,203,6003,13,Amit,Jain,Delhi,Male,2018-01-01,2026-04-01,Om,,,Gita,,,,",
            "Demo,01/04/2026 - 31/03/2027,I,A,,204,,14,Card,Less,Delhi,Male,,,Om,,,Gita,,,,"})
        Try
            Dim frm = Shown(New frm_ImportStudent("SQL"))
            ' Browse reads the file: a row without its card number is set aside at once.
            frm.csvToDatatable(strFile, ",")
            frm.btnOperation.Text = "&Import"
            Assert.Equal({"Process completed: Import completed with Error"}, Click(frm.btnOperation).ToArray())

            Dim dt As DataTable = Query(strCon, "select s.admin_no, s.Card_no, s.stu_Fname, c.section_name, p.f_mobile from student_master s " &
                                                "inner join class_master c on c.id=s.class_id left join parent_detail p on p.student_id=s.student_id order by s.admin_no")
            Assert.Equal({"201", "202"}, dt.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("admin_no"))).ToArray())
            Assert.Equal("A", dt.Rows(0)("section_name"))
            Assert.Equal("B", dt.Rows(1)("section_name"))
            Assert.Equal("9000000001", dt.Rows(0)("f_mobile"))
            Dim results As List(Of String) = (From r As DataGridViewRow In frm.dgvDup.Rows Select CStr(r.Cells("Admission_No").Value) & ": " & CStr(r.Cells("Result").Value)).ToList()
            Assert.Equal({"204: Card no is blank", "203: Class not found"}, results.ToArray())
            frm.Close()

            ' The same file again: every row is refused, and the reasons are shown with them.
            frm = Shown(New frm_ImportStudent("SQL"))
            frm.csvToDatatable(strFile, ",")
            frm.btnOperation.Text = "&Import"
            Assert.Equal({"Import Failed: Please check invalid records..."}, Click(frm.btnOperation).ToArray())
            Assert.Equal("Admission No already exists", frm.dgvDisp("Failure_Reason", 0).Value)
            Assert.Equal(2, Query(strCon, "select * from student_master").Rows.Count)
            frm.Close()
        Finally
            IO.File.Delete(strFile)
        End Try
    End Sub

    ' The template Download writes, filled in, is taken by Import.
    <Fact>
    Public Sub Import_student_takes_the_template_it_downloads()
        Dim strCon As String = StudentDatabase()
        Dim strFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "template-" & Guid.NewGuid().ToString("N") & ".csv")
        Dim intAppType As Integer = m_Variable.intGlobalAppType
        m_Variable.intGlobalAppType = 2
        Try
            Dim frm = Shown(New frm_ImportStudent("SQL"))
            frm.txtPath.Text = strFile
            frm.btnOperation.Text = "Download"
            Assert.Equal({"Information: Template has been downloaded"}, Click(frm.btnOperation).ToArray())
            IO.File.AppendAllText(strFile, Environment.NewLine & "Demo,01/04/2026 - 31/03/2027,I,A,,201,6001,11,Ravi,Kumar,Delhi,Male,2018-05-02,2026-04-01,Mohan,,,Lata,,,,")
            frm.csvToDatatable(strFile, ",")
            frm.btnOperation.Text = "&Import"
            Assert.Equal({"Import Completed: Total:1 record imported successfully"}, Click(frm.btnOperation).ToArray())
            Assert.Equal("6001", Query(strCon, "select Card_no from student_master where admin_no='201'").Rows(0)(0))
            frm.Close()

            ' The import gives no shift: Modify saves the student and his parents on the default shift.
            Dim intStudent As Integer = CInt(Query(strCon, "select student_id from student_master where admin_no='201'").Rows(0)(0))
            Dim dtSelected As DataTable
            Using master As New TORMENEXCommonMaster(strCon, "STUDENTMST_SELECTED", "SQL", 1)
                dtSelected = master.GetMaster(intStudent, "SQL").Tables(0)
            End Using
            Dim frmStudent = Shown(New frmStudentMaster("MODIFY", dtSelected, 0, "Ravi", "SQL"))
            frmStudent.txtFEmail.Text = "mohan@example.com"
            Assert.Equal({"Update: Do you want to update the record?", strSaved}, Click(frmStudent.btn_Save).ToArray())
            Assert.Equal("mohan@example.com", Query(strCon, "select f_email from parent_detail where student_id=" & intStudent).Rows(0)(0))
            Assert.Equal(1, CInt(Query(strCon, "select shift_id from student_master where student_id=" & intStudent).Rows(0)(0)))
        Finally
            m_Variable.intGlobalAppType = intAppType
            IO.File.Delete(strFile)
        End Try
    End Sub
End Class
