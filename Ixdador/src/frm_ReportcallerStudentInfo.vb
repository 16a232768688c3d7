' Lets the user pick a session, schools, branches and classes, narrows a student list to match,
' and takes a set of ticked students and report fields to open a student information report. Load
' fills the session combo first, because the class query reads the session id that step resolves.
' It then fills the school, branch, class, student and print-option grids and runs filter_List.
' Ticking a box in the school, branch or class grid reruns filter_List, which builds an id list
' per grid and sets a RowFilter on the student table's default view. The shared blnLoad flag makes
' most handlers return at once while grids are being filled. blnAllChecked and
' IsHeaderCheckBoxClicked likewise keep per-row handlers quiet while bulk check loops run, and
' btn_Generate_Click reads the ticked rows of the filtered view and the field list kept in
' txt_DispFields.
Imports BCLEFM
Imports System.Text

Public Class frm_ReportcallerStudentInfo
#Region "Declaration"
    Dim strCallType As String
    Dim strHeaderName As String
    Dim strSql As String
    Dim strDbType As String
    Dim strCall As String
    Dim Filter As String
    ''' <summary>
    ''' Name of the column last entered in whichever of the four grids had focus most recently.
    ''' </summary>
    Dim strFieldNm As String
    ' The column last entered in each grid, which that grid's search box filters on.
    Dim strFieldNmSchool, strFieldNmBranch, strFieldNmClass, strFieldNmStudent As String

    ''' <summary>
    ''' True from the constructor until Load clears it, and set again inside the fill routines;
    ''' handlers that test it return at once, so events raised while the combo and grids are
    ''' populated cause no filtering or label changes.
    ''' </summary>
    Dim blnLoad As Boolean
    ''' <summary>
    ''' True only while chk_AllField_CheckedChanged rewrites every print-option checkbox, so the
    ''' per-row print-option handlers do not also edit txt_DispFields once per row.
    ''' </summary>
    Dim blnAllChecked As Boolean
    Dim blnCheckAll As Boolean
    Dim blnSort As Boolean
    Dim blnDtp_To As Boolean
    Dim blnSizeChange As Boolean

    Dim Dt_School As DataTable
    Dim dt_Branch As DataTable

    Dim Dt_employee As DataTable
    Dim dt_department As DataTable
    Dim Dt_designation As DataTable
    Dim Dt_shiftgrp As DataTable
    Dim Dt_shift As DataTable
    Dim Dt_Grade As DataTable
    Dim Dt_PrintOption As DataTable
    Dim Dt_EmpGroup As DataTable
    Dim Dt_Device As DataTable
    Dim Dt_EmpGrp As DataTable
    Dim Dt_PayGrp As DataTable
    Dim Dt_EmpList As DataTable


    ''' <summary>
    ''' Passed unchanged as the first argument to frmReportsViewer; only the second constructor sets
    ''' it, otherwise it stays 0.
    ''' </summary>
    Dim Caller As Integer
    ''' <summary>
    ''' Win32 non-client left-button-down message and the caption hit-test code;
    ''' lbl_Header_MouseDown sends them together so a drag on the header panel moves the form.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2
    <Runtime.InteropServices.DllImport("user32.dll")> Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function
    <Runtime.InteropServices.DllImportAttribute("user32.dll", EntryPoint:="ReleaseCapture")> Public Shared Function ReleaseCapture() As Boolean
    End Function
    ''' <summary>
    ''' Select-all box laid over the header of the student grid's first column; AddHeaderCheckBox
    ''' creates it during Load, so it is Nothing before then.
    ''' </summary>
    Dim HeaderCheckBox As CheckBox = Nothing
    ''' <summary>
    ''' strSchoolID, strBranchID and strClassID hold the ticked ids of their grid as a
    ''' comma-terminated list such as "3,7,"; filter_List replaces these three with new builders on
    ''' every call, so earlier ticks never carry over.
    ''' </summary>
    Dim strSchoolID As New System.Text.StringBuilder()
    Dim strBranchID As New System.Text.StringBuilder()
    Dim strClassID As New System.Text.StringBuilder()
    Dim strEmpGroupID As New System.Text.StringBuilder()
    Dim strEmpGrpID As New System.Text.StringBuilder()
    Dim strSessionID As New System.Text.StringBuilder()
    Dim strPayGrpID As New System.Text.StringBuilder()
    ''' <summary>
    ''' Counts that drive the header checkbox: TotalCheckBoxes is the student grid's row count taken
    ''' at the end of Load, and TotalCheckedCheckBoxes is moved by RowCheckBoxClick and reset to all
    ''' or zero by HeaderCheckBoxClick.
    ''' </summary>
    Dim TotalCheckedCheckBoxes As Integer
    Dim TotalCheckBoxes As Integer
    ''' <summary>
    ''' Loop index and checkbox value shared by filter_List, Fill_TextBox_PrintSeq and
    ''' chk_AllField_CheckedChanged; each method sets them before reading them.
    ''' </summary>
    Dim intRow As Integer
    Dim intrec As Integer
    Dim intRowCheck As Integer
    ''' <summary>
    ''' Id of the session named in ddl_Session, or 0 when no session row matches; set by Get_ID and
    ''' filter_List and read by the class and student queries and by the report call.
    ''' </summary>
    Dim intSessionID As Integer
    Dim Min_date As Date
    Dim Max_date As Date
    Dim dt_Startval As Date
    Dim dt_Endval As Date
    Dim strEmpID As String

    Dim Parameter1 As String
    Dim Parameter2 As String
    Dim Parameter3 As String
    Dim Parameter4 As String
    Dim Parameter5 As String
    Dim ParameterCompNm As String
    Dim ParameterCompAddress As String
    Dim strFilterBy As String
    Dim strFld As String
    Dim strSubHeader As String
    ''' <summary>
    ''' True only inside HeaderCheckBoxClick, so the student grid's CellValueChanged handler does
    ''' not count each row the select-all loop changes.
    ''' </summary>
    Dim IsHeaderCheckBoxClicked As Boolean = False
    ''' <summary>
    ''' Each Dt_Search table is a copy taken right after its grid is bound, and its search box
    ''' passes it together with the live table to Search_Master_TextChanged.
    ''' </summary>
    Private Dt_SearchSchool As New DataTable
    Private Dt_Session As New DataTable
    Private Dt_class As New DataTable
    Private Dt_Searchbranch As New DataTable
    Private Dt_SearchStudent As New DataTable
    Private Dt_student As New DataTable
    Private Dt_SearchEmpList As New DataTable
    Private Dt_Searchclass As New DataTable


    Dim SchoolId As String
    Dim ClassId As String
    Dim BranchId As String
    Dim SessionId As String

#End Region
#Region "Methods"
    Private Sub frm_ReportcallerStudentInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' blnLoad is already True from the constructor; setting it again keeps the handlers
            ' quiet through the fill calls below.
            blnLoad = True
            Lbl_Header.Text = strHeaderName
            ddl_Session.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownStyle_NoEdit

            ' The first tab's caption follows the global application type; values other than 1 to
            ' 3 leave the designer caption in place.
            If m_Variable.intGlobalAppType = 1 Then 'school 
                tp_school.Text = " School "
            ElseIf m_Variable.intGlobalAppType = 2 Then 'College
                tp_school.Text = " College "
            ElseIf m_Variable.intGlobalAppType = 3 Then 'Institute 
                tp_school.Text = " Institute "

            End If
            ' Order matters: Get_Session resolves intSessionID, which Fill_ClassGrid reads
            ' directly; Fill_StudentGrid resolves it again itself; filter_List comes last because
            ' it reads the checkboxes of every grid.
            Get_Session()
            Call Fill_AllGrid()
            Call Fill_ClassGrid()
            Call Fill_StudentGrid()
            Call Fill_PrintOption()
            Call filter_List()

            ' Repainting the whole form on every resize lets BorderPaint redraw the frame at the
            ' new size.
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate

            ' The header checkbox exists only from here on, so its handlers are attached with
            ' AddHandler instead of a Handles clause.
            AddHeaderCheckBox()
            AddHandler HeaderCheckBox.KeyUp, AddressOf HeaderCheckBox_KeyUp
            AddHandler HeaderCheckBox.MouseClick, AddressOf HeaderCheckBox_MouseClick

            blnLoad = False
            chk_AllStudent.Checked = False
            ' When filter_List has run, the grid is bound to the filtered view, so this counts
            ' only the visible student rows.
            TotalCheckBoxes = dgv_Student.RowCount
            TotalCheckedCheckBoxes = 0

            ' chk_AllStudent ends both unchecked and hidden.
            chk_AllStudent.Checked = True
            chk_AllStudent.Visible = False
            chk_AllStudent.Checked = False
            ' Set after blnLoad is cleared, so when this changes the box,
            ' chk_AllField_CheckedChanged is not stopped by its load guard and fills
            ' txt_DispFields.
            chk_AllField.Checked = True
            chk_AllField.BringToFront()

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub Fill_PrintOption()
        Try
            blnLoad = True
            ' Rows of this table are the selectable report fields; their field_name values are
            ' what Fill_TextBox_PrintSeq and chk_AllField_CheckedChanged join into txt_DispFields.
            Using tormenexBusiness As New TORMENEXCommonMaster(m_Variable.G_ConString, "PRINTOPTION", strDbType, m_Variable.intGlobalUserID)
                Dt_PrintOption = tormenexBusiness.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            dgv_PrintOption.DataSource = Nothing
            dgv_PrintOption.DataSource = Dt_PrintOption
            ' On an empty list the method returns here, before the columns are set up and before
            ' blnLoad is cleared.
            If Dt_PrintOption.Rows.Count <= 0 Then Exit Sub
            dgv_PrintOption.CreateCheckBox("chk", "", 25, False, True, False, False)
            dgv_PrintOption.CreateTextBox("field_name", "Field Name", 120, True, True)
            dgv_PrintOption.CreateTextBox("disp_pos", "disp_pos", 0, True, False)
            dgv_PrintOption.Columns("field_name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_PrintOption.MultiSelect = False
            dgv_PrintOption.AllowUserToResizeRows = False
            dgv_PrintOption.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            dgv_PrintOption.DefaultCellStyle.ForeColor = Color.Black
            ' Row 0's checkbox is read-only so that field stays in every report; the clearing loop
            ' in chk_AllField_CheckedChanged also starts at row 1.
            dgv_PrintOption.Item("chk", 0).ReadOnly = True
            For Each column As DataGridViewColumn In dgv_PrintOption.Columns
                ' Sorting is disabled so the row order, and with it the fixed row 0, never
                ' changes.
                column.SortMode = DataGridViewColumnSortMode.NotSortable
            Next

            ' Clearing blnLoad here means the steps in Load that follow this call are no longer
            ' held back by the load guard.
            blnLoad = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps txt_DispFields, a ", "-separated list of field names in tick order, in step with one
    ''' toggled print-option row: checking appends the field unless it is already last, unchecking
    ''' removes it. Example: with "Card No, Name, Class", unchecking Name replaces ", Name, " by ",
    ''' " giving "Card No, Class"; unchecking Class instead drops the trailing ", Class" giving
    ''' "Card No, Name".
    ''' </summary>
    Private Sub Fill_TextBox_PrintSeq()
        Try
            strFld = String.Empty
            ' The current cell's row is the row whose checkbox was just committed by the calling
            ' handler.
            intRow = dgv_PrintOption.CurrentCell.RowIndex
            ' A DBNull checkbox value counts as unchecked.
            intrec = IIf(IsDBNull(dgv_PrintOption.Item("chk", intRow).Value), 0, dgv_PrintOption.Item("chk", intRow).Value)
            strFld = IIf(IsDBNull(dgv_PrintOption.Item("field_name", intRow).Value), "", dgv_PrintOption.Item("field_name", intRow).Value)
            If intrec = 1 Then 'checked
                If txt_DispFields.Text.Trim.Length = 0 Then
                    txt_DispFields.Text = strFld
                Else
                    ' Only the last entry is compared, so a field already present earlier in the
                    ' list is appended again.
                    If Not txt_DispFields.Text.EndsWith(strFld) Then
                        txt_DispFields.Text = txt_DispFields.Text + ", " + strFld
                    End If
                End If
            Else 'unchecked
                If txt_DispFields.Text.Trim.Length = 0 Then
                    txt_DispFields.Text = txt_DispFields.Text.Replace(strFld, "")
                Else
                    ' ", Branch" is 8 characters, so removing the last 8 drops the separator and
                    ' the name together; the upper-casing matches the field name in any casing.
                    If strFld.ToUpper = "BRANCH" And txt_DispFields.Text.EndsWith(strFld) Then
                        txt_DispFields.Text = txt_DispFields.Text.Remove(txt_DispFields.Text.Trim.Length - 8, 8)
                    Else
                        If txt_DispFields.Text.EndsWith(strFld) Then
                            txt_DispFields.Text = txt_DispFields.Text.Replace(", " + strFld, "")
                        Else
                            txt_DispFields.Text = txt_DispFields.Text.Replace(", " + strFld + ", ", ", ")
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub Get_Session()
        Try
            'bind session combo
            Using business As New TORMENEXCommonMaster(m_Variable.G_ConString, "DEFAULT_SESSION", strDbType, 1)
                Dt_Session = business.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            ' The combo is emptied before rebinding so no earlier session entries remain.
            ddl_Session.SelectedIndex = -1
            ddl_Session.Items.Clear()
            ddl_Session.LoadingType = CustomComboBox.CaricamentoCombo.StringValues
            ddl_Session.SourceDataString = {"session_name", "id"}
            ddl_Session.SourceDataTable = Dt_Session
            If Dt_Session.Rows.Count > 0 Then
                ' Picking the first session raises SelectedIndexChanged, whose handler returns
                ' early because blnLoad is still True during Load.
                ddl_Session.SelectedIndex = 0
            End If
            ' Resolves intSessionID from the text now shown, which Fill_ClassGrid then uses.
            Get_ID()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Looks up the combo text in Dt_Session by session_name and stores the first matching row's
    ''' id; no match, including an empty combo, gives 0.
    ''' </summary>
    Private Sub Get_ID()
        Try
            Dim dr() As DataRow
            dr = Dt_Session.Select("session_name='" + ddl_Session.Text + "'")
            If dr.Length > 0 Then
                intSessionID = dr(0)("id").ToString
            Else
                intSessionID = 0
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the school grid and then the branch grid in two separate Try blocks, so a failure
    ''' while loading schools still lets the branches load; each table is copied for its search box
    ''' once its grid is bound.
    ''' </summary>
    Private Sub Fill_AllGrid()

        Try
            ' The flag is not cleared here; the caller resets it.
            blnLoad = True
            Using tormenexBusiness As New TORMENEXCommonMaster(m_Variable.G_ConString, "SELECT_COMPANY", strDbType, m_Variable.intGlobalUserID)
                Dt_School = tormenexBusiness.GetMaster(0, strDbType).Tables("Master_info")
            End Using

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
            Using tormenexBusiness As New TORMENEXCommonMaster(m_Variable.G_ConString, "BRANCH_REP", strDbType, m_Variable.intGlobalUserID)
                dt_Branch = tormenexBusiness.GetMaster(0, strDbType).Tables("Master_info")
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

            Using tormenexBusiness As New TORMENEXCommonMaster(m_Variable.G_ConString, "CLASS_SECTION", strDbType, m_Variable.intGlobalUserID)
                ' Classes are queried for intSessionID, so Get_ID must already have run for the
                ' current combo text; Date.Now is passed as the date argument.
                Dt_class = tormenexBusiness.GetMasterById(intSessionID, Date.Now, strDbType).Tables("Master_info")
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

            ' Refreshes intSessionID from the combo so the student query matches the session on
            ' screen.
            Get_ID()
            Using tormenexBusiness As New TORMENEXCommonMaster(m_Variable.G_ConString, "REP_STU_LIST", strDbType, m_Variable.intGlobalUserID)
                Dt_student = tormenexBusiness.GetMaster(intSessionID, strDbType).Tables("Master_info")
            End Using
            dgv_Student.DataSource = Nothing
            ' Moving chk to ordinal 0 before binding makes the checkbox the first column, which is
            ' where dgvSelectAll_CellPainting places the header box; the column is frozen below so
            ' it stays visible while scrolling.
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
            dgv_Student.Columns("chk").Frozen = True
            Dt_SearchStudent = Dt_student.Copy
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' blnLoad is set before InitializeComponent so events raised while designer code builds the
    ''' controls hit the load guards; the database type defaults to "SQL" and is passed to every
    ''' master query and to the report.
    ''' </summary>
    Public Sub New(ByVal strCall As String, ByVal strHeaderNm As String, Optional ByVal _strDbType As String = "SQL")
        blnLoad = True
        strCallType = strCall
        strHeaderName = strHeaderNm
        strDbType = _strDbType
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Same as the first constructor, plus the Caller value later handed to frmReportsViewer.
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
    ''' Draws a one-pixel blue frame, and only when the painted control is the form itself.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim ctl As Control = DirectCast(sender, Control)
        If ctl.Name = Me.Name Then
            Using borderPen As New Pen(Color.Blue)
                ' A one-pixel DrawRectangle covers Width+1 by Height+1 pixels, so Width-1 and
                ' Height-1 keep the right and bottom lines on the last pixel; a 400-wide form
                ' draws x from 0 to 399.
                e.Graphics.DrawRectangle(borderPen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
        End If
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Hides the base name; wired to Resize so the whole form repaints, except while blnSizeChange
    ''' is True.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        If blnSizeChange Then Exit Sub
        MyBase.Invalidate()
    End Sub
    ''' <summary>
    ''' Handles the header panel despite its name: releasing mouse capture and sending
    ''' WM_NCLBUTTONDOWN with HT_CAPTION makes Windows move the form as if its caption was dragged.
    ''' No move happens while m_Variable.blnWizardOn is True.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        If m_Variable.blnWizardOn = True Then
            Exit Sub
        End If
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub
    ''' <summary>
    ''' The box becomes a child of the student grid; this start location is replaced whenever the
    ''' header cell of column 0 is painted. Setting Checked here leaves the row checkboxes alone,
    ''' since only a mouse click or the Space key runs HeaderCheckBoxClick.
    ''' </summary>
    Private Sub AddHeaderCheckBox()
        HeaderCheckBox = New CheckBox()
        HeaderCheckBox.Size = New Size(15, 15)
        HeaderCheckBox.Location = New Point(9, 7)
        dgv_Student.Controls.Add(HeaderCheckBox)

        HeaderCheckBox.Checked = True
    End Sub

    ''' <summary>
    ''' Hands the changed student cell to RowCheckBoxClick for counting, except while
    ''' HeaderCheckBoxClick is setting every row.
    ''' </summary>
    Private Sub dgvSelectAll_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Student.CellValueChanged
        If Not IsHeaderCheckBoxClicked Then
            RowCheckBoxClick(dgv_Student(e.ColumnIndex, e.RowIndex))
        End If
    End Sub

    ''' <summary>
    ''' Committing at once makes CellValueChanged fire on the click itself rather than when the cell
    ''' loses focus.
    ''' </summary>
    Private Sub dgvSelectAll_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Student.CurrentCellDirtyStateChanged
        If TypeOf dgv_Student.CurrentCell Is DataGridViewCheckBoxCell Then
            dgv_Student.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    ''' <summary>
    ''' Mouse clicks and the Space key both go to HeaderCheckBoxClick, which copies the box's
    ''' Checked state to the rows.
    ''' </summary>
    Private Sub HeaderCheckBox_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        HeaderCheckBoxClick(CType(sender, CheckBox))
    End Sub

    Private Sub HeaderCheckBox_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Space Then
            HeaderCheckBoxClick(CType(sender, CheckBox))
        End If
    End Sub

    ''' <summary>
    ''' Row index -1 is the header row, so this runs when column 0's header is painted and keeps the
    ''' box over that cell after resizing or scrolling.
    ''' </summary>
    Private Sub dgvSelectAll_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles dgv_Student.CellPainting
        If e.ColumnIndex = 0 AndAlso e.RowIndex = -1 Then
            ResetHeaderCheckBoxLocation(e.ColumnIndex, e.RowIndex)
        End If
    End Sub

    ''' <summary>
    ''' Centres the box in the cell's display rectangle with integer division plus one pixel.
    ''' Example: a cell at (0,0) of 30 by 24 and a 15 by 15 box give X = 0 + 15\2 + 1 = 8 and Y = 0
    ''' + 9\2 + 1 = 5.
    ''' </summary>
    Private Sub ResetHeaderCheckBoxLocation(ByVal ColumnIndex As Integer, ByVal RowIndex As Integer)
        Dim oRectangle As Rectangle = dgv_Student.GetCellDisplayRectangle(ColumnIndex, RowIndex, True)
        Dim oPoint As New Point()
        oPoint.X = oRectangle.Location.X + (oRectangle.Width - HeaderCheckBox.Width) \ 2 + 1
        oPoint.Y = oRectangle.Location.Y + (oRectangle.Height - HeaderCheckBox.Height) \ 2 + 1
        HeaderCheckBox.Location = oPoint
    End Sub

    ''' <summary>
    ''' Copies the header box's state into every student row's chk cell, refreshes the cell being
    ''' edited so it shows the new value, and sets the checked count to all rows or zero.
    ''' </summary>
    Private Sub HeaderCheckBoxClick(ByVal HCheckBox As CheckBox)
        IsHeaderCheckBoxClicked = True

        For Each Row As DataGridViewRow In dgv_Student.Rows
            DirectCast(Row.Cells("chk"), DataGridViewCheckBoxCell).Value = HCheckBox.Checked
        Next
        dgv_Student.RefreshEdit()
        TotalCheckedCheckBoxes = IIf(HCheckBox.Checked, TotalCheckBoxes, 0)
        IsHeaderCheckBoxClicked = False
    End Sub
    ''' <summary>
    ''' Moves TotalCheckedCheckBoxes for one toggled row and syncs the header box. A checked value
    ''' adds one while the count is under TotalCheckBoxes; every other case subtracts one if the
    ''' count is above 0. Example: with 5 rows and 4 checked, checking one more gives 5 and the
    ''' header is checked; unchecking then gives 4 and it clears. Setting HeaderCheckBox.Checked
    ''' here does not run HeaderCheckBoxClick.
    ''' </summary>
    Private Sub RowCheckBoxClick(ByVal RCheckBox As DataGridViewCheckBoxCell)
        If RCheckBox IsNot Nothing Then
            Dim CheckBoxCheckStatus As Integer
            CheckBoxCheckStatus = IIf(IsDBNull(RCheckBox.Value), 0, RCheckBox.Value)

            If CheckBoxCheckStatus <> 0 AndAlso TotalCheckedCheckBoxes < TotalCheckBoxes Then
                TotalCheckedCheckBoxes += 1
            ElseIf TotalCheckedCheckBoxes > 0 Then
                TotalCheckedCheckBoxes -= 1
            End If
            If TotalCheckedCheckBoxes < TotalCheckBoxes Then
                HeaderCheckBox.Checked = False
            ElseIf TotalCheckedCheckBoxes = TotalCheckBoxes Then
                HeaderCheckBox.Checked = True
            End If

        End If
    End Sub
    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Rebuilds the student RowFilter from the ticked schools, branches and classes; it reads every
    ''' grid afresh, so calling it repeatedly gives the same result.
    ''' </summary>
    Private Sub filter_List()
        Dim strSql As String = Nothing
        Try
            ' With no students it returns before touching the builders, which keep their previous
            ' contents.
            If Dt_student.Rows.Count = 0 Then Exit Sub
            strSchoolID = New System.Text.StringBuilder()
            strBranchID = New System.Text.StringBuilder()
            strClassID = New System.Text.StringBuilder()

            ''''''''''''''''''''school''''''''''''''''''''
            For intRow = 0 To dgv_school.Rows.Count - 1
                ' DBNull becomes 0, and a row is taken only when its chk value equals 1.
                intrec = IIf(IsDBNull(dgv_school.Item("chk", intRow).Value), 0, dgv_school.Item("chk", intRow).Value)
                If intrec <> 0 Then
                    If dgv_school.Item("chk", intRow).Value = 1 Then
                        strSchoolID.Append(dgv_school.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            ''''''''''''''''''''''''session''''''''''''''''''''
            Dim dr() As DataRow
            ' The session is resolved again from the trimmed combo text.
            dr = Dt_Session.Select("session_name='" + ddl_Session.Text.Trim + "'")
            If dr.Length > 0 Then
                intSessionID = dr(0)("id")
            Else
                intSessionID = 0
            End If
            ''''''''''''''''''branch'''''''''''''''''''''''''''''''''''''''''''
            For intRow = 0 To dgv_Branch.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_Branch.Item("chk", intRow).Value), 0, dgv_Branch.Item("chk", intRow).Value)
                If intrec <> 0 Then
                    If dgv_Branch.Item("chk", intRow).Value = 1 Then
                        strBranchID.Append(dgv_Branch.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            '''''''''''''''''''''''''''class''''''''''''''''''''''''''''''''''''''
            For intRow = 0 To dgv_Class.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_Class.Item("chk", intRow).Value), 0, dgv_Class.Item("chk", intRow).Value)

                If intrec <> 0 Then
                    If dgv_Class.Item("chk", intRow).Value = 1 Then
                        strClassID.Append(dgv_Class.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            ''''''''''''''''''assign Zero'''''''''''''''''''''''''''''''''
            If strBranchID.Length = 0 Then
                strBranchID.Append(0 & ",")
            End If
            If strSchoolID.Length = 0 Then
                strSchoolID.Append(0 & ",")
            End If
            If strClassID.Length = 0 Then
                strClassID.Append(0 & ",")
            End If

            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            Select Case strDbType.ToUpper
                Case "SQL"

            End Select
            ' Mid drops each list's trailing comma, so "3,7," becomes "3,7", giving for example
            ' "school_id in (3,7) and branch_id in (0) and class_id in (12)". With no session
            ' match strSql stays Nothing, and a Nothing RowFilter shows every student.
            If intSessionID > 0 Then
                strSql = "school_id in (" + Mid(strSchoolID.ToString(), 1, strSchoolID.Length - 1) + ")" _
                        + " and  branch_id in (" + Mid(strBranchID.ToString(), 1, strBranchID.Length - 1) + ")" _
                        + " and class_id in (" + Mid(strClassID.ToString(), 1, strClassID.Length - 1) + ")  "
            End If
            ' Filtering the default view and rebinding the grid to it means the grid and the
            ' student count label both show only the matching rows.
            Dt_student.DefaultView.RowFilter = strSql
            lblNoOfStudent.Text = "No of Student :  " + Dt_student.DefaultView.Count.ToString
            lblNoOfStudent.Refresh()
            dgv_Student.DataSource = Dt_student.DefaultView

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try


    End Sub
    Private Sub dgv_school_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_school.CellEnter
        Try
            ' Ignored during load; afterwards it records the entered column for the school search
            ' and shows its header text in the search label.
            If blnLoad = True Then Exit Sub
            ' strFieldNm is shared by all four grids, so each grid also keeps its own column for
            ' its search box.
            strFieldNm = dgv_school.Columns(e.ColumnIndex).Name
            strFieldNmSchool = strFieldNm
            Lbl_SearchSchool.Text = "Search " & dgv_school.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_school_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_school.CellValueChanged
        Try
            ' This handler and the dirty-state handler below both commit and call filter_List, so
            ' one click can filter twice. Value changes made by chk_AllSchool_CheckedChanged also
            ' arrive here.
            If blnLoad = True Then Exit Sub

            If TypeOf dgv_school.CurrentCell Is DataGridViewCheckBoxCell Then

                dgv_school.CommitEdit(DataGridViewDataErrorContexts.Commit)
                filter_List()

            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_school_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles dgv_school.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_school.CurrentCell Is DataGridViewCheckBoxCell Then

                dgv_school.CommitEdit(DataGridViewDataErrorContexts.Commit)
                filter_List()
            End If


        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Typed keys are forwarded to the school search box through Data_Grid_KeyPress.
    ''' </summary>
    Private Sub dgv_school_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dgv_school.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchSchool, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)

        End Try
    End Sub

    Private Sub btn_ClearSchool_Click(sender As Object, e As EventArgs) Handles btn_ClearSchool.Click
        ' Clearing the text raises TextChanged, which reruns the search with empty text.
        txt_SearchSchool.Text = String.Empty
    End Sub

    Private Sub txt_SearchSchool_TextChanged(sender As Object, e As EventArgs) Handles txt_SearchSchool.TextChanged
        Try
            ' Searches on strFieldNmSchool, the column last entered in this grid; it is Nothing
            ' until a cell in the grid has been entered.
            Search_Master_TextChanged(Dt_School, dgv_school, strFieldNmSchool, txt_SearchSchool, Dt_SearchSchool)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_ClearBranch_Click(sender As Object, e As EventArgs) Handles btn_ClearBranch.Click
        ' Clearing the text raises TextChanged, which reruns the branch search with empty text.
        txt_SearchBranch.Text = String.Empty
    End Sub

    Private Sub txt_SearchBranch_TextChanged(sender As Object, e As EventArgs) Handles txt_SearchBranch.TextChanged
        Try
            ' Searches on strFieldNmBranch, the column last entered in the branch grid.
            Search_Master_TextChanged(dt_Branch, dgv_Branch, strFieldNmBranch, txt_SearchBranch, Dt_Searchbranch)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Branch_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_Branch.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            strFieldNm = dgv_Branch.Columns(e.ColumnIndex).Name
            strFieldNmBranch = strFieldNm
            Lbl_SearchBranch.Text = "Search " & dgv_Branch.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Branch_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_Branch.CellValueChanged
        Try
            ' Works like the school grid: commits the tick and refilters, both here and in the
            ' dirty-state handler.
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_Branch.CurrentCell Is DataGridViewCheckBoxCell Then

                dgv_Branch.CommitEdit(DataGridViewDataErrorContexts.Commit)
                filter_List()

            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Branch_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles dgv_Branch.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_Branch.CurrentCell Is DataGridViewCheckBoxCell Then

                dgv_Branch.CommitEdit(DataGridViewDataErrorContexts.Commit)
                filter_List()

            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Branch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dgv_Branch.KeyPress
        Try
            ' Typed keys are forwarded to the branch search box.
            Data_Grid_KeyPress(txt_SearchBranch, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)

        End Try
    End Sub

    Private Sub btn_ClearClass_Click(sender As Object, e As EventArgs) Handles btn_ClearClass.Click
        txt_Searchclass.Text = String.Empty
    End Sub

    Private Sub txt_Searchclass_TextChanged(sender As Object, e As EventArgs) Handles txt_Searchclass.TextChanged
        Try
            ' Searches on strFieldNmClass, the column last entered in the class grid.
            Search_Master_TextChanged(Dt_class, dgv_Class, strFieldNmClass, txt_Searchclass, Dt_Searchclass)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Class_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_Class.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            strFieldNm = dgv_Class.Columns(e.ColumnIndex).Name
            strFieldNmClass = strFieldNm
            Lbl_Searchclass.Text = "Search " & dgv_Class.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Class_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_Class.CellValueChanged
        Try
            ' Works like the school grid: commits the tick and refilters, both here and in the
            ' dirty-state handler.
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_Class.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Class.CommitEdit(DataGridViewDataErrorContexts.Commit)
                filter_List()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllSchool_CheckedChanged(sender As Object, e As EventArgs) Handles chk_AllSchool.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            ' Each assignment raises dgv_school's CellValueChanged, which refilters only when that
            ' grid's current cell is a checkbox cell.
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
    Private Sub chk_AllBranch_CheckedChanged(sender As Object, e As EventArgs) Handles chk_AllBranch.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            ' Each assignment raises dgv_Branch's CellValueChanged, which refilters only when that
            ' grid's current cell is a checkbox cell.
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

    Private Sub chk_Allclass_CheckedChanged(sender As Object, e As EventArgs) Handles chk_Allclass.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            ' Each assignment raises dgv_Class's CellValueChanged, which refilters only when that
            ' grid's current cell is a checkbox cell.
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


    Private Sub dgv_Class_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles dgv_Class.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_Class.CurrentCell Is DataGridViewCheckBoxCell Then

                dgv_Class.CommitEdit(DataGridViewDataErrorContexts.Commit)
                filter_List()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)

        End Try
    End Sub

    Private Sub dgv_Class_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dgv_Class.KeyPress
        Try
            Data_Grid_KeyPress(txt_Searchclass, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)

        End Try
    End Sub

    Private Sub btn_ClearStudent_Click(sender As Object, e As EventArgs) Handles btn_ClearStudent.Click
        txt_SearchStudent.Text = String.Empty
    End Sub

    Private Sub txt_SearchStudent_TextChanged(sender As Object, e As EventArgs) Handles txt_SearchStudent.TextChanged
        Try
            ' Searches the student table on strFieldNmStudent, the column last entered in the
            ' student grid.
            Search_Master_TextChanged(Dt_student, dgv_Student, strFieldNmStudent, txt_SearchStudent, Dt_SearchStudent)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


    Private Sub dgv_Student_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_Student.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            strFieldNm = dgv_Student.Columns(e.ColumnIndex).Name
            strFieldNmStudent = strFieldNm
            Lbl_SearchStudent.Text = "Search " & dgv_Student.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Student_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dgv_Student.KeyPress
        Try
            ' Typed keys are forwarded to the student search box.
            Data_Grid_KeyPress(txt_SearchStudent, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)

        End Try
    End Sub

    Private Sub ddl_Session_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddl_Session.SelectedIndexChanged
        Try
            If blnLoad = True Then Exit Sub
            ' A new session reloads classes and students from the database before refiltering. The
            ' class and student checkbox states are rebuilt from the new data. The classes are
            ' read for the session id of the session now chosen.
            Get_ID()
            Call Fill_ClassGrid()
            Call Fill_StudentGrid()
            Call filter_List()
        Catch ex As Exception
            ShowErrorMessage(ex)

        End Try
    End Sub

    Private Sub dgv_PrintOption_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_PrintOption.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            ' Re-applies the read-only lock on row 0's checkbox whenever a print-option cell is
            ' entered and at least two rows exist.
            If dgv_PrintOption.Rows.Count > 1 Then
                dgv_PrintOption.Item("chk", 0).ReadOnly = True
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_PrintOption_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_PrintOption.CellValueChanged
        Try
            ' Skipped while chk_AllField_CheckedChanged is rewriting all rows, so the field list
            ' is rebuilt once instead of once per row.
            If blnAllChecked = True Then Exit Sub
            If TypeOf dgv_PrintOption.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_PrintOption.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Fill_TextBox_PrintSeq()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_PrintOption_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles dgv_PrintOption.CurrentCellDirtyStateChanged
        Try
            If blnAllChecked = True Then Exit Sub
            If TypeOf dgv_PrintOption.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_PrintOption.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Call Fill_TextBox_PrintSeq()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Checking rebuilds txt_DispFields from scratch in row order and ticks every row, so rows Card
    ''' No, Name, Class give "Card No, Name, Class". Unchecking clears rows from 1 onward and resets
    ''' the text to "Card No", leaving row 0 ticked. blnAllChecked is held True through both loops.
    ''' </summary>
    Private Sub chk_AllField_CheckedChanged(sender As Object, e As EventArgs) Handles chk_AllField.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            blnAllChecked = True
            If chk_AllField.Checked = True Then
                txt_DispFields.Text = ""
                For intRow = 0 To dgv_PrintOption.Rows.Count - 1
                    dgv_PrintOption.Item("chk", intRow).Value = 1
                    strFld = IIf(IsDBNull(dgv_PrintOption.Item("field_name", intRow).Value), "", dgv_PrintOption.Item("field_name", intRow).Value)

                    If txt_DispFields.Text.Trim.Length = 0 Then
                        txt_DispFields.Text = strFld
                    Else
                        txt_DispFields.Text = txt_DispFields.Text + ", " + strFld
                    End If
                Next
            Else
                For intRow = 1 To dgv_PrintOption.Rows.Count - 1
                    dgv_PrintOption.Item("chk", intRow).Value = 0
                Next
                txt_DispFields.Text = "Card No"
            End If
            blnAllChecked = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub btn_Generate_Click(sender As Object, e As EventArgs) Handles btn_Generate.Click
        Try
            Dim lstSelectedFields As New ArrayList
            Dim arrField As String()
            Dim Dt_Report As New DataTable
            Dim Dt_sql As DataTable
            Dt_sql = New DataTable
            ' Commits any pending checkbox edit in the student grid so the last click is in
            ' Dt_student before it is read.
            dgv_Student.CommitEdit(CType(-1, DataGridViewDataErrorContexts))
            ' Copying the default view keeps only the students that pass filter_List's RowFilter.
            Dt_sql = Dt_student.DefaultView.ToTable
            arrField = "chk,student_id".Split(",")
            Dt_sql.DefaultView.RowFilter = "chk=1"
            ' Keeps the ticked rows and projects only the student_id column (arrField(1));
            ' distinct is False, so no ids are merged.
            Dt_Report = Dt_sql.DefaultView.ToTable(String.Empty, False, arrField(1))
            If Dt_Report.Rows.Count = 0 Then
                MessageBox.Show("Please Select Student...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            Else
                ' strEmpID is passed to frmReportsViewer, Parameter1 carries the session id as
                ' text, and the selected student ids go to CraeteStaticBulk_EmpTable before the
                ' field check below.
                strEmpID = "a"
                Parameter1 = intSessionID.ToString()
                CraeteStaticBulk_EmpTable(Dt_Report, strDbType)
            End If
            ' The text equals "Card No" exactly when no field other than the fixed row 0 is
            ' ticked.
            If txt_DispFields.Text.Trim = "Card No" Then
                MessageBox.Show("Please Select atleast two Fields to Display Report", "Invalid Field Selection", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            strFilterBy = String.Empty
            strFld = String.Empty
            ' Example: "Card No, Name, Class" becomes "Name, Class" and then "[Name],[Class]".
            strFld = txt_DispFields.Text.Replace("Card No, ", "")
            If strFld.Length > 0 Then
                strFld = "[" & Trim(strFld.Replace(", ", "],[") & "]")
            End If
            ' The name label follows the global application type; other values leave
            ' ParameterCompNm as it was.
            If m_Variable.intGlobalAppType = 1 Then 'school 
                ParameterCompNm = "School Name : "
            ElseIf m_Variable.intGlobalAppType = 2 Then 'College
                ParameterCompNm = "College Name : "
            ElseIf m_Variable.intGlobalAppType = 3 Then 'Institute 
                ParameterCompNm = "Institute Name : "
            End If
            Parameter2 = "Student Information Report"
            ' The viewer is shown modally with today's date for both date arguments, and Using
            ' disposes it once it closes.
            Using frm As New frmReportsViewer(Caller, strEmpID.ToString(), Now.Date, Now.Date, ParameterCompNm, ParameterCompAddress, Parameter1, Parameter2, strFld, "", "", Nothing, "", strDbType)
                frm.ShowDialog()
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

End Class
