' Shows a home dashboard: on load it records which database flag is set, picks a banner image from
' the global application type, then fills attendance, leave, birthday, SMS/email and head-count
' labels and two attendance charts from stored-procedure results. Each count label opens a modal
' list dialog when clicked. The dialog receives a category, the database type string set during
' load, a title and a numeric code. Load must run before any click, because the handlers read
' strDbtype.
Imports System.Data.OleDb
Imports System.Math

Public Class UserControl_Home1

    Dim strBackupPath As String
    ''' <summary>
    ''' Holds "SQL", "ACCESS" or "ORACLE", set once in Load and passed unchanged to every detail
    ''' dialog opened from this control.
    ''' </summary>
    Dim strDbtype As String

    Private df As New MyProgress
    Dim Dt_ReportRules As DataTable
    ''' <summary>
    ''' Each table holds the latest stored-procedure result and is replaced on every fill; only the
    ''' first row of the two count tables is read.
    ''' </summary>
    Dim dt_EmpStuAttDet As DataTable
    Dim dt_EmpStuSMSEmail As DataTable
    Dim dt_EmpChart As DataTable
    Dim dt_StuChart As DataTable

    ''' <summary>
    ''' Load runs the two fill methods in order, after the database type and banner have been
    ''' chosen.
    ''' </summary>
    Private Sub UserControl_Home_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            ' SQL Server wins when both flags are set, and Oracle is the fallback when neither is
            ' set.
            If blnSqlServer = True Then
                strDbtype = "SQL"
            ElseIf blnAccess = True Then
                strDbtype = "ACCESS"
            Else
                strDbtype = "ORACLE"
            End If

            ' For an application type other than 1, 2 or 3 the banner keeps whatever image the
            ' designer assigned.
            If intGlobalAppType = 1 Then
                'if School
                PictureBox1.BackgroundImage = My.Resources.main_banner
                PictureBox1.BackgroundImageLayout = ImageLayout.Stretch
            ElseIf intGlobalAppType = 2 Then
                'if College
                PictureBox1.BackgroundImage = My.Resources.main_bannerCampus
                PictureBox1.BackgroundImageLayout = ImageLayout.Stretch
            ElseIf intGlobalAppType = 3 Then
                'if Coaching
                PictureBox1.BackgroundImage = My.Resources.main_bannerInstitute
                PictureBox1.BackgroundImageLayout = ImageLayout.Stretch
            End If

            ' Both fill methods catch and report their own exceptions, so a failed count query
            ' does not stop the charts from loading.
            FillStuEmpAttDetail()
            FillEmpStuChart()

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#Region "common Function"
    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Each click handler opens its dialog with ShowDialog, which blocks this control until the
    ''' dialog closes; the last argument is passed through to the dialog unchanged.
    ''' </summary>
    Private Sub lbl_Stu_Present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_Stu_Present.Click
        Dim objform As New frm_EmpStuAttDetail("STUDENT", strDbtype, "Present Student List", 1005)
        objform.ShowDialog()
    End Sub

    Private Sub lbl_Emp_Present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_Emp_Present.Click
        Dim objform As New frm_EmpStuAttDetail("EMPLOYEE", strDbtype, "Present Employee List", 1005)
        objform.ShowDialog()
    End Sub

    Private Sub lbl_Stu_Absent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_Stu_Absent.Click
        Dim objform As New frm_EmpStuAttDetail("STUDENT", strDbtype, "Absent Student List", 1004)
        objform.ShowDialog()
    End Sub

    Private Sub lbl_Emp_Absent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_Emp_Absent.Click
        Dim objform As New frm_EmpStuAttDetail("EMPLOYEE", strDbtype, "Absent Employee List", 1004)
        objform.ShowDialog()
    End Sub

    Private Sub SMS_Log_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SMS_Log.Click
        Dim objform As New Frm_SMSEmail_List("SMS_LOG", strDbtype, "SMS Log")
        objform.ShowDialog()
    End Sub

    Private Sub Email_Log_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Email_Log.Click
        Dim objform As New Frm_SMSEmail_List("EMAIL_LOG", strDbtype, "Email Log")
        objform.ShowDialog()
    End Sub

    Private Sub lbl_Stu_BDay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_Stu_BDay.Click
        Dim objform As New frm_EmpStuAttDetail("STUDENT", strDbtype, "Student Birthday List", 3)
        objform.ShowDialog()
    End Sub

    Private Sub lbl_Emp_BDay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_Emp_BDay.Click
        Dim objform As New frm_EmpStuAttDetail("EMPLOYEE", strDbtype, "Employee Birthday List", 2)
        objform.ShowDialog()
    End Sub

    ''' <summary>
    ''' Wired to lbl_Live_Emp, the label that displays the Tot_Emp count, even though the handler is
    ''' named for a total label.
    ''' </summary>
    Private Sub lbl_Tot_Emp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_Live_Emp.Click
        Dim objform As New Frm_SMSEmail_List("TOT_EMP", strDbtype, "Total Employee List")
        objform.ShowDialog()
    End Sub
    Private Sub lbl_Tot_Stu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_Live_Stu.Click
        Dim objform As New Frm_SMSEmail_List("TOT_STU", strDbtype, "Total Student List")
        objform.ShowDialog()
    End Sub

    ''' <summary>
    ''' Two queries run in sequence: an exception in the first skips the second, leaving the SMS,
    ''' email and total labels unfilled.
    ''' </summary>
    Private Sub FillStuEmpAttDetail()
        Try
            '******************************************************************************************************
            'Fill Employee and Student Attendance, Leave and Birthday.....SP - EMP_STU_ATT_COUNT
            '******************************************************************************************************

            Using objCommon As New BCLEFM.TORMENEXCommonMaster(G_ConString, "EMP_STU_ATT_COUNT", "SQL", intGlobalUserID)
                ' The Using block disposes the master object as soon as the table is taken; only
                ' Tables(0) of the returned set is kept.
                dt_EmpStuAttDet = objCommon.GetMaster(0, "SQL").Tables(0)
            End Using

            If dt_EmpStuAttDet.Rows.Count > 0 Then
                ' A count of "0" becomes an empty label, so a zero is shown as blank (for example
                ' "0" gives "" and "12" gives "12"); a DBNull value also yields "" through
                ' ToString, and IIf evaluates both branches every time.
                lbl_Emp_Present.Text = IIf(dt_EmpStuAttDet.Rows(0).Item("Emp_Present").ToString = "0", "", dt_EmpStuAttDet.Rows(0).Item("Emp_Present").ToString)
                lbl_Emp_Absent.Text = IIf(dt_EmpStuAttDet.Rows(0).Item("Emp_Absent").ToString = "0", "", dt_EmpStuAttDet.Rows(0).Item("Emp_Absent").ToString)
                lbl_Stu_Present.Text = IIf(dt_EmpStuAttDet.Rows(0).Item("Stu_Present").ToString = "0", "", dt_EmpStuAttDet.Rows(0).Item("Stu_Present").ToString)
                lbl_Stu_Absent.Text = IIf(dt_EmpStuAttDet.Rows(0).Item("Stu_Absent").ToString = "0", "", dt_EmpStuAttDet.Rows(0).Item("Stu_Absent").ToString)
                lbl_Emp_BDay.Text = IIf(dt_EmpStuAttDet.Rows(0).Item("Emp_BDay").ToString = "0", "", dt_EmpStuAttDet.Rows(0).Item("Emp_BDay").ToString)
                lbl_Stu_BDay.Text = IIf(dt_EmpStuAttDet.Rows(0).Item("Stu_Bday").ToString = "0", "", dt_EmpStuAttDet.Rows(0).Item("Stu_Bday").ToString)

                lbl_OnDuty_Emp.Text = IIf(dt_EmpStuAttDet.Rows(0).Item("Emp_OD").ToString = "0", "", dt_EmpStuAttDet.Rows(0).Item("Emp_OD").ToString)
                lbl_Leave_Emp.Text = IIf(dt_EmpStuAttDet.Rows(0).Item("Emp_Leave").ToString = "0", "", dt_EmpStuAttDet.Rows(0).Item("Emp_Leave").ToString)
                lbl_Leave_Stu.Text = IIf(dt_EmpStuAttDet.Rows(0).Item("Stu_Leave").ToString = "0", "", dt_EmpStuAttDet.Rows(0).Item("Stu_Leave").ToString)

            End If

            '******************************************************************************************************
            'Fill Email And SMS Log.....SP - EMP_STU_SMS_EMAIL_COUNT
            '******************************************************************************************************

            Using objCommon As New BCLEFM.TORMENEXCommonMaster(G_ConString, "EMP_STU_SMS_EMAIL_COUNT", "SQL", intGlobalUserID)
                dt_EmpStuSMSEmail = objCommon.GetMaster(0, "SQL").Tables(0)
            End Using

            ' With no rows returned, these labels keep their earlier text rather than being
            ' cleared.
            If dt_EmpStuSMSEmail.Rows.Count > 0 Then
                Email_Log.Text = IIf(dt_EmpStuSMSEmail.Rows(0).Item("Email_Log").ToString = "0", "", dt_EmpStuSMSEmail.Rows(0).Item("Email_Log").ToString)
                SMS_Log.Text = IIf(dt_EmpStuSMSEmail.Rows(0).Item("SMS_Log").ToString = "0", "", dt_EmpStuSMSEmail.Rows(0).Item("SMS_Log").ToString)
                lbl_Live_Emp.Text = IIf(dt_EmpStuSMSEmail.Rows(0).Item("Tot_Emp").ToString = "0", "", dt_EmpStuSMSEmail.Rows(0).Item("Tot_Emp").ToString)
                lbl_Live_Stu.Text = IIf(dt_EmpStuSMSEmail.Rows(0).Item("Tot_Stu").ToString = "0", "", dt_EmpStuSMSEmail.Rows(0).Item("Tot_Stu").ToString)

            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Employee and student series are each fetched with a fresh master object for the same
    ''' procedure, differing only in the "EMPLOYEE" or "STUDENT" name argument.
    ''' </summary>
    Private Sub FillEmpStuChart()
        Try
            Using objCommon As New BCLEFM.TORMENEXCommonMaster(G_ConString, "EMP_STU_ATT_DETAIL", "SQL", intGlobalUserID)
                dt_EmpChart = objCommon.GetMasterByName("EMPLOYEE", 0, 0, "SQL").Tables(0)
            End Using

            Using objCommon As New BCLEFM.TORMENEXCommonMaster(G_ConString, "EMP_STU_ATT_DETAIL", "SQL", intGlobalUserID)
                dt_StuChart = objCommon.GetMasterByName("STUDENT", 0, 0, "SQL").Tables(0)
            End Using

            ' Returning here when the employee series is empty also skips building the student
            ' chart.
            If dt_EmpChart.Rows.Count = 0 Then
                Exit Sub
            End If

            ' Chart rows are sized to the data rows before any Row index is set, so every index
            ' assigned in the loop is within range.
            EmpChart.RowCount = dt_EmpChart.Rows.Count
            EmpChart.ColumnCount = 2

            ' Chart rows are 1-based while DataTable rows are 0-based, hence intRows - 1: for 7
            ' rows, chart rows 1 to 7 read data rows 0 to 6.
            For intRows As Int32 = 1 To dt_EmpChart.Rows.Count
                EmpChart.Row = intRows
                EmpChart.RowLabel = dt_EmpChart.Rows(intRows - 1)("Col_Date").ToString

                ' The inner loop runs once per table column after the first, so a table of
                ' Col_Date and one count column writes a single chart column per row.
                For intcols As Int32 = 1 To dt_EmpChart.Columns.Count - 1
                    EmpChart.Column = intcols
                    EmpChart.Data = dt_EmpChart.Rows(intRows - 1)("Emp_count").ToString
                    EmpChart.ColumnLabel = dt_EmpChart.Columns("Col_Date").ToString
                Next
            Next

            ' The student chart is filled the same way as the employee chart, and nothing is drawn
            ' for it when its table is empty.
            If dt_StuChart.Rows.Count = 0 Then
                Exit Sub
            End If

            StuChart.RowCount = dt_StuChart.Rows.Count
            StuChart.ColumnCount = 2

            For i As Int32 = 1 To dt_StuChart.Rows.Count
                StuChart.Row = i
                StuChart.RowLabel = dt_StuChart.Rows(i - 1)("Col_Date").ToString

                For j As Int32 = 1 To dt_StuChart.Columns.Count - 1
                    StuChart.Column = j
                    StuChart.Data = dt_StuChart.Rows(i - 1)("Emp_count").ToString
                    StuChart.ColumnLabel = dt_StuChart.Columns("Col_Date").ToString
                Next
            Next


        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

End Class
