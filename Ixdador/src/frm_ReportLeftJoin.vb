''' <summary>
''' Picks the employees and kind of the employee status report (working, left, counts), shown in
''' frmReportsViewer.
''' </summary>
Public Class frm_ReportLeftJoin
#Region "Variable Declaration"
    Private strCallType As String
    Private strHeaderName As String
    Private Caller As Integer
    Private strDbType As String
    ''' <summary>
    ''' WM_NCLBUTTONDOWN with HT_CAPTION makes a press on the header drag the borderless form.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Int32 = &HA1
    Public Const HT_CAPTION As Int32 = &H2
    Declare Auto Function SendMessage Lib "user32.dll" Alias "SendMessage" (ByVal hWnd As IntPtr, ByVal Msg As Int32, ByVal wParam As Int32, ByVal lParam As Int32) As Int32
    Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
    ''' <summary>
    ''' The reports offered, as "caption|caller|kind": callers 24 (joined or left in the period), 26 (on the
    ''' rolls in the period, working or left) and 27 (counts of those working), the kind their Condition.
    ''' </summary>
    Private ReadOnly arrReports() As String = {"Joined Employees|24|JOIN_DATE", "Left Employees|24|LEFT_DATE",
        "Working and Left Employees|26|ALL", "Working Employees|26|WORKING", "Employee Count by Department|27|DEPARTMENT",
        "Employee Count by Branch|27|BRANCH", "Employee Count by Designation|27|DESIGNATION"}
    Private Dt_EmpList As DataTable
#End Region

    Public Sub New(ByVal strCall As String, ByVal strHeaderNm As String, ByVal iCaller As Integer, Optional ByVal _strDbType As String = "SQL")
        strCallType = strCall
        strHeaderName = strHeaderNm
        Caller = iCaller
        strDbType = _strDbType
        InitializeComponent()
    End Sub

    Private Sub frm_ReportLeftJoin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If strHeaderName <> "" Then
                Me.Text = strHeaderName
                lbl_Header.Text = strHeaderName
            End If
            ddl_ReportType.Items.Clear()
            For Each strReport As String In arrReports
                ddl_ReportType.Items.Add(strReport.Split("|"c)(0))
            Next
            ddl_ReportType.SelectedIndex = 0
            dtp_From.Value = New Date(Now.Year, Now.Month, 1)
            dtp_Till.Value = Now.Date
            Using objMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "REP_EMP_LIST", strDbType, intGlobalUserID)
                Dt_EmpList = objMaster.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            dgv_EmpList.DataSource = Dt_EmpList
            dgv_EmpList.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_EmpList.CreateTextBox("Employee Code", "Employee Code", 100, True, True)
            dgv_EmpList.CreateTextBox("Employee Name", "Employee Name", 200, True, True)
            dgv_EmpList.CreateTextBox("Card No", "Card No", 80, True, True)
            dgv_EmpList.Columns("Employee Name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            chk_AllEmp.Checked = True
            AddHandler Me.Paint, AddressOf BorderPaint
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>The counts are as of today, so the period applies to the other reports only.</summary>
    Private Sub ddl_ReportType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_ReportType.SelectedIndexChanged
        If ddl_ReportType.SelectedIndex < 0 Then Exit Sub
        Dim blnPeriod As Boolean = arrReports(ddl_ReportType.SelectedIndex).Split("|"c)(1) <> "27"
        dtp_From.Enabled = blnPeriod
        dtp_Till.Enabled = blnPeriod
    End Sub

    Private Sub chk_AllEmp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllEmp.CheckedChanged
        If Dt_EmpList Is Nothing Then Exit Sub
        For Each drEmp As DataRow In Dt_EmpList.Rows
            drEmp("chk") = If(chk_AllEmp.Checked, 1, 0)
        Next
    End Sub

    ''' <summary>
    ''' Hands the ticked employees over as the selected-employee table and shows the chosen report of them
    ''' for the period; no employee, or a From date after the Till date, is refused.
    ''' </summary>
    Private Sub btn_Generate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Generate.Click
        Try
            dgv_EmpList.CommitEdit(DataGridViewDataErrorContexts.Commit)
            Dim dtSelected As DataTable = Dt_EmpList.DefaultView.ToTable
            dtSelected.DefaultView.RowFilter = "chk=1"
            dtSelected = dtSelected.DefaultView.ToTable(String.Empty, False, "employee_id")
            If dtSelected.Rows.Count = 0 Then
                MessageBox.Show("Please Select Employee...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            If dtp_From.Enabled AndAlso dtp_From.Value.Date > dtp_Till.Value.Date Then
                MessageBox.Show("From Date can't be greater than Till Date", "Invalid Period Selection", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            CraeteStaticBulk_EmpTable(dtSelected, strDbType)
            Dim arrReport() As String = arrReports(ddl_ReportType.SelectedIndex).Split("|"c)
            Caller = CInt(arrReport(1))
            Dim strPeriod As String = If(Caller = 27, "As on : " & Now.ToString("dd/MM/yyyy"), "For Period  : " & dtp_From.Text.Trim & " To " & dtp_Till.Text.Trim)
            ' The report is headed with the company of the first ticked employee.
            Dim strCompNm As String = ""
            Using objMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "SELECT_COMPANY", strDbType, intGlobalUserID)
                Dim drComp() As DataRow = objMaster.GetMaster(0, strDbType).Tables("Master_info").Select("id=" & Val(Dt_EmpList.Select("chk=1")(0)("comp_id").ToString))
                If drComp.Length > 0 Then strCompNm = drComp(0)("school_nm").ToString
            End Using
            Using frm As New frmReportsViewer(Caller, strstaticTable, dtp_From.Value.Date, dtp_Till.Value.Date, strCompNm, "", arrReport(0), arrReport(2), strPeriod, "", "", Nothing, "", strDbType)
                frm.ShowDialog()
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The form has no border of its own, so a one-pixel blue frame is drawn inside its edges.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Using borderPen As New Pen(Color.Blue)
            e.Graphics.DrawRectangle(borderPen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        End Using
    End Sub

    Private Sub pnl_Header_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown, lbl_Header.MouseDown
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub
End Class
