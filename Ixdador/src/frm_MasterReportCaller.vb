''' <summary>
''' Picks the master (department, shift, roster…) whose list is printed in frmReportsViewer.
''' </summary>
Public Class frm_MasterReportCaller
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
    ''' The masters offered, as "caption|kind": the kind is the Condition1 that GetReport_DataSet's caller 11
    ''' selects by (its own lists, else sp_Get_Master's).
    ''' </summary>
    Private ReadOnly arrMasters() As String = {"Branch|BRANCH", "Company|COMPANY", "Department|DEPARTMENT", "Designation|DESIGNATION",
        "Grade|GRADE", "Qualification|QUALIFICATION", "Employee Group|EMPGROUP", "Employee Group with Rules|EMPGROUPWITHRULE",
        "Employee Group Rules|RULES", "Shift Master|SHIFTMASTER", "Shift Group|SHIFTGROUP", "Roster Master|ROSTERMASTER",
        "Leave Type|LEAVETYPE", "Holiday|HOLIDAY", "Country|COUNTRY", "State|STATE", "City|CITY", "Blood Group|BLOODGROUP",
        "Religion|RELIGION", "Nationality|NATIONALITY", "Social Status|SOCIALSTATUS"}
#End Region

    Public Sub New(ByVal strCall As String, ByVal strHeaderNm As String, ByVal iCaller As Integer, Optional ByVal _strDbType As String = "SQL")
        strCallType = strCall
        strHeaderName = strHeaderNm
        Caller = iCaller
        strDbType = _strDbType
        InitializeComponent()
    End Sub

    Private Sub frm_MasterReportCaller_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If strHeaderName <> "" Then
                Me.Text = strHeaderName
                lbl_Header.Text = strHeaderName
            End If
            ddl_Master.Items.Clear()
            For Each strMaster As String In arrMasters
                ddl_Master.Items.Add(strMaster.Split("|"c)(0))
            Next
            ddl_Master.SelectedIndex = 0
            AddHandler Me.Paint, AddressOf BorderPaint
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>Prints the list of the chosen master, under the first company's name.</summary>
    Private Sub btn_Generate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Generate.Click
        Try
            If ddl_Master.SelectedIndex < 0 Then
                MessageBox.Show("Please Select Master...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            Dim strCompNm As String = ""
            Using objMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "SELECT_COMPANY", strDbType, intGlobalUserID)
                Dim dtCompany As DataTable = objMaster.GetMaster(0, strDbType).Tables("Master_info")
                If dtCompany.Rows.Count > 0 Then strCompNm = dtCompany.Rows(0)("school_nm").ToString
            End Using
            Using frm As New frmReportsViewer(Caller, "", Now.Date, Now.Date, strCompNm, "", arrMasters(ddl_Master.SelectedIndex).Split("|"c)(1), "", "", "", "", Nothing, "", strDbType)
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
