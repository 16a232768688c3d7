' Sets up a report-selection window. On load it fills the filter tabs with master lists fetched
' through the TORMENEX classes, limits the date pickers to the month range found in the data, and
' rearranges controls to suit strCallType. A header checkbox over dgv_EmpList and the per-row
' checkboxes share two counters, TotalCheckBoxes and TotalCheckedCheckBoxes, which decide whether
' the header shows as checked. Load must fill the employee grid before it creates the header
' checkbox and reads the row total. The borderless form also paints its own blue border and can be
' dragged by its header panel.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Windows.Forms
Imports System
Imports System.Data


Partial Public Class frm_ReportCaller
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the header's state into every row's "chk" cell, then sets the counter to all rows or
    ''' none. IsHeaderCheckBoxClicked is True only while this bulk update runs.
    ''' </summary>
    Private Sub HeaderCheckBoxClick(ByVal HCheckBox As CheckBox)

        IsHeaderCheckBoxClicked = True

        Dim Ro As DataGridViewRow

        For Each Ro In dgv_EmpList.Rows
            ' This cast assumes dgv_EmpList has a "chk" column of checkbox cells; any other cell
            ' type throws.
            CType(Ro.Cells("chk"), DataGridViewCheckBoxCell).Value = HCheckBox.Checked
        Next

        ' RefreshEdit reloads the current cell's editor from the new cell value, so a cell being
        ' edited shows the bulk change.
        dgv_EmpList.RefreshEdit()

        ' With 12 rows, checking the header gives 12 and unchecking it gives 0, without counting
        ' cells.
        TotalCheckedCheckBoxes = IIf(HCheckBox.Checked = True, TotalCheckBoxes, 0)

        IsHeaderCheckBoxClicked = False

    End Sub
    ''' <summary>
    ''' Changes the checked count by at most one for each row toggle and then keeps the header in
    ''' step. A Nothing cell is ignored.
    ''' </summary>
    Private Sub RowCheckBoxClick(ByVal RCheckBox As DataGridViewCheckBoxCell)

        If RCheckBox IsNot Nothing Then

            ' DBNull counts as unchecked. A Boolean True converts to the nonzero Integer -1, which
            ' is why the test below is "<> 0" and not "= 1".
            Dim isChecked As Integer = IIf(IsDBNull(RCheckBox.Value) = True, 0, RCheckBox.Value)

            ' The count rises only while it is below the total and falls only while it is above
            ' zero.
            If isChecked <> 0 AndAlso TotalCheckedCheckBoxes < TotalCheckBoxes Then
                TotalCheckedCheckBoxes = TotalCheckedCheckBoxes + 1
            ElseIf TotalCheckedCheckBoxes > 0 Then
                TotalCheckedCheckBoxes = TotalCheckedCheckBoxes - 1
            End If

            ' With 12 rows, a count of 11 unchecks the header and a count of 12 checks it.
            If TotalCheckedCheckBoxes < TotalCheckBoxes Then
                HeaderCheckBox.Checked = False
            ElseIf TotalCheckedCheckBoxes = TotalCheckBoxes Then
                HeaderCheckBox.Checked = True
            End If

        End If

    End Sub
    ''' <summary>
    ''' Draws the border only when the sender is the form itself, matched by Name. The rectangle is
    ''' Width-1 by Height-1 because DrawRectangle also paints the right and bottom edge pixels, so a
    ''' full-size rectangle would fall one pixel outside. The pen is disposed on every paint.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)

        Dim cnt As Control = CType(sender, Control)

        If cnt.Name = Me.Name Then
            Dim graphics As Graphics = e.Graphics

            Dim GBorder As Pen = New Pen(Color.Blue)

            Dim rect As Rectangle = New Rectangle(0, 0, Me.Width - 1, Me.Height - 1)

            graphics.DrawRectangle(GBorder, rect)
            GBorder.Dispose()
        End If

        GC.Collect()
    End Sub

    ''' <summary>
    ''' Wired to Resize so that the whole form is repainted and the border is redrawn at the new
    ''' size. It calls MyBase.Invalidate because this private Sub hides the form's own Invalidate by
    ''' name.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As EventArgs)
        MyBase.Invalidate()
    End Sub
    ''' <summary>
    ''' Releasing the mouse capture and sending a non-client button-down with the caption hit code
    ''' makes Windows treat a drag on pnl_Header as a title-bar drag, which moves the form.
    ''' </summary>
    Private Sub pnl_Header_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub
    Private Sub frm_ReportCaller_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' blnLoad stays True for the whole setup and is cleared just before the final checkbox
            ' and counter steps.
            blnLoad = True

            Lbl_Header.Text = strHeaderName
            ddl_Branch.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_MachineNo.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList

            ' Clearing the pages and adding them back fixes the tab order as Main, Company,
            ' Department, Designation, Grade, Shift, Employee, whatever order the designer used.
            TC_Filteration.TabPages.Clear()
            TC_Filteration.TabPages.Add(tp_Main)
            TC_Filteration.TabPages.Add(tp_Company)
            TC_Filteration.TabPages.Add(tp_Department)
            TC_Filteration.TabPages.Add(tp_Designation)
            TC_Filteration.TabPages.Add(tp_Grade)
            TC_Filteration.TabPages.Add(tp_Shift)
            TC_Filteration.TabPages.Add(tp_Employee)

            ' The earliest and latest dates for the current Caller are each moved to the first of
            ' their month, so a date on the 17th becomes the 1st. Max_Date is then passed through
            ' Custom_Date.
            Using _objDevice As New BCLEFM.TORMENEXDevice(m_Variable.G_ConString, Caller, strDbType)
                Min_Date = _objDevice.GetMax_MinDate(Caller, "MIN", strDbType)
                Max_Date = _objDevice.GetMax_MinDate(Caller, "MAX", strDbType)
                Min_Date = New Date(Min_Date.Year, Min_Date.Month, 1)
                Max_Date = New Date(Max_Date.Year, Max_Date.Month, 1)
                Max_Date = Custom_Date(Max_Date, "M", "F")

                ' The pickers are bounded only when the earliest date is later than the 1900
                ' value, compared through an implicit string-to-date conversion. Otherwise they
                ' keep their existing ranges.
                If Min_Date.Date > "01/01/1900" Then
                    dtp_From.MinDate = Min_Date.Date
                    dtp_From.MaxDate = Max_Date.Date
                    dtp_Till.MinDate = Min_Date.Date
                    dtp_Till.MaxDate = Max_Date.Date
                End If
            End Using

            ' The grids and combos are filled before the call-type branch, and the employee grid
            ' is filled before AddHeaderCheckBox and the row count below.
            Fill_AllGrid()
            Fill_AllCombo()

            Fill_GridEmployee()

            ' The call type is upper-cased, so "salary" also matches. SALARY, ODLEAVE and SHIFT
            ' relabel the first radio buttons and hide the rest. EMPMST swaps the date controls
            ' for a field picker. DAILY, MONTHLY and LEAVE go to Show_ReportButtons, and any other
            ' value keeps the designer layout.
            If strCallType.ToUpper = "SALARY" Then
                ddl_FilterBy.Items.Clear()
                ddl_FilterBy.Items.Add("Date Wise")
                ddl_FilterBy.Items.Add("Period Wise")
                ddl_FilterBy.Items.Add("Month Wise")
                ddl_FilterBy.SelectedIndex = 0
                RadioButton1.Checked = True
                RadioButton1.Text = "Pay Slip"
                RadioButton2.Text = "Salary Summary"
                RadioButton3.Text = "Paid as Matrix"
                RadioButton4.Text = "Rate as Matrix"
                RadioButton6.Visible = False
                RadioButton7.Visible = False
                RadioButton8.Visible = False
                RadioButton9.Visible = False
                RadioButton10.Visible = False
                RadioButton11.Visible = False
                RadioButton12.Visible = False
                RadioButton13.Visible = False
                RadioButton14.Visible = False
                Rectangle_1.Visible = True
                Lbl_Rect1.Visible = True
                Lbl_Rect1.Text = "General Report"
                Line_Rect1.Visible = True
            ElseIf strCallType.ToUpper = "EMPMST" Then
                ' Caller changes only after the date range above has been read, so that query used
                ' the earlier Caller value.
                Caller = 7
                ' This selects the third item of the existing list without refilling it. If the
                ' list has fewer than three items it throws, and the Catch skips all remaining
                ' setup, including the handler wiring.
                ddl_FilterBy.SelectedIndex = 2
                ddl_FilterBy.Visible = False
                dtp_From.Visible = False
                Lbl_DateTill.Visible = False
                dtp_Till.Visible = False
                LineShape1.Visible = False
                ddl_PunchType.Visible = False
                RadioButton1.Visible = False
                RadioButton2.Visible = False
                RadioButton3.Visible = False
                RadioButton4.Visible = False
                RadioButton5.Visible = False
                RadioButton6.Visible = False
                RadioButton7.Visible = False
                RadioButton8.Visible = False
                RadioButton9.Visible = False
                RadioButton10.Visible = False
                RadioButton11.Visible = False
                RadioButton12.Visible = False
                RadioButton13.Visible = False
                RadioButton14.Visible = False
                ' These moves put the group-by controls at the top and reuse Lbl_FromDate and
                ' Lbl_FilterBy as captions above the field grid and the sequence text box, in the
                ' space freed by the hidden date controls.
                Lbl_GroupBy.Location = New Point(5, 8)
                ddl_GroupBy.Location = New Point(81, 5)

                Lbl_FromDate.Location = New Point(2, 32)
                Lbl_FromDate.Text = "Select Information Field"

                Lbl_FilterBy.Location = New Point(403, 32)
                Lbl_FilterBy.Text = "Print Sequence"
                dgv_PrintOption.Visible = True
                dgv_PrintOption.Location = New Point(0, 48)
                dgv_PrintOption.Size = New System.Drawing.Size(400, 325)
                chk_AllField.Visible = True
                chk_AllField.Location = New Point(7, 53)
                chk_AllField.BringToFront()
                txt_DispFields.Visible = True
                txt_DispFields.Location = New Point(400, 48)
                txt_DispFields.Size = New System.Drawing.Size(270, 325)
                ' The print-option grid is filled before chk_AllField is checked, so any response
                ' to that check already sees the rows.
                FillGrid_PrintOption()
                chk_AllField.Checked = True

                ' For ORACLE only, Lbl_DateTill is reused to show the length of txt_DispFields as
                ' it stands at load time.
                If strDbType = "ORACLE" Then
                    Lbl_DateTill.Visible = True
                    Lbl_DateTill.Enabled = True
                    Lbl_DateTill.Location = New Point(560, 32)
                    Lbl_DateTill.Text = "Textlength = " & txt_DispFields.Text.Length
                End If
            ElseIf strCallType.ToUpper = "ODLEAVE" Then
                ddl_FilterBy.Items.Clear()
                ddl_FilterBy.Items.Add("Date Wise")
                ddl_FilterBy.Items.Add("Period Wise")
                ddl_FilterBy.Items.Add("Month Wise")
                ddl_FilterBy.SelectedIndex = 0
                ddl_FilterBy.Enabled = True
                RadioButton1.Checked = True
                RadioButton1.Text = "OD Summary"
                RadioButton2.Text = "OD Detail"
                RadioButton3.Visible = False
                RadioButton4.Visible = False
                RadioButton5.Visible = False
                RadioButton6.Visible = False
                RadioButton7.Visible = False
                RadioButton8.Visible = False
                RadioButton9.Visible = False
                RadioButton10.Visible = False
                RadioButton11.Visible = False
                RadioButton12.Visible = False
                RadioButton13.Visible = False
                RadioButton14.Visible = False
                Rectangle_1.Visible = True
                Lbl_Rect1.Visible = True
                Lbl_Rect1.Text = "General Report"
                Line_Rect1.Visible = True
            ElseIf strCallType.ToUpper = "SHIFT" Then
                ddl_FilterBy.Items.Clear()
                ddl_FilterBy.Items.Add("Date Wise")
                ddl_FilterBy.Items.Add("Period Wise")
                ddl_FilterBy.Items.Add("Month Wise")
                ddl_FilterBy.SelectedIndex = 0
                ddl_FilterBy.Enabled = True
                RadioButton1.Checked = True
                RadioButton1.Text = "Employee Shift Scheduler"
                RadioButton2.Text = "Employee Shift Scheduler Group by Shift"
                RadioButton3.Visible = False
                RadioButton4.Visible = False
                RadioButton5.Visible = False
                RadioButton6.Visible = False
                RadioButton7.Visible = False
                RadioButton8.Visible = False
                RadioButton9.Visible = False
                RadioButton10.Visible = False
                RadioButton11.Visible = False
                RadioButton12.Visible = False
                RadioButton13.Visible = False
                RadioButton14.Visible = False
                Rectangle_1.Visible = True
                Lbl_Rect1.Visible = True
                Lbl_Rect1.Text = "General Report"
                Line_Rect1.Visible = True
            ElseIf strCallType.ToUpper = "DAILY" Or strCallType.ToUpper = "MONTHLY" Or strCallType.ToUpper = "LEAVE" Then
                Show_ReportButtons()
            End If

            ' App types 1, 2 and 3 rename the company tab. Any other value keeps the designer
            ' caption.
            If m_Variable.intGlobalAppType = 1 Then
                tp_Company.Text = " School "
            ElseIf m_Variable.intGlobalAppType = 2 Then
                tp_Company.Text = " College "
            ElseIf m_Variable.intGlobalAppType = 3 Then
                tp_Company.Text = " Institute "
            End If

            ' These handlers are added at run time inside Load, so they are attached once for each
            ' form instance.
            AddHandler Paint, AddressOf BorderPaint 'To border around form

            AddHandler Resize, AddressOf Invalidate

            ' The header checkbox must exist before its KeyUp and MouseClick events can be wired.
            AddHeaderCheckBox()
            AddHandler HeaderCheckBox.KeyUp, AddressOf HeaderCheckBox_KeyUp
            AddHandler HeaderCheckBox.MouseClick, AddressOf HeaderCheckBox_MouseClick

            ' blnLoad is cleared before chk_AllEmp is toggled off and on, so those changes are not
            ' marked as happening during setup. The counters are reset in between: with 40
            ' employee rows, TotalCheckBoxes becomes 40 and the checked count starts at 0.
            blnLoad = False
            chk_AllEmp.Checked = False
            TotalCheckBoxes = dgv_EmpList.RowCount
            TotalCheckedCheckBoxes = 0

            chk_AllEmp.Checked = True
            ' chk_AllEmp is checked and then hidden, as is the calculate button.
            chk_AllEmp.Visible = False
            btn_CalculateAtt.Visible = False

        Catch ex As Exception
            ' Any exception stops the rest of Load, so the later controls and handlers stay as
            ' they were when the error occurred.
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Loads each master list with TORMENEXCommonMaster using a query key, takes its "Master_info"
    ''' table, and binds it to its grid with a check column, a name column and a zero-width id
    ''' column. Each list has its own Try, so one failed fetch does not stop the others. Shift and
    ''' EMPCATEGORY_COMBO share a Try.
    ''' </summary>
    Private Sub Fill_AllGrid()
        Try
            ''''''''' Company GridFill '''''''''''''
            Using _ObjMaster As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "SELECT_COMPANY", strDbType, m_Variable.intGlobalUserID)
                Dt_Company = _ObjMaster.GetMaster(0, strDbType).Tables("Master_info")
            End Using

            ' Setting DataSource to Nothing first drops the old binding, so the columns are
            ' rebuilt from the new table.
            dgv_Company.DataSource = Nothing
            dgv_Company.DataSource = Dt_Company

            dgv_Company.CreateCheckBox("chk", "", 30, False, True, False, False)

            dgv_Company.CreateTextBox("school_nm", "Name", 100, True, True)
            dgv_Company.CreateTextBox("id", "id", 0, True, False)
            dgv_Company.Columns.Item("school_nm").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_Company.MultiSelect = False
            dgv_Company.AllowUserToResizeRows = False
            dgv_Company.ColumnHeadersHeight = 24

            dgv_Company.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            ' DataTable.Copy makes a separate table with its own rows, so the Dt_Search tables do
            ' not change along with the bound grid table.
            Dt_SearchCompany = Dt_Company.Copy
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        Try
            ' ''''''''' Branch GridFill '''''''''''''
            Using _ObjMaster As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "SELECT_BRANCH", strDbType, m_Variable.intGlobalUserID)

                Dt_Branch = _ObjMaster.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            ' A synthetic "All" row with id 0 is added to the fetched branches and the table is
            ' passed to SortTable by id. Selecting index 0 below then picks whichever row comes
            ' first.
            Dim DRow As DataRow
            DRow = Dt_Branch.NewRow
            DRow("id") = 0
            DRow("name") = "All"
            Dt_Branch.Rows.Add(DRow)
            SortTable(Dt_Branch, "id")

            ' The selection and items are cleared before the new source is assigned, so no old
            ' entries or old index remain.
            ddl_Branch.SelectedIndex = -1
            ddl_Branch.Items.Clear()
            ddl_Branch.LoadingType = CustomComboBox.CaricamentoCombo.ComboBox
            ' New String(1) creates a two-element array, holding the "name" and "id" column names.
            ddl_Branch.SourceDataString = New String(1) {"name", "id"}
            ddl_Branch.SourceDataTable = Dt_Branch


            If Dt_Branch.Rows.Count > 0 Then ddl_Branch.SelectedIndex = 0
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        Try
            ''''''''' Deaprtment GridFill '''''''''''''
            Using _ObjMaster As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "SELECT_DEPARTMENT", strDbType, m_Variable.intGlobalUserID)
                Dt_Department = _ObjMaster.GetMaster(0, strDbType).Tables("Master_info")
            End Using

            dgv_Department.DataSource = Nothing
            dgv_Department.DataSource = Dt_Department
            dgv_Department.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_Department.CreateTextBox("name", "Department", 100, True, True)

            dgv_Department.CreateTextBox("id", "id", 0, True, False)
            dgv_Department.Columns.Item("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_Department.AllowUserToAddRows = False
            dgv_Department.MultiSelect = False
            dgv_Department.AllowUserToResizeRows = False
            dgv_Department.ColumnHeadersHeight = 24
            dgv_Department.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            Dt_SearchDepartment = Dt_Department.Copy
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        Try
            '''''''''' Designation GridFill'''''''''''''
            Using _ObjMaster As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "SELECT_DESIGNATION", strDbType, m_Variable.intGlobalUserID)
                Dt_Designation = _ObjMaster.GetMaster(0, strDbType).Tables("Master_info")
            End Using

            dgv_Designation.DataSource = Nothing
            dgv_Designation.DataSource = Dt_Designation
            dgv_Designation.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_Designation.CreateTextBox("name", "Designation", 100, True, True)

            dgv_Designation.CreateTextBox("id", "id", 0, True, False)
            dgv_Designation.Columns.Item("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_Designation.AllowUserToAddRows = False
            dgv_Designation.MultiSelect = False
            dgv_Designation.AllowUserToResizeRows = False
            dgv_Designation.ColumnHeadersHeight = 24
            dgv_Designation.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            Dt_SearchDesignation = Dt_Designation.Copy
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        Try
            ' ''''' Grade GridFill '''''''''''''
            Using _ObjMaster As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "SELECT_GRADE", strDbType, 1)
                Dt_Grade = _ObjMaster.GetMaster(0, strDbType).Tables("Master_info")
            End Using

            dgv_Grade.DataSource = Nothing
            dgv_Grade.DataSource = Dt_Grade
            dgv_Grade.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_Grade.CreateTextBox("name", "Grade", 100, True, True)

            dgv_Grade.CreateTextBox("id", "id", 0, True, False)
            dgv_Grade.Columns.Item("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_Grade.AllowUserToAddRows = False
            dgv_Grade.MultiSelect = False
            dgv_Grade.AllowUserToResizeRows = False
            dgv_Grade.ColumnHeadersHeight = 24
            dgv_Grade.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            Dt_SearchGrade = Dt_Grade.Copy
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        Try
            ' The table is reset to an empty one first, so if the fetch throws, the grid binding
            ' is skipped and Dt_ShiftGroup is left empty rather than holding the previous list.
            Dt_ShiftGroup = New DataTable
            Using _ObjMaster As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "SELECT_SHIFTGROUP", strDbType, 1)
                Dt_ShiftGroup = _ObjMaster.GetMaster(0, strDbType).Tables("Master_info")
            End Using

            dgv_ShiftGroup.DataSource = Nothing
            dgv_ShiftGroup.DataSource = Dt_ShiftGroup
            dgv_ShiftGroup.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_ShiftGroup.CreateTextBox("name", "Shift Group", 100, True, True)
            dgv_ShiftGroup.CreateTextBox("id", "id", 0, True, False)
            dgv_ShiftGroup.Columns.Item("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_ShiftGroup.AllowUserToAddRows = False
            dgv_ShiftGroup.MultiSelect = False
            dgv_ShiftGroup.AllowUserToResizeRows = False
            dgv_ShiftGroup.ColumnHeadersHeight = 24
            dgv_ShiftGroup.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            Dt_SearchShiftGroup = Dt_ShiftGroup.Copy
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        Try
            Dt_ShiftMst = New DataTable
            Using _ObjMaster As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "SELECT_SHIFT", strDbType, 1)
                Dt_ShiftMst = _ObjMaster.GetMaster(0, strDbType).Tables("Master_info")
            End Using

            dgv_Shift.DataSource = Nothing
            dgv_Shift.DataSource = Dt_ShiftMst
            dgv_Shift.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_Shift.CreateTextBox("shift_name", "Shift Name", 100, True, True)
            dgv_Shift.CreateTextBox("shift_start", "In Time", 70, True, True)
            dgv_Shift.CreateTextBox("shift_end", "out Time", 70, True, True)
            dgv_Shift.CreateTextBox("shift_group", "Shift Group", 100, True, True)
            dgv_Shift.CreateTextBox("id", "id", 0, True, False)
            dgv_Shift.CreateTextBox("grp_id", "grp_id", 0, True, False)
            ' Only shift_group fills the spare width. The name and time columns keep their fixed
            ' widths of 100 and 70.
            dgv_Shift.Columns.Item("shift_group").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_Shift.AllowUserToAddRows = False
            dgv_Shift.MultiSelect = False
            dgv_Shift.AllowUserToResizeRows = False
            dgv_Shift.ColumnHeadersHeight = 24
            dgv_Shift.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            Dt_SearchShiftMst = Dt_ShiftMst.Copy

            ' Dt_EmpGroup is fetched in the same Try as the shifts, so a shift failure skips it.
            ' It is stored here but not bound to any grid.
            Dt_EmpGroup = New DataTable
            Using _ObjMaster As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "EMPCATEGORY_COMBO", strDbType, m_Variable.intGlobalUserID)
                Dt_EmpGroup = _ObjMaster.GetMaster(0, strDbType).Tables("Master_info")
            End Using


        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

End Class
