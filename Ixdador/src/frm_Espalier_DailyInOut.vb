' Lets the user tick employees in a checkbox grid, choose a date span of at most one month, fetch
' their punch records through the ESPALIER stored procedure call into a second grid, and then save
' those rows. Validation fills dt_Startval and dt_Endval and Get_EmployeeID_List fills strEmpID;
' btn_Generate_Click needs both before its query, and its result stays in Dt_Spalier, which
' btn_Save_Click reads. A loose CheckBox is overlaid on the header of grid column 0 and kept in
' step with the row ticks through two shared counters. The borderless form paints its own border
' and is dragged by its header panel.
Imports BCLEFM
Imports System.Text
Imports System.ComponentModel
Public Class frm_Espalier_DailyInOut
    Inherits System.Windows.Forms.Form
    'Formcall
    Private strCallType As String
    Private strHeaderName As String
    Private strSql As String
    Private blnLoad As Boolean
    Private blnAllChecked As Boolean
    Private blnCheckAll As Boolean
    Private blnSort As Boolean
    Private blnDtp_To As Boolean
    Private Dt_Company As DataTable = New DataTable
    Private Dt_Spalier As DataTable = New DataTable
    Private Dt_TempEmpList As DataTable = New DataTable
    Private dtEmp As DataTable = New DataTable
    '
    'For Employee DataGridView
    '
    Private Dt_Branch As DataTable = New DataTable
    Private Dt_Department As DataTable = New DataTable
    Private Dt_Designation As DataTable = New DataTable
    Private Dt_Grade As DataTable = New DataTable
    Private Dt_EmpList As DataTable = New DataTable
    Private Dt_ShiftGroup As DataTable = New DataTable
    Private Dt_ShiftMst As DataTable = New DataTable
    Private Dt_CompImage As DataTable = New DataTable
    Private Dt_Device As DataTable = New DataTable
    Private Dt_PrintOption As DataTable = New DataTable
    Private Dt_SearchCompany As DataTable = New DataTable
    Private Dt_EmpGroup As DataTable = New DataTable
    Private Dt_EmpGroupA As DataTable = New DataTable
    Private Dt_SearchBranch As DataTable = New DataTable
    Private Dt_SearchDepartment As DataTable = New DataTable
    Private Dt_SearchDesignation As DataTable = New DataTable
    Private Dt_SearchGrade As DataTable = New DataTable
    Private Dt_SearchEmpList As DataTable = New DataTable
    Private Dt_SearchShiftGroup As DataTable = New DataTable
    Private Dt_SearchShiftMst As DataTable = New DataTable
    'For Employee DataGridView
    Private Caller As Integer
    Private vCurCelId As Integer
    Private intRow As Integer
    Private intRec As Integer
    Private intRowCheck As Integer
    Private intBranchID As Integer
    Private strBuildEmp As New StringBuilder
    Private strBranchID As New StringBuilder
    Private strTeamplateId As New StringBuilder
    Private strDeptID As New StringBuilder
    Private strEmpGroupID As New StringBuilder
    Private strDesigId As New StringBuilder
    Private strGradId As New StringBuilder
    Private strCompID As New StringBuilder
    Private strShiftGrpID As New StringBuilder
    Private strShiftID As New StringBuilder
    Private strEmployeeList As String
    Private strFieldNm As String
    Private strSubHeader As String
    Private strFld As String
    Private strDevID As String
    Private strEmpID As String
    '
    Private Parameter1 As String
    Private Parameter2 As String
    Private Parameter3 As String
    Private Parameter4 As String
    Private Parameter5 As String
    Private ParameterCompNm As String
    Private ParameterCompAddress As String
    Private dt_Startval As Date
    Private dt_Endval As Date
    Private Min_Date As DateTime
    Private Max_Date As DateTime
    Private drow() As DataRow
    ''' <summary>
    ''' A WM_NCLBUTTONDOWN carrying HT_CAPTION tells Windows that the mouse went down on the title
    ''' bar, so the window starts a normal move drag.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2
    ''' <summary>
    ''' TotalCheckBoxes is the grid row count and TotalCheckedCheckBoxes is the running number of
    ''' ticked rows; the header checkbox shows ticked only when the two are equal.
    ''' </summary>
    Private TotalCheckBoxes As Integer = 0
    Private TotalCheckedCheckBoxes As Integer = 0
    Private HeaderCheckBox As CheckBox = Nothing
    ''' <summary>
    ''' Set while HeaderCheckBoxClick writes every row, so the CellValueChanged handler does not
    ''' count those writes one by one.
    ''' </summary>
    Private IsHeaderCheckBoxClicked As Boolean = False
    Private strDbType As String
    Private strQuery As String
    Private strProduct As String
    Private dtFrom As DateTime
    Private dtTill As DateTime
    Private objDataset As DataSet
    Private objAllowDataset As DataSet
    Private Dt_Data As DataTable

    <System.Runtime.InteropServices.DllImport("user32.dll", EntryPoint:="SendMessage")> _
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

    <System.Runtime.InteropServices.DllImport("user32.dll", EntryPoint:="ReleaseCapture")> _
    Public Shared Function ReleaseCapture() As Boolean
    End Function

    ''' <summary>
    ''' The checkbox is a child control of the grid, not a grid cell, so dgvSelectAll_CellPainting
    ''' must move it onto the column 0 header. Load attaches its click and key handlers after this
    ''' call.
    ''' </summary>
    Private Sub AddHeaderCheckBox()
        HeaderCheckBox = New CheckBox()
        HeaderCheckBox.Size = New Size(15, 15)
        dgv_EmpList.Controls.Add(HeaderCheckBox)
        HeaderCheckBox.Checked = True
    End Sub
    ''' <summary>
    ''' Passes the changed cell to RowCheckBoxClick so the tick counter follows user edits, except
    ''' while the header checkbox is setting all rows.
    ''' </summary>
    Private Sub dgvSelectAll_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgv_EmpList.CellValueChanged
        If Not IsHeaderCheckBoxClicked Then
            RowCheckBoxClick(DirectCast(dgv_EmpList(e.ColumnIndex, e.RowIndex), DataGridViewCheckBoxCell))
        End If
    End Sub
    ''' <summary>
    ''' A checkbox cell's value is only committed when the cell is left, so committing on the dirty
    ''' state makes CellValueChanged fire at the moment of the click.
    ''' </summary>
    Private Sub dgvSelectAll_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dgv_EmpList.CurrentCellDirtyStateChanged

        If TypeOf dgv_EmpList.CurrentCell Is DataGridViewCheckBoxCell Then
            dgv_EmpList.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub
    Private Sub HeaderCheckBox_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs)
        HeaderCheckBoxClick(DirectCast(sender, CheckBox))
    End Sub
    ''' <summary>
    ''' Space on the focused header checkbox acts like a mouse click.
    ''' </summary>
    Private Sub HeaderCheckBox_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Space Then
            HeaderCheckBoxClick(DirectCast(sender, CheckBox))
        End If
    End Sub
    ''' <summary>
    ''' RowIndex -1 is the header row. Re-centering on each paint of that cell keeps the overlay
    ''' checkbox on it after scrolling or column resizing.
    ''' </summary>
    Private Sub dgvSelectAll_CellPainting(ByVal sender As Object, ByVal e As DataGridViewCellPaintingEventArgs) Handles dgv_EmpList.CellPainting
        If e.RowIndex = -1 AndAlso e.ColumnIndex = 0 Then ResetHeaderCheckBoxLocation(e.ColumnIndex, e.RowIndex)

    End Sub


    ''' <summary>
    ''' Centers the checkbox in the header cell with integer division. For a 30-wide, 24-high cell
    ''' and the 15x15 box: X = left + (30-15)\2 + 1 = left + 8, and Y = top + (24-15)\2 + 1 = top +
    ''' 5.
    ''' </summary>
    Private Sub ResetHeaderCheckBoxLocation(ByVal ColumnIndex As Integer, ByVal RowIndex As Integer)
        Dim oRectangle As Rectangle = Me.dgv_EmpList.GetCellDisplayRectangle(ColumnIndex, RowIndex, True)
        Dim oPoint As New Point()

        oPoint.X = oRectangle.Location.X + (oRectangle.Width - Me.HeaderCheckBox.Width) \ 2 + 1
        oPoint.Y = oRectangle.Location.Y + (oRectangle.Height - Me.HeaderCheckBox.Height) \ 2 + 1

        HeaderCheckBox.Location = oPoint
    End Sub

    ''' <summary>
    ''' Copies the header state into the chk cell of every row. RefreshEdit redraws a cell that is
    ''' being edited. The counter is then set straight to all or none, instead of being counted per
    ''' row.
    ''' </summary>
    Private Sub HeaderCheckBoxClick(ByVal HCheckBox As CheckBox)
        IsHeaderCheckBoxClicked = True
        For Each Row As DataGridViewRow In dgv_EmpList.Rows

            DirectCast(Row.Cells("chk"), DataGridViewCheckBoxCell).Value = HCheckBox.Checked
        Next

        dgv_EmpList.RefreshEdit()
        TotalCheckedCheckBoxes = IIf(HCheckBox.Checked = True, TotalCheckBoxes, 0)
        IsHeaderCheckBoxClicked = False

    End Sub

    ''' <summary>
    ''' DBNull counts as 0. A nonzero value adds one to the counter while it is below the total.
    ''' Otherwise, any count above zero is reduced by one. The header then follows the counter. For
    ''' example, with 3 rows all ticked, unticking one drops the count to 2, below 3, so the header
    ''' unticks.
    ''' </summary>
    Private Sub RowCheckBoxClick(ByVal RCheckBox As DataGridViewCheckBoxCell)

        If RCheckBox IsNot Nothing Then
            Dim blnchk As Integer

            blnchk = IIf(IsDBNull(RCheckBox.Value) = True, 0, RCheckBox.Value)

            If blnchk <> 0 AndAlso TotalCheckedCheckBoxes < TotalCheckBoxes Then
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

    ''' <summary>
    ''' The rectangle is one pixel smaller than the form because DrawRectangle also draws on its
    ''' right and bottom edge coordinates. Without this, those two sides would fall outside the
    ''' client area.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim Ctl As Control
        Ctl = CType(sender, Control)
        If Ctl.Name = Me.Name Then
            Using objPen As New Pen(Color.Blue)
                e.Graphics.DrawRectangle(objPen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
        End If
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Attached to Resize in Load, so the whole form repaints and the border is redrawn at the new
    ''' size.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub
    ''' <summary>
    ''' Releasing the mouse capture and then posting a caption button-down lets the user move the
    ''' borderless form by dragging pnl_Header.
    ''' </summary>
    Private Sub pnl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub
    ''' <summary>
    ''' blnLoad stays True until setup ends, so the grid's CellEnter and dirty-state handlers and
    ''' chk_AllEmp's handler exit early while columns are being built.
    ''' </summary>
    Private Sub frm_ReportCaller_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            blnLoad = True

            Lbl_Header.Text = strHeaderName
            btn_Save.Enabled = False
            TC_Filteration.SelectedTab = tb_spalier
            Using objTORMENEXDevice As New BCLEFM.TORMENEXDevice(G_ConString, 2, strDbType)
                ' Both bounds come from GetMax_MinDate for Caller and are moved back to the first
                ' of their month before Custom_Date adjusts the maximum. The picker limits are
                ' applied only when the minimum is later than the fixed cutoff literal.
                Min_Date = objTORMENEXDevice.GetMax_MinDate(Caller, "MIN", strDbType)
                Max_Date = objTORMENEXDevice.GetMax_MinDate(Caller, "MAX", strDbType)
                Min_Date = New Date(Min_Date.Year, Min_Date.Month, 1)
                Max_Date = New Date(Max_Date.Year, Max_Date.Month, 1)
                Max_Date = Custom_Date(Max_Date, "M", "F")

                If Min_Date.Date > CDate("01/01/1900") Then
                    dtp_From.MinDate = Min_Date.Date
                    dtp_From.MaxDate = Max_Date.Date
                    dtp_Till.MinDate = Min_Date.Date
                    dtp_Till.MaxDate = Max_Date.Date
                End If
            End Using
            ' The grid must be filled before the header checkbox is added, because that checkbox
            ' is placed on column 0, which Fill_GridEmployee makes chk.
            Fill_GridEmployee()
            AddHandler Me.Paint, New System.Windows.Forms.PaintEventHandler(AddressOf BorderPaint)
            AddHandler Me.Resize, New System.EventHandler(AddressOf Invalidate)
            AddHeaderCheckBox()
            AddHandler HeaderCheckBox.KeyUp, AddressOf HeaderCheckBox_KeyUp
            AddHandler HeaderCheckBox.MouseClick, AddressOf HeaderCheckBox_MouseClick
            blnLoad = False


            ' blnLoad is already False, so changing the hidden chk_AllEmp runs its CheckedChanged
            ' handler. Rows are cleared, the counters are reset to the row count and zero, and
            ' then every row is ticked, so the form opens with all employees selected.
            chk_AllEmp.Checked = False
            TotalCheckBoxes = dgv_EmpList.RowCount
            TotalCheckedCheckBoxes = 0
            chk_AllEmp.Checked = True
            chk_AllEmp.Visible = False
            ' Grp_Selection appears only when the global strProdSerial equals this one literal.
            If strProdSerial = "S41541031" Then
                Grp_Selection.Visible = True
            End If

        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the REP_EMP_LIST master and binds it to the grid. chk is moved to ordinal 0 because
    ''' the header checkbox, the search guards and the KeyPress guard all treat column 0 as the tick
    ''' column. DataSource is cleared first so the grid rebinds from scratch.
    ''' </summary>
    Private Sub Fill_GridEmployee()
        Try
            Using objTORMENEX As New BCLEFM.TORMENEXCommonMaster(G_ConString, "REP_EMP_LIST", strDbType, intGlobalUserID)
                Dt_EmpList = objTORMENEX.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            dgv_EmpList.DataSource = Nothing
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
            dgv_EmpList.CreateDatePicker("left_date", "left_date", 0, True, False, "MM/dd/yyyy")
            dgv_EmpList.CreateDatePicker("join_date", "join_date", 0, True, False, "MM/dd/yyyy")

            dgv_EmpList.CreateTextBox("row_num", "row_num", 0, True, False)
            dgv_EmpList.MultiSelect = False
            dgv_EmpList.AllowUserToResizeRows = False
            dgv_EmpList.ColumnHeadersHeight = 24
            dgv_EmpList.Columns("chk").Frozen = True
            dgv_EmpList.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            ' Dt_SearchEmpList is a separate copy taken at load time; later ticks in Dt_EmpList do
            ' not reach it.
            Dt_SearchEmpList = Dt_EmpList.Copy()
            TotalCheckBoxes = dgv_EmpList.RowCount
            TotalCheckedCheckBoxes = 0
            lbl_noemp.Text = CStr(dgv_EmpList.RowCount)

        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' While results are shown, this button reads "Cancel". In that state it only clears the result
    ''' grid and restores the buttons to the pre-Generate state. Otherwise it closes the form.
    ''' </summary>
    Private Sub btn_Exit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Try
            If btn_Exit.Text = "Cancel" Then
                dgv_spalier.DataSource = Nothing
                btn_Generate.Enabled = True
                btn_Save.Enabled = False
                btn_Exit.Text = "Exit"
                Exit Sub
            Else
                Me.Close()
                Me.Dispose()
            End If
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The order matters. Validation sets the date fields, Get_EmployeeID_List sets strEmpID, and
    ''' only then does the stored procedure run with them.
    ''' </summary>
    Private Sub btn_Generate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Generate.Click
        Dim df As New MyProgress
        Try
            If Validation() = True Then Exit Sub
            Get_EmployeeID_List()
            ' Get_EmployeeID_List leaves "0" when no row is ticked.
            If strEmpID = "0" Then
                MessageBox.Show("Please Select Employee...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            df.show_data("Please Wait ...Processing")
            ' strEmpID is a comma list such as "7,9". The call's "Attendance_info" table becomes
            ' Dt_Spalier, which btn_Save_Click later saves.
            Using objTORMENEX As New BCLEFM.TORMENEXCommonMaster(G_ConString, "ESPALIER", strDbType, intGlobalUserID)
                Dt_Spalier = objTORMENEX.Execute_StoredProcedure(strEmpID, dt_Startval, dt_Endval, 0, strDbType).Tables("Attendance_info")
            End Using

            ' Columns are defined with the grid unbound, and the data is bound afterwards, so the
            ' UserId and LogDate formatting applies when rows appear.
            dgv_spalier.DataSource = Nothing
            dgv_spalier.GridDateFormat = "dd/MM/yyyy HH:mm:ss"
            dgv_spalier.CreateTextBox("UserId", "User Id", 150, True, True)
            dgv_spalier.CreateTextBox("LogDate", "Log Date", 200, True, True)
            dgv_spalier.DataSource = Dt_Spalier
            Lbl_TotRec.Text = "Total Record : " & dgv_spalier.RowCount
            TC_Filteration.SelectedTab = tb_spalier
            df.Dispose()

            ' When rows were found, the form enters review mode: Save is on, Generate is off, and
            ' Exit becomes Cancel. btn_Exit_Click reverses each of these.
            If dgv_spalier.Rows.Count = 0 Then
                btn_Save.Enabled = False
                MessageBox.Show("Punch not found for selected criteria ", "Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                btn_Save.Enabled = True
                btn_Generate.Enabled = False
                btn_Exit.Text = "Cancel"
            End If
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        Finally
            ' Runs on the error path too, so the progress window never stays open after an
            ' exception.
            df.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Stages the generated punches in tmpEmpDaily_Punch and moves them into tbl_espalier through the
    ''' EMP_ESPALIER delete, which replaces the rows of the same UserId and LogDate and drops the
    ''' staging table, so that table is made anew here each time.
    ''' </summary>
    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Dim df As New MyProgress
        Try
            ' Nothing to stage, so neither the bulk insert nor the EMP_ESPALIER call runs.
            If Dt_Spalier.Rows.Count = 0 Then Exit Sub
            df.show_data("Please Wait ...Saving")
            ' SELECT INTO with a condition that no row meets copies only tbl_espalier's column
            ' layout, so the staging table always starts empty with matching columns.
            strSql = "if exists (select * from sysobjects where name='tmpEmpDaily_Punch') begin drop table tmpEmpDaily_Punch end select * into tmpEmpDaily_Punch from tbl_espalier where 1=2"
            Using objTORMENEXDevice As New BCLEFM.TORMENEXDevice(G_ConString, 0, strDbType)
                ' A False result stops the save before the EMP_ESPALIER call, so that call never
                ' runs against a partly filled staging table.
                If objTORMENEXDevice.BulkInsert_tran(Dt_Spalier, "tmpEmpDaily_Punch", strSql, strDbType) = False Then
                    Throw New Exception("Error during Save Process !")
                End If
            End Using
            Using objTORMENEX As New BCLEFM.TORMENEXCommonMaster(G_ConString, "EMP_ESPALIER", strDbType, intGlobalUserID)
                objTORMENEX.DeleteMaster(0, , , strDbType)
            End Using
            df.Dispose()
            MessageBox.Show(Dt_Spalier.Rows.Count & " Punch(es) Saved Successfully", "Save", MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' Back to the state before Get Data, as Cancel does.
            Lbl_TotRec.Text = "Total"
            ' btn_Exit.Text is "Cancel" whenever Save is enabled, so this call takes the reset
            ' branch and does not close the form.
            btn_Exit_Click(btn_Exit, EventArgs.Empty)
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        Finally
            df.Dispose()
        End Try
    End Sub

    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub
    ''' <summary>
    ''' strDbType defaults to "SQL" and is passed to every BCLEFM call on the form. blnLoad is
    ''' raised before InitializeComponent so that events fired during designer setup exit early.
    ''' </summary>
    Sub New(ByVal strCall As String, ByVal strHeaderNm As String, Optional ByVal _strDbType As String = "SQL")
        blnLoad = True
        strCallType = strCall
        strHeaderName = strHeaderNm
        strDbType = _strDbType
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Collects employee_id from each row whose chk value is 1 into a comma list, then strips the
    ''' trailing comma with Mid. For example, ticked ids 7 and 9 give "7,9," and then "7,9". With no
    ''' ticks, the list is "0," and then "0", which btn_Generate_Click rejects. Errors are shown
    ''' rather than rethrown.
    ''' </summary>
    Private Sub Get_EmployeeID_List()

        Try
            strBuildEmp = New StringBuilder
            For intRow = 0 To dgv_EmpList.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_EmpList("chk", intRow).Value) = True, 0, dgv_EmpList("chk", intRow).Value)

                If intRec <> 0 Then
                    If dgv_EmpList("chk", intRow).Value = 1 Then
                        strBuildEmp.Append(dgv_EmpList("employee_id", intRow).Value & ",")
                    End If
                End If
            Next
            If strBuildEmp.Length = 0 Then
                strBuildEmp.Append(0 & ",")
            End If

            strEmpID = Mid(strBuildEmp.ToString, 1, strBuildEmp.Length - 1)

        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when the period is invalid, which is the signal btn_Generate_Click stops on.
    ''' The span may end no later than one month after From, less one day. From day 10, Till can
    ''' reach day 9 of the next month, and DateAdd clamps to the end of a shorter month. This month
    ''' check runs before the check that From is not after Till.
    ''' </summary>
    Function Validation() As Boolean
        Try
            dt_Startval = dtp_From.Value.Date
            dt_Endval = dtp_Till.Value.Date
            Dim dtNext As Date = DateAdd(DateInterval.Month, 1, dt_Startval).AddDays(-1)

            If dt_Endval > dtNext Then
                MessageBox.Show("The Date Period can't be greater than One Month", "Invalid Period Selection", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Validation = True
                dtp_Till.Focus()
                Exit Function
            End If

            If dt_Startval > dt_Endval Then
                MessageBox.Show("Till Date can't be greater than From Date", "Invalid Period Selection", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Validation = True
                dtp_Till.Focus()
                Exit Function
            End If
            Return False

        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Function

    ''' <summary>
    ''' Emptying the box raises txt_Search_TextChanged, which runs the search again with no text.
    ''' </summary>
    Private Sub btn_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Clear.Click
        txt_Search.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Searches Dt_EmpList on the column named by strFieldNm, which CellEnter sets. The search is
    ''' skipped while the current cell is in the chk column.
    ''' </summary>
    Private Sub txt_Search_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Search.TextChanged
        Try

            If dgv_EmpList.RowCount > 0 Then
                If dgv_EmpList.CurrentCell.ColumnIndex = 0 Then
                    Exit Sub
                End If
            End If

            Search_Master_TextChanged(Dt_EmpList, dgv_EmpList, strFieldNm, txt_Search, Dt_EmpList)

        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Remembers the entered column as the search field and labels the search box with its header
    ''' text.
    ''' </summary>
    Private Sub dgv_EmpList_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpList.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            strFieldNm = dgv_EmpList.Columns(e.ColumnIndex).Name
            lbl_Search.Text = "Search " + dgv_EmpList.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Keys typed on the grid are sent to the search box through Data_Grid_KeyPress. Keys in the
    ''' chk column, where Space toggles the tick, are not sent. A leading space with an empty search
    ''' box is ignored.
    ''' </summary>
    Private Sub dgv_EmpList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_EmpList.KeyPress
        Try

            If dgv_EmpList.RowCount > 0 Then
                If dgv_EmpList.CurrentCell.ColumnIndex = 0 Then
                    Exit Sub
                End If
            End If

            If txt_Search.Text.Length = 0 And e.KeyChar = " " Then
                Exit Sub
            End If
            Data_Grid_KeyPress(txt_Search, e.KeyChar)

        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A second handler for the same event as dgvSelectAll_CurrentCellDirtyStateChanged. It skips
    ''' the commit while loading or while blnCheckAll is set.
    ''' </summary>
    Private Sub dgv_EmpList_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dgv_EmpList.CurrentCellDirtyStateChanged
        Try

            If blnLoad = True Or blnCheckAll = True Then Exit Sub
            If TypeOf dgv_EmpList.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_EmpList.CommitEdit(DataGridViewDataErrorContexts.Commit)

            End If
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpList_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpList.CellValueChanged
        Try

            If blnLoad = True Or blnCheckAll = True Then Exit Sub
            If TypeOf dgv_EmpList.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_EmpList.CommitEdit(DataGridViewDataErrorContexts.Commit)

            End If

        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Only a click on the column 1 header sorts, and it sorts by row_num rather than by the
    ''' clicked column. blnSort alternates the direction, so the first click sorts descending.
    ''' </summary>
    Private Sub dgv_EmpList_ColumnHeaderMouseClick(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgv_EmpList.ColumnHeaderMouseClick
        Try
            If e.ColumnIndex = 1 Then
                If blnSort = True Then
                    dgv_EmpList.Sort(dgv_EmpList.Columns("row_num"), ListSortDirection.Ascending)
                    blnSort = False
                Else
                    dgv_EmpList.Sort(dgv_EmpList.Columns("row_num"), ListSortDirection.Descending)
                    blnSort = True
                End If
            End If
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Writes 1 or 0 into every chk cell; Get_EmployeeID_List selects only rows whose value is
    ''' exactly 1. Load hides this checkbox after using it to tick every row.
    ''' </summary>
    Private Sub chk_AllEmp_CheckedChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllEmp.CheckedChanged
        Try

            If blnLoad = True Then Exit Sub
            If chk_AllEmp.Checked = True Then
                For intCount As Integer = 0 To dgv_EmpList.Rows.Count - 1
                    dgv_EmpList("chk", intCount).Value = 1
                Next
            Else
                For intCount As Integer = 0 To dgv_EmpList.Rows.Count - 1
                    dgv_EmpList("chk", intCount).Value = 0
                Next
            End If
            dgv_EmpList.Refresh()
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

End Class
