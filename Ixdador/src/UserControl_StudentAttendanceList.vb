Imports BCLEFM

''' <summary>
''' List panel of the students' punches: the students' punch pairs over a range (PUNCH), all students'
''' punches of a day (PUNCH_DAILY) or their processed present/absent status over a range (STU_ATTENDANCE),
''' for the session chosen. View and Modify open the date-wise punch form on the ticked students (the
''' current one when none is ticked) and a day; Delete removes their punches of that day. In
''' STU_ATTENDANCE Modify marks them present and Delete absent over the range.
''' </summary>
Public Class UserControl_StudentAttendanceList
    Private strFrmTag As String
    Private strFrmHdr As String
    Private strDbtype As String
    Private blnLoad As Boolean = True
    Private intSessionId As Integer
    Private Dt_Session As New DataTable
    Private Dt_List As New DataTable

    Public Sub New(ByVal FormTag As String, ByVal FormHeader As String)
        strFrmTag = FormTag.ToUpper
        strFrmHdr = FormHeader
        InitializeComponent()
        lblFrmHeader.Text = FormHeader
    End Sub

    Private Sub UserControl_StudentAttendanceList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Dock = DockStyle.Fill
            strDbtype = If(blnAccess, "ACCESS", "SQL")
            Using objTORMENEX As New TORMENEXCommonMaster(G_ConString, "SESSIONMASTER", strDbtype, intGlobalUserID)
                Dt_Session = objTORMENEX.GetMaster(0, strDbtype).Tables("Master_info")
            End Using
            ddl_Session.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            ddl_Session.SourceDataString = New String() {"session_name", "id"}
            ddl_Session.SourceDataTable = Dt_Session
            If ddl_Session.Items.Count > 0 Then ddl_Session.SelectedIndex = 0
            If strFrmTag = "PUNCH" Then
                dtp_From.Value = New Date(Date.Today.Year, Date.Today.Month, 1)
            Else
                dtp_From.Value = Date.Today
            End If
            dtp_To.Value = Date.Today
            If strFrmTag = "STU_ATTENDANCE" Then
                btn_Modify.Text = "&Present"
                btn_Delete.Text = "&Absent"
            End If
            lbl_From.Visible = (strFrmTag <> "PUNCH_DAILY")
            dtp_From.Visible = (strFrmTag <> "PUNCH_DAILY")
            blnLoad = False
            Fill_Grid()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the list of the chosen session and dates.
    ''' </summary>
    Public Sub Fill_Grid()
        If blnLoad Then Exit Sub
        Try
            Dim dtrow() As DataRow = Dt_Session.Select("session_name='" & ddl_Session.Text.Trim.Replace("'", "''") & "'")
            intSessionId = If(dtrow.Length > 0, CInt(dtrow(0)("id")), 0)
            If strFrmTag = "PUNCH" Then
                Using objTORMENEX As New TORMENEXCommonMaster(G_ConString, "STUPUNCHDTL", strDbtype, 1)
                    Dt_List = objTORMENEX.Execute_StoredProcedure("0", dtp_From.Value.Date, dtp_To.Value.Date, 0, strDbtype).Tables("Attendance_info")
                End Using
                Dt_List.DefaultView.RowFilter = "session_id=" & intSessionId.ToString
                Dt_List = Dt_List.DefaultView.ToTable
            ElseIf strFrmTag = "PUNCH_DAILY" Then
                Using objTORMENEX As New TORMENEXCommonMaster(G_ConString, "PUNCH_DAILY_STU", strDbtype, 1)
                    Dt_List = objTORMENEX.Execute_StoredProcedure("", dtp_To.Value.Date, dtp_To.Value.Date, 3, strDbtype, intSessionId).Tables("Attendance_info")
                End Using
            Else
                Using objTORMENEX As New TORMENEXCommonMaster(G_ConString, "STU_ATTENDANCE", strDbtype, 1)
                    Dt_List = objTORMENEX.Execute_StoredProcedure(intSessionId.ToString, dtp_From.Value.Date, dtp_To.Value.Date, 0, strDbtype).Tables("Attendance_info")
                End Using
            End If
            Dt_List.Columns.Add(New DataColumn("chk", GetType(Integer)) With {.DefaultValue = 0})
            Dt_List.Columns("chk").SetOrdinal(0)
            dgvMain.DataSource = Nothing
            dgvMain.DataSource = Dt_List
            dgvMain.GridDateFormat = "dd/MM/yyyy"
            dgvMain.CreateCheckBox("chk", "", 30, False, True)
            If strFrmTag = "PUNCH" Then
                dgvMain.CreateTextBox("emp_id", "emp_id", 0, True, False)
                dgvMain.CreateTextBox("Enrollment No", "Enrollment No", 100, True, True)
                dgvMain.CreateTextBox("card_no", "Card No", 80, True, True)
                dgvMain.CreateTextBox("Student Name", "Student Name", 200, True, True)
                dgvMain.CreateDatePicker("enter_time", "In Time", 130, True, True, "dd/MM/yyyy HH:mm")
                dgvMain.CreateDatePicker("out_time", "Out Time", 130, True, True, "dd/MM/yyyy HH:mm")
                dgvMain.CreateTextBox("total_min", "Total Minute", 90, True, True)
            ElseIf strFrmTag = "PUNCH_DAILY" Then
                dgvMain.CreateTextBox("emp_id", "emp_id", 0, True, False)
                dgvMain.CreateTextBox("Employee Code", "Enrollment No", 100, True, True)
                dgvMain.CreateTextBox("Card_No", "Card No", 80, True, True)
                dgvMain.CreateTextBox("Employee Name", "Student Name", 200, True, True)
                dgvMain.CreateDatePicker("enter_time", "In Time", 130, True, True, "dd/MM/yyyy HH:mm")
                dgvMain.CreateDatePicker("out_time", "Out Time", 130, True, True, "dd/MM/yyyy HH:mm")
                dgvMain.CreateTextBox("total_min", "Total Minute", 90, True, True)
                dgvMain.CreateTextBox("shift_name", "Shift", 80, True, True)
            Else
                dgvMain.CreateTextBox("student_id", "student_id", 0, True, False)
                dgvMain.CreateTextBox("Enrollment No", "Enrollment No", 100, True, True)
                dgvMain.CreateTextBox("Card No", "Card No", 80, True, True)
                dgvMain.CreateTextBox("Student Name", "Student Name", 200, True, True)
                dgvMain.CreateTextBox("Class", "Class", 80, True, True)
                dgvMain.CreateTextBox("Date", "Date", 90, True, True)
                dgvMain.CreateDatePicker("In Time", "In Time", 90, True, True, "HH:mm")
                dgvMain.CreateDatePicker("Out Time", "Out Time", 90, True, True, "HH:mm")
                dgvMain.CreateTextBox("Status", "Status", 60, True, True)
                dgvMain.CreateTextBox("Remarks", "Remarks", 120, True, True)
            End If
            dgvMain.DefaultCellStyle.BackColor = Color.White
            dgvMain.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            lbl_TotalRecord.Text = dgvMain.RowCount.ToString
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Puts the ticked students (the current one when none is ticked) into the selected-student table
    ''' (strstaticTable); False when there is none.
    ''' </summary>
    Private Function Select_Students() As Boolean
        Dim strIdCol As String = If(Dt_List.Columns.Contains("student_id"), "student_id", "emp_id")
        Dim dtSel As New DataTable
        dtSel.Columns.Add("emp_id", GetType(Integer))
        For Each drRow As DataRow In Dt_List.Select("chk=1")
            If dtSel.Select("emp_id=" & drRow(strIdCol).ToString).Length = 0 Then dtSel.Rows.Add(drRow(strIdCol))
        Next
        If dtSel.Rows.Count = 0 AndAlso dgvMain.CurrentRow IsNot Nothing Then
            dtSel.Rows.Add(dgvMain.CurrentRow.Cells(strIdCol).Value)
        End If
        If dtSel.Rows.Count = 0 Then
            MessageBox.Show("Please Select Student...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        ModGeneral.CraeteStaticBulk_EmpTable(dtSel, strDbtype)
        Return True
    End Function

    ''' <summary>
    ''' The day the punch forms work on: the current row's day in PUNCH, else the To date.
    ''' </summary>
    Private Function Punch_Date() As Date
        If strFrmTag = "PUNCH" AndAlso dgvMain.CurrentRow IsNot Nothing Then
            Return CDate(dgvMain.CurrentRow.Cells("enter_time").Value).Date
        End If
        Return dtp_To.Value.Date
    End Function

    Private Sub Open_Punch_Form(ByVal strCallMode As String)
        If Not Select_Students() Then Exit Sub
        Dim frm As New frmDateWisePunch(strCallMode, Punch_Date(), New System.Text.StringBuilder, If(strCallMode = "VIEW", 3, 0), "PUNCH_DAILY_STU", intSessionId, strDbtype)
        frm.ShowInTaskbar = False
        frm.ShowDialog()
        Fill_Grid()
    End Sub

    Private Sub btn_View_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_View.Click
        Try
            If strFrmTag = "STU_ATTENDANCE" Then
                Fill_Grid()
            Else
                Open_Punch_Form("VIEW")
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_Modify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Modify.Click
        Try
            If strFrmTag = "STU_ATTENDANCE" Then
                If Not Select_Students() Then Exit Sub
                Using objTORMENEX As New TORMENEXCommonMaster(G_ConString, "STU_ATTENDANCE_ADD", strDbtype, 1)
                    objTORMENEX.Execute_StoredProcedure(strstaticTable, dtp_From.Value.Date, dtp_To.Value.Date, intSessionId, strDbtype)
                End Using
                Fill_Grid()
            Else
                Open_Punch_Form("MODIFY")
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Delete.Click
        Try
            Dim dtFrom As Date = If(strFrmTag = "STU_ATTENDANCE", dtp_From.Value.Date, Punch_Date())
            Dim dtTo As Date = If(strFrmTag = "STU_ATTENDANCE", dtp_To.Value.Date, Punch_Date())
            Dim strAsk As String = If(strFrmTag = "STU_ATTENDANCE", "Are you sure to mark selected student absent from ", "Are you sure to delete selected student punch for ")
            If MessageBox.Show(strAsk & dtFrom.ToString("dd/MM/yyyy") & If(dtTo > dtFrom, " to " & dtTo.ToString("dd/MM/yyyy"), ""), "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
            If Not Select_Students() Then Exit Sub
            Using objTORMENEX As New TORMENEXCommonMaster(G_ConString, If(strFrmTag = "STU_ATTENDANCE", "DELETE_STU_ATTENDANCE", "DELETE_PUNCH_STU"), strDbtype, 1)
                objTORMENEX.Execute_StoredProcedure(dtFrom, dtTo, strstaticTable, strDbtype)
            End Using
            Fill_Grid()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub Filter_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp_From.ValueChanged, dtp_To.ValueChanged, ddl_Session.SelectedIndexChanged
        Fill_Grid()
    End Sub

    ''' <summary>
    ''' Keeps the rows whose code or name starts with the typed text.
    ''' </summary>
    Private Sub txt_Search_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Search.TextChanged
        Try
            Dim strCode As String = If(Dt_List.Columns.Contains("Enrollment No"), "Enrollment No", "Employee Code")
            Dim strName As String = If(Dt_List.Columns.Contains("Student Name"), "Student Name", "Employee Name")
            Dim strText As String = EscapeLikeValue(txt_Search.Text.Trim.Replace("'", "''"))
            Dt_List.DefaultView.RowFilter = If(strText = "", "", "[" & strCode & "] like '" & strText & "%' or [" & strName & "] like '" & strText & "%'")
            lbl_TotalRecord.Text = dgvMain.RowCount.ToString
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Close.Click
        Reset_MenuVariable(True)
        myStartupForm.MYHOme()
    End Sub
End Class
