' Lists SMS or email log records for employees or students in a grid and lets the user narrow them
' with a prefix search. The constructor stores the tag type, database type and title. Load then
' calls FillGrid, which fetches the rows for that tag type once and keeps an unfiltered table plus
' a copy for filtering. Entering a cell records which column the search applies to. Typing in the
' grid or the search box refilters the copy and rebinds the grid. The form draws a blue border and
' can be dragged by its header panel through Win32 messages.
Imports CrystalDecisions.CrystalReports.Engine
Imports CustomGridView.CustomGridView
Public Class Frm_SMSEmail_List
    Dim strDatabaseType, FrmName, TagType As String
    Dim strFieldName As String
    ''' <summary>
    ''' The full loaded table, a copy whose DefaultView carries the search filter, and the filtered
    ''' result that is currently bound to the grid.
    ''' </summary>
    Dim dt_EmpStu_SMSEmail, dt_filterRecord, Dt_Record As DataTable
    ''' <summary>
    ''' Column index of the current cell, kept so the cursor stays in the same column after the grid
    ''' is rebound.
    ''' </summary>
    Dim vCurCellId As Integer
    Public Declare Auto Function SendMessage Lib "user32.dll" Alias "SendMessage" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Public Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
    ''' <summary>
    ''' Sending WM_NCLBUTTONDOWN with HT_CAPTION makes Windows treat the click as a press on the
    ''' title bar, which starts a window move.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    Private Sub Frm_SMSEmail_List_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lbl_Header.Text = FrmName
        FillGrid()
        lbl_TotalRecord.Text = dgv_Main.RowCount
        lbl_TotalRecord.Refresh()
        AddHandler Me.Paint, AddressOf BorderPaint
        ' A resize invalidates the whole form so BorderPaint redraws the rectangle at the new
        ' edges.
        AddHandler Me.Resize, AddressOf Invalidate
    End Sub

    Private Sub FillGrid()
        Try
            ''''''''''''''''''''''''''''''''''Message''''''''''''''''''''''''''
            '''employee_code=Emp Code/Admin No
            '''card_no=Card No
            '''name=Name
            '''department=Dept/Class
            '''user_type=User
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

            Using DB_Common = New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "EMP_STU_SMS_EMAIL_LOG", strDatabaseType, m_Variable.intGlobalUserID)
                dt_EmpStu_SMSEmail = DB_Common.GetMasterByName(TagType, 0, 0, strDatabaseType).Tables(0)
            End Using

            dgv_Main.DataSource = dt_EmpStu_SMSEmail
            dgv_Main.CreateTextBox("employee_code", "Emp Code/Admin No", 150, True, True)
            dgv_Main.CreateTextBox("card_no", "Card No", 100, True, True)
            dgv_Main.CreateTextBox("name", "Name", 120, True, True)
            dgv_Main.CreateTextBox("department", "Dept/Class", 120, True, True)
            ' The User column is only added for the two combined log tag types.
            If TagType = "SMS_LOG" Or TagType = "EMAIL_LOG" Then
                dgv_Main.CreateTextBox("user_type", "User", 120, True, True)
            End If
            ' Filtering works on this copy, so the original table stays complete and can be
            ' restored when the search is cleared.
            dt_filterRecord = dt_EmpStu_SMSEmail.Copy()
            dgv_Main.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_Main.DefaultCellStyle.BackColor = Color.White
            dgv_Main.BackgroundColor = Color.SeaShell
            dgv_Main.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            dgv_Main.SelectionMode = DataGridViewSelectionMode.CellSelect
            lbl_TotalRecord.Text = dgv_Main.RowCount
            lbl_TotalRecord.Refresh()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The fields are set before InitializeComponent because the Load handler reads them for the
    ''' header text and for the query.
    ''' </summary>
    Public Sub New(ByVal strTagType As String, ByVal strDbType As String, ByVal FormName As String)
        strDatabaseType = strDbType
        FrmName = FormName
        TagType = strTagType
        InitializeComponent()
    End Sub

    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim c As Control
        c = sender
        If c.Name = Me.Name Then
            Using borderPen As New Pen(Color.Blue)
                e.Graphics.DrawRectangle(borderPen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
        End If
        GC.Collect()
    End Sub

    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        ' Dragging is disabled while the wizard flag is set.
        If m_Variable.blnWizardOn = True Then Exit Sub
        ' The panel holds mouse capture after MouseDown, so capture is released before the caption
        ' message is sent.
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Me.Close()
    End Sub

    Private Sub btn_Export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Export.Click
        Try
            ExportData_FromGrid(dgv_Main, "SMS/Email Details", lbl_proPer, pro_Export, pnl_Export)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Clear.Click
        txt_Search.Text = String.Empty
    End Sub

    Private Sub txt_Search_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Search.TextChanged
        If dt_EmpStu_SMSEmail Is Nothing Then Exit Sub
        ' With no rows, CurrentCell is Nothing, so the previously remembered column is kept.
        If dgv_Main.RowCount - 1 < 0 Then
            vCurCellId = vCurCellId
        ElseIf dgv_Main.RowCount - 1 = 0 Then
            vCurCellId = dgv_Main.CurrentCell.ColumnIndex
        Else
            vCurCellId = dgv_Main.CurrentCell.ColumnIndex
        End If
        If txt_Search.Text.Trim.Length > 0 Then
            ' Convert lets numeric columns be prefix-matched as text. Quotes become spaces. For
            ' example, column name and input Jo'n give Convert([name],'System.String') Like 'Jo
            ' n%'. The column comes from strFieldName, which CellEnter sets.
            dt_filterRecord.DefaultView.RowFilter = "Convert([" & strFieldName & "],'System.String') Like '" & EscapeLikeValue(Replace(txt_Search.Text.Trim, "'", " ")) & "%'"
            Dt_Record = dt_filterRecord.DefaultView.ToTable
        Else
            ' An empty search rebinds a fresh copy of the full table.
            Dt_Record = dt_EmpStu_SMSEmail.Copy
        End If
        dgv_Main.DataSource = Dt_Record
        lbl_TotalRecord.Text = dgv_Main.RowCount
        lbl_TotalRecord.Refresh()
        If dgv_Main.RowCount - 1 < 0 Then Exit Sub
        ' Selects the first row in the remembered column, which raises CellEnter again and keeps
        ' strFieldName in step.
        dgv_Main.CurrentCell = dgv_Main(vCurCellId, 0)
    End Sub

    Private Sub dgv_Main_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Main.CellEnter
        Try
            ' The column Name is the data field used in the filter, while the label shows the
            ' friendlier header text.
            strFieldName = dgv_Main.Columns(e.ColumnIndex).Name
            lbl_Search.Text = dgv_Main.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Keystrokes in the grid are redirected into the search box, so TextChanged filters as the
    ''' user types. Enter does nothing, Backspace drops the last character, and Tab and Escape are
    ''' left to the grid.
    ''' </summary>
    Private Sub dgv_Main_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Main.KeyPress
        Dim intSearchBoxLength As Integer = txt_Search.Text.Length
        If e.KeyChar = Chr(Keys.Tab) Or e.KeyChar = Chr(Keys.Escape) Then Exit Sub
        If e.KeyChar = Chr(Keys.Enter) Then
        ElseIf e.KeyChar = Chr(Keys.Back) Then
            If intSearchBoxLength > 0 Then
                txt_Search.Text = txt_Search.Text.Substring(0, intSearchBoxLength - 1)
            End If
        Else
            txt_Search.Text = txt_Search.Text & e.KeyChar
        End If
    End Sub

    Private Sub txt_Search_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Search.KeyDown
        Try
            ' Only the four arrow keys are passed to GridCol_TextSerch; all other keys behave
            ' normally in the text box.
            If e.KeyCode <> Keys.Right And e.KeyCode <> Keys.Left And e.KeyCode <> Keys.Up And e.KeyCode <> Keys.Down Then Exit Sub
            GridCol_TextSerch(CType(sender, CustomTextBox.CustomTextBox), dgv_Main, e)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
End Class
