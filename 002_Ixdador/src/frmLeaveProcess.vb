''' <summary>
''' Applies a leave group to its employees from a date on (their leave balances in emp_leave).
''' </summary>
Public Class frmLeaveProcess
#Region "Variable Declaration"
    Private strCallType As String
    Private strCompanyName As String
    Private strBranchName As String
    Private strDepartmentName As String
    Private strDesignationName As String
    Private strLeaveGroup As String
    Private date_Applicable As Date
    Private date_ApplyFrom As Date
    Private strDatabaseType As String
    ''' <summary>
    ''' WM_NCLBUTTONDOWN with HT_CAPTION makes a press on the header drag the borderless form.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Int32 = &HA1
    Public Const HT_CAPTION As Int32 = &H2
    Declare Function SendMessage Lib "user32.dll" Alias "SendMessage" (ByVal hWnd As IntPtr, ByVal Msg As Int32, ByVal wParam As Int32, ByVal lParam As Int32) As Int32
    Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
#End Region

    Public Sub New(ByVal strCall As String, ByVal strCompany As String, ByVal strBranch As String, ByVal strDepartment As String, ByVal strDesignation As String, ByVal strGroupName As String, ByVal dt_Applicable As Date, ByVal dt_ApplyFrom As Date, Optional ByVal strDbType As String = "SQL")
        strCallType = strCall
        strCompanyName = strCompany
        strBranchName = strBranch
        strDepartmentName = strDepartment
        strDesignationName = strDesignation
        strLeaveGroup = strGroupName
        date_Applicable = dt_Applicable
        date_ApplyFrom = dt_ApplyFrom
        strDatabaseType = strDbType
        InitializeComponent()
    End Sub

    Private Sub frmLeaveProcess_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            lbl_GroupName.Text = strLeaveGroup
            dtp_ApplyFrom.Value = date_ApplyFrom
            AddHandler Me.Paint, AddressOf BorderPaint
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
        e.Graphics.DrawRectangle(New Pen(Color.Blue), New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
    End Sub

    Private Sub pnl_Header_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown, lbl_Header.MouseDown
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub
End Class
