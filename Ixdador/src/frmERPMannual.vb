' Lets the user tick employees in a grid, fetch their punch records for a date range through
' TORMENEXCommonMaster, and send those records to the Oracle table named in Oraclestart_up.ini. On
' load, the ini is read into an Oracle connection string, the employee grid is filled, and a
' header CheckBox is laid over the first column; the counters TotalCheckBoxes and
' TotalCheckedCheckBoxes keep that header in step with the row ticks. Apply collects the ticked
' employee ids, calls CraeteStaticBulk_EmpTable with them, then loads punches into tblDataSQL.
' Save passes tblDataSQL to BulkInsert_ERP_ORACLE. While fetched data is waiting, the Exit
' button's caption reads "Cancel", and that caption is the state flag both buttons rely on.
Imports BCLEFM.TORMENEXCommonMaster
Imports System.Data.OleDb
Imports System.IO
Imports System.Data
Imports System.Drawing
Imports System.IO.Ports
Imports System.Windows.Forms
Imports NotificationWindow
Imports System.Runtime.InteropServices

Public Class frmERPMannual


    'Form To Move

    Public Declare Function SendMessage Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal Msg As Int32, ByVal wParam As Int32, ByVal lParam As Int32) As Int32
    ''' <summary>
    ''' These two calls let the form be dragged by its header. lbl_Header_MouseDown releases the
    ''' mouse capture and then reports a left-button press on the caption (WM_NCLBUTTONDOWN with
    ''' HT_CAPTION), so Windows runs its own window-move loop.
    ''' </summary>
    Public Declare Function ReleaseCapture Lib "user32.dll" () As Boolean
    Public Const WM_NCLBUTTONDOWN As Int32 = &HA1
    Public Const HT_CAPTION As Int32 = &H2


    ''' <summary>
    ''' Built by GetConnection from the ini values; only btn_Save_Click reads it.
    ''' </summary>
    Private ORA_ConString As String
    ''' <summary>
    ''' True only once the ini file has been found; btn_Save_Click exits at once while it is False.
    ''' </summary>
    Private myactionStatus As Boolean
    ''' <summary>
    ''' blnLoad stops the CellEnter and chk_AllEmp handlers from running while the form is loading;
    ''' blnSort alternates the row_num sort direction.
    ''' </summary>
    Private blnLoad As Boolean, blnSort As Boolean
    Private strSplitData As String()
    ''' <summary>
    ''' Filled from positions 0 to 5 of the ^-separated ini content, in the order server, user,
    ''' password, port, service, table.
    ''' </summary>
    Private ORA_strServerNm As String, ORA_strDbUserNm As String, ORA_strDbPassword As String, ORA_Oracle_Port As String, ORA_ServiceName As String, ORA_TableName As String
    ''' <summary>
    ''' Column name recorded on CellEnter, which the search box then uses as its field.
    ''' </summary>
    Private strFieldNm As String
    Dim obj As BCLEFM.TORMENEXCommonMaster



    ''' <summary>
    ''' Punch rows fetched by Apply; they are both the source of dgv_Data and the payload that Save
    ''' sends.
    ''' </summary>
    Dim tblDataSQL As New DataTable

    Dim Dt_SearchEmpList As New DataTable
    Dim Dt_EmpList As New DataTable
    Dim Dt_TempEmpList As New DataTable
    Dim dtEmp As New DataTable

    ''' <summary>
    ''' TotalCheckBoxes is the grid's row count and TotalCheckedCheckBoxes the number of ticked
    ''' rows. The header CheckBox shows checked only when the two are equal.
    ''' </summary>
    Private TotalCheckBoxes As Integer = 0
    Private TotalCheckedCheckBoxes As Integer = 0
    Private HeaderCheckBox As CheckBox = Nothing
    Private IsHeaderCheckBoxClicked As Boolean = False

    ''' <summary>
    ''' Replaced by a new progress window for each long operation and disposed in each Finally
    ''' block.
    ''' </summary>
    Dim df As New MyProgress

    Public Sub New()
        InitializeComponent()
        ' btn_Save_Click has no Handles clause, so this line is its only subscription; adding
        ' Handles as well would run a transfer twice per click.
        AddHandler btn_Save.Click, AddressOf btn_Save_Click
    End Sub

    Private Sub GetConnection()
        Try
            ' With no ini file the form disposes itself, and the Load handler checks IsDisposed
            ' before going on.
            If Not IO.File.Exists(G_AplPath & "\Oraclestart_up.ini") Then
                myactionStatus = False
                MessageBox.Show("Oracle Db Setting ini not found", "Require", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Me.Dispose()
                Exit Sub
            End If

            If IO.File.Exists(G_AplPath & "\Oraclestart_up.ini") Then
                myactionStatus = True
                ' ReadDecriptFile's content is split on ^. The fields are then read by position,
                ' so their order in the file must match the assignments below.
                strSplitData = IOFunction.ReadDecriptFile(G_AplPath & "\Oraclestart_up.ini").ToString().Split("^")

                If strSplitData.Length > 0 Then

                    If strSplitData.Length > 0 Then
                        ORA_strServerNm = strSplitData(0).ToString
                        ORA_strDbUserNm = strSplitData(1).ToString
                        ORA_strDbPassword = strSplitData(2).ToString
                        ORA_Oracle_Port = strSplitData(3).ToString
                        ORA_ServiceName = strSplitData(4).ToString
                        ORA_TableName = strSplitData(5).ToString


                        ' Example: with server h, port p and service s, the data source becomes
                        ' (ADDRESS=(PROTOCOL=TCP)(HOST=h)(PORT=p)) with SERVICE_NAME=s, followed
                        ' by the user id and password.
                        ORA_ConString = "Data Source=(DESCRIPTION=(ADDRESS_LIST=(ADDRESS=(PROTOCOL=TCP)(HOST=" & ORA_strServerNm & ")" _
                        & "(PORT=" & ORA_Oracle_Port & ")))(CONNECT_DATA=(SERVER=DEDICATED)(SERVICE_NAME=" & ORA_ServiceName & ")));" _
                        & "User Id=" & ORA_strDbUserNm & ";Password=" & ORA_strDbPassword & ";Connection Timeout=3600;"
                    End If

                End If
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The order matters here: the connection comes first, then the grid so that RowCount is known,
    ''' then the header CheckBox before its handlers are attached. blnLoad is cleared before
    ''' chk_AllEmp is toggled, so the toggle's handler actually runs.
    ''' </summary>
    Private Sub frmERPMannual_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            blnLoad = True
            btn_Save.Visible = False


            '-------------- connection string ---------------------------
            GetConnection()
            ' GetConnection disposes the form when the ini is missing; carrying on would touch
            ' disposed controls.
            If Me.IsDisposed Then Exit Sub

            '-------------- Fill Employee Grid---------------------------
            Fill_GridEmployee()

            '-------------- Form Border Paint ---------------------------
            AddHandler Me.Paint, AddressOf BorderPaint
            ' Redraws the whole form after a resize, so BorderPaint draws the border at the new
            ' size.
            AddHandler Me.Resize, AddressOf Invalidate

            AddHeaderCheckBox()

            AddHandler HeaderCheckBox.KeyUp, AddressOf HeaderCheckBox_KeyUp
            AddHandler HeaderCheckBox.MouseClick, AddressOf HeaderCheckBox_MouseClick
            blnLoad = False

            '---------------------------------------Start-----------------------
            chk_AllEmp.Checked = False
            ' chk_AllEmp is forced False first, so setting it True raises CheckedChanged. That
            ' sets every row's chk to 1, and each change goes through RowCheckBoxClick. With 3
            ' rows the counter goes 0, 1, 2, 3, and the header ends up checked.
            TotalCheckBoxes = dgv_EmpList.RowCount()
            TotalCheckedCheckBoxes = 0
            chk_AllEmp.Checked = True
            chk_AllEmp.Visible = False
            '---------------------------------------End-----------------------


        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the REP_EMP_LIST master and binds it to the grid. The chk column is moved to ordinal 0
    ''' because the header CheckBox, the searching code and the key handling all treat column 0 as
    ''' the tick column.
    ''' </summary>
    Private Sub Fill_GridEmployee()
        Try
            Using objEmployee = New BCLEFM.TORMENEXCommonMaster(G_ConString, "REP_EMP_LIST", "SQL", intGlobalUserID)
                Dt_EmpList = objEmployee.GetMaster(0, "SQL").Tables("Master_info")
            End Using

            dgv_EmpList.DataSource = Nothing
            ' Throws, and reaches ShowErrorMessage, if the master table has no chk column.
            Dt_EmpList.Columns("chk").SetOrdinal(0)
            dgv_EmpList.DataSource = Dt_EmpList
            dgv_EmpList.GridDateFormat = "dd/MM/yyyy"



            dgv_EmpList.CreateCheckBox("chk", "", 30S, False, True, False, False)
            dgv_EmpList.CreateTextBox("Employee Code", "Employee Code", 110S, True, True)
            dgv_EmpList.CreateTextBox("Card No", "Card No", 80S, True, True)
            dgv_EmpList.CreateTextBox("Employee Name", "Employee Name", 150S, True, True)
            dgv_EmpList.CreateTextBox("Father Name", "Father Name", 150S, True, True)
            dgv_EmpList.CreateTextBox("Birth Date", "Birth Date", 80S, True, True)
            dgv_EmpList.CreateTextBox("Joining Date", "Joining Date", 95S, True, True)
            dgv_EmpList.CreateTextBox("Employment Type", "Employment Type", 120S, True, False)
            ' employee_id is what Apply reads from the ticked rows.
            dgv_EmpList.CreateTextBox("employee_id", "employee_id", 0S, True, False)
            dgv_EmpList.CreateTextBox("branch_id", "branch_id", 0S, True, False)
            dgv_EmpList.CreateTextBox("department_id", "department_id", 0S, True, False)
            dgv_EmpList.CreateTextBox("Left Date", "Left Date", 0S, True, False)
            dgv_EmpList.CreateTextBox("comp_id", "comp_id", 0S, True, False)
            dgv_EmpList.CreateTextBox("shift_groupid", "shift_groupid", 0S, True, False)
            dgv_EmpList.CreateTextBox("shift_id", "shift_id", 0S, True, False)
            dgv_EmpList.CreateTextBox("designation_id", "designation_id", 0S, True, False)
            dgv_EmpList.CreateTextBox("grade_id", "grade_id", 0S, True, False)
            dgv_EmpList.CreateTextBox("category_id", "category_id", 0S, True, False)
            dgv_EmpList.CreateDatePicker("left_date", "left_date", 0S, True, False, "MM/dd/yyyy")
            dgv_EmpList.CreateDatePicker("join_date", "join_date", 0S, True, False, "MM/dd/yyyy")
            ' row_num is the sort key used when the Employee Code header is clicked.
            dgv_EmpList.CreateTextBox("row_num", "row_num", 0S, True, False)


            dgv_EmpList.MultiSelect = False
            dgv_EmpList.AllowUserToResizeRows = False
            dgv_EmpList.ColumnHeadersHeight = 24
            ' Freezing the tick column keeps it, and the header CheckBox drawn over it, in place
            ' during horizontal scrolling.
            dgv_EmpList.Columns("chk").Frozen = True
            dgv_EmpList.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque

            Dt_SearchEmpList = Dt_EmpList.Copy()

            ' The counters restart from the new row count, with nothing counted as ticked.
            TotalCheckBoxes = dgv_EmpList.RowCount()
            TotalCheckedCheckBoxes = 0
            lbl_noemp.Text = dgv_EmpList.RowCount()

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_Apply_Click(sender As Object, e As EventArgs) Handles btn_Apply.Click


        Dim str() As String


        Try


            ' Takes a snapshot of Dt_EmpList as its default view presents it, so any row filter on
            ' that view narrows the candidates before the chk filter is applied.
            Dt_TempEmpList = Dt_EmpList.DefaultView.ToTable
            str = "chk,employee_id".Split(CChar(","))
            ' Keeps only ticked rows; rows whose chk is 0 or DBNull drop out.
            Dt_TempEmpList.DefaultView.RowFilter = "chk=1"

            ' Keeps one column (str(1), i.e. employee_id) without removing duplicates. For
            ' example, 5 employees with 2 ticked give a 2-row, one-column table.
            dtEmp = Dt_TempEmpList.DefaultView.ToTable(String.Empty, False, str(1))

            If dtEmp.Rows.Count = 0 Then
                MessageBox.Show("Please Select Employee...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            ' Must run before GetERPDataFromSQL, which receives strstaticTable as the employee set
            ' to fetch.
            CraeteStaticBulk_EmpTable(dtEmp, "SQL")

            Dim dtFrom As DateTime
            Dim dtTo As DateTime

            df = New MyProgress
            df.show_data("Please Wait ...Processing")



            Using oEfmviewer As New BCLEFM.TORMENEXCommonMaster(G_ConString, "", "SQL", 1)
                ' The range covers whole days. From is set to midnight and To to 23:59:59, so From
                ' = the 1st and To = the 3rd spans the 1st 00:00:00 through the 3rd 23:59:59.
                dtFrom = New DateTime(dtp_From.Value.Date.Year, dtp_From.Value.Date.Month, dtp_From.Value.Date.Day, 0, 0, 0)
                dtTo = New DateTime(dt_to.Value.Date.Year, dt_to.Value.Date.Month, dt_to.Value.Date.Day, 23, 59, 59)
                tblDataSQL = oEfmviewer.GetERPDataFromSQL(dtFrom, dtTo, "SQL", strstaticTable).Tables("Master_info")
            End Using


            If tblDataSQL.Rows.Count > 0 Then
                btn_Save.Visible = True
            Else
                btn_Save.Visible = False
            End If

            ' The binding is cleared before the columns are defined; the column names match the
            ' result fields employee_code, punch_date and so on.
            dgv_Data.DataSource = Nothing

            dgv_Data.CreateTextBox("employee_code", "Emp Code", 100S, True, True)
            dgv_Data.CreateTextBox("punch_date", "Punch Date", 100S, True, True)
            dgv_Data.CreateTextBox("in_time", "In Time", 150S, True, True)
            dgv_Data.CreateTextBox("dev_in", "In Dev ID", 100S, True, True)
            dgv_Data.CreateTextBox("out_time", "Out Time", 150S, True, True)
            dgv_Data.CreateTextBox("dev_out", "Out Dev ID", 100S, True, True)

            dgv_Data.Columns("dev_out").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            dgv_Data.DataSource = tblDataSQL


            dgv_Data.MultiSelect = False
            dgv_Data.AllowUserToResizeRows = False
            dgv_Data.ColumnHeadersHeight = 24
            dgv_Data.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque


            Lbl_TotRec.Text = "Total Record : " & dgv_Data.RowCount


            ' Disabling Apply and relabelling Exit as "Cancel" locks the user to either saving or
            ' cancelling the fetched data.
            If dgv_Data.Rows.Count = 0 Then
                btn_Save.Enabled = False
                MessageBox.Show("Punch not found for selected criteria ", "Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                btn_Save.Enabled = True
                btn_Apply.Enabled = False
                btn_Exit.Text = "Cancel"
            End If


            ' Switches to the tab that holds dgv_Data so the fetched punches are shown.
            TC_Filteration.SelectedTab = tb_spalier

        Catch ex As Exception
            ShowErrorMessage(ex)
        Finally
            ' Runs on every path, including the error path, so the progress window never stays
            ' open.
            df.Dispose()
        End Try
    End Sub



    ''' <summary>
    ''' Pushes the punches fetched by Get Data into the ERP table named in Oraclestart_up.ini. Wired in
    ''' the constructor, so it has no Handles clause.
    ''' </summary>
    Private Sub btn_Save_Click(sender As Object, e As EventArgs)
        Try
            ' Nothing is sent unless the ini was loaded and Apply returned rows.
            If myactionStatus = False OrElse tblDataSQL.Rows.Count = 0 Then Exit Sub
            If MessageBox.Show("Transfer " & tblDataSQL.Rows.Count & " punch record(s) to the ERP ?", "Please Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

            df = New MyProgress
            df.show_data("Please Wait ...Transferring")
            Using oTransfer As New BCLEFM.TORMENEXCommonMaster(G_ConString, "", "SQL", 1)
                ' On failure the buttons stay as they were, so the same data can be retried. The
                ' progress window is closed before the message box so it does not sit over it.
                If oTransfer.BulkInsert_ERP_ORACLE(tblDataSQL, ORA_TableName, "", ORA_ConString) = False Then
                    df.Dispose()
                    MessageBox.Show("Punch transfer to ERP failed", "Try again", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            End Using
            df.Dispose()
            MessageBox.Show("Punch transferred to ERP successfully", "Transfer", MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' Back to the state before Get Data, so the same punches are not sent twice.
            dgv_Data.DataSource = Nothing
            btn_Save.Enabled = False
            btn_Apply.Enabled = True
            btn_Exit.Text = "Exit"
        Catch ex As Exception
            ShowErrorMessage(ex)
        Finally
            df.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' The button's caption carries the state. "Cancel" drops the fetched view and returns to
    ''' employee selection; otherwise the form is disposed.
    ''' </summary>
    Private Sub btn_Exit_Click(sender As Object, e As EventArgs) Handles btn_Exit.Click
        Try


            If btn_Exit.Text = "Cancel" Then
                dgv_Data.DataSource = Nothing
                btn_Apply.Enabled = True
                btn_Save.Enabled = False
                btn_Exit.Text = "Exit"
            Else
                Me.Dispose()
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' The CheckBox becomes a child control of the grid, positioned by the CellPainting handler. It
    ''' starts checked to match the all-ticked state set up on load.
    ''' </summary>
    Private Sub AddHeaderCheckBox()
        HeaderCheckBox = New CheckBox()
        HeaderCheckBox.Size = New Size(15, 15)
        'Add the CheckBox into the DataGridView
        dgv_EmpList.Controls.Add(HeaderCheckBox)
        HeaderCheckBox.Checked = True
    End Sub

    ''' <summary>
    ''' Skipped while HeaderCheckBoxClick is writing every row; otherwise each write would shift the
    ''' counters and flip the header partway through the loop.
    ''' </summary>
    Private Sub dgvSelectAll_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgv_EmpList.CellValueChanged
        If IsHeaderCheckBoxClicked = False Then
            RowCheckBoxClick(CType(dgv_EmpList(e.ColumnIndex, e.RowIndex), DataGridViewCheckBoxCell))
        End If
    End Sub

    ''' <summary>
    ''' A checkbox cell normally commits only when the user leaves it. Committing on the dirty state
    ''' makes CellValueChanged fire on the click itself.
    ''' </summary>
    Private Sub dgvSelectAll_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dgv_EmpList.CurrentCellDirtyStateChanged
        If TypeOf dgv_EmpList.CurrentCell Is DataGridViewCheckBoxCell Then
            dgv_EmpList.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    Private Sub HeaderCheckBox_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs)
        HeaderCheckBoxClick(CType(sender, CheckBox))
    End Sub

    ''' <summary>
    ''' Reads HCheckBox.Checked as the new state, the same way MouseClick does.
    ''' </summary>
    Private Sub HeaderCheckBox_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Space Then
            HeaderCheckBoxClick(CType(sender, CheckBox))
        End If
    End Sub

    ''' <summary>
    ''' Row index -1 is the header row. The CheckBox is repositioned whenever column 0's header is
    ''' painted, so it follows scrolling and resizing.
    ''' </summary>
    Private Sub dgvSelectAll_CellPainting(ByVal sender As Object, ByVal e As DataGridViewCellPaintingEventArgs) Handles dgv_EmpList.CellPainting
        If e.RowIndex = -1 AndAlso e.ColumnIndex = 0 Then
            ResetHeaderCheckBoxLocation(e.ColumnIndex, e.RowIndex)
        End If
    End Sub

    Private Sub ResetHeaderCheckBoxLocation(ByVal ColumnIndex As Integer, ByVal RowIndex As Integer)
        'Get the column header cell bounds
        Dim oRectangle As Rectangle = Me.dgv_EmpList.GetCellDisplayRectangle(ColumnIndex, RowIndex, True)

        Dim oPoint As New Point()

        ' Centres the CheckBox with integer division. For a 30-wide cell and a 15-wide box, X =
        ' left + (30-15)\2 + 1 = left + 8.
        oPoint.X = oRectangle.Location.X + (oRectangle.Width - HeaderCheckBox.Width) \ 2 + 1
        oPoint.Y = oRectangle.Location.Y + (oRectangle.Height - HeaderCheckBox.Height) \ 2 + 1

        ' Change the location of the CheckBox to make it stay on the header
        HeaderCheckBox.Location = oPoint
    End Sub


    ''' <summary>
    ''' Writes the header's state into every row and refreshes the cell being edited so it shows the
    ''' new value. The count is then set straight to all or none.
    ''' </summary>
    Private Sub HeaderCheckBoxClick(ByVal HCheckBox As CheckBox)
        IsHeaderCheckBoxClicked = True

        Dim oRow As DataGridViewRow

        For Each oRow In dgv_EmpList.Rows
            CType(oRow.Cells("chk"), DataGridViewCheckBoxCell).Value = HCheckBox.Checked
        Next

        dgv_EmpList.RefreshEdit()

        TotalCheckedCheckBoxes = CInt(IIf(HCheckBox.Checked, TotalCheckBoxes, 0))

        IsHeaderCheckBoxClicked = False
    End Sub

    ''' <summary>
    ''' DBNull counts as unticked. Increments are capped at TotalCheckBoxes and decrements stop at
    ''' 0. With 3 rows all ticked, unticking one gives 2 &lt; 3 and clears the header; ticking it
    ''' again gives 3 and sets the header.
    ''' </summary>
    Private Sub RowCheckBoxClick(ByVal RCheckBox As DataGridViewCheckBoxCell)
        If RCheckBox IsNot Nothing Then
            'Modify values of the variables
            Dim bChecked As Integer = CInt(IIf(IsDBNull(RCheckBox.Value), 0, RCheckBox.Value))

            If bChecked <> 0 AndAlso TotalCheckedCheckBoxes < TotalCheckBoxes Then
                TotalCheckedCheckBoxes += 1
            ElseIf TotalCheckedCheckBoxes > 0 Then
                TotalCheckedCheckBoxes -= 1
            End If

            'Change state of the header CheckBox.
            If TotalCheckedCheckBoxes < TotalCheckBoxes Then
                HeaderCheckBox.Checked = False
            ElseIf TotalCheckedCheckBoxes = TotalCheckBoxes Then
                HeaderCheckBox.Checked = True
            End If


        End If
    End Sub


    ''' <summary>
    ''' The rectangle is drawn at Width-1 and Height-1 so its right and bottom edges fall inside the
    ''' form.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As PaintEventArgs)
        Dim cntrl As System.Windows.Forms.Control

        cntrl = CType(sender, System.Windows.Forms.Control)

        If cntrl.Name = Me.Name Then
            Using borderPen As New Pen(Color.Blue)
                e.Graphics.DrawRectangle(borderPen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
        End If

        GC.Collect()

    End Sub

    ''' <summary>
    ''' This overload takes event arguments so it can serve as the Resize handler; it forwards to
    ''' the base Invalidate to repaint the whole form.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub

    Private Sub lbl_Header_MouseDown(sender As Object, e As MouseEventArgs) Handles lbl_Header.MouseDown, pnl_Header.MouseDown
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub
    ''' <summary>
    ''' Emptying the text raises TextChanged, which runs the search again with empty text.
    ''' </summary>
    Private Sub btn_Clear_Click(sender As Object, e As EventArgs) Handles btn_Clear.Click
        txt_Search.Text = String.Empty
    End Sub

    Private Sub txt_Search_TextChanged(sender As Object, e As EventArgs) Handles txt_Search.TextChanged
        Try

            ' No search runs while the tick column is current. The RowCount test comes first
            ' because CurrentCell is not needed when the grid is empty.
            If dgv_EmpList.RowCount > 0 AndAlso dgv_EmpList.CurrentCell.ColumnIndex = 0 Then
                Exit Sub
            End If
            Search_Master_TextChanged(Dt_EmpList, dgv_EmpList, strFieldNm, txt_Search, Dt_EmpList)


        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpList_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_EmpList.CellEnter
        Try
            ' Binding during load moves the current cell and raises CellEnter, which would
            ' otherwise change the search field and label.
            If blnLoad = True Then Exit Sub
            strFieldNm = dgv_EmpList.Columns(e.ColumnIndex).Name
            lbl_Search.Text = "Search " & dgv_EmpList.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Typing in the grid is forwarded to the search box. Keys are not forwarded in the tick
    ''' column, where Space toggles the box, nor a leading space while the search box is empty.
    ''' </summary>
    Private Sub dgv_EmpList_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dgv_EmpList.KeyPress
        Try

            If dgv_EmpList.RowCount > 0 AndAlso dgv_EmpList.CurrentCell.ColumnIndex = 0 Then
                Exit Sub
            End If

            If txt_Search.Text.Length = 0 And e.KeyChar = " "c Then
            Else
                Data_Grid_KeyPress(txt_Search, e.KeyChar)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpList_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgv_EmpList.ColumnHeaderMouseClick
        Try
            ' Column 1 is Employee Code, since chk sits at 0. Because blnSort starts False, the
            ' first click sorts row_num descending and later clicks alternate.
            If e.ColumnIndex = 1 Then
                If blnSort = True Then
                    dgv_EmpList.Sort(dgv_EmpList.Columns("row_num"), System.ComponentModel.ListSortDirection.Ascending)
                    blnSort = False
                Else
                    dgv_EmpList.Sort(dgv_EmpList.Columns("row_num"), System.ComponentModel.ListSortDirection.Descending)
                    blnSort = True
                End If
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sets every row's chk to 1 or 0. Each assignment raises CellValueChanged and so updates the
    ''' counters through RowCheckBoxClick.
    ''' </summary>
    Private Sub chk_AllEmp_CheckedChanged_1(sender As Object, e As EventArgs) Handles chk_AllEmp.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            If chk_AllEmp.Checked = True Then
                For i As Int32 = 0 To dgv_EmpList.Rows.Count - 1
                    dgv_EmpList("chk", i).Value = 1
                Next
            Else
                For i As Int32 = 0 To dgv_EmpList.Rows.Count - 1
                    dgv_EmpList("chk", i).Value = 0
                Next
            End If
            dgv_EmpList.Refresh()

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

End Class
