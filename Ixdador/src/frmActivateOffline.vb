Public Class frmActivateOffline

    Private DateActivation As DateTime
    Private dtValid As DateTime
    Private strActStatus As String
    Private strValidStatus As String
    Private strLicpath As String
    Private blnWindowState As Boolean
    Public Declare Auto Function SendMessage Lib "user32.dll" ( _
                                  ByVal hWnd As IntPtr, _
                                  ByVal Msg As Integer, _
                                  ByVal wParam As Integer, _
                                  ByVal lParam As Integer) As Integer
    Public Declare Function ReleaseCapture Lib "user32.dll" () As Boolean
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    Private Sub frmActivateOffline_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_Activate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Activate.Click
        Try
            If System.IO.File.Exists(G_AplPath & "\Lic_Offline.ini") = True Then

                DateActivation = CDate(IOFunction.ReadDecriptFile(G_AplPath & "\Lic_Offline.ini"))
                Dim dtTodayDT As Date = Now.Date
                If DateActivation <> dtTodayDT Then
                    MessageBox.Show("Lic_Offline file is not Valid", "Mismatch System Date", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
            Else
                MessageBox.Show("Lic_Offline file not found", "Lic_Offline file missing", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If


            If Save_DemoLic(DateActivation) Then
                MessageBox.Show("Ixdador License Successfully Activated for one year", "Please restart application", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            End If

        Catch ex As Exception
            ShowErrorMessage(ex)

        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            If MessageBox.Show("Are you sure to generate Lic_Offline", "Please confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

            If System.IO.File.Exists(G_AplPath & "\Lic_Offline.ini") = True Then
                System.IO.File.Delete(G_AplPath & "\Lic_Offline.ini")
            End If

            DateActivation = Now.Date
            If IOFunction.SaveEncriptFile(G_AplPath & "\Lic_Offline.ini", CStr(DateActivation)) Then
                MessageBox.Show("File Lic_Offline generated successfully", "Generated ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Function Save_DemoLic(ByVal dtActivation As DateTime) As Boolean

        dtValid = dtActivation.Date.AddYears(1).AddHours(23).AddMinutes(59).AddSeconds(59).AddDays(-1)
        strActStatus = "A"
        strValidStatus = "V"
        strLicpath = G_AplPath
        intValid_Machine = 25
        intValid_Emp = 500

        Try
            Dim strCrt As String = strActStatus + "^" + dtValid.ToString("MM/dd/yyyy HH:mm:ss") + "^" + strValidStatus + "^" + intValid_Machine.ToString + "^" + intValid_Emp.ToString
            If System.IO.File.Exists(strWindowPath) = True Then
                System.IO.File.Delete(strWindowPath)
            End If


            If IOFunction.SaveEncriptFile(strWindowPath, strCrt) = False Then
                MessageBox.Show("Sorry product could not be activate..", "Please contact support team!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            Dim strQury As String = String.Empty
            If blnAccess = True Then
                strQury = "Update company_rules set value_data='" + EncDec.EncryptData(strCrt) + "' where id=1"
            Else
                strQury = "Update company_rules set value='" + EncDec.EncryptData(strCrt) + "' where id=1"
            End If
            Using objTormeNex As New BCLEFM.TORMENEXDevice(G_ConString, 0, "SQL")
                objTormeNex.DeleteBackup(strQury, "SQL")
            End Using

            Return True
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            Return False
        End Try

    End Function

    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim ctrl As Control
        ctrl = CType(sender, Control)
        If ctrl.Name = Me.Name Then
            Using penBorder As New Pen(Color.Gray)
                e.Graphics.DrawRectangle(penBorder, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
        End If
        GC.Collect()
    End Sub

    Private Sub Invalidate(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not blnWindowState Then
            MyBase.Invalidate()
        End If
    End Sub

    Private Sub pnl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Lbl_Header.MouseDown, MyBase.MouseDown
        ReleaseCapture()
        Call SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    Private Sub btn_Minimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Minimize.Click
        blnWindowState = True
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Me.Dispose()
    End Sub
End Class
