' Lets the user pick a month and, after a Yes/No confirmation, builds an exec call to
' Sp_DeleteAllTran with a cutoff timestamp and the current user ID, then passes it to a
' TORMENEXDevice's DeleteBackup. The form draws its own blue border, repainted on each resize, and
' can be dragged by its header panel. Load wires up the paint and resize handlers, and errors from
' loading or processing go to ShowErrorMessage.
Imports System.Runtime.InteropServices
Imports BCLEFM.TORMENEXDevice
Public Class frmDeleteAllTran
    Dim strSql As String
    Dim date_DelMonth As Date
    <DllImport("user32.dll")> _
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function
    <DllImportAttribute("user32.dll")> _
    Public Shared Function ReleaseCapture() As Boolean
    End Function
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim thisform As Control = CType(sender, Control)
        ' Draws only when the paint comes from this form, one pixel inside its edges so the right
        ' and bottom lines stay visible.
        If thisform.Name = Me.Name Then
            Using borderPen As New Pen(Color.Blue)
                e.Graphics.DrawRectangle(borderPen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
        End If
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Forces a full repaint on resize so the border is redrawn at the new size.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub
    Private Sub pnl_Header_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        ' Releasing the capture and then faking a caption click makes Windows move the form as the
        ' mouse drags the header.
        Call ReleaseCapture()
        Call SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub
    Private Sub frmDeleteAllTran_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub btn_Process_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Process.Click
        Try

            If MessageBox.Show("Please take database backup, Data once deleted can't be recovered...", "Would you like to proceed", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            ' Starts from the 1st of the chosen month; the Custom_Date result is then moved to
            ' 23:59:59 of its day.
            date_DelMonth = Custom_Date(New Date(dtp_month.Value.Year, dtp_month.Value.Month, 1), "M", "F")
            date_DelMonth = date_DelMonth.AddHours(23).AddMinutes(59).AddSeconds(59)
            ' The cutoff is sent as text, such as '2024-03-31 23:59:59', followed by the user ID.
            strSql = "exec Sp_DeleteAllTran '" & date_DelMonth.ToString("yyyy-MM-dd HH:mm:ss") & "'," & intGlobalUserID.ToString & " "
            ''Backup
            Using tormenexDeleteBackup As BCLEFM.TORMENEXDevice = New BCLEFM.TORMENEXDevice(G_ConString, 0, "SQL")
                tormenexDeleteBackup.DeleteBackup(strSql, "SQL")
                MessageBox.Show("Records deleted successfully", "Deleted", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Me.Close()
    End Sub
End Class
