' Assigns employees to a roster and removes them from it. The roster is chosen through a shift
' group and then a roster combo. Load calls DefaultView, Fill_Combo and Fill_Grid in that order.
' IsShowAllEmployee decides whether Fill_Grid lists the roster's current employees (browse mode)
' or the employees not in it (new mode); DefaultView sets it False and NewClick sets it True. In
' new mode, ticking companies, locations, departments, designations or grades in dgv_Type narrows
' dt_Employees through its DefaultView.RowFilter. Characters typed in the grid also narrow it
' through a search filter on that same RowFilter. Save and Delete collect the ticked employee ids
' into a table, pass it to CraeteStaticBulk_EmpTable, and send the roster id and the
' strstaticTable name to TORMENEXCommonMaster.
Imports System.Text
Imports BCLEFM
Public Class frm_RosterAssign
#Region " Variables "
    ''' <summary>
    ''' Holds the fixed filter names loaded into ddl_FillterBy. These names are matched in upper
    ''' case by ddl_FillterBy_SelectedIndexChanged and Filter_EmployeeList, so adding one needs a
    ''' Case in both.
    ''' </summary>
    Private dt_FillterBy As DataTable
    ''' <summary>
    ''' The list bound to dgv_Type for the current filter choice. Filter_EmployeeList reads each
    ''' row's "chk" and "id" cells, so every list loaded here needs an id column.
    ''' </summary>
    Private dt_Type As DataTable
    Private dt_ShiftGroup As DataTable
    ''' <summary>
    ''' Roster rows for the current shift group. Their columns are given to ddl_Shift in the order
    ''' name, pattern_type, fromtodate, id, and the code parses SelectedItem.Col4 as the roster id
    ''' to match that fourth place.
    ''' </summary>
    Private dt_Shift As DataTable
    ''' <summary>
    ''' Source of dgv_EmployeeDetails. Filter_EmployeeList and the search box both write its
    ''' DefaultView.RowFilter, so whichever runs last replaces the other's filter.
    ''' </summary>
    Private dt_Employees As DataTable
    ''' <summary>
    ''' Set from the selected shift group's Col2 whenever ddl_ShiftGroup changes; -1 until then.
    ''' </summary>
    Private iShiftGroupID As Integer = -1
    Private iShiftID As Integer = -1
    ''' <summary>
    ''' Holds the current dgv_Type tick cell as an integer while Filter_EmployeeList walks the rows.
    ''' </summary>
    Dim IntRec As Integer
    ''' <summary>
    ''' Set by dgv_EmployeeDetails_CellEnter to the employee_id of the row just entered.
    ''' </summary>
    Private intMaster_Id As Integer
    ''' <summary>
    ''' Comma-terminated list of ticked ids built by Filter_EmployeeList; its last comma is cut off
    ''' before use.
    ''' </summary>
    Private strFillter As StringBuilder
    ''' <summary>
    ''' Name of the grid column last entered; the search filter in txtSearch_TextChanged uses it as
    ''' the column to match.
    ''' </summary>
    Private strFieldNm As String
    ''' <summary>
    ''' Column index the search keeps the cursor in. It starts at 1 because column 0 is the tick
    ''' column, which the search skips.
    ''' </summary>
    Private vCurCelId As Integer = 1
    ''' <summary>
    ''' True while the grid is being rebuilt, so dgv_EmployeeDetails_CellEnter ignores the cell
    ''' events this raises.
    ''' </summary>
    Private blnLoad As Boolean
    ''' <summary>
    ''' False selects the EMPINROSTER query in Fill_Grid and True selects NOTEMPINROSTER.
    ''' </summary>
    Private IsShowAllEmployee As Boolean = False
    ''' <summary>
    ''' True when the grid shows the roster's own employees. In that case every row is kept ticked
    ''' and dgv_Type ticks are locked in the filter and search handlers.
    ''' </summary>
    Private IsCheckEmployees As Boolean = False
    Dim strDatabaseType As String
    ''' <summary>
    ''' Toggles the direction of the Emp Code header sort; False means the next click sorts
    ''' descending.
    ''' </summary>
    Dim blnSort As Boolean = False
#End Region

    Private Sub frmRoster_Master_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Set before DefaultView and Fill_Combo so that dgv_EmployeeDetails_CellEnter stays
            ' inactive until the first grid load has finished.
            blnLoad = True
            ' CREATING DEFAULT VIEW OF FOMR
            DefaultView()

            'LOADING COMBOBOX
            Fill_Combo()

            ' Fill_Grid needs a selected roster, so the form is closed before any grid load when
            ' there is none.
            If ddl_Shift.Items.Count = 0 Then
                MessageBox.Show("Sorry..Roster Not Found", GetCaption(Caption.Require), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Me.Close()
                Exit Sub
            End If

            ' Runs in browse mode, because DefaultView has set IsShowAllEmployee to False, so the
            ' grid opens on the first roster's assigned employees.
            Fill_Grid()
            blnLoad = False

            'PAINTING BORDER
            AddHandler Me.Paint, AddressOf BorderPaint
            ' Each resize repaints the whole form so BorderPaint draws the border again at the new
            ' size.
            AddHandler Me.Resize, AddressOf Invalidate

            ddl_FillterBy.DropDownStyle = CustomComboBox.CustomDropDownStyle.Simple
            ddl_ShiftGroup.DropDownStyle = CustomComboBox.CustomDropDownStyle.Simple
            ddl_Shift.DropDownStyle = CustomComboBox.CustomDropDownStyle.Simple

        Catch ex As Exception
            ' Any failure during load is shown as a message and the form stays open.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' CREATING DEFAULT VIEW OF FOMR
    ''' </summary>
    Private Sub DefaultView()
        ' Returns the form to browse mode: New and Delete are shown, Save and Cancel are hidden,
        ' the filter controls are hidden and the grid is enlarged. It does not reload data, so
        ' every caller follows it with Fill_Grid for the IsShowAllEmployee change to take effect.
        Try
            'ASSIGN PERMISSION
            btnNew.Enabled = True
            btnNew.Visible = True
            btn_Save.Enabled = False
            btn_Save.Visible = False
            btnCancel.Visible = False
            btnCancel.Enabled = False
            btnDelete.Enabled = True
            btnDelete.Visible = True
            btn_Exit.Enabled = True

            'ASSIGN CONTROLS DEFAULT VISIBILITY
            lblFilterBy.Visible = False
            lblShiftGroup.Visible = True
            ddl_FillterBy.Visible = False
            ddl_ShiftGroup.Visible = True
            dgv_Type.Visible = False
            chkAll.Visible = False

            'ASSIGN CONTROLS DEFAULT POSITION
            lblShiftGroup.Location = New Point(4, 11)
            ddl_ShiftGroup.Location = New Point(80, 7)
            ddl_Shift.Location = New Point(406, 8)
            lblRoster.Location = New Point(329, 12)
            ddl_Shift.Size = New System.Drawing.Size(286, 21)
            btnNew.Location = New Point(318, 7)

            GroupBox1.Size = New System.Drawing.Size(702, 38)
            dgv_EmployeeDetails.Size = New System.Drawing.Size(702, 402)
            dgv_EmployeeDetails.Location = New Point(1, 73)
            chkEmployees.Location = New Point(12, 76)
            btnNew.Location = New System.Drawing.Point(540, 0)
            btn_Save.Location = New System.Drawing.Point(220, 93)
            btnDelete.Location = New System.Drawing.Point(458, 0)

            'SHOW ONLY CHECKED EMPLOYEE LIST IN GRID
            IsShowAllEmployee = False
            ddl_Shift.Enabled = True
            ddl_ShiftGroup.Enabled = True

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' CREATING NEW CLICK VIEW OF FOMR
    ''' </summary>
    Private Sub NewClick()
        ' Switches to assign mode. It shows New's replacement Save and Cancel, shows the filter-by
        ' combo and dgv_Type, enlarges the group box, and moves the employee grid down to make
        ' room.
        Try


            'ASSIGN CREATE NEW PERMISSION
            btnNew.Enabled = False
            btnNew.Visible = False
            btn_Save.Enabled = True
            btn_Save.Visible = True
            btnCancel.Visible = True
            btnCancel.Enabled = True
            btnDelete.Enabled = False
            btnDelete.Visible = False
            btn_Exit.Enabled = True

            'ASSIGN CONTROLS VISIBILITY
            lblFilterBy.Visible = True
            lblShiftGroup.Visible = True
            ddl_FillterBy.Visible = True
            ddl_ShiftGroup.Visible = True
            dgv_Type.Visible = True

            'ASSIGN CONTROLS POSITION
            lblShiftGroup.Location = New Point(3, 42)
            ddl_ShiftGroup.Location = New Point(80, 38)
            ddl_Shift.Location = New Point(80, 67)
            lblRoster.Location = New Point(3, 71)

            btnNew.Location = New Point(220, 93)

            GroupBox1.Size = New System.Drawing.Size(702, 147)
            dgv_EmployeeDetails.Size = New System.Drawing.Size(702, 296)
            dgv_EmployeeDetails.Location = New Point(1, 179)
            chkEmployees.Location = New Point(12, 182)

            btnNew.Location = New Point(220, 93)
            btn_Save.Location = New Point(540, 0)
            ddl_Shift.Size = New System.Drawing.Size(221, 21)
            btnDelete.Location = New System.Drawing.Point(311, 0)
            ' Both roster combos are locked while employees are chosen, so the ddl_Shift selection
            ' that btn_Save_Click reads as the target roster cannot change during selection.
            ddl_Shift.Enabled = False
            ddl_ShiftGroup.Enabled = False

            'SHOW ALL EMPLOYEE LIST IN GRID
            IsShowAllEmployee = True
            ' With IsShowAllEmployee True, Fill_Grid loads the employees not yet in the roster,
            ' leaves them unticked and shows chkAll.
            Fill_Grid()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' LOADING COMBOBOX
    ''' </summary>
    Private Sub Fill_Combo()
        ' Builds the filter list, loads the shift groups, and then loads the rosters of the first
        ' shift group.
        Try


            'FILLTER BY

            dt_FillterBy = New DataTable
            ' The filter list is built in memory; only the shift groups and rosters come from the
            ' database.
            dt_FillterBy.Columns.Add("name")
            dt_FillterBy.Rows.Add("Company")
            dt_FillterBy.Rows.Add("Location")
            dt_FillterBy.Rows.Add("Department")
            dt_FillterBy.Rows.Add("Designation")
            dt_FillterBy.Rows.Add("Grade")

            ddl_FillterBy.Items.Clear()
            ddl_FillterBy.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            ddl_FillterBy.SourceDataString = New String() {"name"}
            ddl_FillterBy.SourceDataTable = dt_FillterBy
            ddl_FillterBy.ValueMember = "name"
            If ddl_FillterBy.Items.Count > 0 Then
                ddl_FillterBy.SelectedIndex = 0
            End If


            '1.GET SHIFTGROUP
            Using TORMENEXGetMaster As New TORMENEXCommonMaster(G_ConString, "SHIFTGROUPBYDATE", strDatabaseType, 1)
                ' Shift groups come from the SHIFTGROUPBYDATE master with id 0; every master call
                ' in this form reads the table named Master_info from the returned set.
                dt_ShiftGroup = TORMENEXGetMaster.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using

            ddl_ShiftGroup.Items.Clear()
            ddl_ShiftGroup.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            ddl_ShiftGroup.SourceDataString = New String() {"name", "id"}
            ddl_ShiftGroup.SourceDataTable = dt_ShiftGroup
            ddl_ShiftGroup.ValueMember = "id"
            If ddl_ShiftGroup.Items.Count > 0 Then
                ddl_ShiftGroup.SelectedIndex = 0
            Else
                ' With no shift group, ddl_Shift is left unfilled, and Load then sees zero roster
                ' items and closes the form.
                Exit Sub
            End If

            '2. GET ROSTER MASTER
            Using BCBGetMaster As New TORMENEXCommonMaster(G_ConString, "ROSTERMASTERBYDATE", strDatabaseType, 1)
                ' The shift group id is parsed from Col2, which matches id's second place in
                ' SourceDataString. The date 01/01/1900 parses to the first of January whether the
                ' culture reads day or month first.
                dt_Shift = BCBGetMaster.GetMasterById(Integer.Parse(ddl_ShiftGroup.SelectedItem.Col2.ToString), CDate("01/01/1900"), strDatabaseType).Tables("Master_info")
            End Using

            ddl_Shift.Items.Clear()
            ddl_Shift.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            ddl_Shift.SourceDataString = New String() {"name", "pattern_type", "fromtodate", "id"}
            ddl_Shift.SourceDataTable = dt_Shift
            ddl_Shift.ValueMember = "id"
            If ddl_Shift.Items.Count > 0 Then
                ddl_Shift.SelectedIndex = 0
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' FILL GRID ON LOAD AND ON SELECTITEMCHANGE EVENT OF SHIFT CONTROL
    ''' </summary>
    Private Sub Fill_Grid()
        ' Reloads the employee grid for the selected roster, using the query that
        ' IsShowAllEmployee picks. It rebuilds the columns and then sets the ticks for the current
        ' mode.
        Try
            blnLoad = True


            'GET EMPLOYEE LIST
            If IsShowAllEmployee = False Then
                'SHOW ONLY CHECKED EMPLOYEE LIST IN GRID
                Using BCLcommon As New TORMENEXCommonMaster(G_ConString, "EMPINROSTER", strDatabaseType, 1)
                    ' Parsing Col4 throws when no roster is selected; the error is caught below
                    ' and shown as a message.
                    dt_Employees = BCLcommon.GetMaster(Integer.Parse(ddl_Shift.SelectedItem.Col4), strDatabaseType).Tables("Master_info")
                    IsCheckEmployees = True
                    ' Changing chkEmployees.Checked can raise its CheckedChanged handler, which
                    ' ticks or clears rows of the grid still bound to the old data. The rows are
                    ' ticked again after the rebind below.
                    chkEmployees.Checked = True
                    chkAll.Visible = False
                    chkEmployees.Enabled = True
                End Using
            Else
                'SHOW ALL EMPLOYEE LIST IN GRID
                Using BCLcommon As New TORMENEXCommonMaster(G_ConString, "NOTEMPINROSTER", strDatabaseType, 1)
                    dt_Employees = BCLcommon.GetMaster(Integer.Parse(ddl_Shift.SelectedItem.Col4), strDatabaseType).Tables("Master_info")
                    IsCheckEmployees = False
                    chkEmployees.Checked = False
                    chkEmployees.Enabled = True
                    chkAll.Visible = True
                End Using
            End If

            ' The grid is unbound before rebinding and column generation is turned off, so only
            ' the columns created next appear.
            dgv_EmployeeDetails.DataSource = Nothing
            dgv_EmployeeDetails.AutoGenerateColumns = False

            dgv_EmployeeDetails.DataSource = dt_Employees

            ' Other methods reach the tick column both by the name "chk" and by index 0, so it has
            ' to stay the first column created.
            dgv_EmployeeDetails.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_EmployeeDetails.CreateTextBox("employee_id", "employee_id", 100, True, False)
            dgv_EmployeeDetails.CreateTextBox("employee_code", "Emp Code", 100, True, True)
            dgv_EmployeeDetails.CreateTextBox("card_no", "Card No", 100, True, True)
            dgv_EmployeeDetails.CreateTextBox("Employee Name", "Employee Name", 100, True, True)
            dgv_EmployeeDetails.CreateTextBox("gender", "Gender", 100, True, True)
            dgv_EmployeeDetails.CreateTextBox("Joining Date", "Joining Date", 100, True, True)
            dgv_EmployeeDetails.CreateTextBox("Left Date", "Left Date", 100, True, False)
            ' row_num is used only as the sort key behind the Emp Code header click.
            dgv_EmployeeDetails.CreateTextBox("row_num", "row_num", 100, True, False)
            dgv_EmployeeDetails.Columns("Employee Name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_EmployeeDetails.DefaultCellStyle.BackColor = Color.White
            dgv_EmployeeDetails.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            ' In browse mode every row starts ticked. As a result, Delete removes every shown
            ' employee unless some are unticked first.
            If IsCheckEmployees = True Then
                For i As Integer = 0 To dgv_EmployeeDetails.Rows.Count - 1 Step 1
                    dgv_EmployeeDetails.Item(0, i).Value = True
                Next i
                dgv_Type.Columns("chk").ReadOnly = False
                dgv_EmployeeDetails.Columns("chk").ReadOnly = False
            Else
                dgv_Type.Columns("chk").ReadOnly = False
                dgv_EmployeeDetails.Columns("chk").ReadOnly = False
            End If

            blnLoad = False

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' EXIT EVENT OF FORM
    ''' </summary>
    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        If MessageBox.Show("Are You Sure To Close....", "Please Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = vbYes Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' SELECTITEMCHANGE EVENT OF FILTERBY CONTROL
    ''' </summary>
    Private Sub ddl_FillterBy_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_FillterBy.SelectedIndexChanged
        ' Loads the list for the chosen filter into dgv_Type with a tick column. A new choice
        ' replaces dt_Type, and the employee filter is not rebuilt until a tick changes.
        Try


            ' The selected value is upper-cased, so the Case labels must stay in capitals.
            Select Case ddl_FillterBy.SelectedValue.ToUpper
                Case "ALL"
                    dgv_Type.DataSource = Nothing
                Case "DEPARTMENT"

                    '1. GET DEPARTMENT LIST
                    Using BCLcommon As New TORMENEXCommonMaster(G_ConString, "SELECT_DEPARTMENT", strDatabaseType, 1)
                        dt_Type = BCLcommon.GetMaster(0, strDatabaseType).Tables("Master_info")
                    End Using

                    dgv_Type.DataSource = Nothing
                    dgv_Type.DataSource = dt_Type

                    dgv_Type.CreateCheckBox("chk", "", 30, False, True, False, False)
                    dgv_Type.CreateTextBox("name", "Department", 100, True, True)
                    dgv_Type.CreateTextBox("id", "id", 100, True, False)
                    dgv_Type.CreateTextBox("disp_name", "", 100, True, False)
                    dgv_Type.CreateTextBox("remarks", "", 100, True, False)

                    dgv_Type.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                    dgv_Type.DefaultCellStyle.BackColor = Color.White
                    dgv_Type.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
                Case "DESIGNATION"

                    '1. GET DESIGNATION LIST

                    Using BCLcommon As New TORMENEXCommonMaster(G_ConString, "SELECT_DESIGNATION", strDatabaseType, 1)
                        dt_Type = BCLcommon.GetMaster(0, strDatabaseType).Tables("Master_info")
                    End Using

                    dgv_Type.DataSource = Nothing
                    dgv_Type.DataSource = dt_Type

                    dgv_Type.CreateCheckBox("chk", "", 30, False, True, False, False)
                    dgv_Type.CreateTextBox("name", "Designation", 100, True, True)
                    dgv_Type.CreateTextBox("id", "id", 100, True, False)
                    dgv_Type.CreateTextBox("disp_name", "", 100, True, False)
                    dgv_Type.CreateTextBox("remarks", "", 100, True, False)

                    dgv_Type.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                    dgv_Type.DefaultCellStyle.BackColor = Color.White
                    dgv_Type.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
                Case "GRADE"
                    '1. GET GRADE LIST
                    Using BCLcommon As New TORMENEXCommonMaster(G_ConString, "SELECT_GRADE", strDatabaseType, 1)
                        dt_Type = BCLcommon.GetMaster(0, strDatabaseType).Tables("Master_info")
                    End Using

                    dgv_Type.DataSource = Nothing
                    dgv_Type.DataSource = dt_Type

                    dgv_Type.CreateCheckBox("chk", "", 30, False, True, False, False)
                    dgv_Type.CreateTextBox("name", "Grade", 100, True, True)
                    dgv_Type.CreateTextBox("id", "id", 100, True, False)
                    dgv_Type.CreateTextBox("disp_name", "", 100, True, False)
                    dgv_Type.CreateTextBox("remarks", "", 100, True, False)

                    dgv_Type.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                    dgv_Type.DefaultCellStyle.BackColor = Color.White
                    dgv_Type.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
                Case "LOCATION"
                    '1. GET BRANCH LIST
                    Using BCLcommon As New TORMENEXCommonMaster(G_ConString, "SELECT_BRANCH", strDatabaseType, 1)
                        dt_Type = BCLcommon.GetMaster(0, strDatabaseType).Tables("Master_info")
                    End Using

                    dgv_Type.DataSource = Nothing
                    dgv_Type.DataSource = dt_Type

                    dgv_Type.CreateCheckBox("chk", "", 30, False, True, False, False)
                    dgv_Type.CreateTextBox("name", "Branch", 100, True, True)
                    dgv_Type.CreateTextBox("id", "id", 100, True, False)

                    dgv_Type.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                    dgv_Type.DefaultCellStyle.BackColor = Color.White
                    dgv_Type.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
                ' The company list shows company_nm rather than name, so its fill column differs
                ' from the other branches.
                Case "COMPANY"
                    '1. GET COMPANY LIST
                    Using BCLcommon As New TORMENEXCommonMaster(G_ConString, "SELECT_COMPANY", strDatabaseType, 1)
                        dt_Type = BCLcommon.GetMaster(0, strDatabaseType).Tables("Master_info")
                    End Using

                    dgv_Type.DataSource = Nothing
                    dgv_Type.DataSource = dt_Type

                    dgv_Type.CreateCheckBox("chk", "", 30, False, True, False, False)
                    dgv_Type.CreateTextBox("company_nm", "Company", 100, True, True)
                    dgv_Type.CreateTextBox("id", "id", 100, True, False)

                    dgv_Type.Columns("company_nm").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                    dgv_Type.DefaultCellStyle.BackColor = Color.White
                    dgv_Type.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            End Select

            ' When the grid holds the roster's own employees, ticks in dgv_Type are locked so the
            ' category filter cannot be changed.
            If IsCheckEmployees Then
                dgv_Type.Columns("chk").ReadOnly = True
            Else
                dgv_Type.Columns("chk").ReadOnly = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' CHECHED CHANGE EVENT OF CHEKALL CONTROL
    ''' </summary>
    Private Sub chkAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAll.CheckedChanged
        ' Ticks or clears every row of dgv_Type, then selects the first employee's code cell if
        ' the employee grid has any rows.
        Try


            If chkAll.Checked Then
                For i As Integer = 0 To dgv_Type.Rows.Count - 1
                    dgv_Type(0, i).Value = True
                Next
            Else
                For i As Integer = 0 To dgv_Type.Rows.Count - 1
                    dgv_Type(0, i).Value = False
                Next
            End If
            ' The row count check avoids an index error on an empty grid.
            If dgv_EmployeeDetails.RowCount > 0 Then
                dgv_EmployeeDetails.Item("employee_code", 0).Selected = True
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' SELECTITEMCHANGE EVENT OF SHIFTGROUP CONTROL
    ''' </summary>
    Private Sub ddl_ShiftGroup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_ShiftGroup.SelectedIndexChanged
        ' Reloads the rosters for the chosen shift group and selects the first one.
        Try


            If ddl_ShiftGroup.SelectedIndex > -1 Then

                ' Col2 holds the shift group id, as in Fill_Combo.
                iShiftGroupID = Integer.Parse(ddl_ShiftGroup.SelectedItem.Col2)

                'GET SHIFT ACCORDING TO ROSTERGROUP
                Using BCLcommon As New TORMENEXCommonMaster(G_ConString, "ROSTERMASTERBYDATE", strDatabaseType, 1)
                    dt_Shift = BCLcommon.GetMasterById(iShiftGroupID, CDate("01/01/1900"), strDatabaseType).Tables("Master_info")
                End Using

                ' ddl_Shift is cleared before the empty check, so a group without rosters leaves
                ' the combo with no items.
                ddl_Shift.Items.Clear()
                If dt_Shift.Rows.Count = 0 Then
                    MessageBox.Show("There is no roster for selected shift group")
                    Exit Sub
                End If
                ddl_Shift.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
                ddl_Shift.SourceDataString = New String() {"name", "pattern_type", "fromtodate", "id"}
                ddl_Shift.SourceDataTable = dt_Shift
                ddl_Shift.ValueMember = "id"
                If dt_Shift.Rows.Count > 0 Then
                    ddl_Shift.SelectedIndex = 0
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' CHECHED CHANGE EVENT OF CHEKemployee CONTROL
    ''' </summary>
    Private Sub chkEmployees_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEmployees.CheckedChanged
        ' Ticks or clears every employee row so that Save or Delete acts on all or none of them.
        Try


            If chkEmployees.Checked Then
                For i As Integer = 0 To dgv_EmployeeDetails.Rows.Count - 1
                    dgv_EmployeeDetails.Item(0, i).Value = True
                Next
            Else
                For i As Integer = 0 To dgv_EmployeeDetails.Rows.Count - 1
                    dgv_EmployeeDetails.Item(0, i).Value = False
                Next
            End If
            If dgv_EmployeeDetails.RowCount > 0 Then
                dgv_EmployeeDetails.Item("employee_code", 0).Selected = True
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' CELL VALUE CHANGED EVNT OF GRID dgv_type
    ''' </summary>
    Private Sub dgv_Type_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Type.CellValueChanged
        ' Commits a tick change in dgv_Type and rebuilds the employee filter. It only acts when
        ' the current cell is a checkbox, so edits in text cells are ignored.
        Try
            If TypeOf dgv_Type.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Type.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' CURRENT CELL DIRTY STATE CHANGED EVENT OF GRID dgv_type
    ''' </summary>
    Private Sub dgv_Type_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Type.CurrentCellDirtyStateChanged
        ' A checkbox edit normally stays uncommitted until the cell is left; committing it on the
        ' dirty-state change makes a single click filter the employees at once.
        Try
            If TypeOf dgv_Type.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Type.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' FILTER EMPLOYEELIST BY CHECKED ROWS OF GRID dgv_Type
    ''' </summary>
    Private Sub Filter_EmployeeList()
        ' Turns the ticked rows of dgv_Type into an "in" filter on the matching id column of
        ' dt_Employees. For example, ticking departments with ids 3 and 7 builds "3,7,", cuts the
        ' last comma and yields department_id in (3,7).
        Try


            ' Rows.Count counts the whole table, not only the rows the current filter shows.
            If dt_Employees.Rows.Count = 0 Then
                Exit Sub
            End If
            strFillter = New StringBuilder
            For I As Integer = 0 To dgv_Type.Rows.Count - 1
                ' An empty tick cell counts as unticked.
                IntRec = IIf(IsDBNull(dgv_Type("chk", I).Value), 0, dgv_Type("chk", I).Value)
                If IntRec <> 0 Then
                    If dgv_Type.Item("chk", I).Value = 1 Then
                        strFillter.Append(dgv_Type.Item("id", I).Value & ",")
                    End If
                End If
            Next

            ' With nothing ticked the list becomes "0", so the filter matches only rows whose id
            ' is 0 instead of failing on an empty "in ()".
            If strFillter.Length = 0 Then
                strFillter.Append(0 & ",")
            End If

            ' A filter name with no Case below leaves the criterion empty, and an empty criterion
            ' clears the filter and shows every row.
            Dim strFilterCriteria As String = String.Empty
            Select Case ddl_FillterBy.SelectedValue.ToUpper
                Case "DEPARTMENT"
                    strFilterCriteria = "department_id in (" & Mid(strFillter.ToString, 1, strFillter.Length - 1) & ") "
                Case "DESIGNATION"
                    strFilterCriteria = "designation_id in (" & Mid(strFillter.ToString, 1, strFillter.Length - 1) & ") "
                Case "GRADE"
                    strFilterCriteria = "grade_id in (" & Mid(strFillter.ToString, 1, strFillter.Length - 1) & ") "
                Case "LOCATION"
                    strFilterCriteria = "branch_id in (" & Mid(strFillter.ToString, 1, strFillter.Length - 1) & ") "
                Case "COMPANY"
                    strFilterCriteria = "comp_id in (" & Mid(strFillter.ToString, 1, strFillter.Length - 1) & ") "
            End Select
            ' This replaces any search filter set from txtSearch.
            dt_Employees.DefaultView.RowFilter = strFilterCriteria
            dgv_EmployeeDetails.DataSource = dt_Employees.DefaultView

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' CELL ENTER EVENT OF GRID dgv_EmployeeDetails
    ''' FOR SEARCHING EMPLOYEE RECDS
    ''' </summary>
    Private Sub dgv_EmployeeDetails_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmployeeDetails.CellEnter
        ' Records which employee and which column the cursor is on. The search box then filters on
        ' that column and its label names it. Loads and the tick column are skipped.
        Try


            If blnLoad Then Exit Sub
            If e.ColumnIndex = 0 Then
                Exit Sub
            End If
            intMaster_Id = dgv_EmployeeDetails.Item("employee_id", e.RowIndex).Value
            strFieldNm = dgv_EmployeeDetails.Columns(e.ColumnIndex).Name
            lblSearch.Text = "Search On " & dgv_EmployeeDetails.Columns(e.ColumnIndex).HeaderText

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' KEYDOWN PERFORM ARROW KEY CLICK OF GRID dgv_EmployeeDetails
    ''' FOR SEARCHING EMPLOYEE RECDS
    ''' </summary>
    Private Sub txtSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown
        Try


            ' Only the arrow keys are passed on to GridCol_TextSerch; every other key returns
            ' here.
            If Not e.KeyCode = Keys.Right And Not e.KeyCode = Keys.Left And Not e.KeyCode = Keys.Up And Not e.KeyCode = Keys.Down Then Exit Sub
            GridCol_TextSerch(sender, dgv_EmployeeDetails, e)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' TEXTCHANGE EVENT EXECUTE ON KEYPRESS EVNT OF GRID dgv_EmployeeDetails
    ''' FOR SEARCHING EMPLOYEE RECDS
    ''' </summary>
    Private Sub txtSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged
        ' Filters the employee grid on the remembered column by the typed prefix. When the text is
        ' cleared, it falls back to the category filter.
        Try


            ' On an empty grid there is no current cell, so the previous column is kept.
            If (dgv_EmployeeDetails.RowCount - 1) < 0 Then
                vCurCelId = vCurCelId
            ElseIf (dgv_EmployeeDetails.RowCount - 1) = 0 Then
                vCurCelId = dgv_EmployeeDetails.CurrentCell.ColumnIndex
            Else
                vCurCelId = dgv_EmployeeDetails.CurrentCell.ColumnIndex
            End If
            ' Column 0 is the tick column, which cannot be searched.
            If vCurCelId = 0 Then Exit Sub
            If txtSearch.Text.Trim.Length > 0 Then
                ' Quotes become spaces and the value is escaped before matching. The column is
                ' converted to text so numeric columns can be matched too. For example, "AB" on
                ' Emp Code gives Convert([employee_code],'System.String') Like 'AB%', a prefix
                ' match.
                dt_Employees.DefaultView.RowFilter = " Convert([" & strFieldNm & "],'System.String') Like '" & EscapeLikeValue(Replace(txtSearch.Text.Trim, "'", " ")) & "%'  "
            Else
                Filter_EmployeeList()
            End If

            ' In browse mode the rows that are visible again are ticked once more and dgv_Type
            ' stays locked.
            If IsCheckEmployees Then
                For i As Integer = 0 To dgv_EmployeeDetails.Rows.Count - 1 Step 1
                    dgv_EmployeeDetails.Item(0, i).Value = True
                Next
                dgv_Type.Columns("chk").ReadOnly = True
            Else
                dgv_Type.Columns("chk").ReadOnly = False
            End If
            If (dgv_EmployeeDetails.RowCount - 1) < 0 Then Exit Sub
            ' The cursor returns to the first row in the same column, so the next typed character
            ' keeps searching that column.
            dgv_EmployeeDetails.CurrentCell = dgv_EmployeeDetails.Item(vCurCelId, 0)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' OTHER CHAR KEYPRESS AFTER KEYPRESS OF GRID dgv_EmployeeDetails
    ''' FOR SEARCHING EMPLOYEE RECDS
    ''' </summary>
    Private Sub dgv_EmployeeDetails_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_EmployeeDetails.KeyPress
        ' Typing in the grid builds the search text and so raises txtSearch_TextChanged. Tab,
        ' Escape and Enter are ignored. Backspace removes the last character, so "A", "B" and then
        ' Backspace leave "A"; on empty text it does nothing.
        Try


            Dim len As Integer = txtSearch.Text.Length
            If e.KeyChar = vbTab Or e.KeyChar = Chr(27) Then
                Exit Sub
            End If
            If e.KeyChar = vbCr Then
                Exit Sub
            End If
            If e.KeyChar = vbBack Then
                If len > 0 Then
                    txtSearch.Text = txtSearch.Text.Substring(0, len - 1)
                End If
            Else
                txtSearch.Text = txtSearch.Text & e.KeyChar
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' SAVE BTN CLICK
    ''' </summary>
    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try

            ' The roster id is read first, so a missing roster selection throws before any other
            ' check.
            Dim iShift As Integer = Integer.Parse(ddl_Shift.SelectedItem.Col4)

            If dt_Employees.Rows.Count = 0 Then
                Exit Sub
            End If

            If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = vbYes Then

                Dim strTableName As String = String.Empty
                Using BCLcommon As New TORMENEXCommonMaster(G_ConString, "", strDatabaseType, 1)

                    Dim dt_chk As New DataTable
                    Dim dt_Employee As New DataTable

                    ' Copy takes every row of the table, including rows hidden by the current
                    ' filter. A ticked employee hidden by a filter is therefore still assigned,
                    ' unlike in Delete.
                    dt_Employees.AcceptChanges()
                    dt_Employee = dt_Employees.Copy
                    Dim split() As String = "chk,employee_id".Split(",")

                    ' The filter accepts the tick stored either as 1 or as true. ToTable then
                    ' keeps only the employee_id column of the ticked rows.
                    dt_Employee.DefaultView.RowFilter = "chk=1 or chk=true"
                    dt_chk = dt_Employee.DefaultView.ToTable(String.Empty, False, New String() {split(1)})
                    If dt_chk.Rows.Count = 0 Then
                        MessageBox.Show("Please select employees", "Employee not selected", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub
                    End If
                    ' The ticked ids are handed to CraeteStaticBulk_EmpTable, and the table name
                    ' used by the next calls is read from strstaticTable right after it.
                    Call CraeteStaticBulk_EmpTable(dt_chk, strDatabaseType)
                    strTableName = strstaticTable

                    Dim dt As New DataTable
                    'Check Already assigned shift
                    Try
                        ' Any row returned counts as a clash, and the whole save is stopped with a
                        ' message; no employee is assigned.
                        dt = BCLcommon.CheckRosterAssignment(iShift, strTableName, strDatabaseType)
                    Catch ex As Exception
                        Throw
                    End Try

                    If dt.Rows.Count = 0 Then
                        Call CraeteStaticBulk_EmpTable(dt_chk, strDatabaseType)
                        strTableName = strstaticTable
                        BCLcommon.RosterAssignment(iShift, strTableName, strDatabaseType)
                    Else
                        MsgBox("Shift Already Assigned for this dates", vbExclamation)
                        Exit Sub
                    End If

                End Using

                'CLEAR FORM DATA
                DefaultView()

                Fill_Grid()

                MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' NEW BTN CLICK
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        NewClick()
    End Sub

    ''' <summary>
    ''' SELECTITEMCHANGE EVENT OF SHIFT CONTROL
    ''' </summary>
    Private Sub ddl_Shift_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_Shift.SelectedIndexChanged
        ' Every roster change reloads the grid with the query of the current mode.
        Fill_Grid()
    End Sub

    ''' <summary>
    ''' CANCEL BTN CLICK
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cancel drops the ticks and returns to browse mode with the roster's assigned employees.
        DefaultView()
        Fill_Grid()
    End Sub

    ''' <summary>
    ''' DELETE BTN CLICK
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If dt_Employees.Rows.Count = 0 Then
            Exit Sub
        End If

        If dgv_EmployeeDetails.RowCount > 0 Then
            ' Moving the current cell off the tick column ends any edit in progress there, so the
            ' last click is in the data before the ticks are read.
            dgv_EmployeeDetails.CurrentCell = dgv_EmployeeDetails.Item(2, 0)
        End If
        dgv_EmployeeDetails.Focus()
        Dim Msg As MsgBoxResult
        Msg = MessageBox.Show("Do you want to delete?", "Please Confirm...", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If Msg = MsgBoxResult.Yes Then

            If ddl_Shift.SelectedItem Is Nothing Then Exit Sub
            ' The roster id is parsed from Col4, as in Save.
            Dim iShif As Integer = Integer.Parse(ddl_Shift.SelectedItem.Col4)

            If dgv_EmployeeDetails.RowCount > 0 Then
                dgv_EmployeeDetails.Item("employee_code", 0).Selected = True
            End If

            Dim strTableName As String = String.Empty
            Dim dt_chk As New DataTable
            Dim dt_Employee As New DataTable

            ' Steps like those in btn_Save_Click turn the ticked rows shown in the grid into a
            ' table of employee ids.
            dt_Employees.AcceptChanges()
            ' DefaultView.ToTable keeps only the rows the current filter shows, so ticked rows
            ' hidden by a search are not removed.
            dt_Employee = dt_Employees.DefaultView.ToTable()
            Dim split() As String = "chk,employee_id".Split(",")

            dt_Employee.DefaultView.RowFilter = "chk=1 or chk=true"
            dt_chk = dt_Employee.DefaultView.ToTable(String.Empty, False, New String() {split(1)})
            If dt_chk.Rows.Count = 0 Then
                MsgBox("Please select employees", vbInformation, "Employee not selected")
                Exit Sub
            End If
            Call CraeteStaticBulk_EmpTable(dt_chk, strDatabaseType)
            strTableName = strstaticTable
            Using TORMENEXCommanMaster As New TORMENEXCommonMaster(G_ConString, "", strDatabaseType, 1)
                ' Removes the listed employees from the roster with the same roster id and id
                ' table pattern that Save uses.
                TORMENEXCommanMaster.DeleteRosterAssignment(iShif, strTableName, strDatabaseType)
                MsgBox("Successfully Deleted", vbInformation)
            End Using

            ' The grid is reloaded in browse mode so the removed employees disappear from it.
            DefaultView()
            Fill_Grid()
        End If
    End Sub

#Region "Border"
    ''' <summary>
    ''' Draws a one-pixel blue border around the form. Subtracting 1 from the width and height keeps
    ''' the right and bottom edges inside the drawable area, and the name check limits drawing to
    ''' the form itself.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim ctrl As Control
        ctrl = CType(sender, Control)
        If ctrl.Name = Me.Name Then
            Using borderPen As New Pen(Color.Blue)
                e.Graphics.DrawRectangle(borderPen, New Rectangle _
                 (0, 0, Me.Width - 1, Me.Height - 1))
            End Using
        End If
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Repaints the whole form on each resize so the border follows the new size.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub
#End Region

#Region "external declaration for form drag"
    ''' <summary>
    ''' DECLARATION OF FOMR DRAG FUNCTION
    ''' </summary>
    Public Declare Auto Function SendMessage Lib "user32.dll" Alias "SendMessage" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Public Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2
    ''' <summary>
    ''' Dragging the header panel moves the form. Releasing the mouse capture and sending
    ''' WM_NCLBUTTONDOWN with HT_CAPTION makes Windows treat the press as one on a title bar.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    Public Sub New(Optional ByVal strDbtype As String = "SQL")
        ' This is set before InitializeComponent and passed to every TORMENEXCommonMaster call. It
        ' defaults to "SQL".
        strDatabaseType = strDbtype
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
#End Region

    ''' <summary>
    ''' Clicking the Emp Code header sorts the grid by the hidden row_num column, alternating
    ''' between descending and ascending. The first click sorts descending and sets blnSort, so the
    ''' second click sorts ascending.
    ''' </summary>
    Private Sub dgv_EmployeeDetails_ColumnHeaderMouseClick(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgv_EmployeeDetails.ColumnHeaderMouseClick
        Try
            If dgv_EmployeeDetails.Columns(e.ColumnIndex).HeaderText.ToUpper = "EMP CODE" Then

                If blnSort Then
                    dgv_EmployeeDetails.Sort(dgv_EmployeeDetails.Columns("row_num"), System.ComponentModel.ListSortDirection.Ascending)
                    blnSort = False
                Else
                    dgv_EmployeeDetails.Sort(dgv_EmployeeDetails.Columns("row_num"), System.ComponentModel.ListSortDirection.Descending)
                    blnSort = True
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_VideoHelp_Click(sender As Object, e As EventArgs) Handles btn_VideoHelp.Click
        ' Opens the help video for ROSTERSCHEDULER as a modal window, and the Using block disposes
        ' of it once it closes.
        Using obj As New frmVideo("ROSTERSCHEDULER")
            obj.ShowInTaskbar = True
            obj.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' Each tick swaps the video help button between yellow with black text and red with white
    ''' text; any colour other than yellow becomes yellow.
    ''' </summary>
    Private Sub Timer_VidoHelp_Tick(sender As Object, e As EventArgs) Handles Timer_VidoHelp.Tick
        Try
            If Me.btn_VideoHelp.BackColor = Color.Yellow Then
                Me.btn_VideoHelp.BackColor = Color.Red
                Me.btn_VideoHelp.ForeColor = Color.White
                Exit Sub
            End If

            Me.btn_VideoHelp.BackColor = Color.Yellow
            Me.btn_VideoHelp.ForeColor = Color.Black

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
End Class
