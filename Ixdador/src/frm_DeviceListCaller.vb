' Lets a user pick branches and devices and then opens a device report for them. Loading reads the
' date range of the data to bound the date pickers, then fills the branch grid and the device grid
' and places a select-all checkbox in the device grid's header. Ticking branches filters the
' device grid to devices whose dev_location is in the ticked branch ids. Generate takes the ticked
' devices that are still visible, writes their dev_id values to XML and passes that with the
' grouping, status and date choices to the report viewer. While blnLoad is True the grid event
' handlers return at once, so no filtering runs while grids are being built.
Imports System.Runtime.InteropServices
Imports System.Text

Public Class frm_DeviceListCaller

    Private strCallType As String
    Private strHeaderName As String
    Private strSql As String
    Private strDbType As String

    Dim strCall As String
    Dim Filter As String
    Dim strFieldNm As String
    ' The column last entered in each grid, which that grid's search box filters on.
    Dim strFieldNmBranch, strFieldNmDevice As String
    ''' <summary>
    ''' Set by both constructors and again by Load; grid, search and branch handlers return early
    ''' while it is True, so events raised while binding and building columns do nothing.
    ''' </summary>
    Dim blnLoad As Boolean
    Private blnAllChecked As Boolean
    Private blnCheckAll As Boolean
    Private blnSort As Boolean
    Private blnDtp_To As Boolean
    Private blnSizeChange As Boolean

    Private Dt_company As DataTable
    Private dt_Branch As DataTable
    Private Dt_employee As DataTable
    Private Dt_Device As DataTable

    ''' <summary>
    ''' Used by Load to look up the date range; only the second constructor sets it, and
    ''' btn_Generate_Click overwrites it with 36 before opening the report.
    ''' </summary>
    Private Caller As Integer
    ''' <summary>
    ''' Created by AddHeaderCheckBox and hosted inside dgv_Device; it stays Nothing until Load
    ''' reaches that call.
    ''' </summary>
    Private HeaderCheckBox As CheckBox = Nothing
    Private strBuildEmp As StringBuilder = New StringBuilder
    Private strBranchID As StringBuilder = New StringBuilder
    Private strDeviceID As StringBuilder = New StringBuilder

    ''' <summary>
    ''' Counters behind the header checkbox: TotalCheckBoxes is the device row count taken at the
    ''' end of Load, and TotalCheckedCheckBoxes is kept in step by HeaderCheckBoxClick and
    ''' RowCheckBoxClick.
    ''' </summary>
    Dim TotalCheckedCheckBoxes As Integer
    Dim TotalCheckBoxes As Integer

    Dim intBranchID As Integer

    Dim intRow As Integer
    Dim intrec As Integer
    Dim intRowCheck As Integer

    Dim Min_date As Date
    Dim Max_date As Date
    Dim dt_Startval As Date
    Dim dt_Endval As Date
    Dim strEmpID As String

    Dim Parameter1, Parameter2, Parameter3, Parameter4, Parameter5 As String
    Private ParameterCompNm As String
    Private ParameterCompAddress As String
    Private strFilterBy As String
    Private strSubHeader As String
    ''' <summary>
    ''' True only while HeaderCheckBoxClick sets every row, so per-row counting is skipped for those
    ''' changes.
    ''' </summary>
    Private IsHeaderCheckBoxClicked As Boolean = False
    ''' <summary>
    ''' Copies of the branch and device tables taken right after binding, passed to the search
    ''' helper along with the live tables.
    ''' </summary>
    Private Dt_SearchBranch As New DataTable
    Private Dt_SearchDevice As New DataTable

    ''' <summary>
    ''' Win32 message for a left press in a non-client area, and the hit-test code for the caption,
    ''' used to drag the form from its header panel.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = 161
    Public Const HT_CAPTION As Integer = 2

    <DllImport("user32.dll")> _
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function
    <DllImport("user32.dll")> _
    Public Shared Function ReleaseCapture() As Boolean
    End Function

    ''' <summary>
    ''' this sub routine is used to design grid and generate sql for each master
    ''' </summary>
    ''' <remarks></remarks>

    Private Sub frm_DeviceListCaller_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Everything in Load runs only for the "SQL" database type, compared without case; for
            ' any other type the grids stay empty.
            If strDbType.ToUpper = "SQL" Then
                Me.blnLoad = True
                Me.Lbl_Header.Text = strHeaderName
                Using oBJWorkShift As New BCLEFM.TORMENEXDevice(G_ConString, Caller, strDbType)
                    Min_date = oBJWorkShift.GetMax_MinDate(Caller, "MIN", strDbType)
                    Max_date = oBJWorkShift.GetMax_MinDate(Caller, "MAX", strDbType)
                    ' Both ends are moved to the first day of their month before Max_date goes
                    ' through ModGeneral.Custom_Date.
                    Min_date = New Date(Min_date.Year, Min_date.Month, 1)
                    Max_date = New Date(Max_date.Year, Max_date.Month, 1)
                    Max_date = ModGeneral.Custom_Date(Max_date, "M", "F")
                    ' Picker bounds are set only when the lowest date is after 1 Jan 1900, so an
                    ' empty or default result leaves the pickers unbounded.
                    If Min_date.Date > CDate("01/01/1900") Then
                        Me.dtp_From.MinDate = Min_date.Date
                        Me.dtp_From.MaxDate = Max_date.Date
                        Me.dtp_Till.MinDate = Min_date.Date
                        Me.dtp_Till.MaxDate = Max_date.Date

                    End If
                End Using

                ' Combos and grids are filled while blnLoad is still True; the header checkbox
                ' must exist before its KeyUp and MouseClick handlers are attached.
                Fill_comboBox()
                Fill_Grid()
                AddHandler Me.Paint, AddressOf Me.BorderPaint
                AddHandler Me.Resize, AddressOf Me.Invalidate
                AddHeaderCheckBox()
                AddHandler Me.HeaderCheckBox.KeyUp, AddressOf Me.HeaderCheckBox_KeyUp
                AddHandler Me.HeaderCheckBox.MouseClick, AddressOf Me.HeaderCheckBox_MouseClick
                blnLoad = False
                ' The row count is read after Fill_Grid, so it is the number of devices first
                ' loaded.
                TotalCheckBoxes = Me.dgv_Device.RowCount
                TotalCheckedCheckBoxes = 0
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub AddHeaderCheckBox()
        Me.HeaderCheckBox = New System.Windows.Forms.CheckBox
        Me.HeaderCheckBox.Size = New Size(15, 15)
        Me.HeaderCheckBox.Location = New Point(9, 5)
        Me.dgv_Device.Controls.Add(HeaderCheckBox)
        ' Starts ticked although TotalCheckedCheckBoxes is set to 0 at the end of Load.
        Me.HeaderCheckBox.Checked = True


    End Sub

    Private Sub dgvSelectAll_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        ' Counting is skipped while HeaderCheckBoxClick is setting all rows, otherwise each bulk
        ' change would also move the counter.
        If (IsHeaderCheckBoxClicked = False) Then RowCheckBoxClick(CType(Me.dgv_Device(e.ColumnIndex, e.RowIndex), DataGridViewCheckBoxCell))
    End Sub

    Private Sub dgvSelectAll_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' Commits a checkbox edit at once so CellValueChanged fires on the click rather than when
        ' the cell loses focus.
        If (TypeOf (Me.dgv_Device.CurrentCell) Is DataGridViewCheckBoxCell) Then Me.dgv_Device.CommitEdit(DataGridViewDataErrorContexts.Commit)
    End Sub
    Private Sub HeaderCheckBox_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs)
        HeaderCheckBoxClick(CType(sender, CheckBox))
    End Sub

    Private Sub HeaderCheckBox_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs)
        If (e.KeyCode = Keys.Space Or e.KeyCode = Keys.Space) Then HeaderCheckBoxClick(CType(sender, CheckBox))
    End Sub

    Private Sub dgvSelectAll_CellPainting(ByVal sender As System.Object, ByVal e As DataGridViewCellPaintingEventArgs)
        ' Row -1 with column 0 is the header of the checkbox column; each time it is painted the
        ' header checkbox is re-centred on it.
        If (e.RowIndex = -1 And e.ColumnIndex = 0) Then ResetHeaderCheckBoxLocation(e.ColumnIndex, e.RowIndex)
    End Sub
    Private Sub ResetHeaderCheckBoxLocation(ByVal ColumnIndex As Integer, ByVal RowIndex As Integer)
        Dim oRectangle As Rectangle = Me.dgv_Device.GetCellDisplayRectangle(ColumnIndex, RowIndex, True)
        Dim oPoint As New Point
        ' Centres the box with integer division; e.g. a 30x24 header cell at (0,0) and a 15x15 box
        ' give X = 0 + 15\2 + 1 = 8 and Y = 0 + 9\2 + 1 = 5.
        oPoint.X = oRectangle.Location.X + (oRectangle.Width - Me.HeaderCheckBox.Width) \ 2 + 1
        oPoint.Y = oRectangle.Location.Y + (oRectangle.Height - Me.HeaderCheckBox.Height) \ 2 + 1

        Me.HeaderCheckBox.Location = oPoint
    End Sub

    Private Sub HeaderCheckBoxClick(ByVal HCheckBox As CheckBox)
        ' Raised around the loop so the row change events it causes do not run RowCheckBoxClick.
        Me.IsHeaderCheckBoxClicked = True

        For Each oRow As DataGridViewRow In Me.dgv_Device.Rows
            CType(oRow.Cells("chk"), DataGridViewCheckBoxCell).Value = HCheckBox.Checked
        Next
        ' Refreshes the cell being edited so it shows the new value instead of its pending edit.
        Me.dgv_Device.RefreshEdit()
        ' After a bulk set the count is simply all rows or none, matching the header state.
        Me.TotalCheckedCheckBoxes = CInt(IIf(HCheckBox.Checked, TotalCheckBoxes, 0))
        Me.IsHeaderCheckBoxClicked = False
    End Sub

    Private Sub RowCheckBoxClick(ByVal RCheckBox As DataGridViewCheckBoxCell)
        If RCheckBox Is Nothing Then Exit Sub
        ' A DBNull cell counts as unchecked (0).
        Dim intValw As Integer = IIf(IsDBNull(RCheckBox.Value), 0, RCheckBox.Value)
        ' A checked row raises the count only while it is below the total; otherwise the count
        ' falls, but never below zero.
        If intValw <> 0 AndAlso TotalCheckedCheckBoxes < TotalCheckBoxes Then
            TotalCheckedCheckBoxes = TotalCheckedCheckBoxes + 1
        ElseIf TotalCheckedCheckBoxes > 0 Then
            TotalCheckedCheckBoxes = TotalCheckedCheckBoxes - 1
        End If

        ' The header is ticked only when every row is counted as checked; e.g. with 4 rows and a
        ' count of 3, checking one more row makes 4 and ticks it.
        If (TotalCheckedCheckBoxes < TotalCheckBoxes) Then
            HeaderCheckBox.Checked = False
        ElseIf (TotalCheckedCheckBoxes = TotalCheckBoxes) Then
            HeaderCheckBox.Checked = True
        End If

    End Sub

    ''' <summary>
    ''' this sub routine is used to fill Filter and group by combobox
    ''' </summary>
    ''' <remarks></remarks>

    Private Sub Fill_comboBox()
        Try
            Me.ddl_FilterBy.Items.Clear()
            ' Only "Date Wise" is offered, so the filter handler always takes its single-date
            ' path.
            Me.ddl_FilterBy.Items.Add("Date Wise")
            Me.ddl_FilterBy.SelectedIndex = 0
            Me.ddl_GroupBy.Items.Clear()
            ' Item text must match the strings btn_Generate_Click compares to pick the grouping
            ' letter.
            Me.ddl_GroupBy.Items.Add("Without Grouping")
            Me.ddl_GroupBy.Items.Add("Group by Location")
            Me.ddl_GroupBy.SelectedIndex = 0
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' this sub routine is used to fill device list
    ''' </summary>
    ''' <remarks></remarks>

    Private Sub Fill_Grid()
        ' Branches and devices are loaded in separate Try blocks, so a failure in one still lets
        ' the other grid fill.
        Try


            ' Branches are fetched with the current global user id, devices further down with a
            ' fixed 1.
            Using oTORMENEX As New BCLEFM.TORMENEXCommonMaster(G_ConString, "SELECT_BRANCH", strDbType, intGlobalUserID)
                dt_Branch = oTORMENEX.GetMaster(0, strDbType).Tables("Master_info")
            End Using

            ' Clearing DataSource first makes the grid rebind fully to the new table.
            Me.dgv_Branch.DataSource = Nothing
            Me.dgv_Branch.DataSource = dt_Branch
            Me.dgv_Branch.CreateCheckBox("chk", "", 30, False, True, False, False)
            Me.dgv_Branch.CreateTextBox("name", "Name", 100, True, True)
            Me.dgv_Branch.CreateTextBox("id", "id", 0, True, False)
            Me.dgv_Branch.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Me.dgv_Branch.MultiSelect = False
            Me.dgv_Branch.AllowUserToResizeRows = False
            Me.dgv_Branch.ColumnHeadersHeight = 24
            Me.dgv_Branch.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            ' Snapshot taken after binding, used by the branch search box.
            Dt_SearchBranch = dt_Branch.Copy
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        Try
            Using oTORMENEX As New BCLEFM.TORMENEXCommonMaster(G_ConString, "SELECT_DEV", strDbType, 1)
                Dt_Device = oTORMENEX.GetMaster(0, strDbType).Tables("Master_info")
            End Using

            Me.dgv_Device.DataSource = Nothing
            Me.dgv_Device.DataSource = Dt_Device
            Me.dgv_Device.CreateCheckBox("chk", "", 30, False, True, False, False)
            Me.dgv_Device.CreateTextBox("dev_id", "Device Code", 200, True, True)
            Me.dgv_Device.CreateTextBox("dev_name", "Name", 100, True, True)
            Me.dgv_Device.CreateTextBox("dev_Location", "name", 0, True, False)
            Me.dgv_Device.Columns("dev_name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Me.dgv_Device.MultiSelect = False
            Me.dgv_Device.AllowUserToResizeRows = False
            Me.dgv_Device.ColumnHeadersHeight = 24
            Me.dgv_Device.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            ' Snapshot of the full device list, used by the device search box.
            Dt_SearchDevice = Dt_Device.Copy
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Fields are stored before InitializeComponent; Caller is left at 0 with this overload.
    ''' </summary>
    Public Sub New(ByVal strCall As String, ByVal strHeaderNm As String, Optional ByVal _strDbType As String = "SQL")
        Me.blnLoad = True
        strCallType = strCall
        strHeaderName = strHeaderNm
        strDbType = _strDbType
        InitializeComponent()

    End Sub
    ''' <summary>
    ''' Same as the other constructor but also sets Caller, which Load uses to fetch the date range.
    ''' </summary>
    Public Sub New(ByVal strCall As String, ByVal strHeaderNm As String, ByVal iCaller As Integer, Optional ByVal _strDbType As String = "SQL")
        Me.blnLoad = True
        strCallType = strCall
        strHeaderName = strHeaderNm
        Caller = iCaller
        strDbType = _strDbType
        InitializeComponent()

    End Sub

    Private Sub btn_Exit_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Try

            Me.Close()
            Me.Dispose()

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub Filter_DeviceList()
        Try
            ' With no devices there is nothing to filter and the grid and label are left as they
            ' are.
            If Dt_Device.Rows.Count = 0 Then Exit Sub
            Dim strbranchFilter As String
            Dim StrDateFilter, strMaxDateFilter As String
            strBranchID = New StringBuilder
            For intRow = 0 To Me.dgv_Branch.Rows.Count - 1
                ' A DBNull branch checkbox counts as 0 and the row is skipped; only a value of 1
                ' adds the row's id.
                intrec = IIf(IsDBNull(Me.dgv_Branch("chk", intRow).Value) = True, 0, Me.dgv_Branch("chk", intRow).Value)
                If intrec = 0 Then Continue For
                If Me.dgv_Branch("chk", intRow).Value = 1 Then
                    strBranchID.Append(Me.dgv_Branch("id", intRow).Value & ",")
                End If
            Next
            ' With no branch ticked a 0 is added, so the filter below is "in(0)" rather than an
            ' empty list.
            If strBranchID.Length = 0 Then
                strBranchID.Append(0 & ",")
            End If

            Select Case strDbType.ToUpper
                Case "SQL"
                    strMaxDateFilter = String.Format("(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                Case "ACCESS"
                    strMaxDateFilter = String.Format("(left_date= #01-01-1900# or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                Case "ORACLE"
                    strMaxDateFilter = String.Format("(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
            End Select

            StrDateFilter = String.Format("join_date <= #{0:MM/dd/yyyy}#", dtp_Till.Value)
            ' Mid drops the trailing comma; e.g. ids 3 and 7 ticked give "3,7," and the filter
            ' "dev_location in(3,7) ".
            strbranchFilter = "dev_location in(" & Mid(strBranchID.ToString, 1, strBranchID.Length - 1) & ") "
            ' Only the branch condition is applied to the view.
            Dt_Device.DefaultView.RowFilter = strbranchFilter
            Me.lblNoOfEmp.Text = "No of Device :  " & Dt_Device.DefaultView.Count.ToString
            Me.lblNoOfEmp.Refresh()
            ' Rebinding to the DefaultView shows only rows passing the filter, and
            ' btn_Generate_Click later reads the same view.
            Me.dgv_Device.DataSource = Dt_Device.DefaultView
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub ddl_FilterBy_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_FilterBy.SelectedIndexChanged
        Try
            ' Held True while the pickers are changed below.
            blnDtp_To = True
            If ddl_FilterBy.Text.ToUpper.Trim = "PERIOD WISE" Then
                dtp_Till.Enabled = True
                Lbl_DateTill.Enabled = True
                Me.dtp_From.CustomFormat = "dd/MM/yyyy"
                Me.dtp_Till.CustomFormat = "dd/MM/yyyy"
                Me.dtp_From.Size = New Size(104, 22)
                Me.dtp_Till.Size = New Size(104, 22)

                ' Period mode keeps the two picker dates as the range; Date Wise below uses the
                ' From date for both ends.
                dt_Startval = dtp_From.Value.Date
                dt_Endval = dtp_Till.Value.Date
                Me.dtp_Till.MaxDate = Me.Max_date.Date
            ElseIf ddl_FilterBy.Text.ToUpper.Trim = "DATE WISE" Then
                Me.dtp_From.CustomFormat = "dd/MM/yyyy"
                Me.dtp_Till.CustomFormat = "dd/MM/yyyy"
                dtp_Till.Enabled = False
                Lbl_DateTill.Enabled = False
                dt_Startval = dtp_From.Value.Date
                dt_Endval = dtp_From.Value.Date
            End If
            ' Writes the chosen range back to the pickers; if the text matched neither mode, the
            ' earlier stored values are used.
            dtp_From.Value = dt_Startval.Date
            dtp_Till.Value = dt_Endval.Date
            blnDtp_To = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_Generate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Generate.Click
        Try
            Dim arrKeys As New ArrayList
            Dim Dt_TempDevice As New DataTable
            Dim Dt_Device_DeviceList As New DataTable
            Dim strArray As String()
            ' Commits any pending checkbox edit so the last click is counted.
            Me.dgv_Device.CommitEdit(True)
            ' Copies only rows in the current branch-filtered view, so a device ticked under a
            ' branch that is no longer ticked is left out.
            Dt_TempDevice = Dt_Device.DefaultView.ToTable
            strArray = "chk,dev_id".Split(",")
            Dt_TempDevice.DefaultView.RowFilter = "chk=1"
            ' strArray(1) is "dev_id", so the list keeps just that column of the ticked rows, with
            ' duplicates kept.
            Dt_Device_DeviceList = Dt_TempDevice.DefaultView.ToTable(String.Empty, False, strArray(1))
            If Dt_Device_DeviceList.Rows.Count = 0 Then
                MessageBox.Show("Please Select Device...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' The table name becomes the element name of each row in the XML passed to the report.
            Dt_Device_DeviceList.TableName = "dev_list"
            Dim strAttendXml As String = ""
            Using writer As System.IO.StringWriter = New System.IO.StringWriter
                Dt_Device_DeviceList.WriteXml(writer)
                strAttendXml = writer.ToString
            End Using

            strEmpID = "a"
            ParameterCompNm = "a"
            ParameterCompAddress = "a"
            Parameter4 = ""
            Parameter5 = ""
            strFilterBy = ""


            ' Maps the grouping text to a letter; text matching none of these leaves Parameter1 at
            ' its earlier value.
            If ddl_GroupBy.Text.Trim = "Without Grouping" Then
                Parameter1 = "A"
            ElseIf ddl_GroupBy.Text.Trim = "Group by Location" Then
                Parameter1 = "B"
            ElseIf ddl_GroupBy.Text.Trim = "Group by Department" Then
                Parameter1 = "C"
            ElseIf ddl_GroupBy.Text.Trim = "Group by Designation" Then
                Parameter1 = "D"
            End If

            ' Report number passed to the viewer; Caller keeps this value afterwards.
            Caller = 36

            ' Device status comes from the two radio buttons; if neither is checked, Parameter2
            ' and the sub-header keep earlier values.
            If rbtn1.Checked = True Then
                Parameter2 = "Dev_1"
                strSubHeader = "Data retrived from device"
            ElseIf rbtn2.Checked = True Then
                Parameter2 = "Dev_2"
                strSubHeader = "Data not retrived from device"

            End If
            ' In Date Wise mode the range is one day and the third parameter is the sub-header, a
            ' carriage return and the shown date.
            If ddl_FilterBy.Text.Trim.ToUpper = "DATE WISE" Then
                dt_Startval = dtp_From.Value.Date
                dt_Endval = dtp_From.Value.Date
                Parameter3 = strSubHeader + vbCr + " On Dated  : " + dtp_From.Text.Trim
            End If
            ' The viewer is shown modally and disposed when it closes.
            Using obfrmReportsViewer As New frmReportsViewer(Caller, strAttendXml, dt_Startval, dt_Endval, ParameterCompNm, ParameterCompAddress, Parameter1, Parameter2,
                                                               Parameter3, Parameter4, Parameter5, Nothing, strFilterBy, strDbType)
                obfrmReportsViewer.ShowDialog()
            End Using


        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


    Private Sub dgv_Branch_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Branch.CellEnter
        Try
            If Me.blnLoad = True Then Exit Sub
            ' Remembers the entered column so the branch search box filters on it, and shows its
            ' header in the label.
            strFieldNm = Me.dgv_Branch.Columns(e.ColumnIndex).Name
            strFieldNmBranch = strFieldNm
            Me.Lbl_SearchBranch.Text = "Search " & Me.dgv_Branch.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    Private Sub dgv_Branch_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Branch.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            ' Filtering runs only when the current cell is a checkbox, so edits in text columns do
            ' not refilter.
            If TypeOf (Me.dgv_Branch.CurrentCell) Is DataGridViewCheckBoxCell Then
                Me.dgv_Branch.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_DeviceList()

            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Branch_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Branch.CurrentCellDirtyStateChanged
        Try

            ' Commits the tick at once so its value is in the grid before Filter_DeviceList reads
            ' the branch checkboxes.
            If blnLoad = True Then Exit Sub
            If TypeOf (Me.dgv_Branch.CurrentCell) Is DataGridViewCheckBoxCell Then
                Me.dgv_Branch.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_DeviceList()


            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


    Private Sub dgv_Branch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Branch.KeyPress
        Try
            ' Hands the typed character and the branch search box to
            ' ModGeneral.Data_Grid_KeyPress.
            ModGeneral.Data_Grid_KeyPress(Me.txt_SearchBranch, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub


    Private Sub dgv_Device_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Device.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            ' Remembers the entered column for the device search box and shows its header in the
            ' label.
            strFieldNm = Me.dgv_Device.Columns(e.ColumnIndex).Name
            strFieldNmDevice = strFieldNm
            Me.lbl_Search.Text = "Search " & Me.dgv_Device.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub
    Private Sub dgv_Device_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Device.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            ' A device tick also reruns the branch filter, which refreshes the device count label.
            If TypeOf (Me.dgv_Device.CurrentCell) Is DataGridViewCheckBoxCell Then
                Me.dgv_Device.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_DeviceList()

            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


    Private Sub dgv_Device_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Device.CurrentCellDirtyStateChanged
        Try
            ' Commits the device checkbox edit straight away, then refilters.
            If blnLoad = True Then Exit Sub
            If TypeOf (Me.dgv_Device.CurrentCell) Is DataGridViewCheckBoxCell Then
                Me.dgv_Device.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_DeviceList()

            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Device_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Device.KeyPress
        Try
            ' Hands the typed character and the device search box to
            ' ModGeneral.Data_Grid_KeyPress.
            ModGeneral.Data_Grid_KeyPress(Me.txt_DeviceSearch, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txt_SearchBranch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchBranch.TextChanged
        Try
            ' Searches on the column last entered in the branch grid; before any cell is entered
            ' that name is still Nothing.
            ModGeneral.Search_Master_TextChanged(dt_Branch, Me.dgv_Branch, strFieldNmBranch, txt_SearchBranch, Dt_SearchBranch)

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


    Private Sub txt_DeviceSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_DeviceSearch.TextChanged
        Try

            ' Searches on the column last entered in the device grid, with the live table and its
            ' snapshot.
            ModGeneral.Search_Master_TextChanged(Me.Dt_Device, Me.dgv_Device, strFieldNmDevice, txt_DeviceSearch, Dt_SearchDevice)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


    Private Sub btn_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Clear.Click
        ' Clearing the text raises TextChanged, which runs the device search with empty text.
        Me.txt_DeviceSearch.Text = String.Empty
    End Sub
    Private Sub btn_ClearBranch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearBranch.Click
        Me.txt_SearchBranch.Text = String.Empty
    End Sub

    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim Ctl As Control
        Ctl = CType(sender, Control)
        ' Draws the border only when the form itself is painted; the rectangle is one pixel
        ' smaller than the form because DrawRectangle covers width + 1 pixels.
        If Ctl.Name = Me.Name Then
            Using oPen As New Pen(Color.Blue)
                e.Graphics.DrawRectangle(oPen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
        End If
        GC.Collect()
    End Sub

    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Attached to Resize in Load; the repaint is skipped while blnSizeChange is True, so the
        ' border is redrawn at the new size.
        If Me.blnSizeChange = True Then Exit Sub
        MyBase.Invalidate()
    End Sub

    Private Sub lbl_Header_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        If blnWizardOn = True Then Exit Sub
        ' Releasing mouse capture and sending a caption press makes Windows move the form as if
        ' its title bar were dragged; skipped while blnWizardOn is True.
        ReleaseCapture()
        SendMessage(Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0&)
    End Sub


    Private Sub chk_AllBranch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllBranch.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            ' Sets every branch checkbox to 1 or 0; the branch CellValueChanged handler refilters
            ' only when the current cell is a checkbox cell.
            If chk_AllBranch.Checked = True Then
                For intRowCheck = 0 To Me.dgv_Branch.Rows.Count - 1
                    Me.dgv_Branch("chk", intRowCheck).Value = 1
                Next

            Else
                For intRowCheck = 0 To Me.dgv_Branch.Rows.Count - 1
                    Me.dgv_Branch("chk", intRowCheck).Value = 0
                Next
            End If
            Dt_SearchBranch = New DataTable
            Dt_SearchBranch = dt_Branch
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

End Class
