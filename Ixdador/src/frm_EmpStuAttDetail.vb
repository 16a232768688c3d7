' Shows attendance detail rows for either employees or students in a grid, loaded from the
' "EMP_STU_ATT_LIST_DET" master query using the tag type and work id passed to the constructor.
' The constructor only stores its arguments, and Load reads them, so they must be supplied before
' the form is shown. The form draws its own blue border, repaints it on every resize, and can be
' dragged by its header panel through Win32 messages. The grid can be exported through a shared
' helper.
Imports System.Runtime.InteropServices

Public Class frm_EmpStuAttDetail
    Dim strDatabaseType As String
    Dim FrmName As String
    Dim TagType As String
    Dim Work_id As Integer
    ''' <summary>
    ''' Holds the first table returned by the last fetch and is bound directly as the grid's data
    ''' source.
    ''' </summary>
    Dim dt_EmpStu_Detail As DataTable

    Private Sub frm_EmpStuAttDetail_Load(sender As Object, e As EventArgs) Handles Me.Load
        lbl_Header.Text = FrmName

        ' The comparison is exact and case-sensitive, so any other tag value, including
        ' "employee", takes the student layout.
        If TagType = "EMPLOYEE" Then
            FillGridEmployee()
        Else
            FillGridStudent()
        End If

        ' Resize triggers a full repaint so the border drawn in BorderPaint follows the new size.
        AddHandler Me.Paint, AddressOf BorderPaint
        AddHandler Me.Resize, AddressOf Invalidate
    End Sub

    Private Sub FillGridEmployee()

        Try
            ' The same tag, work id and a fixed 0 are passed to the query, and only Tables(0) is
            ' kept; the Using block disposes the master object once the table is read.
            Using objTORMENEXStudent As New BCLEFM.TORMENEXCommonMaster(G_ConString, "EMP_STU_ATT_LIST_DET", strDatabaseType, intGlobalUserID)
                dt_EmpStu_Detail = objTORMENEXStudent.GetMasterByName(TagType, Work_id, 0, strDatabaseType).Tables(0)
            End Using
            dgv_Main.DataSource = dt_EmpStu_Detail

            dgv_Main.CreateTextBox("employee_code", "Emp Code", 100, True, True)
            dgv_Main.CreateTextBox("card_number", "Card No", 75, True, True)
            dgv_Main.CreateTextBox("name", "Name", 120, True, True)
            dgv_Main.CreateTextBox("Branch", "Branch", 120, True, True)
            dgv_Main.CreateTextBox("department", "Department", 120, True, True)
            ' Only work id 1005 gets 80-wide, captioned time columns; every other id still creates
            ' them, but with an empty caption, zero width and False as the last argument.
            If Work_id = 1005 Then
                dgv_Main.CreateTextBox("in_time", "In time", 80, True, True)
                dgv_Main.CreateTextBox("Out_time", "Out time", 80, True, True)
            Else
                dgv_Main.CreateTextBox("in_time", "", 0, True, False)
                dgv_Main.CreateTextBox("Out_time", "", 0, True, False)
            End If

            ' If the result has no "name" column, Columns("name") is Nothing and the error lands
            ' in the Catch below.
            dgv_Main.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            dgv_Main.DefaultCellStyle.BackColor = Color.White
            dgv_Main.BackgroundColor = Color.SeaShell
            dgv_Main.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            dgv_Main.SelectionMode = DataGridViewSelectionMode.CellSelect

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Runs the same query as FillGridEmployee and differs only in the columns it lays out.
    ''' </summary>
    Private Sub FillGridStudent()

        Try

            Using objTORMENEXStudent As New BCLEFM.TORMENEXCommonMaster(G_ConString, "EMP_STU_ATT_LIST_DET", strDatabaseType, intGlobalUserID)
                dt_EmpStu_Detail = objTORMENEXStudent.GetMasterByName(TagType, Work_id, 0, strDatabaseType).Tables(0)
            End Using
            dgv_Main.DataSource = dt_EmpStu_Detail

            dgv_Main.CreateTextBox("card_number", "Card No", 80, True, True)
            dgv_Main.CreateTextBox("admin_no", "Admission No", 120, True, True)
            dgv_Main.CreateTextBox("name", "Name", 120, True, True)
            dgv_Main.CreateTextBox("class_name", "Class Name", 100, True, True)
            If Work_id = 1005 Then
                dgv_Main.CreateTextBox("in_time", "In time", 80, True, True)
                dgv_Main.CreateTextBox("Out_time", "Out time", 80, True, True)
            Else
                dgv_Main.CreateTextBox("in_time", "", 0, True, False)
                dgv_Main.CreateTextBox("Out_time", "", 0, True, False)
            End If

            dgv_Main.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            dgv_Main.DefaultCellStyle.BackColor = Color.White
            dgv_Main.BackgroundColor = Color.SeaShell
            dgv_Main.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            dgv_Main.SelectionMode = DataGridViewSelectionMode.CellSelect

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    Sub New(ByVal strTagType As String, ByVal strDbType As String, ByVal FormName As String, ByVal Id As Integer)
        strDatabaseType = strDbType
        FrmName = FormName
        Work_id = Id
        TagType = strTagType


        ' This call is required by the designer.
        InitializeComponent()

    End Sub

    Private Sub BorderPaint(ByVal sender As Object, ByVal e As PaintEventArgs)
        Dim c As Control = DirectCast(sender, Control)
        ' Only paints when the sender is the form itself, and uses Width-1 and Height-1 so the
        ' right and bottom edges fall inside the drawable area.
        If c.Name = Me.Name Then
            Using borderPen As New Pen(Color.Blue)
                e.Graphics.DrawRectangle(borderPen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
        End If
        GC.Collect()
    End Sub

    ''' <summary>
    ''' An overload with event-handler arguments so it can be attached to Resize; it invalidates the
    ''' whole form.
    ''' </summary>
    Private Sub Invalidate(sender As Object, e As EventArgs)
        MyBase.Invalidate()
    End Sub

    ''' <summary>
    ''' Sending WM_NCLBUTTONDOWN with HT_CAPTION makes Windows treat a click as a press on the title
    ''' bar.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    <DllImport("user32.dll", EntryPoint:="SendMessage")> _
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

    <DllImport("user32.dll", EntryPoint:="ReleaseCapture")> _
    Public Shared Function ReleaseCapture() As Boolean
    End Function

    ''' <summary>
    ''' Wired to the header panel, not the label; releasing mouse capture first lets Windows start
    ''' its own window-move loop. Dragging is disabled while blnWizardOn is True.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        If blnWizardOn = True Then
            Exit Sub
        Else

            ReleaseCapture()
            SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
        End If

    End Sub

    Private Sub btn_Export_Click(sender As Object, e As EventArgs) Handles btn_Export.Click
        Try
            ' The progress label, bar and panel are handed over so the export helper can report
            ' progress on this form.
            ExportData_FromGrid(dgv_Main, "Student/Employee attendance Details", lbl_proPer, pro_Export, pnl_Export)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_Exit_Click(sender As Object, e As EventArgs) Handles btn_Exit.Click
        Me.Close()
    End Sub
End Class
