' Builds the filter screen for a weekly work-hour report. On load it reads the earliest and latest
' dates from the device layer and widens them to whole months to bound the two date pickers. It
' then fills the company, department, designation, grade, shift group and shift grids and the
' branch combo from master queries, and loads the employee list. Each loaded master table lives in
' a form-level Dt_* field with a matching Dt_Search* copy. blnLoad stays True through loading and
' is cleared before the employee checkbox counters are reset, and the header panel drags the
' borderless window.
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports System.Text
Partial Public Class frm_WeekWorkHrReportCaller
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws a one-pixel blue frame around the form, and only when the form itself raised the
    ''' event. Width and height are reduced by one because DrawRectangle covers width+1 pixels, so a
    ''' 400-pixel-wide form gets a frame spanning x 0 to 399.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim Control As Control = CType(sender, Control)
        If (Control.Name = Me.Name) Then
            Dim gr As Graphics = e.Graphics
            Using borderPen As New Pen(Color.Blue)
            Dim borderRect As New Rectangle(0, 0, Me.Width - 1, Me.Height - 1)
            gr.DrawRectangle(borderPen, borderRect)
            End Using
        End If
        GC.Collect()
    End Sub
#Region "Invalidate Paint When you resize the form"
    ''' <summary>
    ''' Hooked to Resize in Load so that the whole form repaints after a size change. Without it,
    ''' the border from the old size would stay on screen and the new edges would not be drawn.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub
#End Region


    ''' <summary>
    ''' Lets the header panel move the window. Mouse capture is released first, and then a
    ''' non-client button-down with a caption hit is sent, so Windows starts a normal title-bar
    ''' drag.
    ''' </summary>
    Private Sub pnl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub
    Private Sub frm_WeekWorkHrReportCaller_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Marks that loading is in progress until it is cleared further down, before the
            ' employee checkbox state is reset.
            blnLoad = True
            ddl_Branch.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            Using ObjDevice As New BCLEFM.TORMENEXDevice(m_Variable.G_ConString, Caller, strDbType)
                ' Both limits are snapped to the first of their month, so a minimum of 17 March
                ' becomes 1 March. The maximum is then passed through Custom_Date with the flags
                ' shown before it bounds the pickers.
                Min_Date = ObjDevice.GetMax_MinDate(0, "MIN", strDbType)
                Max_Date = ObjDevice.GetMax_MinDate(0, "MAX", strDbType)
                Dim D_Date As New System.DateTime(Min_Date.Year, Min_Date.Month, 1)
                Min_Date = D_Date
                Dim tMaxDate As System.DateTime = New System.DateTime(Max_Date.Year, Max_Date.Month, 1)
                Max_Date = tMaxDate
                Max_Date = Custom_Date(Max_Date, "M", "F")
                ' The pickers are bounded only when the minimum falls after 1 Jan 1900. Otherwise
                ' they keep their default range.
                If Min_Date.Date > "01/01/1900" Then
                    dtp_From.MinDate = Min_Date.Date
                    dtp_From.MaxDate = Max_Date.Date
                    dtp_Till.MinDate = Min_Date.Date
                    dtp_Till.MaxDate = Max_Date.Date
                End If
            End Using
            ' Till defaults to four days after From, capped at Max_Date. For example, From Monday
            ' the 5th gives Friday the 9th, but if Max_Date is the 7th, Till becomes the 7th.
            If dtp_From.Value.AddDays(4) > Max_Date Then
                dtp_Till.Value = Max_Date
            Else
                dtp_Till.Value = dtp_From.Value.AddDays(4)
            End If

            ' Must run before Fill_GridEmployee, which reads Dt_Branch and the branch combo text
            ' that this call fills.
            Fill_AllGrid()
            Fill_GridEmployee()
            ' The array has upper bound 1, so it holds exactly the two export formats.
            ' SelectedIndex -1 leaves no format chosen.
            Dim ComboItems As MTGCComboBoxItem() = New MTGCComboBoxItem(1) {}
            ComboItems(0) = New MTGCComboBoxItem("CSV", "", "", "")
            ComboItems(1) = New MTGCComboBoxItem("Excel", "", "", "")
            ddl_FileFormat.Items.Clear()
            ddl_FileFormat.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ddl_FileFormat.Items.AddRange(ComboItems)
            ddl_FileFormat.SelectedIndex = -1

            lbl_FrmDay.Text = dtp_From.Value.ToString("dddd")
            lbl_TillDay.Text = dtp_Till.Value.ToString("dddd")
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate
            ddl_FileFormat.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ' Creates HeaderCheckBox, so it must come before the two AddHandler calls that use it.
            AddHeaderCheckBox()
            AddHandler Me.HeaderCheckBox.KeyUp, AddressOf HeaderCheckBox_KeyUp
            AddHandler Me.HeaderCheckBox.MouseClick, AddressOf HeaderCheckBox_MouseClick
            blnLoad = False
            ' Setting False and then True makes the second assignment a real change even if the
            ' box was already checked. Because blnLoad is cleared first, this runs as a normal
            ' user-state change. The counters are reset between the two assignments.
            chk_AllEmp.Checked = False
            TotalCheckBoxes = dgv_EmpList.RowCount
            TotalCheckedCheckBoxes = 0
            chk_AllEmp.Checked = True
            chk_AllEmp.Visible = False
            chk_AllTabs.Checked = False
        Catch ex As Exception
            ' Any failure here, including one that escapes Fill_AllGrid, skips the rest of the
            ' setup, and the error is only displayed.
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Each master set has its own Try, so one failing query leaves the other grids still filled.
    ''' Every block follows the same steps: fetch the "Master_info" table, unbind, rebind, add a
    ''' "chk" checkbox column and the visible text columns, add the id column with width 0, then
    ''' keep a copy in the Dt_Search* field.
    ''' </summary>
    Private Sub Fill_AllGrid()
        Try
            Using ObjComm As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "SELECT_COMPANY", strDbType, m_Variable.intGlobalUserID)
                Dt_Company = ObjComm.GetMaster(0, strDbType).Tables("Master_info")
            End Using

            ' Clearing the source first makes the grid bind afresh even if the same table object
            ' is assigned again.
            dgv_Company.DataSource = Nothing
            dgv_Company.DataSource = Dt_Company

            dgv_Company.CreateCheckBox("chk", "", 30, False, True, False, False)

            dgv_Company.CreateTextBox("company_nm", "Company Name", 100, True, True)
            dgv_Company.CreateTextBox("id", "id", 0, True, False)

            dgv_Company.Columns("company_nm").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_Company.MultiSelect = False
            dgv_Company.AllowUserToResizeRows = False
            dgv_Company.ColumnHeadersHeight = 24

            dgv_Company.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            Dt_SearchCompany = Dt_Company.Copy()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
        Try
            Using ObjComm As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "SELECT_BRANCH", strDbType, m_Variable.intGlobalUserID)
                Dt_Branch = ObjComm.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            ' Appends an "All" row with id 0 and sorts on id, so index 0 is selected on the
            ' expectation that the id 0 row leads. Fill_GridEmployee later maps this row to a
            ' branch id of 0.
            Dim Dr As DataRow = Dt_Branch.NewRow()
            Dr("id") = 0
            Dr("name") = "All"
            Dt_Branch.Rows.Add(Dr)
            SortTable(Dt_Branch, "id")
            ' The selection is cleared before the items are cleared and the combo is rebound from
            ' the table using its name and id columns.
            ddl_Branch.SelectedIndex = -1
            ddl_Branch.Items.Clear()
            ddl_Branch.LoadingType = CustomComboBox.CaricamentoCombo.DsTable
            ddl_Branch.SourceDataString = New String(1) {"name", "id"}
            ddl_Branch.SourceDataTable = Dt_Branch
            If Dt_Branch.Rows.Count > 0 Then
                ddl_Branch.SelectedIndex = 0
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        'Department
        Try
            Using ObjComm As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "SELECT_DEPARTMENT", strDbType, m_Variable.intGlobalUserID)
                Dt_Department = ObjComm.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            dgv_Department.DataSource = Nothing
            dgv_Department.DataSource = Dt_Department

            dgv_Department.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_Department.CreateTextBox("name", "Department", 100, True, True)
            dgv_Department.CreateTextBox("id", "id", 0, True, False)
            dgv_Department.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            dgv_Department.AllowUserToAddRows = False
            dgv_Department.MultiSelect = False
            dgv_Department.AllowUserToResizeRows = False
            dgv_Department.ColumnHeadersHeight = 24

            dgv_Department.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            Dt_SearchDepartment = Dt_Department.Copy()

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        'Designation
        Try
            Using ObjComm As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "SELECT_DESIGNATION", strDbType, m_Variable.intGlobalUserID)
                Dt_Designation = ObjComm.GetMaster(0, strDbType).Tables("Master_info")
            End Using

            dgv_Designation.DataSource = Nothing
            dgv_Designation.DataSource = Dt_Designation

            dgv_Designation.CreateCheckBox("chk", "", 30, False, True, False, False)

            dgv_Designation.CreateTextBox("name", "Designation", 100, True, True)
            dgv_Designation.CreateTextBox("id", "id", 0, True, False)
            dgv_Designation.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_Designation.AllowUserToAddRows = False
            dgv_Designation.MultiSelect = False
            dgv_Designation.AllowUserToResizeRows = False
            dgv_Designation.ColumnHeadersHeight = 24

            dgv_Designation.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            Dt_SearchDesignation = Dt_Designation.Copy()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        'Grade
        Try
            ' Grade, shift group and shift queries pass 1 as the last argument, while the others
            ' pass the global user id.
            Using ObjComm As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "SELECT_GRADE", strDbType, 1)
                Dt_Grade = ObjComm.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            dgv_Grade.DataSource = Nothing
            dgv_Grade.DataSource = Dt_Grade

            dgv_Grade.CreateCheckBox("chk", "", 30, False, True, False, False)

            dgv_Grade.CreateTextBox("name", "Grade", 100, True, True)
            dgv_Grade.CreateTextBox("id", "id", 0, True, False)
            dgv_Grade.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_Grade.AllowUserToAddRows = False
            dgv_Grade.MultiSelect = False
            dgv_Grade.AllowUserToResizeRows = False
            dgv_Grade.ColumnHeadersHeight = 24

            dgv_Grade.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            Dt_SearchGrade = Dt_Grade.Copy()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        'ShiftGroup
        Try
            ' This empty table is replaced as soon as the query returns.
            Dt_ShiftGroup = New DataTable()
            Using ObjComm As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "SELECT_SHIFTGROUP", strDbType, 1)
                Dt_ShiftGroup = ObjComm.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            dgv_ShiftGroup.DataSource = Nothing
            dgv_ShiftGroup.DataSource = Dt_ShiftGroup

            dgv_ShiftGroup.CreateCheckBox("chk", "", 30, False, True, False, False)

            dgv_ShiftGroup.CreateTextBox("name", "Shift Group", 100, True, True)
            dgv_ShiftGroup.CreateTextBox("id", "id", 0, True, False)
            dgv_ShiftGroup.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_ShiftGroup.AllowUserToAddRows = False
            dgv_ShiftGroup.MultiSelect = False
            dgv_ShiftGroup.AllowUserToResizeRows = False
            dgv_ShiftGroup.ColumnHeadersHeight = 24

            dgv_ShiftGroup.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            Dt_SearchShiftGroup = Dt_ShiftGroup.Copy()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        'ShiftMst
        Try
            Dt_ShiftMst = New DataTable()
            Using ObjComm As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "SELECT_SHIFT", strDbType, 1)
                Dt_ShiftMst = ObjComm.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            dgv_Shift.DataSource = Nothing
            dgv_Shift.DataSource = Dt_ShiftMst

            dgv_Shift.CreateCheckBox("chk", "", 30, False, True, False, False)

            ' The shift grid also shows start, end and group columns. The group column fills the
            ' remaining width, and both id columns have width 0.
            dgv_Shift.CreateTextBox("shift_name", "Shift Name", 100, True, True)
            dgv_Shift.CreateTextBox("shift_start", "In Time", 70, True, True)
            dgv_Shift.CreateTextBox("shift_end", "Out Time", 70, True, True)
            dgv_Shift.CreateTextBox("shift_group", "Shift Group", 100, True, True)
            dgv_Shift.CreateTextBox("id", "id", 0, True, False)
            dgv_Shift.CreateTextBox("grp_id", "grp_id", 0, True, False)
            dgv_Shift.Columns("shift_group").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_Shift.AllowUserToAddRows = False
            dgv_Shift.MultiSelect = False
            dgv_Shift.AllowUserToResizeRows = False
            dgv_Shift.ColumnHeadersHeight = 24

            dgv_Shift.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            Dt_SearchShiftMst = Dt_ShiftMst.Copy()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
        ' Sits outside any Try, so a failure here propagates to the Load handler's catch.
        ' Fill_GridEmployee and the later setup then never run.
        Dt_EmpGroup = New DataTable()
        Using ObjComm As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "EMPCATEGORY_COMBO", strDbType, m_Variable.intGlobalUserID)
            Dt_EmpGroup = ObjComm.GetMaster(0, strDbType).Tables("Master_info")
        End Using
    End Sub
    Private Sub Fill_GridEmployee()
        Try
            ' Looks up the branch by its displayed name. Single quotes are doubled so that a name
            ' such as O'Neil does not break the Select expression. If there is no match,
            ' intBranchID falls back to 0.
            Dim drBrID() As DataRow = Dt_Branch.Select("name='" & ddl_Branch.Text.Trim().Replace("'", "''") & "'")
            If drBrID.Length > 0 Then
                intBranchID = drBrID(0)("id")
            Else
                intBranchID = 0
            End If
            ' The full employee list is fetched here and narrowed by branch below.
            Using ObjComm As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "REP_EMP_LIST", strDbType, m_Variable.intGlobalUserID)
                Dt_EmpList = ObjComm.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            strBranchID = New StringBuilder
            ' Collects every non-zero branch id in Dt_Branch, not only the selected one, so the
            ' "All" row with id 0 is skipped. Ids 0, 2 and 5 give "2,5,".
            For intRow = 0 To Dt_Branch.Rows.Count - 1
                intRec = IIf(IsDBNull(Dt_Branch.Rows(intRow)("id").ToString), 0, Dt_Branch.Rows(intRow)("id").ToString)
                If intRec <> 0 Then
                    strBranchID.Append(Dt_Branch.Rows(intRow)("id").ToString & ",")
                End If
            Next
            ' If there are no real branches, the list becomes "0,", which gives a filter of
            ' branch_id in (0).
            If strBranchID.Length = 0 Then
                strBranchID.Append(0 & ",")
            End If
            ' Mid drops the trailing comma, so "2,5," becomes "branch_id in (2,5)".
            Dt_EmpList.DefaultView.RowFilter = "branch_id in (" & Mid(strBranchID.ToString(), 1, strBranchID.Length - 1) & ") "
            ' ToTable copies only the rows that pass the filter, so Dt_EmpList from here on holds
            ' just those employees.
            Dt_EmpList = Dt_EmpList.DefaultView.ToTable()
            dgv_EmpList.DataSource = Nothing
            ' Moves the checkbox column to the front before binding. The query result must contain
            ' a "chk" column, or the catch below reports the error and the grid stays empty.
            Dt_EmpList.Columns("chk").SetOrdinal(0)
            dgv_EmpList.DataSource = Dt_EmpList
            dgv_EmpList.GridDateFormat = "dd/MM/yyyy"
            dgv_EmpList.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_EmpList.CreateTextBox("Employee Code", "Employee Code", 110, True, True)
            dgv_EmpList.CreateTextBox("Card No", "Card No", 80, True, True)
            dgv_EmpList.CreateTextBox("Employee Name", "Employee Name", 150, True, True)
            dgv_EmpList.CreateTextBox("Father Name", "Father Name", 150, True, True)
            dgv_EmpList.CreateTextBox("Birth Date", "Birth Date", 80, True, True)
            dgv_EmpList.CreateTextBox("Joining Date", "Joining Date", 95, True, True)
            dgv_EmpList.CreateTextBox("Employment Type", "Employment Type", 120, True, False)

            ' Key and id columns are created with width 0, so they do not take up visible grid
            ' space.
            dgv_EmpList.CreateTextBox("employee_id", "employee_id", 0, True, False)
            dgv_EmpList.CreateTextBox("branch_id", "branch_id", 0, True, False)
            dgv_EmpList.CreateTextBox("department_id", "department_id", 0, True, False)
            dgv_EmpList.CreateTextBox("Left Date", "Left Date", 0, True, False)
            dgv_EmpList.CreateTextBox("comp_id", "comp_id", 0, True, False)
            dgv_EmpList.CreateTextBox("shift_groupid", "shift_groupid", 0, True, False)
            dgv_EmpList.CreateTextBox("shift_id", "shift_id", 0, True, False)
            dgv_EmpList.CreateTextBox("designation_id", "designation_id", 0, True, False)
            dgv_EmpList.CreateTextBox("grade_id", "grade_id", 0, True, False)
            dgv_EmpList.CreateTextBox("category_id", "category_id", 0, True, False)
            dgv_EmpList.CreateTextBox("paygroup_id", "paygroup_id", 0, True, False)

            dgv_EmpList.CreateTextBox("left_date", "left_date", 0, True, False)
            dgv_EmpList.CreateTextBox("join_date", "join_date", 0, True, False)
            dgv_EmpList.CreateTextBox("row_num", "row_num", 0, True, False)

            dgv_EmpList.MultiSelect = False
            dgv_EmpList.AllowUserToResizeRows = False
            dgv_EmpList.ColumnHeadersHeight = 24

            ' Freezing chk keeps the selection checkbox in view while the wide grid scrolls
            ' horizontally.
            dgv_EmpList.Columns("chk").Frozen = True
            dgv_EmpList.Columns("Employee Name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            dgv_EmpList.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            Dt_SearchEmpList = Dt_EmpList.Copy()
            ' The checkbox counters start from the bound row count with nothing checked, and the
            ' label shows the filtered employee count.
            TotalCheckBoxes = dgv_EmpList.RowCount
            TotalCheckedCheckBoxes = 0
            lblNoOfEmp.Text = "No of Employees :  " & Dt_EmpList.Rows.Count.ToString()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
End Class
