' Lists employees with their punch data for a date range, lets the user narrow and search the
' list, and hands either one clicked employee or a set of checked employees to punch-correction,
' daily-punch and monthly-working dialogs. The upper-cased tag given to New picks the mode. PUNCH
' works on the single row entered last. PUNCH_DAILY and CALCULATE_DAYS add a "chk" check-box
' column with a header check box for picking many rows. Control flows New → Main_Load → date
' handlers → Fill_EmployeeGrid, which fetches "Attendance_info", then Filter_MasterGrid and
' Filter_Record, which set RowFilter on the table bound to dgvMain. blnLoad is the shared guard
' that makes most handlers return while values are being set in code, so the order in which it is
' set and cleared decides which handlers do real work.
Option Explicit On
Imports BCLEFM
Public Class UserControl_Attendance

#Region "Variable Declaration"
    ''' <summary>
    ''' Latest result of the EMPPUNCH stored procedure. Its "Attendance_info" table is copied into
    ''' Dt_FilterEmployee and Dt_Record, and the search and Filter_Record read it directly. Those
    ''' paths therefore expect Fill_EmployeeGrid to have loaded it first.
    ''' </summary>
    Private objMasterDataSet As DataSet
    Private strFrmHdr As String
    ''' <summary>
    ''' Mode string, upper-cased once in New. It is compared with "PUNCH", "PUNCH_DAILY" and
    ''' "CALCULATE_DAYS", and in the search and Filter_Record also with "EMPMST".
    ''' </summary>
    Private strFrmTag As String
    Private strHeaderNm As String
    Private strFormName As String
    Private strLabelName As String
    Private strTagType As String
    Private strEmpName As String
    Private strCardNo As String
    Private strEmpCode As String
    Private strSql As String
    ''' <summary>
    ''' Re-entrancy guard. It is True from New until Main_Load has set the first dates, and again
    ''' while Fill_EmployeeGrid rebinds the grid. The picker, combo, chk_All, grid CellEnter and
    ''' filter routines return at once while it is True.
    ''' </summary>
    Private blnLoad As Boolean
    ''' <summary>
    ''' Direction flag for sorting on the Employee Code header. It starts False, so the first click
    ''' sorts descending and each later click flips the direction.
    ''' </summary>
    Private blnSort As Boolean
    Private intEmployee_Id As Integer
    ''' <summary>
    ''' Branch id found from the branch combo text by Get_Master_Id. 0 means "All" or no match.
    ''' Fill_EmployeeGrid also passes it, as a string, as the first argument to the stored
    ''' procedure.
    ''' </summary>
    Private intMaster_Filter1_Id As Integer
    ''' <summary>
    ''' Department id found from the department combo text by Get_Master_Id, with 0 for "All" or no
    ''' matching name.
    ''' </summary>
    Private intMaster_Filter2_Id As Integer
    ''' <summary>
    ''' Column index of the current cell, kept across a search. After the rows are refiltered, the
    ''' cursor can then go back to row 0 in the same column.
    ''' </summary>
    Private vCurCelId As Integer
    Private intCompany_Id As Integer
    ''' <summary>
    ''' Punch type, taken as the index of ddl_punchType. It is passed to the stored procedure and to
    ''' the PUNCH-mode dialogs.
    ''' </summary>
    Private intReportType As Integer
    Private intEmp_category_Id As Integer
    Private intEmp_Company_Id As Integer
    ''' <summary>
    ''' Snapshot of Dt_Record's filtered view, taken by Filter_Record only when the fetched table
    ''' has rows. Otherwise the earlier snapshot stays.
    ''' </summary>
    Private Dt_Filter_Record As New DataTable
    ''' <summary>
    ''' Copy of the rows currently passing the filter. It is rebuilt after each filter or search, so
    ''' it holds rows and not a live view.
    ''' </summary>
    Private Dt_Record As New DataTable
    Private Dt_EmpPunch As New DataTable
    Private df As New MyProgress
    Dim Dt_Branch As New DataTable
    Dim Dt_Department As New DataTable
    Dim Dt_Comapny As New DataTable
    Dim Dt_EmpGroup As New DataTable
    Dim Dt_Employee As New DataTable
    ''' <summary>
    ''' The table bound to dgvMain. Because the grid shows this table's DefaultView, setting
    ''' DefaultView.RowFilter is what hides and shows grid rows.
    ''' </summary>
    Dim Dt_FilterEmployee As New DataTable
    Dim Dt_Designation As New DataTable
    ''' <summary>
    ''' Holds the copied "Attendance_info" table. After a load, Dt_FilterEmployee points at the same
    ''' object, so changes through either name affect both.
    ''' </summary>
    Dim Dt_FilterEmployeeA As New DataTable
    ''' <summary>
    ''' Name of the grid column entered last. The search filter converts this column to a string and
    ''' prefix-matches the typed text against it.
    ''' </summary>
    Private strFieldNm As String
    Private strSelectedEmployee As String
    Private date_Applicable As Date
    Private dt_Startval As Date
    Private dt_Endval As Date
    ''' <summary>
    ''' Comma-terminated employee id list built by Get_EmployeeID_List and passed to dialogs. For
    ''' example, checked ids 7 and 9 give "7,9,". When no row is checked it is "0,".
    ''' </summary>
    Private strEmpId As System.Text.StringBuilder
    Private dt_From As Date
    Private dt_To As Date
    Private strFrom As String
    Private strTo As String
    ''' <summary>
    ''' Number of rows that can be checked, reset to dgvMain.RowCount after each refilter.
    ''' RowCheckBoxClick compares it with TotalCheckedCheckBoxes to decide the header check box
    ''' state.
    ''' </summary>
    Private TotalCheckBoxes As Integer = 0
    ''' <summary>
    ''' Running count of checked rows. It is kept between 0 and TotalCheckBoxes by RowCheckBoxClick
    ''' and set to all or none by HeaderCheckBoxClick.
    ''' </summary>
    Private TotalCheckedCheckBoxes As Integer = 0
    ''' <summary>
    ''' An ordinary CheckBox placed over column 0's header cell. It is not a grid cell, so its
    ''' position is reset on every header paint.
    ''' </summary>
    Private HeaderCheckBox As CheckBox = Nothing
    ''' <summary>
    ''' Set only while HeaderCheckBoxClick writes every row. It keeps CellValueChanged from counting
    ''' each of those writes as a single user click.
    ''' </summary>
    Private IsHeaderCheckBoxClicked As Boolean = False
    ''' <summary>
    ''' Database kind ("SQL", "ACCESS" or "ORACLE"), chosen in Main_Load from the global flags. It
    ''' is passed to every TORMENEXCommonMaster call and to the dialogs.
    ''' </summary>
    Private strDbtype As String

#End Region

#Region "Add Checkbox and Procedure"

    ''' <summary>
    ''' Creates the 15×15 header check box as a child of the grid. Main_Load calls this before the
    ''' first load, so the header painting and check handlers find it in place.
    ''' </summary>
    Private Sub AddHeaderCheckBox()
        HeaderCheckBox = New CheckBox()
        HeaderCheckBox.Size = New Size(15, 15)
        dgvMain.Controls.Add(HeaderCheckBox)
    End Sub

    ''' <summary>
    ''' Passes each committed change of a row's check box to the counter. The changes the header
    ''' makes to every row are skipped while IsHeaderCheckBoxClicked is set.
    ''' </summary>
    Private Sub dgvSelectAll_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMain.CellValueChanged
        If IsHeaderCheckBoxClicked Then
            Exit Sub
        End If

        RowCheckBoxClick(DirectCast(dgvMain(e.ColumnIndex, e.RowIndex), DataGridViewCheckBoxCell))
    End Sub

    ''' <summary>
    ''' A check-box click leaves the cell dirty until it loses focus. Committing at once makes
    ''' CellValueChanged fire on the click itself, so the counter and the header box follow each
    ''' click.
    ''' </summary>
    Private Sub dgvSelectAll_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvMain.CurrentCellDirtyStateChanged
        If TypeOf dgvMain.CurrentCell Is DataGridViewCheckBoxCell Then
            dgvMain.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    ''' <summary>
    ''' Attached in Main_Load. A mouse click on the header box applies its new Checked state to
    ''' every row.
    ''' </summary>
    Private Sub HeaderCheckBox_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        HeaderCheckBoxClick(DirectCast(sender, CheckBox))
    End Sub

    ''' <summary>
    ''' Space is the key that toggles a focused CheckBox, so releasing Space applies the header
    ''' state to the rows just as a mouse click does.
    ''' </summary>
    Private Sub HeaderCheckBox_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Space Then
            HeaderCheckBoxClick(DirectCast(sender, CheckBox))
        End If
    End Sub

    Private Sub dgvSelectAll_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles dgvMain.CellPainting
        ' Only the header cell of column 0 (row index -1) moves the box. It then follows that cell
        ' when columns resize or the grid scrolls.
        If e.RowIndex = -1 AndAlso e.ColumnIndex = 0 Then
            ResetHeaderCheckBoxLocation(e.ColumnIndex, e.RowIndex)
        End If
    End Sub

    Private Sub ResetHeaderCheckBoxLocation(ByVal ColumnIndex As Integer, ByVal RowIndex As Integer)
        'Get the column header cell bounds
        Dim oRectangle As Rectangle = dgvMain.GetCellDisplayRectangle(ColumnIndex, RowIndex, True)

        Dim oPoint As New Point()

        ' Centres the box in the header cell with integer division. For example, a header 50 wide
        ' starting at X 0 gives (50 − 15) \ 2 + 1 = 18, and a height of 25 gives (25 − 15) \ 2 + 1
        ' = 6.
        oPoint.X = oRectangle.Location.X + (oRectangle.Width - HeaderCheckBox.Width) \ 2 + 1
        oPoint.Y = oRectangle.Location.Y + (oRectangle.Height - HeaderCheckBox.Height) \ 2 + 1

        'Change the location of the CheckBox to make it stay on the header
        HeaderCheckBox.Location = oPoint
    End Sub

    ''' <summary>
    ''' Writes the header's Checked value into every row's "chk" cell. The flag is raised around the
    ''' loop so CellValueChanged leaves the counter alone, and the counter is then set in one step.
    ''' </summary>
    Private Sub HeaderCheckBoxClick(ByVal HCheckBox As CheckBox)
        IsHeaderCheckBoxClicked = True

        For Each Row As DataGridViewRow In dgvMain.Rows
            Dim Checkbox As DataGridViewCheckBoxCell = Row.Cells("chk")
            Checkbox.Value = HCheckBox.Checked
        Next

        ' RefreshEdit makes a cell that is in edit mode show the value just written instead of its
        ' old edited value.
        dgvMain.RefreshEdit()

        ' With the header checked, every row counts as checked. With it unchecked, none do.
        TotalCheckedCheckBoxes = CInt(IIf(HCheckBox.Checked, TotalCheckBoxes, 0))

        IsHeaderCheckBoxClicked = False
    End Sub

    ''' <summary>
    ''' Keeps the count of checked rows and syncs the header box. A DBNull cell counts as unchecked.
    ''' A checked cell adds one, capped at the total, and anything else takes one away, floored at
    ''' 0. The header is checked only when the count reaches the total. For example, with 3 rows and
    ''' 2 checked, checking the third gives 3/3 and ticks the header, and unchecking one gives 2/3
    ''' and clears it.
    ''' </summary>
    Private Sub RowCheckBoxClick(ByVal RCheckBox As DataGridViewCheckBoxCell)
        If RCheckBox Is Nothing Then
            Exit Sub
        End If

        Dim IsChecked As Integer = CInt(IIf(IsDBNull(RCheckBox.Value), 0, RCheckBox.Value))

        ' IsChecked is an Integer used in a Boolean test, so any non-zero cell value counts as
        ' checked.
        If IsChecked AndAlso TotalCheckedCheckBoxes < TotalCheckBoxes Then
            TotalCheckedCheckBoxes += 1
        ElseIf TotalCheckedCheckBoxes > 0 Then
            TotalCheckedCheckBoxes -= 1
        End If

        If TotalCheckedCheckBoxes < TotalCheckBoxes Then
            HeaderCheckBox.Checked = False
        ElseIf TotalCheckedCheckBoxes = TotalCheckBoxes Then
            HeaderCheckBox.Checked = True
        End If
    End Sub

#End Region

#Region "Fill Master Combo"

    ''' <summary>
    ''' Loads the company, branch, department and employee-group master tables, and also the
    ''' designation table, through TORMENEXCommonMaster under their keys, reading "Master_info" each
    ''' time. Every combo table except designation gets an "All" row with id 0 and is sorted by id
    ''' before binding, and index 0 is then selected. Any failure is reported and the remaining
    ''' combos are left as they were.
    ''' </summary>
    Private Sub Fill_Master_Filter_Combo()
        Try
            Dt_Comapny = New DataTable

            Using objTORMENEXMaster As New TORMENEXCommonMaster(G_ConString, "SCHOOL", strDbtype, intGlobalUserID)
                Dt_Comapny = objTORMENEXMaster.GetMaster(0, strDbtype).Tables("Master_info")
            End Using
            ' The company table names its column school_nm, not name. Get_Master_Id searches it by
            ' that column.
            Dim myrowCom As DataRow = Dt_Comapny.NewRow
            myrowCom("id") = 0
            myrowCom("school_nm") = "All"
            Dt_Comapny.Rows.Add(myrowCom)
            ' Sorting by id puts the id-0 "All" row ahead of rows with higher ids, so selecting
            ' index 0 picks it.
            ModGeneral.SortTable(Dt_Comapny, "id")

            ' Clearing the selection and the items before a new source is set keeps rows from an
            ' earlier load out of the combo.
            ddl_Company.SelectedIndex = -1
            ddl_Company.Items.Clear()
            ddl_Company.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            ddl_Company.SourceDataString = New String() {"school_nm", "id"}
            ddl_Company.SourceDataTable = Dt_Comapny
            If ddl_Company.Items.Count > 0 Then
                ddl_Company.SelectedIndex = 0
            End If
            Dt_Branch = New DataTable

            Using objTORMENEXMaster As New TORMENEXCommonMaster(G_ConString, "BRANCH", strDbtype, intGlobalUserID)
                Dt_Branch = objTORMENEXMaster.GetMaster(0, strDbtype).Tables("Master_info")
            End Using
            Dim myrow As DataRow = Dt_Branch.NewRow
            myrow("id") = 0
            myrow("name") = "All"
            Dt_Branch.Rows.Add(myrow)
            ModGeneral.SortTable(Dt_Branch, "id")

            ddl_Branch.SelectedIndex = -1
            ddl_Branch.Items.Clear()
            ddl_Branch.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            ddl_Branch.SourceDataString = New String() {"name", "id"}
            ddl_Branch.SourceDataTable = Dt_Branch
            If ddl_Branch.Items.Count > 0 Then
                ddl_Branch.SelectedIndex = 0
            End If
            Dt_Department = New DataTable

            Using objTORMENEXMaster As New TORMENEXCommonMaster(G_ConString, "DEPARTMENT", strDbtype, intGlobalUserID)
                Dt_Department = objTORMENEXMaster.GetMaster(0, strDbtype).Tables("Master_info")
            End Using
            Dim myrowDepartment As DataRow = Dt_Department.NewRow
            myrowDepartment("id") = 0
            myrowDepartment("name") = "All"
            Dt_Department.Rows.Add(myrowDepartment)
            ModGeneral.SortTable(Dt_Department, "id")

            ddl_Department.SelectedIndex = -1
            ddl_Department.Items.Clear()
            ddl_Department.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            ' The department combo is given only the name column. Get_Master_Id later finds its id
            ' by name.
            ddl_Department.SourceDataString = New String() {"name"}
            ddl_Department.SourceDataTable = Dt_Department
            Dt_EmpGroup = New DataTable

            Using objTORMENEXMaster As New TORMENEXCommonMaster(G_ConString, "EMPCATEGORY_COMBO", strDbtype, intGlobalUserID)
                Dt_EmpGroup = objTORMENEXMaster.GetMaster(0, strDbtype).Tables("Master_info")
            End Using
            ' In CALCULATE_DAYS, when the first group row's date_count is above 1, no "All" row is
            ' added. The group combo then offers only real groups, and index 0 is the first of
            ' them.
            If strFrmTag.ToUpper = "CALCULATE_DAYS" And Dt_EmpGroup.Rows(0).Item("date_count").ToString > 1 Then
            Else
                Dim myrowEmpgroup As DataRow = Dt_EmpGroup.NewRow
                myrowEmpgroup("id") = 0
                myrowEmpgroup("name") = "All"
                Dt_EmpGroup.Rows.Add(myrowEmpgroup)
                ModGeneral.SortTable(Dt_EmpGroup, "id")
            End If
            ddl_EmpGroup.SelectedIndex = -1
            ddl_EmpGroup.Items.Clear()
            ddl_EmpGroup.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            ddl_EmpGroup.SourceDataString = New String() {"name", "id"}
            ddl_EmpGroup.SourceDataTable = Dt_EmpGroup
            If ddl_EmpGroup.Items.Count > 0 Then
                ddl_EmpGroup.SelectedIndex = 0
            End If
            Using objTORMENEXMaster As New TORMENEXCommonMaster(G_ConString, "DESIGNATION", strDbtype, intGlobalUserID)
                Dt_Designation = objTORMENEXMaster.GetMaster(0, strDbtype).Tables("Master_info")
            End Using
            ' The department combo is set to its first entry only after the group and designation
            ' tables are loaded.
            If ddl_Department.Items.Count > 0 Then
                ddl_Department.SelectedIndex = 0
            End If

        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region "Fill Employee Grin"
    ''' <summary>
    ''' Walks every grid row and appends employee_id plus a comma for each row whose "chk" value is
    ''' 1. DBNull counts as 0. The list is rebuilt from scratch on each call.
    ''' </summary>
    Private Sub Get_EmployeeID_List()

        Try
            strEmpId = New System.Text.StringBuilder
            Dim vIsSelect As Integer
            For I As Integer = 0 To dgvMain.Rows.Count - 1 Step 1
                vIsSelect = IIf(IsDBNull(dgvMain.Item("chk", I).Value), 0, dgvMain.Item("chk", I).Value)
                If vIsSelect <> 0 Then
                    If dgvMain.Item("chk", I).Value = 1 Then
                        Me.strEmpId.Append(dgvMain.Item("employee_id", I).Value & ",")
                    End If
                End If
            Next
            ' An empty selection becomes "0,", so callers never receive an empty list.
            If strEmpId.Length = 0 Then
                Me.strEmpId.Append(0 & ",")
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Fetches the punch rows for the From–To dates and the current branch id and report type, then
    ''' binds them to dgvMain. blnLoad is raised for the duration so CellEnter and the filters
    ''' ignore the events that rebinding raises. Only PUNCH, PUNCH_DAILY and CALCULATE_DAYS fetch
    ''' data. A procedure error is shown in a message box and the last dataset stays in place.
    ''' </summary>
    Private Sub Fill_EmployeeGrid()
        Try
            blnLoad = True
            dt_Startval = dtp_From.Value.Date
            dt_Endval = dtp_To.Value.Date
            Dt_FilterEmployee = New DataTable
            Dt_FilterEmployeeA = New DataTable
            If strFrmTag.ToUpper = "PUNCH" Then

                Using objTORMENEXEmployee As New TORMENEXCommonMaster(G_ConString, "EMPPUNCH", strDbtype, intGlobalUserID)
                    Try
                        objMasterDataSet = objTORMENEXEmployee.Execute_StoredProcedure(intMaster_Filter1_Id.ToString, dt_Startval, dt_Endval, intReportType, strDbtype, 0, "")
                        Dt_FilterEmployeeA = objMasterDataSet.Tables("Attendance_info").Copy
                        Dt_FilterEmployee = Dt_FilterEmployeeA
                        ' Clearing DataSource first drops the columns of the previous binding
                        ' before the new table is attached.
                        dgvMain.DataSource = Nothing
                        dgvMain.DataSource = Dt_FilterEmployee
                        dgvMain.GridDateFormat = "dd/MM/yyyy"
                    Catch ex As Exception
                        MessageBox.Show(ex.Message.ToString)
                    End Try
                End Using
            End If
            If strFrmTag.ToUpper = "PUNCH_DAILY" Or strFrmTag.ToUpper = "CALCULATE_DAYS" Then

                Using objTORMENEXEmployee As New TORMENEXCommonMaster(G_ConString, "EMPPUNCH", strDbtype, intGlobalUserID)
                    Try
                        objMasterDataSet = objTORMENEXEmployee.Execute_StoredProcedure(intMaster_Filter1_Id.ToString, dt_Startval, dt_Endval, intReportType, strDbtype, 0, "")
                        Dt_FilterEmployeeA = objMasterDataSet.Tables("Attendance_info").Copy
                        Dt_FilterEmployee = Dt_FilterEmployeeA
                        ' AcceptChanges clears the row states of the fresh copy, so the "chk"
                        ' column is added to a table with no pending changes.
                        Dt_FilterEmployee.AcceptChanges()
                        dgvMain.DataSource = Nothing
                        dgvMain.DataSource = Dt_FilterEmployee
                        dgvMain.GridDateFormat = "dd/MM/yyyy"
                        ' A nullable Int32 column holds the selection state: 1 means checked, and
                        ' 0 or DBNull means not. The View, Modify and Delete buttons filter on
                        ' "chk=1".
                        Dim colselect As New DataColumn("chk", Type.GetType("System.Int32"))
                        colselect.AllowDBNull = True
                        Dt_FilterEmployee.Columns.Add(colselect)
                        dgvMain.CreateCheckBox("chk", "", 50, False, True, False, False)
                        ' Ordinal 16 is the position the appended "chk" column takes when the
                        ' procedure returns 16 columns. Moving it to 0 puts the check box first,
                        ' and the column-0 tests in CellEnter, the search and KeyPress depend on
                        ' that.
                        Dt_FilterEmployee.Columns(16).SetOrdinal(0)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message.ToString)
                    End Try
                End Using
            End If

            ' Sets up the grid columns by name. employee_id, branch_id, department_id, comp_id,
            ' card_no and row_num are read by CellEnter, the filters and the header sort, so their
            ' names must match the procedure's columns.
            dgvMain.CreateTextBox("Employee Code", "Employee Code", 120, True, True)
            dgvMain.CreateTextBox("card_no", "Card Number", 120, True, True)
            dgvMain.CreateTextBox("Employee Name", "Employee Name", 200, True, True)
            dgvMain.CreateTextBox("EMP Gender", "Gender", 50, True, True)
            dgvMain.CreateTextBox("Branch", "Branch/Location", 150, True, True)
            dgvMain.CreateTextBox("Department", "Department", 150, True, True)
            dgvMain.CreateTextBox("Designation", "Designation", 130, True, True)
            dgvMain.CreateTextBox("Grade", "Grade", 100, True, False)
            dgvMain.CreateTextBox("Category", "Category", 120, True, False)
            dgvMain.CreateTextBox("Joining Date", "Joining Date", 110, True, True)
            dgvMain.CreateTextBox("Left Date", "Left Date", 0, True, False)
            dgvMain.CreateTextBox("machine_no", "Machine No", 0, True, False)
            dgvMain.CreateTextBox("employee_id", "employee_id", 0, True, False)
            dgvMain.CreateTextBox("branch_id", "branch_id", 0, True, False)
            dgvMain.CreateTextBox("department_id", "department_id", 0, True, False)
            dgvMain.CreateTextBox("comp_id", "comp_id", 0, True, False)
            dgvMain.CreateTextBox("row_num", "row_num", 0, True, False)
            ' Dt_Record starts as a full copy of the fetched table. Filter_MasterGrid and the
            ' search replace it with their filtered rows.
            Dt_Record = objMasterDataSet.Tables("Attendance_info").Copy
            dgvMain.MultiSelect = False
            dgvMain.DefaultCellStyle.BackColor = Color.White
            dgvMain.Columns("Joining Date").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgvMain.EnableHeadersVisualStyles = False
            With dgvMain.ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.Black
                .ForeColor = Color.White
                .Font = New Font(.Font.FontFamily, 8, .Font.Style Or FontStyle.Bold, GraphicsUnit.Point)
            End With
            ' The header height can be set only when the height mode is not AutoSize. Switching to
            ' EnableResizing lets 25 take effect, and DisableResizing then fixes it there.
            dgvMain.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
            dgvMain.ColumnHeadersHeight = 25
            dgvMain.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            dgvMain.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            ' Freezing column 0 keeps the check box or first column in view during horizontal
            ' scrolling.
            dgvMain.Columns(0).Frozen = True
            blnLoad = False
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region "Filter Master Grid base on ID"

    ''' <summary>
    ''' Builds the combo-driven RowFilter on Dt_FilterEmployee, which narrows the grid. A clause is
    ''' added for each combo unless its id is 0 and its text is "All". strFiltersubDept is never
    ''' assigned, and a Nothing string joins as empty. For example, branch 3 with group "Staff" and
    ''' the rest on All gives "employee_id&gt;0 and branch_id=3 and Category='Staff'".
    ''' </summary>
    Private Sub Filter_MasterGrid()

        Dim strFilterSch As String
        Dim strFilterBranch As String
        Dim strFilterdept As String
        Dim strFiltersubDept As String
        Dim strFilterMaster As String
        Dim strFilterEmpCategory As String

        Try
            If blnLoad Then
                Exit Sub
            End If
            Get_Master_Id()
            ' Both tests must pass to drop a clause. Text that matches no company gives id 0
            ' without "All", which yields "comp_id=0" and so keeps only rows whose comp_id is 0.
            If intCompany_Id = 0 And ddl_Company.Text.ToUpper = "ALL" Then
                strFilterSch = ""
            Else
                strFilterSch = " and comp_id=" & intCompany_Id.ToString & ""
            End If
            If intMaster_Filter1_Id = 0 And ddl_Branch.Text.ToUpper = "ALL" Then
                strFilterBranch = ""
            Else
                strFilterBranch = " and branch_id=" & intMaster_Filter1_Id.ToString & ""
            End If
            If intMaster_Filter2_Id = 0 And ddl_Department.Text.ToUpper = "ALL" Then
                strFilterdept = ""
            Else
                strFilterdept = " and department_id=" & intMaster_Filter2_Id.ToString & ""
            End If
            If intEmp_category_Id = 0 And ddl_EmpGroup.Text.ToUpper = "ALL" Then
                strFilterEmpCategory = ""
            Else
                ' Groups are filtered by name, not id. Apostrophes are doubled so the name matches
                ' as typed.
                strFilterEmpCategory = " and Category='" & ddl_EmpGroup.Text.Trim.Replace("'", "''") & "'"
            End If
            ' The base clause always applies, so rows without a positive employee_id never show.
            strFilterMaster = "employee_id>0"
            Dt_FilterEmployee.DefaultView.RowFilter = strFilterMaster & strFiltersubDept & strFilterBranch & strFilterdept & strFilterSch & strFilterEmpCategory
            Dt_Record = Dt_FilterEmployee.DefaultView.ToTable.Copy
            ' The grid is bound to the same table whose view was just filtered, so its row count
            ' is the filtered count.
            lbl_TotalRecord.Text = dgvMain.RowCount
            lbl_TotalRecord.Refresh()
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub JoinDataTablesWithLinq()
    End Sub
#End Region

#Region "Filter Record"
    ''' <summary>
    ''' In EMPMST mode, narrows Dt_Record to the single employee found by Get_Master_Id. When the
    ''' fetched table has rows, it then snapshots Dt_Record's view into Dt_Filter_Record.
    ''' </summary>
    Private Sub Filter_Record()

        Try
            If blnLoad Then
                Exit Sub
            End If
            If strFrmTag.ToUpper = "EMPMST" Then
                Get_Master_Id()
                Dt_Record.DefaultView.RowFilter = "employee_id=" & intEmployee_Id.ToString & ""
            End If

            If objMasterDataSet.Tables("Attendance_info").DefaultView.ToTable.Rows.Count > 0 Then
                Dt_Filter_Record = Dt_Record.DefaultView.ToTable

            End If
            lbl_TotalRecord.Text = dgvMain.RowCount
            lbl_TotalRecord.Refresh()

        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region "Initenitaze"
    ''' <summary>
    ''' The tag is upper-cased here so every later comparison uses upper-case literals. blnLoad is
    ''' raised before InitializeComponent, so value changes made while the designer code runs are
    ''' ignored. Main_Load is attached by AddHandler instead of a Handles clause.
    ''' </summary>
    Public Sub New(ByVal FormTag As String, ByVal FormHeader As String)
        strFrmTag = FormTag.ToUpper
        strFrmHdr = FormHeader
        blnLoad = True
        InitializeComponent()
        lblFrmHeader.Text = FormHeader
        AddHandler Me.Load, AddressOf Main_Load
    End Sub

    ''' <summary>
    ''' Fills the filter combos, adds the header check box of the daily modes and sets a first date
    ''' range while blnLoad holds the handlers back: PUNCH this month up to today, PUNCH_DAILY today,
    ''' CALCULATE_DAYS the month from the chosen group's start day. The date handlers then load the
    ''' grid.
    ''' </summary>
    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' The global flags are tested in order, so when more than one is set SQL wins over
            ' Access, and Oracle is used when neither is set.
            If blnSqlServer = True Then
                strDbtype = "SQL"
            ElseIf blnAccess = True Then
                strDbtype = "ACCESS"
            Else
                strDbtype = "ORACLE"
            End If
            Me.Dock = DockStyle.Fill
            Fill_Master_Filter_Combo()

            ' The header box and its two handlers are set up before the first load, which paints
            ' the header cell that positions the box.
            AddHeaderCheckBox()
            AddHandler HeaderCheckBox.MouseClick, AddressOf HeaderCheckBox_MouseClick
            AddHandler HeaderCheckBox.KeyUp, AddressOf HeaderCheckBox_KeyUp
            ' PUNCH mode has no "chk" column, so the header box is hidden there.
            HeaderCheckBox.Visible = (strFrmTag <> "PUNCH")
            btn_Delete.Visible = (strFrmTag = "PUNCH_DAILY")
            lbl_Month.Visible = (strFrmTag = "CALCULATE_DAYS")
            dtp_Month.Visible = (strFrmTag = "CALCULATE_DAYS")

            ' These assignments run while blnLoad is still True, so the punch-type and picker
            ' handlers return without loading.
            ddl_punchType.SelectedIndex = 0
            intReportType = 0
            dtp_Month.Value = Date.Today
            If strFrmTag = "PUNCH" Then
                dtp_From.Value = New Date(Date.Today.Year, Date.Today.Month, 1)
                dtp_To.Value = Date.Today
            ElseIf strFrmTag = "PUNCH_DAILY" Then
                dtp_From.Value = Date.Today
                dtp_To.Value = Date.Today
            Else
                ' A year back, so the range worked out from the month always differs and the From
                ' and To handlers run.
                dtp_From.Value = Date.Today.AddYears(-1)
                dtp_To.Value = Date.Today.AddYears(-1)
            End If
            ' blnLoad must be cleared before the explicit call below, or that handler would return
            ' without loading.
            blnLoad = False

            ' In CALCULATE_DAYS the month handler moves From to the group's start day. From's
            ' handler then moves To to the end of that period, and To's handler loads the grid.
            ' The other modes load directly through To's handler.
            If strFrmTag = "CALCULATE_DAYS" Then
                dtp_Month_ValueChanged(sender, e)
            Else
                dtp_To_ValueChanged(sender, e)
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region "Get Master ID From Combo Text"
    ''' <summary>
    ''' Turns each combo's text into its id by looking the name up in the combo's source table.
    ''' Apostrophes are doubled for the Select expression. An empty combo text leaves the previous
    ''' id as it was. Text with no match sets the id to 0, and duplicate names take the first
    ''' matching row.
    ''' </summary>
    Private Sub Get_Master_Id()

        Try
            Dim dtrow() As DataRow
            If ddl_Branch.Text.Length > 0 Then
                dtrow = Dt_Branch.Select("name='" & ddl_Branch.Text.Trim.Replace("'", "''") & "'")
                If dtrow.Length > 0 Then
                    intMaster_Filter1_Id = dtrow(0).Item("id")
                Else
                    intMaster_Filter1_Id = 0
                End If
            End If

            If ddl_Department.Text.Length > 0 Then
                dtrow = Dt_Department.Select("name='" & ddl_Department.Text.Trim.Replace("'", "''") & "'")
                If dtrow.Length > 0 Then
                    intMaster_Filter2_Id = dtrow(0).Item("id")
                Else
                    intMaster_Filter2_Id = 0

                End If
            End If
            If ddl_Company.Text.Length > 0 Then
                ' Companies are looked up by school_nm, which is the column the company table
                ' carries.
                dtrow = Dt_Comapny.Select("school_nm='" & ddl_Company.Text.Trim.Replace("'", "''") & "'")
                If dtrow.Length > 0 Then
                    intCompany_Id = dtrow(0).Item("id")

                Else
                    intCompany_Id = 0
                End If
            End If
            If ddl_EmpGroup.Text.Length > 0 Then
                dtrow = Dt_EmpGroup.Select("name='" & ddl_EmpGroup.Text.Trim.Replace("'", "''") & "'")
                If dtrow.Length > 0 Then
                    intEmp_category_Id = dtrow(0).Item("id")

                Else
                    intEmp_category_Id = 0
                End If
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try

    End Sub
#End Region

#Region "Check Master Name"
    ''' <summary>
    ''' Asks TORMENEXCommonMaster, under the COMPMST_DEL key, whether a master entry exists for
    ''' intEmployee_Id. The call always uses the "SQL" type and passes 1 where the other calls pass
    ''' intGlobalUserID.
    ''' </summary>
    Public Function IsAlreadyExistCommonMaster(ByVal CompanyNm As String, ByVal strcompcode As String) As Boolean

        Dim blnExist As Boolean

        Using objTORMENEXCommonMaster As New TORMENEXCommonMaster(G_ConString, "COMPMST_DEL", "SQL", 1)

            blnExist = objTORMENEXCommonMaster.IsAlreadyMasterName("", intEmployee_Id.ToString, 0, "SQL", Nothing)
        End Using
        Return blnExist
    End Function
#End Region

#Region "Button Events"
    ''' <summary>
    ''' Resets the menu state and returns the startup form to its home view with the help video
    ''' hidden.
    ''' </summary>
    Private Sub btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Close.Click
        Reset_MenuVariable(True)
        myStartupForm.MYHOme()
        myStartupForm.VideoHelp_Tag("HIDE")
    End Sub

    ''' <summary>
    ''' Refilters for the new branch. In the daily modes it reapplies chk_All's current state to
    ''' every row. Setting chk_All.Checked to False afterwards fires its handler again when it was
    ''' True, which sets every row's "chk" to 0. The counters then restart at the row count and 0.
    ''' </summary>
    Private Sub ddl_Master_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_Branch.SelectedIndexChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            If ddl_Branch.SelectedIndex > -1 Then
                Get_Master_Id()
                Filter_MasterGrid()
                Filter_Record()
                If strFrmTag.ToUpper = "PUNCH_DAILY" Or strFrmTag.Trim.ToUpper = "CALCULATE_DAYS" Then
                    chk_All_CheckedChanged(sender, e)
                End If
            End If
            blnLoad = False
            chk_All.Checked = False
            lbl_TotalRecord.Text = dgvMain.RowCount
            lbl_TotalRecord.Refresh()
            TotalCheckBoxes = dgvMain.RowCount
            TotalCheckedCheckBoxes = 0
            chk_All.Visible = False
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' No blnLoad test is needed here, because Filter_MasterGrid and Filter_Record each return
    ''' while blnLoad is True.
    ''' </summary>
    Private Sub ddl_Master_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_Department.SelectedIndexChanged
        Filter_MasterGrid()
        Filter_Record()
    End Sub

    ''' <summary>
    ''' Prefix-searches the column named by strFieldNm. The typed text is trimmed, apostrophes
    ''' become spaces, and LIKE wildcards are escaped through EscapeLikeValue. The id clauses
    ''' matching the combos are appended to the search text. For example, branch 3 with the rest at
    ''' 0 and the text "RA" in Employee Name gives "Convert([Employee Name],'System.String') Like
    ''' 'RA%' and branch_id=3". An empty search box restores the combo-only filter through
    ''' Filter_MasterGrid.
    ''' </summary>
    Private Sub txt_Search_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Search.TextChanged
        Try
            If Dt_FilterEmployee Is Nothing And objMasterDataSet.Tables("Attendance_info") Is Nothing Then Exit Sub
            ' When the grid has no rows, there is no current cell to read, so the last column
            ' index is kept.
            If dgvMain.RowCount - 1 < 0 Then
                vCurCelId = vCurCelId
            ElseIf dgvMain.RowCount - 1 = 0 Then
                vCurCelId = dgvMain.CurrentCell.ColumnIndex
            Else
                vCurCelId = dgvMain.CurrentCell.ColumnIndex
            End If

            ' Column 0 is the check-box column in these modes and cannot be searched.
            If strFrmTag.ToUpper = "PUNCH_DAILY" Or strFrmTag.ToUpper = "CALCULATE_DAYS" Then
                If vCurCelId = 0 Then Exit Sub
            End If
            If txt_Search.Text.Trim.Length > 0 Then
                If strFrmTag.ToUpper = "EMPMST" Or strFrmTag.ToUpper = "PUNCH_DAILY" Or strFrmTag.ToUpper = "PUNCH" Or strFrmTag.ToUpper = "CALCULATE_DAYS" Then
                    If Dt_FilterEmployee.Rows.Count <= 0 Then
                        Exit Sub
                    End If
                    ' Each branch covers one pattern of zero and non-zero ids. Patterns not listed
                    ' fall to the last branch, which appends all four clauses.
                    If intMaster_Filter1_Id = 0 And intMaster_Filter2_Id <> 0 And intCompany_Id <> 0 And intEmp_category_Id <> 0 Then
                        Dt_FilterEmployee.DefaultView.RowFilter = "Convert([" & strFieldNm & "],'System.String') Like '" & EscapeLikeValue(Replace(txt_Search.Text.Trim, "'", " ")) & "%'  and department_id=" & intMaster_Filter2_Id.ToString & " and comp_id=" & intCompany_Id.ToString & " and Category='" & ddl_EmpGroup.Text.Trim.Replace("'", "''") & "' "
                    ElseIf intMaster_Filter1_Id <> 0 And intMaster_Filter2_Id = 0 And intCompany_Id <> 0 And intEmp_category_Id <> 0 Then
                        Dt_FilterEmployee.DefaultView.RowFilter = "Convert([" & strFieldNm & "],'System.String') Like '" & EscapeLikeValue(Replace(txt_Search.Text.Trim, "'", " ")) & "%'  and branch_id=" & intMaster_Filter1_Id.ToString & " and comp_id=" & intCompany_Id.ToString & "   and Category='" & ddl_EmpGroup.Text.Trim.Replace("'", "''") & "' "
                    ElseIf intMaster_Filter1_Id = 0 And intMaster_Filter2_Id = 0 And intCompany_Id = 0 And intEmp_category_Id = 0 Then
                        Dt_FilterEmployee.DefaultView.RowFilter = "Convert([" & strFieldNm & "],'System.String') Like '" & EscapeLikeValue(Replace(txt_Search.Text.Trim, "'", " ")) & "%'"
                    ElseIf intMaster_Filter1_Id = 0 And intMaster_Filter2_Id = 0 And intEmp_category_Id = 0 And intCompany_Id <> 0 Then
                        Dt_FilterEmployee.DefaultView.RowFilter = "Convert([" & strFieldNm & "],'System.String') Like '" & EscapeLikeValue(Replace(txt_Search.Text.Trim, "'", " ")) & "%'  and comp_id=" & intCompany_Id.ToString & ""
                    ElseIf intMaster_Filter1_Id <> 0 And intMaster_Filter2_Id = 0 And intCompany_Id = 0 And intEmp_category_Id = 0 Then
                        Dt_FilterEmployee.DefaultView.RowFilter = "Convert([" & strFieldNm & "],'System.String') Like '" & EscapeLikeValue(Replace(txt_Search.Text.Trim, "'", " ")) & "%'  and  branch_id=" & intMaster_Filter1_Id.ToString & ""
                    ElseIf intMaster_Filter1_Id = 0 And intMaster_Filter2_Id <> 0 And intCompany_Id = 0 And intEmp_category_Id = 0 Then
                        Dt_FilterEmployee.DefaultView.RowFilter = "Convert([" & strFieldNm & "],'System.String') Like '" & EscapeLikeValue(Replace(txt_Search.Text.Trim, "'", " ")) & "%'  and department_id=" & intMaster_Filter2_Id.ToString & ""
                    ElseIf intMaster_Filter1_Id = 0 And intMaster_Filter2_Id = 0 And intCompany_Id = 0 And intEmp_category_Id <> 0 Then
                        Dt_FilterEmployee.DefaultView.RowFilter = "Convert([" & strFieldNm & "],'System.String') Like '" & EscapeLikeValue(Replace(txt_Search.Text.Trim, "'", " ")) & "%'  and Category='" & ddl_EmpGroup.Text.Trim.Replace("'", "''") & "'"
                    Else
                        Dt_FilterEmployee.DefaultView.RowFilter = "Convert([" & strFieldNm & "],'System.String') Like '" & EscapeLikeValue(Replace(txt_Search.Text.Trim, "'", " ")) & "%'  and branch_id=" & intMaster_Filter1_Id.ToString & " and department_id=" & intMaster_Filter2_Id.ToString & " and comp_id=" & intCompany_Id.ToString & "   and Category='" & ddl_EmpGroup.Text.Trim.Replace("'", "''") & "'"
                    End If

                    Dt_Record = Dt_FilterEmployee.DefaultView.ToTable.Copy
                Else
                    ' Tags outside the listed modes filter the fetched table's own view instead of
                    ' Dt_FilterEmployee.
                    If objMasterDataSet.Tables("Attendance_info").Rows.Count <= 0 Then
                        Exit Sub
                    End If
                    objMasterDataSet.Tables("Attendance_info").DefaultView.RowFilter = "Convert([" & strFieldNm & "],'System.String') Like '" & EscapeLikeValue(Replace(txt_Search.Text.Trim, "'", " ")) & "%'  "
                    Dt_Record = objMasterDataSet.Tables("Attendance_info").DefaultView.ToTable.Copy
                End If
            Else
                Filter_MasterGrid()
            End If
            ' An empty result leaves nothing to place the cursor on.
            If dgvMain.RowCount - 1 < 0 Then
                Exit Sub
            End If
            Dt_Record = objMasterDataSet.Tables("Attendance_info").DefaultView.ToTable.Copy
            ' The cursor returns to the first row in the searched column. Because the rows have
            ' changed, the check counters restart at the new row count and 0.
            dgvMain.CurrentCell = dgvMain(vCurCelId, 0)
            TotalCheckBoxes = dgvMain.RowCount
            TotalCheckedCheckBoxes = 0
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region "Grid Evens"
    ''' <summary>
    ''' Typing on the grid edits the search box: Backspace removes the last character, Tab, Esc and
    ''' Enter are ignored, and any other character is appended. Each change fires
    ''' txt_Search_TextChanged, which refilters. In the daily modes, keys pressed on the check-box
    ''' column are not passed on.
    ''' </summary>
    Private Sub DgvMain_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgvMain.KeyPress

        Try
            If dgvMain.CurrentCell Is Nothing Then
                Exit Sub
            End If
            If strFrmTag.ToUpper = "PUNCH_DAILY" Or strFrmTag.ToUpper = "CALCULATE_DAYS" Then
                If dgvMain.CurrentCell.ColumnIndex = 0 Then Exit Sub
            End If
            Dim intSearchtext As Integer = 0

            intSearchtext = txt_Search.Text.Length
            If e.KeyChar = vbTab _
                            Or e.KeyChar = Chr(Keys.Escape) _
                            Then
                Exit Sub
            ElseIf e.KeyChar = Chr(Keys.Enter) Then
                Exit Sub

            ElseIf e.KeyChar = Chr(Keys.Back) Then
                If intSearchtext > 0 Then
                    txt_Search.Text = txt_Search.Text.Substring(0, intSearchtext - 1)
                End If
            Else
                txt_Search.Text = txt_Search.Text & e.KeyChar
            End If

        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Clearing the text fires the search handler, which falls back to Filter_MasterGrid.
    ''' </summary>
    Private Sub btn_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Clear.Click
        txt_Search.Text = String.Empty
    End Sub


    ''' <summary>
    ''' Only the four arrow keys are passed to ModGeneral.GridCol_TextSerch along with the grid.
    ''' Every other key in the search box is left to the TextBox.
    ''' </summary>
    Private Sub txt_Search_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Search.KeyDown

        Try
            If Not (e.KeyCode = System.Windows.Forms.Keys.Right Or e.KeyCode = System.Windows.Forms.Keys.Left Or _
                        e.KeyCode = System.Windows.Forms.Keys.Up Or e.KeyCode = System.Windows.Forms.Keys.Down) Then
                Exit Sub
            Else
                ModGeneral.GridCol_TextSerch(sender, dgvMain, e)
            End If

        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub ddl_Company_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_Company.SelectedIndexChanged
        Filter_MasterGrid()
        Filter_Record()
    End Sub
#End Region

#Region "View Button Click"
    ''' <summary>
    ''' PUNCH opens the correction form for the employee recorded by CellEnter. The other modes
    ''' collect the checked rows, project them to their employee_id column, and pass that table to
    ''' ModGeneral.CraeteStaticBulk_EmpTable before opening their dialog. Without a checked row the
    ''' dialog is not opened.
    ''' </summary>
    Private Sub btn_View_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_View.Click
        Try
            If strFrmTag.ToUpper = "PUNCH" Then
                Dim comp12 As New frmPunch_Correction(intEmployee_Id, strSelectedEmployee, "VIEW", dtp_From.Value.Date, dtp_To.Value.Date, strCardNo, intEmp_Company_Id, intReportType, "PUNCH_CORRECTION", strDbtype)
                comp12.ShowInTaskbar = False
                comp12.ShowDialog()
            ElseIf strFrmTag.ToUpper = "PUNCH_DAILY" Then
                Dim arrSelEmpId() As String
                ' This local shadows the field. Punch-type index 0 is sent as report type 3, and
                ' any other index is sent as itself.
                Dim intReportType As Integer
                If ddl_punchType.SelectedIndex = 0 Then
                    intReportType = 3
                Else
                    intReportType = ddl_punchType.SelectedIndex
                End If
                Dim dt_SelEmployee As New DataTable
                Dim DV_sel As New DataTable
                DV_sel = Dt_FilterEmployee.DefaultView.ToTable
                ' Split gives ("chk", "employee_id"), and index 1 picks employee_id as the single
                ' column kept.
                arrSelEmpId = "chk,employee_id".Split(",")
                DV_sel.DefaultView.RowFilter = "chk=1"
                ' ToTable with distinct set to False keeps one employee_id row per checked grid
                ' row, including repeats.
                dt_SelEmployee = DV_sel.DefaultView.ToTable(String.Empty, False, arrSelEmpId(1))

                If dt_SelEmployee.Rows.Count = 0 Then
                    MessageBox.Show("Please Select Employee...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
                ModGeneral.CraeteStaticBulk_EmpTable(dt_SelEmployee, strDbtype)
                Dim comp12 As New frmDateWisePunch("VIEW", dtp_To.Value.Date, strEmpId, intReportType, "PUNCH_DAILY", 0, strDbtype)
                comp12.ShowInTaskbar = False
                comp12.ShowDialog()
            ElseIf strFrmTag.ToUpper = "CALCULATE_DAYS" Then
                dt_To = dtp_To.Value
                Dim arrSelEmpId() As String
                Dim dt_SelEmployee As New DataTable
                Dim DV_sel As New DataTable
                DV_sel = Dt_FilterEmployee.DefaultView.ToTable
                arrSelEmpId = "chk,employee_id".Split(",")
                DV_sel.DefaultView.RowFilter = "chk=1"
                dt_SelEmployee = DV_sel.DefaultView.ToTable(String.Empty, False, arrSelEmpId(1))

                If dt_SelEmployee.Rows.Count = 0 Then
                    MessageBox.Show("Please Select Employee...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
                ModGeneral.CraeteStaticBulk_EmpTable(dt_SelEmployee, strDbtype)
                dt_From = dtp_From.Value.Date
                dt_To = dtp_To.Value.Date

                ' CALCULATE_DAYS passes the full From–To period, while PUNCH_DAILY passes only the
                ' To date.
                Dim comp11 As New frmEmpMonthly_Working("VIEW", dt_From.Date, dt_To.Date, strEmpId, 0, "ATTENDANCE_PROCESS", strDbtype)
                comp11.ShowInTaskbar = False
                comp11.ShowDialog()
            End If
            blnLoad = False
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region "Cell Enter"
    ''' <summary>
    ''' Records the employee on the entered row for the PUNCH-mode buttons, and the entered column
    ''' for the search. It skips the check-box column in the daily modes and any event raised while
    ''' blnLoad is True, such as during rebinding.
    ''' </summary>
    Private Sub dgvMain_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMain.CellEnter
        Try
            If strFrmTag.ToUpper = "PUNCH_DAILY" Or strFrmTag.ToUpper = "CALCULATE_DAYS" Then
                If e.ColumnIndex = 0 Then Exit Sub
            End If
            If blnLoad Then
                Exit Sub
            End If
            intEmployee_Id = dgvMain.Item("employee_id", e.RowIndex).Value
            strEmpName = dgvMain.Item("Employee Name", e.RowIndex).Value
            strCardNo = dgvMain.Item("Card_no", e.RowIndex).Value
            strEmpCode = dgvMain.Item("Employee Code", e.RowIndex).Value
            intEmp_Company_Id = dgvMain.Item("comp_id", e.RowIndex).Value

            ' Caption text passed to frmPunch_Correction by View, Modify and Calculate.
            Me.strSelectedEmployee = "Selected Employee Name : " & strEmpName & "       Emp Code : " & strEmpCode & "      Card No. : " & strCardNo

            strFieldNm = dgvMain.Columns(e.ColumnIndex).Name
            lbl_Search.Text = "Search On " & dgvMain.Columns(e.ColumnIndex).HeaderText

        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region "Modify And Add Button Click"
    ''' <summary>
    ''' PUNCH first removes duplicate punches for the current employee over the From–To dates
    ''' through DELETE_DUPLICATE_PUNCH_EMPWISE, then opens the correction form in MODIFY mode.
    ''' PUNCH_DAILY builds the bulk employee table from the checked rows, removes duplicates for the
    ''' To date only, and then opens the date-wise form. The bulk table has to be built before
    ''' DML_Punch runs, because strstaticTable is passed to that call.
    ''' </summary>
    Private Sub btn_Modify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Modify.Click
        Try
            If strFrmTag.ToUpper = "PUNCH" Then
                dt_From = dtp_From.Value.Date
                dt_To = dtp_To.Value.Date
                Using objTORMENEXEmployee As New TORMENEXCommonMaster(G_ConString, "DELETE_DUPLICATE_PUNCH_EMPWISE", strDbtype, 1)
                    objTORMENEXEmployee.DML_Punch(intEmployee_Id, dt_From, dt_To, strDbtype, 0)
                End Using

                Dim comp11 As New frmPunch_Correction(intEmployee_Id, strSelectedEmployee, "MODIFY", dtp_From.Value.Date, dtp_To.Value.Date, strCardNo, intEmp_Company_Id, intReportType, "PUNCH_CORRECTION", strDbtype)
                comp11.ShowInTaskbar = False
                comp11.ShowDialog()
            ElseIf strFrmTag.ToUpper = "PUNCH_DAILY" Then
                Dim arrSelEmpId() As String
                Dim dt_SelEmployee As New DataTable
                Dim DV_sel As New DataTable
                DV_sel = Dt_FilterEmployee.DefaultView.ToTable
                arrSelEmpId = "chk,employee_id".Split(",")
                DV_sel.DefaultView.RowFilter = "chk=1"
                dt_SelEmployee = DV_sel.DefaultView.ToTable(String.Empty, False, arrSelEmpId(1))
                If dt_SelEmployee.Rows.Count = 0 Then
                    MessageBox.Show("Please Select Employee...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
                ModGeneral.CraeteStaticBulk_EmpTable(dt_SelEmployee, strDbtype)
                ' In the daily mode both ends of the range are the single date shown in dtp_To.
                dt_From = dtp_To.Value.Date
                dt_To = dtp_To.Value.Date
                Using objTORMENEXEmployee As New TORMENEXCommonMaster(G_ConString, "DELETE_DUPLICATE_PUNCH", strDbtype, 1)
                    objTORMENEXEmployee.DML_Punch(strstaticTable, dt_From, dt_To, strDbtype, 0)
                End Using
                Dim comp122 As New frmDateWisePunch("MODIFY", dtp_To.Value.Date, strEmpId, 0, "PUNCH_DAILY", 0, strDbtype)
                comp122.ShowInTaskbar = False
                comp122.ShowDialog()
            End If
            blnLoad = False
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region "DatePicker events"
    ''' <summary>
    ''' Records the new From date. In CALCULATE_DAYS it also sets To to one month after From, less
    ''' one day. For example, From 21 March gives To 20 April. For From 31 January, DateAdd clamps
    ''' to the last day of February and the day subtracted gives the day before that. Setting To
    ''' fires its handler, which reloads the grid.
    ''' </summary>
    Private Sub dtp_From_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp_From.ValueChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            If strFrmTag.ToUpper = "PUNCH" Then
                ' The handler does nothing while either picker's year is 1900.
                If dtp_From.Value.Year = 1900 Or dtp_To.Value.Year = 1900 Then
                    Exit Sub
                End If
            ElseIf strFrmTag.ToUpper = "CALCULATE_DAYS" Then
                If dtp_From.Value.Year = 1900 Or dtp_To.Value.Year = 1900 Then
                    Exit Sub
                End If
                dt_From = dtp_From.Value.Date
                Dim dateNext As Date = DateAdd(DateInterval.Month, 1, dt_From).AddDays(-1)
                dtp_To.Value = dateNext
            End If
            dt_From = dtp_From.Value
            blnLoad = False
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Reloads and refilters the grid for the new range. In PUNCH_DAILY, From is first set equal to
    ''' To, so the range is one day.
    ''' </summary>
    Private Sub dtp_To_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp_To.ValueChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            If dtp_From.Value.Year = 1900 Or dtp_To.Value.Year = 1900 Then
                Exit Sub
            End If

            If strFrmTag.ToUpper = "PUNCH_DAILY" Then
                dtp_From.Value = dtp_To.Value
            End If

            Fill_EmployeeGrid()
            Filter_MasterGrid()
            Filter_Record()
            ' Setting Checked to True raises CheckedChanged only when it was False. The explicit
            ' call checks every row even when chk_All was already True.
            If strFrmTag.ToUpper = "PUNCH_DAILY" Or strFrmTag.ToUpper = "CALCULATE_DAYS" Then
                chk_All.Checked = True
                chk_All_CheckedChanged(sender, e)
            End If

            blnLoad = False
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The picked index becomes the report type. The grid is then fetched and filtered again
    ''' exactly as after a date change.
    ''' </summary>
    Private Sub ddl_punchType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_punchType.SelectedIndexChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            intReportType = ddl_punchType.SelectedIndex
            Fill_EmployeeGrid()
            Filter_MasterGrid()
            Filter_Record()
            If strFrmTag.ToUpper = "PUNCH_DAILY" Or strFrmTag.ToUpper = "CALCULATE_DAYS" Then
                chk_All.Checked = True
                chk_All_CheckedChanged(sender, e)
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Builds the checked-id list and opens the date-wise punch form in NEW mode for the To date,
    ''' with the database type given as "SQL".
    ''' </summary>
    Private Sub btn_New_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If strFrmTag.ToUpper = "PUNCH_DAILY" Then
                Get_EmployeeID_List()
                Dim comp11 As New frmDateWisePunch("NEW", dtp_To.Value.Date, strEmpId, 0, "PUNCH_DAILY", 0, "SQL")
                comp11.ShowInTaskbar = False
                comp11.ShowDialog()
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Writes 1 or 0 into every row's "chk" cell, following chk_All. It does not change the check
    ''' counters or the header box. Refresh repaints the cells that changed.
    ''' </summary>
    Private Sub chk_All_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_All.CheckedChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            If chk_All.Checked = True Then
                For I As Integer = 0 To dgvMain.Rows.Count - 1 Step 1
                    dgvMain.Item("chk", I).Value = 1
                Next
            Else
                For I As Integer = 0 To dgvMain.Rows.Count - 1 Step 1
                    dgvMain.Item("chk", I).Value = 0
                Next
            End If
            dgvMain.Refresh()
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' PUNCH opens the correction form in ATTENDANCE_PROCESS mode for the current employee.
    ''' PUNCH_DAILY passes the checked ids as strEmpId to the date-wise form. CALCULATE_DAYS builds
    ''' the bulk table from the checked rows, removes duplicate punches over From–To, and opens the
    ''' monthly working form in MODIFY mode.
    ''' </summary>
    Private Sub btn_CalculateAtt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_CalculateAtt.Click
        Dim arrSelEmpId() As String
        Dim dt_SelEmployee As New DataTable
        Dim DV_sel As New DataTable
        Try
            If strFrmTag.ToUpper = "PUNCH" Then
                dt_From = dtp_From.Value
                dt_To = dtp_To.Value
                Dim comp As New frmPunch_Correction(intEmployee_Id, strSelectedEmployee, "MODIFY", dt_From.Date, dt_To.Date, strCardNo, intEmp_Company_Id, intReportType, "ATTENDANCE_PROCESS", strDbtype)
                comp.ShowInTaskbar = False
                comp.ShowDialog()
            ElseIf strFrmTag.ToUpper = "PUNCH_DAILY" Then
                Dt_Filter_Record.AcceptChanges()
                dt_From = dtp_From.Value
                dt_To = dtp_To.Value
                Get_EmployeeID_List()
                Dim comp As New frmDateWisePunch("MODIFY", dt_To.Date, strEmpId, 0, "ATTENDANCE_PROCESS", 0, strDbtype)
                comp.ShowInTaskbar = False
                comp.ShowDialog()
            ElseIf strFrmTag.ToUpper = "CALCULATE_DAYS" Then
                ' When blnGlobalLicExpired is set, a message box is shown and nothing is
                ' calculated.
                If blnGlobalLicExpired Then
                    MessageBox.Show("Invalid argument. Error number 072", "")
                    Exit Sub
                End If
                dt_To = dtp_To.Value
                DV_sel = Dt_FilterEmployee.DefaultView.ToTable
                arrSelEmpId = "chk,employee_id".Split(",")
                DV_sel.DefaultView.RowFilter = "chk=1"
                dt_SelEmployee = DV_sel.DefaultView.ToTable(String.Empty, False, arrSelEmpId(1))
                If dt_SelEmployee.Rows.Count = 0 Then
                    MessageBox.Show("Please Select Employee...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
                ModGeneral.CraeteStaticBulk_EmpTable(dt_SelEmployee, strDbtype)
                dt_From = dtp_From.Value.Date
                dt_To = dtp_To.Value.Date
                Using objTORMENEXEmployee As New TORMENEXCommonMaster(G_ConString, "DELETE_DUPLICATE_PUNCH", strDbtype, 1)
                    objTORMENEXEmployee.DML_Punch(strstaticTable, dt_From, dt_To, strDbtype, 0)
                End Using
                Dim comp As New frmEmpMonthly_Working("MODIFY", dt_From.Date, dt_To.Date, strEmpId, 0, "ATTENDANCE_PROCESS", strDbtype)
                comp.ShowInTaskbar = False
                comp.ShowDialog()
            End If
            blnLoad = False
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' In CALCULATE_DAYS, sets From to the selected group's att_start_date day in the picked month.
    ''' Setting From fires its handler, which moves To to the period's end and so reloads the grid.
    ''' When the selected group text matches no row, From is left alone.
    ''' </summary>
    Private Sub dtp_Month_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp_Month.ValueChanged
        Dim dtrow() As DataRow
        Dim intdate As Integer
        Dim date_StartVal As Date
        Try
            If blnLoad Then Exit Sub
            If strFrmTag.ToUpper = "CALCULATE_DAYS" Then
                If dtp_From.Value.Year = 1900 Or dtp_To.Value.Year = 1900 Then
                    Exit Sub
                End If
                dtrow = Dt_EmpGroup.Select("name='" & ddl_EmpGroup.Text.Trim.Replace("'", "''") & "'")
                If dtrow.Length > 0 Then
                    ' The id-0 "All" row carries no start day of its own, so Rows(1) is used: the
                    ' first row after "All" once the table is sorted by id.
                    If dtrow(0).Item("id") > 0 Then
                        intdate = dtrow(0).Item("att_start_date")
                    Else
                        intdate = Dt_EmpGroup.Rows(1).Item("att_start_date")
                    End If
                    ' att_start_date is used as the day of the month. For example, 21 with the
                    ' picked month gives the 21st of that month. A day beyond the month's length
                    ' (31 in a 30-day month) gives the month's last day.
                    date_StartVal = New Date(dtp_Month.Value.Year, dtp_Month.Value.Month, Math.Min(intdate, Date.DaysInMonth(dtp_Month.Value.Year, dtp_Month.Value.Month)))
                    dtp_From.Value = date_StartVal
                End If
            End If

        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The start day depends on the group, so in CALCULATE_DAYS the period is recomputed before the
    ''' rows are filtered.
    ''' </summary>
    Private Sub ddl_EmpGroup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_EmpGroup.SelectedIndexChanged
        If strFrmTag.ToUpper = "CALCULATE_DAYS" Then
            dtp_Month_ValueChanged(sender, e)
        End If
        Filter_MasterGrid()
        Filter_Record()
    End Sub

    ''' <summary>
    ''' Moves To back one month, and its handler reloads. AddMonths clamps to the month's end, so 31
    ''' March becomes the last day of February.
    ''' </summary>
    Private Sub btn_MonthPre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_MonthPre.Click
        dtp_To.Value = dtp_To.Value.AddMonths(-1)
    End Sub

    Private Sub btn_MonthNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_MonthNext.Click
        Try
            ' Setting a picker's Value past MaxDate throws, so the step is taken only while one
            ' month later still fits.
            If dtp_To.MaxDate >= dtp_To.Value.AddMonths(+1) Then
                dtp_To.Value = dtp_To.Value.AddMonths(+1)
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

#Region "Delet Punch"
    ''' <summary>
    ''' After a confirmation naming the day, month name and year of dtp_To, this builds the bulk
    ''' table from the checked rows. It then calls DELETE_PUNCH for that single date and reports the
    ''' procedure's True or False result.
    ''' </summary>
    Private Sub btn_Delete_Punch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Delete.Click
        Try
            Dim Is_Delete As Boolean
            Dim strDateRange As String = dtp_To.Value.Date.Day.ToString & " " & MonthName(dtp_To.Value.Month) & " " & dtp_To.Value.Date.Year.ToString
            ' Answering No ends the handler before any table is built or any delete runs.
            If System.Windows.Forms.MessageBox.Show("Are you sure to delete selected employee puch for Date: " & strDateRange, "Confirm", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then Exit Sub
            Dim arrSelEmpId() As String
            Dim dt_Selected_Employee As New DataTable
            Dim DV_sel As New DataTable
            DV_sel = Dt_FilterEmployee.DefaultView.ToTable
            arrSelEmpId = "chk,employee_id".Split(",")
            DV_sel.DefaultView.RowFilter = "chk=1"
            dt_Selected_Employee = DV_sel.DefaultView.ToTable(String.Empty, False, arrSelEmpId(1))
            If dt_Selected_Employee.Rows.Count = 0 Then
                MessageBox.Show("Please Select Employee...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            ModGeneral.CraeteStaticBulk_EmpTable(dt_Selected_Employee, strDbtype)
            dt_From = dtp_To.Value.Date
            dt_To = dtp_To.Value.Date

            Using objTORMENEXEmployee As New TORMENEXCommonMaster(G_ConString, "DELETE_PUNCH", strDbtype, 1)
                Is_Delete = objTORMENEXEmployee.Execute_StoredProcedure(dtp_To.Value.Date, dtp_To.Value.Date, strstaticTable, strDbtype)
            End Using
            ' On a False result the failure message is shown and the handler ends.
            If Is_Delete Then
                MessageBox.Show("Employee Punch Deleted successfully....", "Delete Punch", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("Employee Punch Deletion Not Completed", "Delete Punch Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region

    Private Sub dgvMain_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvMain.ColumnHeaderMouseClick
        Try
            ' A click on the Employee Code header sorts by the row_num column and alternates the
            ' direction on each click.
            If dgvMain.Columns(e.ColumnIndex).HeaderText.ToUpper = "EMPLOYEE CODE" Then
                If blnSort Then
                    dgvMain.Sort(dgvMain.Columns("row_num"), System.ComponentModel.ListSortDirection.Ascending)
                    blnSort = False
                Else
                    dgvMain.Sort(dgvMain.Columns("row_num"), System.ComponentModel.ListSortDirection.Descending)
                    blnSort = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
