' Shows the popup rules in a grid where the user can edit them, and on a confirmed save writes the
' grid's whole table to Popup_Config. The Load handler fills the grid and hooks Paint and Resize
' so a blue border is drawn around the window. Dragging the header panel moves the window. The
' database type given to the constructor is passed to every data call.
Imports System.Runtime.InteropServices

Public Class frmPopSetup

#Region "Variable Declaration"
    Dim objDataSet As DataSet
    Dim intMaxCompId As Integer
    ''' <summary>
    ''' This table is bound to the grid, so user edits land here and UpdatePopupConfig saves them
    ''' from the same object.
    ''' </summary>
    Dim Dt_Rules As New DataTable
    Dim Arr As New ArrayList
    Dim strDatabaseType As String
#End Region

#Region "Window Move Code"
    Public Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessage" (ByVal hWnd As IntPtr, ByVal Msg As Int32, ByVal wParam As Int32, ByVal lParam As Int32) As Int32
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2
#End Region

#Region "Event Declaration"
    Public Event MyEvent(ByVal strValue As Object)
#End Region

#Region "Module Level Function"
    Private Sub FillData_Grid()
        Try
            ' Reads the POPUP_RULES master and takes the table named Master_info from the returned
            ' DataSet.
            Using ObjTormenex As New BCLEFM.TORMENEXCommonMaster(G_ConString, "POPUP_RULES", strDatabaseType, 1)
                Dt_Rules = ObjTormenex.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            ' The source is cleared before rebinding so the grid builds its columns again from the
            ' new table.
            dgv_AppRules.DataSource = Nothing
            dgv_AppRules.DataSource = Dt_Rules

            dgv_AppRules.CreateTextBox("disp_pos", "Sr.No.", 60, True, True)
            dgv_AppRules.CreateCheckBox("chk", "Apply", 50, False, True, False, False)
            dgv_AppRules.CreateTextBox("id", "id", 0, True, False)
            dgv_AppRules.CreateTextBox("msg_name", "Rule Name", 200, True, True)
            dgv_AppRules.CreateTextBox("value_data", "Value", 80, False, True)
            dgv_AppRules.Columns("msg_name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_AppRules.AllowUserToAddRows = False
            dgv_AppRules.MultiSelect = False
            dgv_AppRules.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Function UpdatePopupConfig() As Boolean
        Try
            ' Deleted rows are removed and every other row is marked Unchanged, so the bulk call
            ' gets the table exactly as it now stands.
            Dt_Rules.AcceptChanges()
            Using ObjTormenex As New BCLEFM.TORMENEXDevice(G_ConString, 0, strDatabaseType)
                ' A delete statement for Popup_Config is passed with the table to the
                ' transactional bulk insert.
                Dim strkey As String = "delete from Popup_Config"
                ' The result stays False unless the bulk call returns True; after an exception the
                ' error is shown and False is returned.
                If ObjTormenex.BulkInsert_tran(Dt_Rules, "Popup_Config", strkey, strDatabaseType) = True Then
                    UpdatePopupConfig = True
                End If
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function
#End Region

    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        Try
            ' The form is disposed only after a confirmed and successful save, so a failed save
            ' leaves it open with the edits intact.
            Dim dr As DialogResult = MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If dr = Windows.Forms.DialogResult.Yes Then
                If UpdatePopupConfig() = True Then
                    MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Dispose()
                End If
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub frmPopSetup_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            FillData_Grid()
            AddHandler Me.Paint, AddressOf BorderPaint
            ' Invalidating on every resize repaints the whole form, so the border follows the new
            ' size.
            AddHandler Me.Resize, AddressOf Invalidate
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btnExit_Click(sender As System.Object, e As System.EventArgs) Handles btnExit.Click
        Me.Dispose()
    End Sub

#Region "Form Move Code"
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As PaintEventArgs)
        Dim key As Control = CType(sender, Control)
        ' The border is drawn only when the form itself raised the Paint event.
        If key.Name = Me.Name Then
            e.Graphics.DrawRectangle(Pens.Blue, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        End If
        GC.Collect()
    End Sub

    Private Sub Invalidate(ByVal sender As Object, ByVal e As EventArgs)
        Dim key As Form = CType(sender, Form)
        key.Invalidate()
    End Sub

    Private Sub pnl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        ' Mouse capture is released, then a caption click is sent, so Windows drags the form as if
        ' its title bar were grabbed.
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub
#End Region

    Public Sub New(Optional ByVal _strDatabaseType As Object = "SQL")
        ' The type is stored before Load runs, because FillData_Grid passes it to the data calls.
        strDatabaseType = _strDatabaseType
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

End Class
