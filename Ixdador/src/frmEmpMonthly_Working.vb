''' <summary>
''' Processes the attendance of the employees of the selected-employee table (strstaticTable, which the
''' caller fills just before) over a period and shows each one's month: present, absent, leave, on duty,
''' holidays, weekly offs, attendance days, overtime and worked hours. VIEW shows what was processed before.
''' </summary>
Public Class frmEmpMonthly_Working
#Region "Variable Declaration"
    Private strCallType As String
    Private date_From As Date
    Private date_To As Date
    Private strEmpId As System.Text.StringBuilder
    Private strEmpTable As String
    Private intReportType As Integer
    Private strFormType As String
    Private strDatabaseType As String
    Private Dt_Working As New DataTable
    Private df As New MyProgress
    ''' <summary>
    ''' WM_NCLBUTTONDOWN with HT_CAPTION makes a press on the header drag the borderless form.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Int32 = &HA1
    Public Const HT_CAPTION As Int32 = &H2
    Declare Auto Function SendMessage Lib "user32.dll" Alias "SendMessage" (ByVal hWnd As IntPtr, ByVal Msg As Int32, ByVal wParam As Int32, ByVal lParam As Int32) As Int32
    Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
#End Region

    Public Sub New(ByVal strCallMode As String, ByVal dt_From As Date, ByVal dt_To As Date, ByVal strBuild_Emp_id As System.Text.StringBuilder, Optional ByVal intRep_Type As Integer = 0, Optional ByVal strFrmType As String = "ATTENDANCE_PROCESS", Optional ByVal strDbtype As String = "SQL")
        strCallType = strCallMode
        date_From = dt_From
        date_To = dt_To
        strEmpId = strBuild_Emp_id
        strEmpTable = m_Variable.strstaticTable
        intReportType = intRep_Type
        strFormType = strFrmType
        strDatabaseType = strDbtype
        InitializeComponent()
    End Sub

    Private Sub frmEmpMonthly_Working_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            dtp_From.Value = date_From
            dtp_To.Value = date_To
            dtp_From.Enabled = False
            dtp_To.Enabled = False
            If strCallType.ToUpper = "VIEW" Then
                btn_Save.Enabled = False
            End If
            ' The totals already made for the month are shown until Process makes them anew.
            Using objTORMENEX As New BCLEFM.TORMENEXCommonMaster(G_ConString, "GET_EMPWORKING", strDatabaseType, 1)
                Fill_Working_Grid(objTORMENEX.Execute_StoredProcedure(strEmpTable, date_From, date_To, 0, strDatabaseType, 0, "").Tables("Attendance_info"))
            End Using
            AddHandler Me.Paint, AddressOf BorderPaint
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Processes every day of the period, then totals the month that starts on its first day.
    ''' </summary>
    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try
            df = New MyProgress
            df.show_data("Please Wait ...Processing")
            Using objTORMENEX As New BCLEFM.TORMENEXCommonMaster(G_ConString, "ATTENDANCE_PROCESS_ALL", strDatabaseType, 1)
                objTORMENEX.Execute_StoredProcedure(strEmpTable, date_From, date_To, 0, strDatabaseType, 0, "")
            End Using
            Using objTORMENEX As New BCLEFM.TORMENEXCommonMaster(G_ConString, "MONTH_CHANGE_PROCESS", strDatabaseType, 1)
                Fill_Working_Grid(objTORMENEX.Execute_StoredProcedure(strEmpTable, date_From, date_To, 0, strDatabaseType, 0, "").Tables("Attendance_info"))
            End Using
            df.Dispose()
            MessageBox.Show("Attendance processed for " & Dt_Working.Rows.Count & " employee(s)", "Attendance Process", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            df.Dispose()
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub Fill_Working_Grid(ByVal dtWorking As DataTable)
        Dt_Working = dtWorking
        dgv_Working.DataSource = Nothing
        dgv_Working.DataSource = Dt_Working
        dgv_Working.CreateTextBox("att_month", "att_month", 0, True, False)
        dgv_Working.CreateTextBox("emp_id", "emp_id", 0, True, False)
        dgv_Working.CreateTextBox("card_number", "Card No", 70, True, True)
        dgv_Working.CreateTextBox("Employee Code", "Employee Code", 90, True, True)
        dgv_Working.CreateTextBox("Employee Name", "Employee Name", 150, True, True)
        dgv_Working.CreateTextBox("total_present", "Present", 55, True, True)
        dgv_Working.CreateTextBox("total_absent", "Absent", 55, True, True)
        dgv_Working.CreateTextBox("total_leave", "Leave", 50, True, True)
        dgv_Working.CreateTextBox("total_od", "On Duty", 55, True, True)
        dgv_Working.CreateTextBox("total_holiday", "Holiday", 55, True, True)
        dgv_Working.CreateTextBox("total_weeklyoff", "Weekly Off", 70, True, True)
        dgv_Working.CreateTextBox("total_days", "Att. Days", 65, True, True)
        dgv_Working.CreateTextBox("total_ot", "OT Hrs", 55, True, True)
        dgv_Working.CreateTextBox("total_minute", "Work Hrs", 60, True, True)
        dgv_Working.CreateTextBox("Row_num", "Row_num", 0, True, False)
        dgv_Working.DefaultCellStyle.BackColor = Color.White
        dgv_Working.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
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
