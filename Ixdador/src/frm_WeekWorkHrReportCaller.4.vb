' Builds a work-hours report for employees the user ticks in grids, writes it to an Excel or CSV
' file, and emails it. The check-all handlers set the "chk" column of each filter grid to 1 or 0.
' btn_Generate_Click takes the rows of Dt_EmpList whose chk is 1 and checks the date period. It
' then stages the employee IDs with CraeteStaticBulk_EmpTable, runs the EMP_WRK_DATA procedure
' with an hour limit and exports the result. Finally it mails the file to user id 1's address
' through the default email setting. The argument constructors set blnLoad, which makes every
' check-all handler return without touching its grid, and strErrorMsg carries each run's outcome
' to the error log.
Imports System.Text
Imports BCLEFM
Imports System.Data
Imports System.Data.OleDb
Imports System.Exception
Imports System.Data.Common
Imports System.Runtime.InteropServices
Imports System.Net.Mail
Imports System.Net.Mime

Partial Public Class frm_WeekWorkHrReportCaller
    Inherits System.Windows.Forms.Form

    Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Stores the call type, header name and database type ("SQL" unless given) before
    ''' InitializeComponent runs. It also sets blnLoad to True, so the check-all CheckedChanged
    ''' handlers return at once. The parameterless constructor above does not assign blnLoad.
    ''' </summary>
    Public Sub New(ByVal strCall As String, ByVal strHeaderNm As String, Optional ByVal _strDbType As String = "SQL")
        MyBase.New()
        blnLoad = True
        strCallType = strCall
        strHeaderName = strHeaderNm
        strDbType = _strDbType
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Behaves like the three-argument constructor and also keeps iCaller in Caller. strDbType is
    ''' handed on to every data, staging and email-setting lookup in this form.
    ''' </summary>
    Public Sub New(ByVal strCall As String, ByVal strHeaderNm As String, iCaller As Integer, Optional ByVal _strDbType As String = "SQL")
        MyBase.New()
        blnLoad = True
        strCallType = strCall
        strHeaderName = strHeaderNm

        Caller = iCaller
        strDbType = _strDbType
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Turns the ticked rows of dgv_EmpList into a comma-separated ID list in strEmpID. A row
    ''' counts only when its chk cell is exactly 1.
    ''' </summary>
    Private Sub Get_EmployeeID_List()
        Try
            strBuildEmp = New System.Text.StringBuilder
            For intRow = 0 To dgv_EmpList.Rows.Count - 1
                ' A DBNull chk cell is read as 0, so rows never touched by a check-all are treated
                ' as unticked.
                intRec = IIf(IsDBNull(dgv_EmpList.Item("chk", intRow).Value), 0, dgv_EmpList.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_EmpList.Item("chk", intRow).Value = 1 Then
                        strBuildEmp.Append(dgv_EmpList.Item("employee_id", intRow).Value & ",")
                    End If
                End If
            Next
            ' With nothing ticked the builder gets "0,", so strEmpID becomes "0" instead of an
            ' empty string. For example, ticked IDs 5 and 9 give "5,9," and then "5,9".
            If strBuildEmp.Length = 0 Then strBuildEmp.Append(0 & ",")
            ' Mid is 1-based, so this keeps every character except the trailing comma.
            strEmpID = Mid(strBuildEmp.ToString, 1, strBuildEmp.Length - 1)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Inverted result: True means the period is invalid and the caller must stop. False means the
    ''' dates may be used.
    ''' </summary>
    Function Validation() As Boolean
        Try
            Dim dt_check As DateTime
            dt_Startval = dtp_From.Value.Date
            dt_Endval = dtp_Till.Value.Date
            ' The last allowed Till date is one calendar month after From, minus a day. From 15
            ' Jan gives 14 Feb, so 15 Feb is rejected. From 31 Jan, DateAdd clamps to the end of
            ' February before the day is subtracted.
            dt_check = (DateAdd(DateInterval.Month, 1, dt_Startval)).AddDays(-1)
            If dt_Endval > dt_check Then
                MessageBox.Show("The Date Period can't be greater than One Month", "Invalid Period Selection", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Validation = True
                dtp_Till.Focus()
                Exit Function
            End If
            ' This check runs only after the one-month check has passed, and it rejects a From
            ' date later than the Till date.
            If dt_Startval > dt_Endval Then
                MessageBox.Show("Till Date can't be greater than From Date", "Invalid Period Selection", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Validation = True
                dtp_Till.Focus()
                Exit Function
            End If
            Return False
        Catch ex As Exception
            ' After a caught exception the function ends with its default value False, which
            ' callers read as a valid period.
            ShowErrorMessage(ex)
        End Try
    End Function
    Private Sub chk_AllComp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllComp.CheckedChanged
        Try
            ' Returns without changing the grid while blnLoad is True.
            If blnLoad = True Then Exit Sub
            If chk_AllComp.Checked = True Then
                For intRowCheck = 0 To dgv_Company.Rows.Count - 1
                    Me.dgv_Company.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Company.Rows.Count - 1
                    Me.dgv_Company.Item("chk", intRowCheck).Value = 0
                Next
            End If
            ' The new DataTable is replaced at once, and Dt_SearchCompany ends up referring to the
            ' same table object as Dt_Company.
            Dt_SearchCompany = New DataTable
            Dt_SearchCompany = Dt_Company
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllDept_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllDept.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            If chk_AllDept.Checked = True Then
                For intRowCheck = 0 To dgv_Department.Rows.Count - 1
                    Me.dgv_Department.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Department.Rows.Count - 1
                    Me.dgv_Department.Item("chk", intRowCheck).Value = 0
                Next
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllDesig_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllDesig.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            If chk_AllDesig.Checked = True Then
                For intRowCheck = 0 To dgv_Designation.Rows.Count - 1
                    Me.dgv_Designation.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Designation.Rows.Count - 1
                    Me.dgv_Designation.Item("chk", intRowCheck).Value = 0
                Next
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllGrade_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllGrade.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            If chk_AllGrade.Checked = True Then
                For intRowCheck = 0 To dgv_Grade.Rows.Count - 1
                    Me.dgv_Grade.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Grade.Rows.Count - 1
                    Me.dgv_Grade.Item("chk", intRowCheck).Value = 0
                Next
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllShiftGroup_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllShiftGroup.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            If chk_AllShiftGroup.Checked = True Then
                For intRowCheck = 0 To dgv_ShiftGroup.Rows.Count - 1
                    Me.dgv_ShiftGroup.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_ShiftGroup.Rows.Count - 1
                    Me.dgv_ShiftGroup.Item("chk", intRowCheck).Value = 0
                Next
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllShift_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllShift.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            If chk_AllShift.Checked = True Then
                For intRowCheck = 0 To dgv_Shift.Rows.Count - 1
                    Me.dgv_Shift.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Shift.Rows.Count - 1
                    Me.dgv_Shift.Item("chk", intRowCheck).Value = 0
                Next
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllEmp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllEmp.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            ' blnCheckAll is True only while the rows are being rewritten. If an exception escapes
            ' the loop, the catch leaves it True.
            blnCheckAll = True
            If chk_AllEmp.Checked = True Then
                For intRowCheck = 0 To dgv_EmpList.Rows.Count - 1
                    Me.dgv_EmpList.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_EmpList.Rows.Count - 1
                    Me.dgv_EmpList.Item("chk", intRowCheck).Value = 0
                Next
            End If
            Dt_SearchEmpList = New DataTable
            Dt_SearchEmpList = Dt_EmpList
            blnCheckAll = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Hour limit for the current run, in minutes, parsed from txt_WorkHr.
    ''' </summary>
    Dim intWorkHrLimit As Integer = 0
    ''' <summary>
    ''' Checks the employee selection first and the date period second. It then stages the IDs,
    ''' fetches the report data, writes the file and finally emails it. Each Exit Sub leaves the
    ''' email step unreached, and the outcome text ends up in the error log.
    ''' </summary>
    Private Sub btn_Generate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Generate.Click
        Try
            strErrorMsg = ""
            df = New MyProgress()
            Dim Dt_ReportData As New DataTable, Dt_TempData As New DataTable
            ' A copy of the current view is filtered to chk=1, and only the employee_id column
            ' (chkcols(1)) is kept. So Dt_ReportData holds just the selected IDs.
            Dt_TempData = Dt_EmpList.DefaultView.ToTable
            Dim chkcols As String() = "chk,employee_id".Split(",")
            Dt_TempData.DefaultView.RowFilter = "chk=1"
            Dt_ReportData = Dt_TempData.DefaultView.ToTable(String.Empty, False, chkcols(1))
            If Dt_ReportData.Rows.Count = 0 Then
                MessageBox.Show("Please Select Employee...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            ' The period is checked only after at least one employee is known to be selected.
            If Validation() = True Then Exit Sub
            ' The selected IDs are staged for the stored procedure, which receives strstaticTable
            ' as its first argument.
            CraeteStaticBulk_EmpTable(Dt_ReportData, strDbType)
            Dim strHrs As String = "", HrArr() As String
            Dim intHours As Integer = 0, intMinutes As Integer = 0
            strHrs = txt_WorkHr.Text.Trim
            ' The text is read as hours.minutes, not as decimal hours. "8.30" gives 8*60+30 = 510
            ' minutes, "8.5" gives 485, and text Val cannot read counts as 0.
            HrArr = strHrs.Split(".")
            intHours = Val(HrArr(0))
            If HrArr.Length > 1 Then intMinutes = Val(HrArr(1))
            intWorkHrLimit = intHours * 60 + intMinutes
            Using TORMENEXCommonMasters As New TORMENEXCommonMaster(G_ConString, "EMP_WRK_DATA", strDbType, intGlobalUserID)
                Dt_EmpWrkData = New DataTable
                ' Gets the "Attendance_info" table for the selected employees between the two
                ' dates (time parts dropped), using the minute limit.
                Dt_EmpWrkData = TORMENEXCommonMasters.Execute_StoredProcedure(strstaticTable, dtp_From.Value.Date, dtp_Till.Value.Date, intWorkHrLimit, strDbType, 0, "").Tables("Attendance_info")
            End Using
            ' Any format text other than "Excel" goes to CSV.
            If ddl_FileFormat.Text.Trim = "Excel" Then
                EmportEsicReturn(Dt_EmpWrkData)
            Else : ExportToCsv(Dt_EmpWrkData)
            End If
            Using TORMENEXUser As New TORMENEXUser(G_ConString, strDbType)
                Dt_UserInfo = New DataTable
                Dt_UserInfo = TORMENEXUser.GetUser_Info(strDbType).Tables("Users_info")
            End Using
            ' The recipient is always the email of the user row with id 1. If that row is absent,
            ' Rows(0) throws, and the catch reports the error before any mail is sent.
            Dt_UserInfo.DefaultView.RowFilter = "id=1"
            Dt_UserInfo = Dt_UserInfo.DefaultView.ToTable
            strEmailTo = Dt_UserInfo.Rows(0).Item("user_emailid").ToString()
            Using TORMENEXCommonMaster As New TORMENEXCommonMaster(G_ConString, "EMAILCONFIQ", strDbType, 1)
                Dt_EmailSetting = New DataTable
                Dt_EmailSetting = TORMENEXCommonMaster.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            ' Only a setting marked is_default='YES' is used. With several such rows, the first
            ' one wins.
            Dt_EmailSetting.DefaultView.RowFilter = "is_default='YES'"
            Dt_EmailSetting = Dt_EmailSetting.DefaultView.ToTable
            If Dt_EmailSetting.Rows.Count = 0 Then
                MessageBox.Show("Please configure sender email", "No Email Setup Found", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            strEmailSender = Dt_EmailSetting.Rows(0).Item("sender").ToString()
            ' This checks the recipient address strEmailTo, which came from the user row.
            If Not ValidateEmail(strEmailTo) Then
                MessageBox.Show("Sender Email Id is not correct", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' The progress form appears only after all lookups and checks have passed. Every later
            ' branch closes and disposes it.
            df.show_data("Please Wait ...")
            Dim BodyText As String = ""
            BodyText = GetMessageTemplate()
            Dim subject As String = "Employees Working Hrs."
            ' ToUpper makes the match case-insensitive: "smtp" and "Smtp" both pick this branch.
            If strEmailSender.ToUpper = "SMTP" Then
                Dim pass As Object = ""
                Dim smtpname As Object = ""
                Dim username As String = ""
                Dim intPortNo As Integer = 0
                username = Dt_EmailSetting.Rows(0).Item("username").ToString()
                pass = Dt_EmailSetting.Rows(0).Item("password").ToString()
                smtpname = Dt_EmailSetting.Rows(0).Item("smtp_server").ToString()
                ' The implicit conversion to Integer throws on an empty or DBNull port, which
                ' sends control to the catch.
                intPortNo = Dt_EmailSetting.Rows(0).Item("smtp_port")
                ' Passes the server, credentials, port and the report file named by strFileName.
                ' The Boolean result decides only which message and log text follow.
                If SendEmailGmail(smtpname, username, pass, strEmailTo, subject, BodyText, strFileName, intPortNo) = True Then
                    df.Close()
                    df.Dispose()
                    MessageBox.Show("Email sent successfully", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    strErrorMsg = "Email sent successfully"
                Else
                    df.Close()
                    df.Dispose()
                    MessageBox.Show("Email not sent", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    strErrorMsg = "Email not sent"
                End If
            ElseIf strEmailSender.ToUpper = "OUTLOOK2007" Then
                If SendEmailOutlook7(strEmailTo, subject, BodyText, strFileName, "Ixdador-No-Reply") = True Then
                    df.Close()
                    df.Dispose()
                    MessageBox.Show("Email sent successfully", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    strErrorMsg = "Email sent successfully"
                Else
                    df.Close()
                    df.Dispose()
                    MessageBox.Show("Email not sent", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    strErrorMsg = "Email not sent"
                End If
            Else
                ' Any sender value other than SMTP or OUTLOOK2007 ends here, and no mail is
                ' attempted.
                df.Close()
                df.Dispose()
                MessageBox.Show("Outlook 2007 not configured", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Information)
                strErrorMsg = "Outlook 2007 not configured"
            End If
        Catch ex As Exception
            ' The exception text becomes the logged outcome before the progress form is closed.
            strErrorMsg = ex.Message
            df.Close()
            df.Dispose()
            ShowErrorMessage(ex)
        Finally
            ' This runs on every exit, including the early Exit Sub paths. In those cases the log
            ' receives the empty strErrorMsg set at the start of this run.
            ExportErrorLog(strErrorMsg)
        End Try
    End Sub

    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Try
            ' Close runs before Dispose. An exception from either is shown instead of escaping the
            ' handler.
            Me.Close()
            Me.Dispose()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    '-------------------------------------------Global Variable Used Into Getting INTO Value--------------------------
    Dim Dt_Company As New DataTable, Dt_Branch As New DataTable, Dt_Department As New DataTable, Dt_Designation As New DataTable, Dt_Grade As New DataTable, Dt_ShiftGroup As New DataTable, Dt_ShiftMst As New DataTable, Dt_EmpList As New DataTable, Dt_AlwMst As New DataTable, Dt_CompImage As New DataTable, Dt_PrintOption As New DataTable
    ''' <summary>
    ''' Search tables paired with the master tables above. The company and employee check-all
    ''' handlers point theirs back at the master tables.
    ''' </summary>
    Dim Dt_SearchCompany As New DataTable, Dt_SearchDepartment As New DataTable, Dt_SearchDesignation As New DataTable, Dt_SearchGrade As New DataTable, Dt_SearchShiftGroup As New DataTable, Dt_SearchShiftMst As New DataTable, Dt_SearchEmpList As New DataTable, Dt_SeacrhAlwMst As New DataTable, Dt_EmpGroup As New DataTable
    ''' <summary>
    ''' Builders for comma-separated ID lists. strBuildEmp is rebuilt on each call to
    ''' Get_EmployeeID_List.
    ''' </summary>
    Dim strBuildEmp As New StringBuilder, strBranchID As New StringBuilder, strDeptID As New StringBuilder, strDesigId As New StringBuilder, strGradId As New StringBuilder, strShiftGrpID As New StringBuilder, strShiftID As New StringBuilder, strCompID As New StringBuilder, strEmpGroupID As New StringBuilder
    Dim TotalCheckedCheckBoxes As Integer = 0
    Dim TotalCheckBoxes As Integer = 0
    Dim IsHeaderCheckBoxClicked As Boolean = False
    Dim Dt_EmpGrp As New DataTable, Dt_SearchEmpGrp As New DataTable
    Dim Dt_TemplateData As New DataTable
    ''' <summary>
    ''' Outcome text for one generate run. It is cleared at the start, and the Finally block hands
    ''' it to ExportErrorLog.
    ''' </summary>
    Dim strErrorMsg As Object = ""
    ''' <summary>
    ''' strEmailSender holds the sender type ("SMTP" or "OUTLOOK2007") from the default email
    ''' setting. strEmailTo is the recipient address from user id 1, and strFileName names the
    ''' report attached to the mail.
    ''' </summary>
    Dim strFileName As Object = "", strEmailSender As Object = "", strEmailTo As String = ""
End Class
