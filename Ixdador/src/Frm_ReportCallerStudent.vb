' Builds and launches student attendance reports. Load fills a session list, then school, branch,
' class and student grids from master-data objects, and finally a filter-by combo whose default
' selection applies the first filter. Ticking rows in the school, branch or class grids, or
' changing the session or dates, runs filter_List, which rebuilds a row filter on the student
' table and recounts the ticked students for the header check box. Generate collects the ticked
' student ids, writes them out as XML, picks a report code and subheader from the radio buttons,
' and opens the report viewer. The flags blnLoad and blnDtp_To mute event handlers while the code
' itself is changing controls.
Imports System.Text
Imports System.IO
Public Class Frm_ReportCallerStudent
    Dim strCallType As String
    Dim strHeaderName As String
    Dim strSql As String
    Dim strDbType As String
    Dim strCall As String
    Dim Filter As String
    Dim strFieldNm As String
    ' The column last entered in each grid, which that grid's search box filters on.
    Dim strFieldNmSchool, strFieldNmBranch, strFieldNmClass, strFieldNmStudent As String
    ''' <summary>
    ''' True while the form is being built or grids are being filled; most grid, check box and date
    ''' handlers exit early while it is set, so programmatic changes do not trigger filtering.
    ''' </summary>
    Dim blnLoad As Boolean
    Dim blnAllChecked As Boolean
    Dim blnCheckAll As Boolean
    Dim blnSort As Boolean
    ''' <summary>
    ''' Set by ddl_FilterBy_SelectedIndexChanged while it writes to the date pickers, so the
    ''' ValueChanged handler that calls back into it does not re-enter.
    ''' </summary>
    Dim blnDtp_To As Boolean
    Dim blnSizeChange As Boolean


    'Common Variable Section Start
    Dim Dt_School As DataTable
    Dim dt_Branch As DataTable
    Dim Dt_employee As DataTable
    Dim dt_department As DataTable
    Dim Dt_designation As DataTable
    Dim Dt_shiftgrp As DataTable
    Dim Dt_shift As DataTable
    Dim Dt_Grade As DataTable
    Dim Dt_EmpGroup As DataTable
    Dim Dt_Device As DataTable
    Dim Dt_EmpGrp As DataTable
    Dim Dt_PayGrp As DataTable
    Dim Dt_EmpList As DataTable
    ''' <summary>
    ''' Passed to the device object at load and to the report viewer, so it must be set by the
    ''' three-argument constructor when those need it.
    ''' </summary>
    Dim Caller As Integer
    'Common Variable Section End

    'Variable For check box Start
    Dim HeaderCheckBox As CheckBox = Nothing
    'Variable For check box end

    'Varible for report variable 
    Dim strSchoolID As New StringBuilder
    Dim strBranchID As New StringBuilder
    Dim strClassID As New StringBuilder
    Dim strEmpGroupID As New StringBuilder
    Dim strEmpGrpID As New StringBuilder
    Dim strSessionID As New StringBuilder
    Dim strPayGrpID As New StringBuilder
    ''' <summary>
    ''' Counters behind the header check box: ticked student rows versus rows currently shown. The
    ''' header is ticked only when the two are equal.
    ''' </summary>
    Dim TotalCheckedCheckBoxes As Integer
    Dim TotalCheckBoxes As Integer
    Dim intRow As Integer
    Dim intrec As Integer
    Dim intRowCheck As Integer
    ''' <summary>
    ''' Id of the session chosen in ddl_Session, or 0 when its text matches no row; class and
    ''' student loads and the student filter all depend on it.
    ''' </summary>
    Dim intSessionID As Integer
    ''' <summary>
    ''' Earliest and latest months with data, used to bound both date pickers.
    ''' </summary>
    Dim Min_date As Date
    Dim Max_date As Date
    Dim dt_Startval As Date
    Dim dt_Endval As Date
    Dim strEmpID As String
    ''' <summary>
    ''' Values passed positionally to the report viewer: Parameter1 is the session id, Parameter2
    ''' the report code, Parameter3 the header text and Parameter4 the report variant.
    ''' </summary>
    Dim Parameter1 As String
    Dim Parameter2 As String
    Dim Parameter3 As String
    Dim Parameter4 As String
    Dim Parameter5 As String
    Dim ParameterCompNm As String
    Dim ParameterCompAddress As String
    Dim strFilterBy As String
    Dim strSubHeader As String
    ''' <summary>
    ''' True while HeaderCheckBoxClick is setting every row, so the per-row counting in
    ''' RowCheckBoxClick is skipped and the total is set in one step.
    ''' </summary>
    Dim IsHeaderCheckBoxClicked As Boolean = False
    #Region " Getting Exit from Windows Header with click on label mouse down "

        ''' <summary>
        ''' Standard Win32 values: a non-client left-button-down message that reports a hit on the
        ''' caption, which makes the window manager start a title-bar drag.
        ''' </summary>
        Public Const WM_NCLBUTTONDOWN As Integer = &HA1
        Public Const HT_CAPTION As Integer = &H2

        'code for Allowing window to be draged by click on label on mouse move
        Declare Function ReleaseCapture Lib "user32.dll" () As Boolean
        ''' <summary>
        ''' SendMessage is declared with Integer parameters, which is enough for the message and the
        ''' caption hit code sent from the header panel.
        ''' </summary>
        Declare Auto Function SendMessage Lib "user32.dll" Alias "SendMessage" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer

#End Region

    '       Variable For Search Start
    Dim Dt_SearchSchool As New DataTable
    Dim Dt_Session As New DataTable

    Dim Dt_class As New DataTable
    Dim Dt_Searchbranch As New DataTable
    Dim Dt_SearchStudent As New DataTable
    Dim Dt_student As New DataTable
    Dim Dt_SearchEmpList As New DataTable
    Dim Dt_Searchclass As New DataTable

    Dim SchoolId As String
    Dim ClassId As String
    Dim BranchId As String
    Dim SessionId As String
    'Variable For Search End

    Private Sub Frm_ReportCallerStudent_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Stays True until all grids and handlers are set up, so events fired while filling
            ' the grids are ignored.
            blnLoad = True
            lbl_Header.Text = strHeaderName
            ddl_Session.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ' The device object supplies the earliest and latest dates on record; both are cut
            ' back to the first of their month, e.g. a minimum on the 17th becomes the 1st of that
            ' month.
            Using obj As New BCLEFM.TORMENEXDevice(G_ConString, Caller, strDbType)
                Min_date = obj.GetMax_MinDate(0, "MIN", strDbType)
                Max_date = obj.GetMax_MinDate(0, "MAX", strDbType)
                Min_date = New Date(Min_date.Year, Min_date.Month, 1)
                Max_date = New Date(Max_date.Year, Max_date.Month, 1)
                Max_date = Custom_Date(Max_date, "M", "F")

                ' The picker bounds are applied only when the minimum is later than the 1900
                ' cutoff; otherwise the pickers keep their designer limits.
                If CDate(Min_date.Date) > "01/01/1900" Then
                    dtp_From.MinDate = Min_date.Date
                    dtp_From.MaxDate = Max_date.Date
                    dtp_Till.MinDate = Min_date.Date
                    dtp_Till.MaxDate = Max_date.Date
                End If
            End Using
            ' The first tab's caption follows the global application type; any other value leaves
            ' the designer text.
            If intGlobalAppType = 1 Then
                tp_school.Text = " School "
            ElseIf intGlobalAppType = 2 Then
                tp_school.Text = " College "
            ElseIf intGlobalAppType = 3 Then
                tp_school.Text = " Institute "
            End If
            ' The session must be read first, because Fill_ClassGrid and Fill_StudentGrid both
            ' load their rows for intSessionID.
            Get_Session()
            Fill_AllGrid()
            Fill_ClassGrid()
            Fill_StudentGrid()
            ' Setting the filter-by combo's index fires its SelectedIndexChanged handler, which
            ' does not check blnLoad, so the dates are set and filter_List runs here, after the
            ' grids exist.
            Fill_comboBox()
            ' Paint draws the blue border; Resize invalidates the form so the border is redrawn at
            ' the new size rather than left at the old edges.
            AddHandler Me.Paint, AddressOf BorderPaint ' For draw border around form at the time of Form load
            AddHandler Me.Resize, AddressOf Invalidate ' For Remove Border around forn when form is resized
            ' The header check box must exist before its handlers are attached, and it sits inside
            ' dgv_Student, so the student grid must already be filled.
            AddHeaderCheckBox() 'check boxes in HeaderCheckBox
            AddHandler HeaderCheckBox.KeyUp, AddressOf HeaderCheckBox_KeyUp 'HeaderCheckBox Space Click
            AddHandler HeaderCheckBox.MouseClick, AddressOf HeaderCheckBox_MouseClick 'HeaderCheckBox Click
            blnLoad = False

            ' Counters are reset to the student grid's current row count with nothing ticked, and
            ' the all-student box ends hidden and cleared.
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
            ' Index 1 is "Date Wise", so the form opens with a single date and the Till picker
            ' disabled.
            ddl_FilterBy.Items.Clear()
            ddl_FilterBy.Items.Add("Period Wise")
            ddl_FilterBy.Items.Add("Date Wise")
            ddl_FilterBy.SelectedIndex = 1
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub Get_Session()
        Try
            'Fill Session
            Using obj As New BCLEFM.TORMENEXCommonMaster(G_ConString, "DEFAULT_SESSION", strDbType, 1)
                Dt_Session = obj.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            ' The index is cleared before the items so no stale selection survives the reload; the
            ' first session is then selected when any exist.
            ddl_Session.SelectedIndex = -1
            ddl_Session.Items.Clear()
            ddl_Session.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            With ddl_Session
                .SourceDataString = New String() {"session_name", "id"}
                ddl_Session.SourceDataTable = Dt_Session
                If Dt_Session.Rows.Count > 0 Then
                    ddl_Session.SelectedIndex = 0
                End If
                ' Get_ID runs after the selection is set so intSessionID matches the session now
                ' shown, or is 0 when the list is empty.
                Get_ID()
            End With
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Finds the row whose session_name equals the combo text and stores its id; if nothing
    ''' matches, intSessionID becomes 0, which later stops filter_List from building a filter
    ''' string.
    ''' </summary>
    Private Sub Get_ID()
        Try
            Dim Dr() As DataRow
            Dr = Dt_Session.Select("session_name='" & ddl_Session.Text & "'")
            If Dr.Length > 0 Then
                intSessionID = CInt(Dr(0).Item("id").ToString)
            Else
                intSessionID = 0
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#Region "School Branch"

    ''' <summary>
    ''' Loads the school and branch grids in two separate Try blocks, so a failure loading schools
    ''' still lets the branch grid load. Both leave a copy of their table for searching.
    ''' </summary>
    Private Sub Fill_AllGrid()
        Try

            ' Sets blnLoad but does not clear it; the caller is expected to reset it once loading
            ' is done.
            blnLoad = True
            'Fill the Details in grid hoding company/crganisation
            Using obj As New BCLEFM.TORMENEXCommonMaster(G_ConString, "SELECT_COMPANY", strDbType, intGlobalUserID)
                Dt_School = obj.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            dgv_school.DataSource = Nothing
            dgv_school.DataSource = Dt_School

            ' The check column "chk" and the hidden zero-width "id" column are the ones
            ' filter_List reads to build the school id list.
            dgv_school.CreateCheckBox("chk", "", 30S, False, True, False, False)
            dgv_school.CreateTextBox("id", "id", 0S, True, False)
            dgv_school.CreateTextBox("school_nm", "Name", 200S, True, True)
            dgv_school.MultiSelect = False
            dgv_school.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque

            dgv_school.Columns("school_nm").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            ' Taken after binding, so the search copy holds every school row as loaded.
            Dt_SearchSchool = Dt_School.Copy
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
       
        Try
            'Fill the Details in grid for branch
            Using obj As New BCLEFM.TORMENEXCommonMaster(G_ConString, "BRANCH_REP", strDbType, intGlobalUserID)
                dt_Branch = obj.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            dgv_Branch.DataSource = Nothing
            dgv_Branch.DataSource = dt_Branch
            ' Only the name and the two phone columns are shown; the other columns are created but
            ' hidden, and "id" feeds the branch id list in filter_List.
            dgv_Branch.CreateCheckBox("chk", "", 30S, False, True, False, False)
            dgv_Branch.CreateTextBox("name", "Name", 150S, True, True)
            dgv_Branch.CreateTextBox("branch_phoneno", "Phone No", 100S, True, True)
            dgv_Branch.CreateTextBox("branch_mobileno", "Mobile No", 100S, True, True)
            dgv_Branch.CreateTextBox("branch_email", "", 100S, True, False)
            dgv_Branch.CreateTextBox("address", "", 100S, True, False)
            dgv_Branch.CreateTextBox("remarks", "", 100S, True, False)
            dgv_Branch.CreateTextBox("addressL1", "", 100S, True, False)
            dgv_Branch.CreateTextBox("addressL2", "", 100S, True, False)
            dgv_Branch.CreateTextBox("country_id", "", 100S, True, False)
            dgv_Branch.CreateTextBox("state_id", "", 100S, True, False)
            dgv_Branch.CreateTextBox("city_id", "", 100S, True, False)

            dgv_Branch.CreateTextBox("pin_code", "", 100S, True, False)
            dgv_Branch.CreateTextBox("auto_series", "", 100S, True, False)
            dgv_Branch.CreateTextBox("prefix", "", 100S, True, False)
            dgv_Branch.CreateTextBox("suffix", "", 100S, True, False)
            dgv_Branch.CreateTextBox("start_no", "", 100S, True, False)
            dgv_Branch.CreateTextBox("numeric_width", "", 100S, True, False)
            dgv_Branch.CreateTextBox("pad_char", "", 100S, True, False)
            dgv_Branch.CreateTextBox("pf_no", "", 300S, True, False)
            dgv_Branch.CreateTextBox("pf_alwd", "Class Name", 300S, True, False)
            dgv_Branch.CreateTextBox("pf_startfrom", "Class Name", 300S, True, False)
            dgv_Branch.CreateTextBox("pf_office", "Class Name", 300S, True, False)
            dgv_Branch.CreateTextBox("esic_alwd", "Class Name", 300S, True, False)
            dgv_Branch.CreateTextBox("esic_no", "Class Name", 300S, True, False)
            dgv_Branch.CreateTextBox("esic_startfrom", "Class Name", 300S, True, False)
            dgv_Branch.CreateTextBox("esic_office", "Class Name", 300S, True, False)
            dgv_Branch.CreateTextBox("id", "Id", 0S, True, False)
            dgv_Branch.MultiSelect = False
            dgv_Branch.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            dgv_Branch.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Dt_Searchbranch = dt_Branch.Copy
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


#End Region

#Region "Class"

    'Class Grid 
#Region "Class Section"
    ''' <summary>
    ''' Loads classes for intSessionID as of the current date, so the session must be resolved
    ''' before this is called.
    ''' </summary>
    Private Sub Fill_ClassGrid()

        Try
            Try
                Using obj As New BCLEFM.TORMENEXCommonMaster(G_ConString, "CLASS_SECTION", strDbType, intGlobalUserID)
                    Dt_class = obj.GetMasterById(intSessionID, Date.Now, strDbType).Tables("Master_info")
                End Using
                dgv_Class.DataSource = Nothing
                dgv_Class.DataSource = Dt_class

                ' "chk" and "id" are what filter_List reads to build the class id list;
                ' tot_student is shown as loaded.
                dgv_Class.CreateCheckBox("chk", "", 30S, False, True, False, False)
                dgv_Class.CreateTextBox("class_name", "Name", 80S, True, True)
                dgv_Class.CreateTextBox("parent_id", "Name", 100S, True, False)
                dgv_Class.CreateTextBox("disp_name", "Display Name", 200S, True, True)
                dgv_Class.CreateTextBox("seniority", "Name", 100S, True, False)
                dgv_Class.CreateTextBox("total_duration", "Name", 100S, True, False)
                dgv_Class.CreateTextBox("tot_student", "Total Student", 100S, True, True)

                dgv_Class.CreateTextBox("id", "Id", 0S, True, False)
                dgv_Class.MultiSelect = False
                dgv_Class.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
                dgv_Class.Columns("class_name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                Dt_Searchclass = Dt_class.Copy
            Catch ex As Exception
                ShowErrorMessage(ex)
            End Try
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try


    End Sub
#End Region

#End Region

    ''' <summary>
    ''' Reloads the student list for the current session. Get_ID runs first so the combo's text
    ''' decides which session is loaded.
    ''' </summary>
    Private Sub Fill_StudentGrid()
        Try
            Get_ID()
            Using obj As New BCLEFM.TORMENEXCommonMaster(G_ConString, "REP_STU_LIST", strDbType, intGlobalUserID)
                Dt_student = obj.GetMaster(intSessionID, strDbType).Tables("Master_info")
            End Using

#Region "Fill grid for Student"

            dgv_Student.DataSource = Nothing
            ' The check column is moved to position 0 before binding, because the header check box
            ' is placed over the cell at column 0 in dgvSelectAll_CellPainting.
            Dt_student.Columns("chk").SetOrdinal(0)
            dgv_Student.DataSource = Dt_student
            dgv_Student.CreateCheckBox("chk", "", 30S, False, True, False, False)
            dgv_Student.CreateTextBox("Admission No", "Admn No.", 100S, True, True)
            dgv_Student.CreateTextBox("Card No", "Card No.", 100S, True, True)
            dgv_Student.CreateTextBox("Enrollment No", " Roll No.", 100S, True, True)
            dgv_Student.CreateTextBox("Student Name", "Student Name", 200S, True, True)
            dgv_Student.CreateTextBox("Class", "", 80S, True, False)
            dgv_Student.CreateTextBox("Id", "", 80S, True, False)
            dgv_Student.CreateTextBox("Class Name", "Class Name", 200S, True, True)
            dgv_Student.CreateTextBox("Section", "", 80S, True, False)
            dgv_Student.CreateTextBox("Father Name", "", 80S, True, False)
            dgv_Student.CreateTextBox("Mother Name", "", 80S, True, False)
            dgv_Student.CreateTextBox("Gender", "Gender", 80S, True, True)
            dgv_Student.CreateTextBox("Birth Date", "", 80S, True, False)
            ' Admission Date uses a date picker column; filter_List compares it with the Till
            ' date.
            dgv_Student.CreateDatePicker("Admission Date", "Admission Date", 150S, True, True, "MM/dd/yyyy")
            dgv_Student.CreateTextBox("Left Date", "", 80S, True, False)
            dgv_Student.CreateTextBox("School code", "", 80S, True, False)

            dgv_Student.CreateTextBox("School", "", 80S, True, False)
            dgv_Student.CreateTextBox("Branch", "", 80S, True, False)
            dgv_Student.CreateTextBox("Department", "", 80S, True, False)
            dgv_Student.CreateTextBox("Department_id", "", 80S, True, False)
            dgv_Student.CreateTextBox("Social Status", "", 80S, True, False)
            dgv_Student.CreateTextBox("Blood Group", "", 80S, True, False)
            dgv_Student.CreateTextBox("Nationality", "", 80S, True, False)
            dgv_Student.CreateTextBox("Religion", "", 80S, True, False)
            dgv_Student.CreateTextBox("Medium", "", 80S, True, False)
            dgv_Student.CreateTextBox("class_id", "", 80S, True, False)
            dgv_Student.CreateTextBox("branch_id", "", 80S, True, False)

            ' school_id, branch_id, class_id and the two date columns are the ones filter_List's
            ' row filter refers to.
            dgv_Student.CreateTextBox("session_id", "", 80S, True, False)
            dgv_Student.CreateTextBox("School_id", "", 80S, True, False)
            dgv_Student.CreateTextBox("stu_group_id", "", 80S, True, False)
            dgv_Student.CreateTextBox("Sibling", "", 80S, True, False)
            dgv_Student.CreateTextBox("Feestatus", "", 80S, True, False)
            dgv_Student.CreateTextBox("struck_off", "", 80S, True, False)
            dgv_Student.CreateTextBox("struck_remarks", "", 80S, True, False)
            dgv_Student.CreateTextBox("student_id", "", 80S, True, False)

            dgv_Student.MultiSelect = False
            dgv_Student.AllowUserToResizeRows = False
            dgv_Student.ColumnHeadersHeight = 24

            dgv_Student.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            ' Freezing the check column keeps it, and the header check box over it, in view when
            ' the grid scrolls sideways.
            dgv_Student.Columns("chk").Frozen = True
            Dt_SearchStudent = Dt_student.Copy
#End Region
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub
    Private Sub btn_Generate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Generate.Click
        Try
            Dim List As New ArrayList
            Dim StrField() As String
            Dim dt_Join As New DataTable
            Dim EmpCode As New DataTable

            ' Commits any pending check box edit so the last click is included in the table before
            ' it is read.
            dgv_Student.CommitEdit(CType(-1, DataGridViewDataErrorContexts))
            ' DefaultView.ToTable copies only the rows passing the current school, branch, class
            ' and date filter, so a ticked student hidden by that filter is left out.
            EmpCode = Dt_student.DefaultView.ToTable

            StrField = "chk,student_id".Split(CChar(","))
            ' Keeps the ticked rows, then copies just the student_id column with duplicates
            ' allowed; an empty result stops here with a prompt.
            EmpCode.DefaultView.RowFilter = "chk=1"
            dt_Join = EmpCode.DefaultView.ToTable(String.Empty, False, StrField(1))
            If dt_Join.Rows.Count = 0 Then
                MessageBox.Show("Please Select Student...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
           
            strEmpID = "a"
            Parameter1 = intSessionID.ToString
            ' The overload that takes 2 and returns a list is used only for the percentage report
            ' on an Access database; every other case calls the two-argument overload.
            If rbtn_studentAttPercent.Checked = True And strDbType = "ACCESS" Then
                List = CraeteStaticBulk_EmpTable(dt_Join, 2, strDbType)
            Else
                CraeteStaticBulk_EmpTable(dt_Join, strDbType)
            End If

            ' The table name becomes the row element name in the XML string handed to the viewer.
            dt_Join.TableName = "emp"
            Dim output As String = ""
            Using sr As New StringWriter()
                dt_Join.WriteXml(sr)
                output = sr.ToString()
            End Using

            ' The first checked radio button sets the report code and subheader; the four
            ' STUDENTWISE_ATT variants differ only in Parameter4.
            If rbtn_studentAttPercent.Checked Then
                Parameter2 = "STUDENT_WISEATT_PER"
                strSubHeader = "Student Wise Attendance Percentage"
            ElseIf rbtn_PunchDetail.Checked Then
                Parameter2 = "PUNCH_DETAILS"
                strSubHeader = "Student Punch Details"
            ElseIf rbtn_studailyAtt.Checked Then
                Parameter2 = "STUDENTWISE_ATT"
                Parameter4 = "DETAILS"
                strSubHeader = "Student Daily Attendance Details"
            ElseIf rbtn_stuPresent.Checked Then
                Parameter2 = "STUDENTWISE_ATT"
                Parameter4 = "P"
                strSubHeader = "Present Student List"
            ElseIf rbtn_studayAttsummary.Checked Then
                Parameter2 = "STUDENTWISE_ATT"
                Parameter4 = "SUMMARY"
                strSubHeader = "Student Wise Daily Attendance Summary"
            ElseIf rbtn_stuAbsent.Checked Then
                Parameter2 = "STUDENTWISE_ATT"
                Parameter4 = "A"
                strSubHeader = "Absent Student List"
            End If

            ' Both modes send From and Till as the range; only the header text differs. In Date
            ' Wise the Till picker has already been set to From by the filter-by handler.
            If ddl_FilterBy.Text.Trim.ToUpper = "PERIOD WISE" Then

                dt_Startval = dtp_From.Value.Date
                dt_Endval = dtp_Till.Value.Date
                Parameter3 = strSubHeader + vbCr + "For Period  : " + dtp_From.Text.Trim + " To " + dtp_Till.Text.Trim + " "

            Else

                dt_Startval = dtp_From.Value.Date
                dt_Endval = dtp_Till.Value.Date
                Parameter3 = strSubHeader + vbCr + "On Dated  : " + dtp_From.Text.Trim

            End If
            ' The viewer is shown modally and disposed when closed, so each Generate opens a fresh
            ' viewer.
            Using frmRepwiz As New frmReportsViewer(Caller, output, dt_Startval, dt_Endval, "", "", Parameter1, Parameter2, Parameter3, Parameter4, Parameter5, Nothing, strFilterBy, strDbType)
                frmRepwiz.ShowDialog()
            End Using

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' blnLoad is set before InitializeComponent so handlers fired while the designer builds the
    ''' controls exit early.
    ''' </summary>
    Public Sub New(ByVal strCall As String, ByVal strHeaderNm As String, Optional ByVal _strDbType As String = "SQL")
        blnLoad = True
        strCallType = strCall
        strHeaderName = strHeaderNm
        strDbType = _strDbType
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Same as the other constructor but also stores the caller code used by the device object and
    ''' the report viewer.
    ''' </summary>
    Public Sub New(ByVal strCall As String, ByVal strHeaderNm As String, ByVal iCaller As Integer, Optional ByVal _strDbType As String = "SQL")
        blnLoad = True
        strCallType = strCall
        strHeaderName = strHeaderNm
        Caller = iCaller
        strDbType = _strDbType
        InitializeComponent()
    End Sub

#Region "Border Draw"
    ''' <summary>
    ''' Draws a one-pixel blue frame only when the sender is this form; the size is reduced by one
    ''' because DrawRectangle includes the right and bottom edges, e.g. width 800 puts the right
    ''' edge at x = 799.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim FormMother As Control = CType(sender, Control)
        If FormMother.Name = Me.Name Then
            Using BorderPen As New Pen(Color.Blue)
                e.Graphics.DrawRectangle(BorderPen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
        End If
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Hooked to Resize; it forces a full repaint so BorderPaint redraws the frame at the new size,
    ''' unless blnSizeChange is set.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        If blnSizeChange Then
            Exit Sub
        End If
        MyBase.Invalidate()
    End Sub
    ''' <summary>
    ''' Releasing mouse capture and sending a caption hit makes a press on the header panel drag the
    ''' form like a title bar; skipped while blnWizardOn is set.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(sender As Object, e As MouseEventArgs) Handles pnl_Header.MouseDown
        'code for Allowing window to be draged by click on label
        If blnWizardOn Then Exit Sub
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub
#End Region

#Region " Header CheckBox Selection  "
    ''' <summary>
    ''' Creates the select-all box as a child of the student grid, starting ticked; its position is
    ''' corrected whenever the header cell of column 0 is painted.
    ''' </summary>
    Private Sub AddHeaderCheckBox()
        HeaderCheckBox = New CheckBox()
        HeaderCheckBox.Size = New Size(15, 15)
        HeaderCheckBox.Location = New Point(9, 7)
        dgv_Student.Controls.Add(HeaderCheckBox) 'Adding HeaderCheckBox to the DataGridView
        HeaderCheckBox.Checked = True
    End Sub
#End Region
    ''' <summary>
    ''' Counts a single row's tick only when the change did not come from the header check box,
    ''' which handles its own count.
    ''' </summary>
    Private Sub dgvSelectAll_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Student.CellValueChanged
        If IsHeaderCheckBoxClicked = False Then
            RowCheckBoxClick(CType(dgv_Student(e.ColumnIndex, e.RowIndex), DataGridViewCheckBoxCell))
        End If
    End Sub
    ''' <summary>
    ''' Commits a check box edit as soon as it becomes dirty, so CellValueChanged fires on the click
    ''' rather than when the cell is left.
    ''' </summary>
    Private Sub dgvSelectAll_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Student.CurrentCellDirtyStateChanged
        If TypeOf dgv_Student.CurrentCell Is DataGridViewCheckBoxCell Then
            dgv_Student.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

#Region "Validating Events"
    ''' <summary>
    ''' Mouse clicks and the space key both go through HeaderCheckBoxClick, so keyboard and mouse
    ''' toggling behave the same.
    ''' </summary>
    Private Sub HeaderCheckBox_MouseClick(sender As Object, e As MouseEventArgs)
        HeaderCheckBoxClick(CType(sender, CheckBox))
    End Sub
    Private Sub HeaderCheckBox_KeyUp(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Space Then
            HeaderCheckBoxClick(CType(sender, CheckBox))
        End If
    End Sub
    ''' <summary>
    ''' Row -1, column 0 is the header cell over the check column, so the box follows that cell when
    ''' columns are resized or scrolled.
    ''' </summary>
    Private Sub dgvSelectAll_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles dgv_Student.CellPainting
        If e.RowIndex = -1 AndAlso e.ColumnIndex = 0 Then
            ResetHeaderCheckBoxLocation(e.ColumnIndex, e.RowIndex)
        End If
    End Sub
    ''' <summary>
    ''' Centres the box in the header cell with a one-pixel nudge; e.g. a cell at x 0, 30 wide and
    ''' 24 high with a 15-pixel box gives x = 0 + 7 + 1 = 8 and y = 0 + 4 + 1 = 5.
    ''' </summary>
    Private Sub ResetHeaderCheckBoxLocation(ColumnIndex As Integer, RowIndex As Integer)
        Dim oRectangle As Rectangle = Me.dgv_Student.GetCellDisplayRectangle(ColumnIndex, RowIndex, True)
        Dim oPoint As New Point()
        oPoint.X = oRectangle.Location.X + (oRectangle.Width - HeaderCheckBox.Width) \ 2 + 1
        oPoint.Y = oRectangle.Location.Y + (oRectangle.Height - HeaderCheckBox.Height) \ 2 + 1
        HeaderCheckBox.Location = oPoint
    End Sub

    ''' <summary>
    ''' Writes the header state into every row, with row counting muted by the flag, then sets the
    ''' ticked count directly to all rows or none.
    ''' </summary>
    Private Sub HeaderCheckBoxClick(HCheckBox As CheckBox)
        IsHeaderCheckBoxClicked = True
        For Each Row As DataGridViewRow In dgv_Student.Rows
            CType(Row.Cells("chk"), DataGridViewCheckBoxCell).Value = HCheckBox.Checked
        Next


        ' RefreshEdit redraws the cell being edited so it shows the new value instead of its
        ' pending edit.
        dgv_Student.RefreshEdit()


        TotalCheckedCheckBoxes = CInt(IIf(HCheckBox.Checked, TotalCheckBoxes, 0))
        IsHeaderCheckBoxClicked = False
    End Sub

    ''' <summary>
    ''' Adjusts the ticked count by one per change, clamped between 0 and TotalCheckBoxes, then
    ''' syncs the header: e.g. with 3 rows and 2 ticked, one more tick gives 3 and ticks the header,
    ''' and an untick gives 2 and clears it.
    ''' </summary>
    Private Sub RowCheckBoxClick(RCheckBox As DataGridViewCheckBoxCell)
        If RCheckBox IsNot Nothing Then
            ' A DBNull cell counts as unticked; any non-zero value counts as ticked.
            Dim IsChecked As Integer = CInt(IIf(IsDBNull(RCheckBox.Value), 0, RCheckBox.Value))
            If IsChecked <> 0 Then
                If TotalCheckedCheckBoxes < TotalCheckBoxes Then TotalCheckedCheckBoxes += 1
            Else
                If TotalCheckedCheckBoxes > 0 Then
                    TotalCheckedCheckBoxes -= 1
                End If
            End If

            If TotalCheckedCheckBoxes < TotalCheckBoxes Then
                HeaderCheckBox.Checked = False
            Else
                If TotalCheckedCheckBoxes = TotalCheckBoxes Then
                    HeaderCheckBox.Checked = True
                End If
            End If


        End If
    End Sub
#End Region
    ''' <summary>
    ''' Closes the form and then disposes it.
    ''' </summary>
    Private Sub btn_Exit_Click(sender As System.Object, e As System.EventArgs) Handles btn_Exit.Click
        Me.Close()
        Me.Dispose()
    End Sub
#Region "Filterattion"
    ''' <summary>
    ''' Switches between a single date (Till locked to From) and a From–Till range, writes the
    ''' chosen dates back to the pickers, and refilters. blnDtp_To stops the picker ValueChanged
    ''' handler from calling back in while the values are written.
    ''' </summary>
    Private Sub ddl_FilterBy_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_FilterBy.SelectedIndexChanged
        Try
            blnDtp_To = True
            If ddl_FilterBy.Text.ToUpper.Trim = "DATE WISE" Then
                dtp_From.CustomFormat = "dd/MM/yyyy"
                dtp_Till.CustomFormat = "dd/MM/yyyy"
                dtp_Till.Enabled = False
                Lbl_DateTill.Enabled = False
                dtp_Till.Value = dtp_From.Value
                dt_Startval = dtp_From.Value.Date
                dt_Endval = dtp_From.Value.Date
            ElseIf ddl_FilterBy.Text.ToUpper.Trim = "PERIOD WISE" Then
                dtp_Till.Enabled = True
                Lbl_DateTill.Enabled = True
                dtp_From.CustomFormat = "dd/MM/yyyy"
                dtp_Till.CustomFormat = "dd/MM/yyyy"

                dt_Startval = dtp_From.Value.Date
                dt_Endval = dtp_Till.Value.Date
            End If

            dtp_From.Value = dt_Startval.Date
            dtp_Till.Value = dt_Endval.Date
            filter_List()
            blnDtp_To = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try


    End Sub
    ''' <summary>
    ''' Rebuilds the student grid's row filter from the ticked schools, branches and classes, the
    ''' session and the two dates, then recounts ticked students for the header box. It returns at
    ''' once when the student table has no rows.
    ''' </summary>
    Private Sub filter_List()
        Try
            Dim FilterString As String
            Dim dt_Stidt As String
            Dim dt_Enddt As String

            If Dt_student.Rows.Count = 0 Then Exit Sub

#Region "Fill the ID of selected Companies Select Only dependent Bare"
            strSchoolID = New StringBuilder
            strBranchID = New StringBuilder
            strClassID = New StringBuilder
            ' A row counts only when its check value is non-null, non-zero and equal to 1; its id
            ' is appended with a trailing comma, e.g. schools 1 and 4 ticked give "1,4,".
            For intRow = 0 To dgv_school.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_school.Item("chk", intRow).Value), 0, dgv_school.Item("chk", intRow).Value)
                If intrec <> 0 Then
                    If dgv_school.Item("chk", intRow).Value = 1 Then
                        strSchoolID.Append(dgv_school.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            'Get ID Session
            Dim Dr() As DataRow
            ' The session id is read again from the combo text, so the filter uses the session
            ' shown even if intSessionID was set elsewhere.
            Dr = Dt_Session.Select("session_name='" & ddl_Session.Text.Trim & "'")
            If Dr.Length > 0 Then
                intSessionID = CInt(Dr(0).Item("id"))
            Else
                intSessionID = 0
            End If
            For intRow = 0 To dgv_Branch.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_Branch.Item("chk", intRow).Value), 0, dgv_Branch.Item("chk", intRow).Value)
                If intrec <> 0 Then
                    If dgv_Branch.Item("chk", intRow).Value = 1 Then
                        strBranchID.Append(dgv_Branch.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
           
            For intRow = 0 To dgv_Class.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_Class.Item("chk", intRow).Value), 0, dgv_Class.Item("chk", intRow).Value)
                If intrec <> 0 Then
                    If dgv_Class.Item("chk", intRow).Value = 1 Then
                        strClassID.Append(dgv_Class.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            ' A list with no ticks becomes "0,", so the IN clause stays valid and matches only
            ' rows whose id is 0.
            If strBranchID.Length = 0 Then
                strBranchID.Append(0 & ",")
            End If
            If strSchoolID.Length = 0 Then
                strSchoolID.Append(0 & ",")
            End If
            If strClassID.Length = 0 Then
                strClassID.Append(0 & ",")
            End If
            Select Case strDbType.ToUpper
                Case "SQL"
                    ' A student passes when Left Date equals the fixed 1900 value or falls on or
                    ' after the From date; # ... # with MM/dd/yyyy is the date literal form
                    ' DataView filters expect.
                    dt_Stidt = String.Format("([Left Date]= '01-01-1900 00:00:00' or [Left Date] >= #{0:MM/dd/yyyy}#)", dtp_From.Value)

            End Select

            ' Students admitted after the Till date are excluded.
            dt_Enddt = String.Format("[Admission Date] <= #{0:MM/dd/yyyy}#", dtp_Till.Value)

            ' Mid drops the trailing comma, e.g. "1,4," becomes "1,4", giving "school_id in (1,4)
            ' and branch_id in (0) and ..." when no branch is ticked. The string is built only for
            ' a session id above 0.
            If intSessionID > 0 Then
                FilterString = "school_id in (" + Mid(strSchoolID.ToString, 1, strSchoolID.Length - 1) + ") and " + " branch_id in (" + Mid(strBranchID.ToString, 1, strBranchID.Length - 1) + ") and class_id in (" + Mid(strClassID.ToString, 1, strClassID.Length - 1) + ") and " + dt_Stidt + " and " + dt_Enddt + "    "
            End If

            Dt_student.DefaultView.RowFilter = FilterString
            lblNoOfStudent.Text = "No of Student :  " + Dt_student.DefaultView.Count.ToString
            lblNoOfStudent.Refresh()
            ' Rebinding to the filtered view means the grid rows, and so TotalCheckBoxes, cover
            ' only the students that passed the filter.
            dgv_Student.DataSource = Dt_student.DefaultView
            TotalCheckBoxes = dgv_Student.RowCount
            TotalCheckedCheckBoxes = 0
            ' Ticks are recounted over the visible rows only, so ticks on hidden rows do not count
            ' toward the header state.
            For Each Row As DataGridViewRow In dgv_Student.Rows
                If CInt(IIf(IsDBNull(Row.Cells("chk").Value), 0, Row.Cells("chk").Value)) <> 0 Then
                    TotalCheckedCheckBoxes += 1
                End If
            Next
            If HeaderCheckBox IsNot Nothing Then
                ' The header is ticked when every visible row is ticked, which also holds when no
                ' rows are visible, since 0 equals 0.
                HeaderCheckBox.Checked = (TotalCheckedCheckBoxes = TotalCheckBoxes)
            End If
#End Region
        Catch ex As Exception
            ShowErrorMessage(ex)

        End Try
    End Sub

#End Region
#Region "School Grid Events"

    ''' <summary>
    ''' Records the entered column for the school search box and shows its header in the search
    ''' label.
    ''' </summary>
    Private Sub dgv_school_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_school.CellEnter
        Try
            If blnLoad Then
                Exit Sub
            End If
            ' strFieldNm is shared by all four grids, so each grid also keeps its own column for
            ' its search box.
            strFieldNm = dgv_school.Columns(e.ColumnIndex).Name
            strFieldNmSchool = strFieldNm
            Lbl_SearchSchool.Text = "Search " & dgv_school.Columns.Item(e.ColumnIndex).HeaderText


        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Check box changes commit and refilter the students; when the dirty-state handler below has
    ''' already done so, the filter is simply rebuilt again from the same ticks.
    ''' </summary>
    Private Sub dgv_school_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_school.CellValueChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            If TypeOf dgv_school.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_school.CommitEdit(DataGridViewDataErrorContexts.Commit)
                filter_List()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_school_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_school.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            If TypeOf dgv_school.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_school.CommitEdit(DataGridViewDataErrorContexts.Commit)
                filter_List()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Passes the typed character to the shared key-press helper along with this grid's search box.
    ''' </summary>
    Private Sub dgv_school_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_school.KeyPress
        Try

            Data_Grid_KeyPress(txt_SearchSchool, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region "School Serach Events"

    ''' <summary>
    ''' Clearing the text fires TextChanged, so the search is rerun with an empty string.
    ''' </summary>
    Private Sub btn_ClearSchool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearSchool.Click
        txt_SearchSchool.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Searches on the column last entered in the school grid, using the live table, the grid and
    ''' the loaded copy.
    ''' </summary>
    Private Sub txt_SearchSchool_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchSchool.TextChanged
        Try
            Search_Master_TextChanged(Dt_School, dgv_school, strFieldNmSchool, txt_SearchSchool, Dt_SearchSchool)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region "Branch Serach Events"

    Private Sub btn_ClearBranch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearBranch.Click
        txt_SearchBranch.Text = String.Empty
    End Sub

    Private Sub txt_SearchBranch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchBranch.TextChanged
        Try
            Search_Master_TextChanged(dt_Branch, dgv_Branch, strFieldNmBranch, txt_SearchBranch, Dt_Searchbranch)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region "Branch GridEvents "

    ''' <summary>
    ''' Records the entered column for the branch search box and shows its header in the search
    ''' label.
    ''' </summary>
    Private Sub dgv_Branch_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Branch.CellEnter
        Try
            If blnLoad Then
                Exit Sub
            End If
            strFieldNm = dgv_Branch.Columns(e.ColumnIndex).Name
            strFieldNmBranch = strFieldNm
            Lbl_SearchBranch.Text = "Search " & dgv_Branch.Columns.Item(e.ColumnIndex).HeaderText


        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Commits the check box change and refilters the student list by the ticked branches.
    ''' </summary>
    Private Sub dgv_Branch_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Branch.CellValueChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            If TypeOf dgv_Branch.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Branch.CommitEdit(DataGridViewDataErrorContexts.Commit)
                filter_List()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Branch_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Branch.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            If TypeOf dgv_Branch.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Branch.CommitEdit(DataGridViewDataErrorContexts.Commit)
                filter_List()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Branch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Branch.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchBranch, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region " class Section"
    Private Sub btn_ClearClass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearClass.Click
        txt_Searchclass.Text = String.Empty
    End Sub

    Private Sub txt_Searchclass_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Searchclass.TextChanged
        Try
            Search_Master_TextChanged(Dt_class, dgv_Class, strFieldNmClass, txt_Searchclass, Dt_Searchclass)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Records the entered column for the class search box and shows its header in the search
    ''' label.
    ''' </summary>
    Private Sub dgv_Class_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Class.CellEnter
        Try
            If blnLoad Then
                Exit Sub
            End If
            strFieldNm = dgv_Class.Columns(e.ColumnIndex).Name
            strFieldNmClass = strFieldNm
            Lbl_Searchclass.Text = "Search " & dgv_Class.Columns.Item(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Class_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Class.CellValueChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            If TypeOf dgv_Class.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Class.CommitEdit(DataGridViewDataErrorContexts.Commit)
                filter_List()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Writes 1 or 0 into every school row. Each write can raise the grid's value-changed handler,
    ''' which refilters only when the current cell is a check box cell.
    ''' </summary>
    Private Sub chk_AllSchool_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllSchool.CheckedChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            If chk_AllSchool.Checked Then
                For intRowCheck = 0 To dgv_school.Rows.Count - 1
                    dgv_school.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_school.Rows.Count - 1
                    dgv_school.Item("chk", intRowCheck).Value = 0
                Next
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Writes 1 or 0 into every branch row, with refiltering left to the branch grid's own
    ''' handlers.
    ''' </summary>
    Private Sub chk_AllBranch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllBranch.CheckedChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            If chk_AllBranch.Checked Then
                For intRowCheck = 0 To dgv_Branch.Rows.Count - 1
                    dgv_Branch.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Branch.Rows.Count - 1
                    dgv_Branch.Item("chk", intRowCheck).Value = 0
                Next
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Writes 1 or 0 into every class row, with refiltering left to the class grid's own handlers.
    ''' </summary>
    Private Sub chk_Allclass_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Allclass.CheckedChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            If chk_Allclass.Checked Then
                For intRowCheck = 0 To dgv_Class.Rows.Count - 1
                    dgv_Class.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Class.Rows.Count - 1
                    dgv_Class.Item("chk", intRowCheck).Value = 0
                Next
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    Private Sub dgv_Class_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Class.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            If TypeOf dgv_Class.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Class.CommitEdit(DataGridViewDataErrorContexts.Commit)
                filter_List()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Class_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Class.KeyPress
        Try
            Data_Grid_KeyPress(txt_Searchclass, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region "Student Grid Events"

    Private Sub btn_ClearStudent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearStudent.Click
        txt_SearchStudent.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Searches the student table on the column last entered in the student grid; Dt_SearchStudent
    ''' holds the rows as last loaded for the session.
    ''' </summary>
    Private Sub txt_SearchStudent_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchStudent.TextChanged
        Try
            Search_Master_TextChanged(Dt_student, dgv_Student, strFieldNmStudent, txt_SearchStudent, Dt_SearchStudent)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Student_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Student.CellEnter
        Try
            If blnLoad Then
                Exit Sub
            End If
            strFieldNm = dgv_Student.Columns(e.ColumnIndex).Name
            strFieldNmStudent = strFieldNm
            Lbl_SearchStudent.Text = "Search " & dgv_Student.Columns.Item(e.ColumnIndex).HeaderText

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Student_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Student.KeyPress
        Try

            Data_Grid_KeyPress(txt_SearchStudent, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub ddl_Session_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_Session.SelectedIndexChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            ' Classes and students are reloaded for the new session first. The filter is then
            ' reapplied, because the new student table comes back unfiltered. The classes are read
            ' for the session id of the session now chosen.
            Get_ID()
            Fill_ClassGrid()
            Fill_StudentGrid()
            filter_List()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Handles both pickers; it reruns the filter-by logic, so in Date Wise a new From date is
    ''' copied to Till before the student list is refiltered.
    ''' </summary>
    Private Sub dtp_From_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp_From.ValueChanged, dtp_Till.ValueChanged
        Try
            If blnDtp_To = True Or blnLoad Then
                Exit Sub
            End If

            ddl_FilterBy_SelectedIndexChanged(sender, e)
           
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

End Class
