' Gathers a user's selections across schools, batches, subjects, branches, classes and students,
' plus a session and a date range. On load it reads the overall date bounds to limit both date
' pickers and loads the session list. It then fills each grid from a master query keyed by a
' command word and the current user, keeping a copy of every loaded table. Sessions must load
' first, because Get_ID turns the chosen session into intSessionID, and the class and student
' queries use that value. The student grid gets an overlaid header check box, and each tick in its
' check cells is committed at once so it reaches RowCheckBoxClick.
Imports System.String
Imports Microsoft.Office.Interop
Imports System.Drawing.Printing
Imports System.Drawing
Partial Public Class frm_BatchReportcaller
    Inherits System.Windows.Forms.Form

    Dim strSchoolID As New System.Text.StringBuilder
    Dim strBranchID As New System.Text.StringBuilder
    Dim strClassID As New System.Text.StringBuilder
    Dim strEmpGroupID As New System.Text.StringBuilder
    Private strEmpGrpID As New System.Text.StringBuilder
    Private strSessionID As New System.Text.StringBuilder
    Dim strBatchID As New System.Text.StringBuilder
    Dim strSubjectID As New System.Text.StringBuilder
    ''' <summary>
    ''' While True, ticks in dgv_Student are not forwarded to RowCheckBoxClick, so row-by-row
    ''' handling can be held back during a bulk change.
    ''' </summary>
    Private IsHeaderCheckBoxClicked As Boolean = False
    ''' <summary>
    ''' Each Dt_Search* table receives a Copy of its source table right after the matching grid is
    ''' bound, so it holds the full loaded rows independent of the grid's data source.
    ''' </summary>
    Dim Dt_SearchSchool As New DataTable
    Dim Dt_Session As New DataTable
    Dim Dt_class As New DataTable
    Dim Dt_Searchbranch As New DataTable
    Dim Dt_SearchStudent As New DataTable
    Dim Dt_student As New DataTable
    Dim Dt_SearchEmpList As New DataTable
    Dim Dt_Searchclass As New DataTable
    Dim Dt_SearchBatch As New DataTable
    Dim Dt_SearchSubject As New DataTable
    ''' <summary>
    ''' Load order matters: sessions first to set intSessionID, then the grids that read it, then
    ''' the header check box once dgv_Student has its columns.
    ''' </summary>
    Private Sub frm_BatchReportcaller_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            blnLoad = True
            Lbl_Header.Text = strHeaderName
            ddl_Session.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ' Caller is set only by the constructor that takes iCaller; the other constructor
            ' leaves whatever value it already had.
            Using db As New BCLEFM.TORMENEXDevice(G_ConString, Caller, strDbType)
                Min_date = db.GetMax_MinDate(0, "MIN", strDbType)
                Max_date = db.GetMax_MinDate(0, "MAX", strDbType)
                ' Both bounds are cut back to the first of their month, e.g. a minimum of 14 July
                ' 2019 becomes 1 July 2019, so the pickers start on whole months.
                Min_date = New Date(Min_date.Year, Min_date.Month, 1)
                Max_date = New Date(Max_date.Year, Max_date.Month, 1)
                Max_date = Custom_Date(Max_date, "M", "F")
                ' The bounds are applied only when the earliest date lies after 1 January 1900;
                ' otherwise both pickers keep their existing limits.
                If Date.Compare(Min_date.Date, "01/01/1900") > 0 Then
                    dtp_From.MinDate = Min_date.Date
                    dtp_From.MaxDate = Max_date.Date
                    dtp_Till.MinDate = Min_date.Date
                    dtp_Till.MaxDate = Max_date.Date
                End If

            End Using

            Get_Session()
            Fill_AllGrid()
            Fill_ClassGrid()
            Fill_StudentGrid()
            Fill_comboBox()
            ' The first tab's caption follows the application type: 1, 2 or 3 pick School, College
            ' or Institute; any other value leaves the designer text.
            If intGlobalAppType = 1 Then
                tp_school.Text = " School "
            ElseIf intGlobalAppType = 2 Then
                tp_school.Text = " College "
            ElseIf intGlobalAppType = 3 Then
                tp_school.Text = " Institute "
            End If
            AddHandler Me.Paint, AddressOf BorderPaint

            ' Repaints the whole form on resize so BorderPaint redraws the frame at the new size
            ' instead of leaving the old edge behind.
            AddHandler Me.Resize, AddressOf Invalidate
            AddHeaderCheckBox()
            AddHandler HeaderCheckBox.KeyUp, AddressOf HeaderCheckBox_KeyUp
            AddHandler HeaderCheckBox.MouseClick, AddressOf HeaderCheckBox_MouseClick

            ' blnLoad is cleared before the select-all box is toggled. The counters are reset to
            ' all rows with none ticked, then the box goes False, True, False, so any Checked
            ' handling runs outside load mode. It ends hidden and unchecked.
            blnLoad = False
            chk_AllStudent.Checked = False
            TotalCheckBoxes = dgv_Student.RowCount
            TotalCheckedCheckBoxes = 0
            chk_AllStudent.Checked = True
            chk_AllStudent.Visible = False
            chk_AllStudent.Checked = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub Fill_comboBox()
        Try
            ddl_FilterBy.Items.Clear()
            ddl_FilterBy.Items.Add("Period Wise")
            ddl_FilterBy.Items.Add("Date Wise")
            ' Index 1 makes "Date Wise" the default filter; index 0 is "Period Wise".
            ddl_FilterBy.SelectedIndex = 1
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub Get_Session()
        Try
            Using LObj As New BCLEFM.TORMENEXCommonMaster(G_ConString, "DEFAULT_SESSION", strDbType, 1)
                Dt_Session = LObj.GetMaster(0, strDbType).Tables("Master_info")
            End Using

            ' The selection and items are cleared before rebinding, so no earlier entry survives
            ' into the new list.
            ddl_Session.SelectedIndex = -1
            ddl_Session.Items.Clear()
            ddl_Session.LoadingType = CustomComboBox.CaricamentoCombo.DatiDaReperireTramiteQuery

            ddl_Session.SourceDataString = {"session_name", "id"}
            ddl_Session.SourceDataTable = Dt_Session
            ' The first session is selected only when rows came back. With none, the text stays
            ' empty and Get_ID falls back to 0.
            If Dt_Session.Rows.Count > 0 Then
                ddl_Session.SelectedIndex = 0
            End If
            ' Computes intSessionID right away, since Fill_ClassGrid runs next in Load and passes
            ' it to its query.
            Get_ID()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try


    End Sub

    Private Sub Get_ID()
        Try
            ' Matches the visible combo text against session_name, so the id follows whatever the
            ' user sees selected. If there is no match, including an empty list, the id is 0.
            Dim drow() As DataRow = Dt_Session.Select("session_name='" & ddl_Session.Text & "'")
            If drow.Length > 0 Then
                intSessionID = drow(0)("id").ToString()
            Else
                intSessionID = 0
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Four independent Try blocks load schools, batches, subjects and branches. An error in one is
    ''' shown and the rest still load. Each block fetches the Master_info table, rebinds the grid,
    ''' declares its columns, stretches the name column to fill, and keeps a copy.
    ''' </summary>
    Private Sub Fill_AllGrid()
        Try
            blnLoad = True
            Using LObj As New BCLEFM.TORMENEXCommonMaster(G_ConString, "SELECT_COMPANY", strDbType, intGlobalUserID)
                Dt_School = LObj.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            ' The data source is set to Nothing before rebinding, so the grid drops columns
            ' generated for the previous table before the new columns are declared.
            dgv_school.DataSource = Nothing
            dgv_school.DataSource = Dt_School
            dgv_school.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_school.CreateTextBox("id", "id", 0, True, False)
            dgv_school.CreateTextBox("school_nm", "Name", 200, True, True)
            dgv_school.MultiSelect = False
            dgv_school.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            dgv_school.Columns("school_nm").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Dt_SearchSchool = Dt_School.Copy
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        Try
            blnLoad = True
            Using LObj As New BCLEFM.TORMENEXCommonMaster(G_ConString, "SELECT_BATCH", strDbType, intGlobalUserID)
                Dt_Batch = LObj.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            dgv_Batch.DataSource = Nothing
            dgv_Batch.DataSource = Dt_Batch

            dgv_Batch.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_Batch.CreateTextBox("id", "id", 0, True, False)
            dgv_Batch.CreateTextBox("batch_code", "Batch Code", 200, True, True)
            dgv_Batch.CreateTextBox("batch_name", "Batch Name", 200, True, True)
            dgv_Batch.CreateDatePicker("start_date", "Start Date", 150, True, True, "dd/MM/yyyy")
            dgv_Batch.CreateDatePicker("end_date", "End Date", 150, True, True, "dd/MM/yyyy")
            dgv_Batch.CreateTextBox("remarks", "Name", 200, True, False)
            dgv_Batch.MultiSelect = False
            dgv_Batch.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            dgv_Batch.Columns("batch_name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Dt_SearchBatch = Dt_Batch.Copy
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
        Try
            blnLoad = True
            Using LObj As New BCLEFM.TORMENEXCommonMaster(G_ConString, "SELECT_SUBJECT", strDbType, intGlobalUserID)
                Dt_Subject = LObj.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            dgv_Subject.DataSource = Nothing
            dgv_Subject.DataSource = Dt_Subject

            dgv_Subject.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_Subject.CreateTextBox("id", "id", 0, True, False)
            dgv_Subject.CreateTextBox("sub_name", "Subject Name", 200, True, True)
            dgv_Subject.CreateTextBox("disp_name", "Display Name", 200, True, True)
            dgv_Subject.CreateTextBox("sub_type", "Subject Type", 200, True, True)
            dgv_Subject.CreateTextBox("remarks", "Name", 200, True, False)

            dgv_Subject.MultiSelect = False
            dgv_Subject.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            dgv_Subject.Columns("sub_name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Dt_SearchSubject = Dt_Subject.Copy
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
        Try
            ' Branch rows carry many address, numbering and statutory fields. They are all
            ' declared so each column gets explicit settings, but only name and the two phone
            ' numbers use True as the last argument, like the visible columns of the other grids.
            Using LObj As New BCLEFM.TORMENEXCommonMaster(G_ConString, "BRANCH_REP", strDbType, intGlobalUserID)
                dt_Branch = LObj.GetMaster(0, strDbType).Tables("Master_info")
            End Using

            dgv_Branch.DataSource = Nothing
            dgv_Branch.DataSource = dt_Branch
            dgv_Branch.CreateCheckBox("chk", "", 30, False, True, False, False)

            dgv_Branch.CreateTextBox("name", "Name", 150, True, True)
            dgv_Branch.CreateTextBox("branch_phoneno", "Phone No", 100, True, True)
            dgv_Branch.CreateTextBox("branch_mobileno", "Mobile No", 100, True, True)
            dgv_Branch.CreateTextBox("branch_email", "", 100, True, False)
            dgv_Branch.CreateTextBox("address", "", 100, True, False)
            dgv_Branch.CreateTextBox("remarks", "", 100, True, False)
            dgv_Branch.CreateTextBox("addressL1", "", 100, True, False)
            dgv_Branch.CreateTextBox("addressL2", "", 100, True, False)
            dgv_Branch.CreateTextBox("country_id", "", 100, True, False)
            dgv_Branch.CreateTextBox("state_id", "", 100, True, False)
            dgv_Branch.CreateTextBox("city_id", "", 100, True, False)
            dgv_Branch.CreateTextBox("pin_code", "", 100, True, False)

            dgv_Branch.CreateTextBox("auto_series", "", 100, True, False)
            dgv_Branch.CreateTextBox("prefix", "", 100, True, False)
            dgv_Branch.CreateTextBox("suffix", "", 100, True, False)
            dgv_Branch.CreateTextBox("start_no", "", 100, True, False)
            dgv_Branch.CreateTextBox("numeric_width", "", 100, True, False)
            dgv_Branch.CreateTextBox("pad_char", "", 100, True, False)
            dgv_Branch.CreateTextBox("pf_no", "", 300, True, False)
            dgv_Branch.CreateTextBox("pf_alwd", "Class Name", 300, True, False)
            dgv_Branch.CreateTextBox("pf_startfrom", "Class Name", 300, True, False)
            dgv_Branch.CreateTextBox("pf_office", "Class Name", 300, True, False)
            dgv_Branch.CreateTextBox("esic_alwd", "Class Name", 300, True, False)
            dgv_Branch.CreateTextBox("esic_no", "Class Name", 300, True, False)
            dgv_Branch.CreateTextBox("esic_startfrom", "Class Name", 300, True, False)
            dgv_Branch.CreateTextBox("esic_office", "Class Name", 300, True, False)

            dgv_Branch.CreateTextBox("id", "Id", 0, True, False)

            dgv_Branch.MultiSelect = False
            dgv_Branch.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            dgv_Branch.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Dt_Searchbranch = dt_Branch.Copy
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub
    Private Sub Fill_ClassGrid()
        Try
            Using LObj As New BCLEFM.TORMENEXCommonMaster(G_ConString, "CLASS_SECTION", strDbType, intGlobalUserID)
                ' Classes are fetched for the current intSessionID as of Date.Now, so the list
                ' reflects the session chosen when this runs.
                Dt_class = LObj.GetMasterById(intSessionID, Date.Now, strDbType).Tables("Master_info")
            End Using
            dgv_Class.DataSource = Nothing
            dgv_Class.DataSource = Dt_class

            dgv_Class.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_Class.CreateTextBox("class_name", "Name", 80, True, True)
            dgv_Class.CreateTextBox("parent_id", "Name", 100, True, False)
            dgv_Class.CreateTextBox("disp_name", "Display Name", 200, True, True)
            dgv_Class.CreateTextBox("seniority", "Name", 100, True, False)
            dgv_Class.CreateTextBox("total_duration", "Name", 100, True, False)
            dgv_Class.CreateTextBox("tot_student", "Total Student", 100, True, True)
            dgv_Class.CreateTextBox("id", "Id", 0, True, False)
            dgv_Class.MultiSelect = False
            dgv_Class.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            dgv_Class.Columns("class_name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Dt_Searchclass = Dt_class.Copy
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub Fill_StudentGrid()
        Try
            ' Re-reads the session id before the student query, so the list matches the combo even
            ' when this is called after the selection changes.
            Get_ID()
            Using LObj As New BCLEFM.TORMENEXCommonMaster(G_ConString, "REP_STU_LIST", strDbType, intGlobalUserID)
                Dt_student = LObj.GetMaster(intSessionID, strDbType).Tables("Master_info")
            End Using
            dgv_Student.DataSource = Nothing
            ' Moves the chk column to position 0 before binding, so the check box column is first
            ' and sits under the header check box placed at x=9. The query result must contain a
            ' chk column; otherwise the error is shown and the grid stays unbound.
            Dt_student.Columns("chk").SetOrdinal(0)
            dgv_Student.DataSource = Dt_student
            dgv_Student.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_Student.CreateTextBox("Admission No", "Admn No.", 100, True, True)
            dgv_Student.CreateTextBox("Card No", "Card No.", 100, True, True)
            dgv_Student.CreateTextBox("Enrollment No", " Roll No.", 100, True, True)
            dgv_Student.CreateTextBox("Student Name", "Student Name", 200, True, True)
            dgv_Student.CreateTextBox("Class", "", 80, True, False)
            dgv_Student.CreateTextBox("Id", "", 80, True, False)
            dgv_Student.CreateTextBox("Class Name", "Class Name", 200, True, True)
            dgv_Student.CreateTextBox("Section", "", 80, True, False)
            dgv_Student.CreateTextBox("Father Name", "", 80, True, False)
            dgv_Student.CreateTextBox("Mother Name", "", 80, True, False)
            dgv_Student.CreateTextBox("Gender", "Gender", 80, True, True)
            dgv_Student.CreateTextBox("Birth Date", "", 80, True, False)
            dgv_Student.CreateDatePicker("Admission Date", "Admission Date", 150, True, True, "MM/dd/yyyy")
            dgv_Student.CreateTextBox("Left Date", "", 80, True, False)
            dgv_Student.CreateTextBox("School code", "", 80, True, False)
            dgv_Student.CreateTextBox("School", "", 80, True, False)
            dgv_Student.CreateTextBox("Branch", "", 80, True, False)
            dgv_Student.CreateTextBox("Department", "", 80, True, False)
            dgv_Student.CreateTextBox("Department_id", "", 80, True, False)
            dgv_Student.CreateTextBox("Social Status", "", 80, True, False)
            dgv_Student.CreateTextBox("Blood Group", "", 80, True, False)
            dgv_Student.CreateTextBox("Nationality", "", 80, True, False)
            dgv_Student.CreateTextBox("Religion", "", 80, True, False)
            dgv_Student.CreateTextBox("Medium", "", 80, True, False)
            dgv_Student.CreateTextBox("class_id", "", 80, True, False)
            dgv_Student.CreateTextBox("branch_id", "", 80, True, False)
            dgv_Student.CreateTextBox("session_id", "", 80, True, False)
            dgv_Student.CreateTextBox("School_id", "", 80, True, False)
            dgv_Student.CreateTextBox("stu_group_id", "", 80, True, False)
            dgv_Student.CreateTextBox("Sibling", "", 80, True, False)
            dgv_Student.CreateTextBox("Feestatus", "", 80, True, False)
            dgv_Student.CreateTextBox("struck_off", "", 80, True, False)
            dgv_Student.CreateTextBox("struck_remarks", "", 80, True, False)
            dgv_Student.CreateTextBox("student_id", "", 80, True, False)

            dgv_Student.MultiSelect = False
            dgv_Student.AllowUserToResizeRows = False
            dgv_Student.ColumnHeadersHeight = 24
            dgv_Student.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            ' Freezing chk keeps the tick column visible while the wide student row scrolls
            ' sideways.
            dgv_Student.Columns("chk").Frozen = True
            Dt_SearchStudent = Dt_student.Copy
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try


    End Sub
    Public Sub New(ByVal strCall As String, ByVal strHeaderNm As String, Optional ByVal _strDbType As String = "SQL")
        ' blnLoad is already True while InitializeComponent builds the controls. Load clears it
        ' only after the grids are filled.
        blnLoad = True
        strCallType = strCall
        strHeaderName = strHeaderNm
        strDbType = _strDbType
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Unlike the other constructor, this one also sets Caller, which Load passes to TORMENEXDevice.
    ''' The other leaves Caller unchanged.
    ''' </summary>
    Public Sub New(ByVal strCall As String, ByVal strHeaderNm As String, ByVal iCaller As Integer, Optional ByVal _strDbType As String = "SQL")
        blnLoad = True
        strCallType = strCall
        strHeaderName = strHeaderNm
        Caller = iCaller
        strDbType = _strDbType
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Paint only draws for the form itself. The rectangle is one pixel smaller than the form
    ''' because DrawRectangle covers width+1 by height+1 pixels, which keeps the right and bottom
    ''' edges visible.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim ctControl As Control
        ctControl = DirectCast(sender, Control)
        If ctControl.Name = Me.Name Then
            Using borderPen As New Pen(Color.Blue)
                e.Graphics.DrawRectangle(borderPen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
        End If
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Skips the repaint while blnSizeChange is set; otherwise it calls the base parameterless
    ''' Invalidate.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If blnSizeChange Then Exit Sub
        MyBase.Invalidate()
    End Sub

    ''' <summary>
    ''' Releasing mouse capture and sending WM_NCLBUTTONDOWN with HT_CAPTION makes Windows drag the
    ''' form as if its title bar were grabbed. This is turned off while blnWizardOn is True.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        If blnWizardOn = True Then Exit Sub
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub


    ''' <summary>
    ''' The 15x15 box is added to the grid's own controls at (9,7), so it floats over the header of
    ''' the first 30-pixel column (chk). It starts checked.
    ''' </summary>
    Private Sub AddHeaderCheckBox()
        HeaderCheckBox = New CheckBox()
        HeaderCheckBox.Size = New Size(15, 15)
        HeaderCheckBox.Location = New Point(9, 7)
        dgv_Student.Controls.Add(HeaderCheckBox)
        HeaderCheckBox.Checked = True
    End Sub

    Private Sub dgvSelectAll_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_Student.CellValueChanged
        If Not IsHeaderCheckBoxClicked Then
            ' The changed cell is cast to DataGridViewCheckBoxCell and handed to RowCheckBoxClick,
            ' which keeps the tick state in step.
            RowCheckBoxClick(DirectCast(dgv_Student(e.ColumnIndex, e.RowIndex), DataGridViewCheckBoxCell))
        End If
    End Sub

    ''' <summary>
    ''' A check box cell reports its new value only once the edit is committed. Committing on the
    ''' dirty state makes CellValueChanged fire on every click rather than only when the cell loses
    ''' focus.
    ''' </summary>
    Private Sub dgvSelectAll_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles dgv_Student.CurrentCellDirtyStateChanged

        If TypeOf dgv_Student.CurrentCell Is DataGridViewCheckBoxCell Then
            dgv_Student.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If

    End Sub

End Class
