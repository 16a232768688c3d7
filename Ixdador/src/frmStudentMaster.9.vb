' Provides the chrome and field behaviour of a student-record form. It paints a blue outline and
' lets the header panel drag the window. Three checkboxes expand their panels so that only one
' section is open at a time. Enter in the school box moves focus on, and the struck-off choice
' controls the remarks field. For a new record, picking a class finds its id in Dt_Class, stores
' it in intClassId and fills the roll number from LoadMaxRollNo.
Partial Public Class frmStudentMaster
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws the outline only when the control being painted is the form itself; width-1 and
    ''' height-1 keep the right and bottom edges inside the drawable area.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim c As Control
        c = CType(sender, Control)
        If (c.Name = Me.Name) Then
            Dim newRect As Rectangle = New Rectangle(0, 0, Me.Width - 1, Me.Height - 1)
            Using newPen As Pen = New Pen(Color.Blue)
                e.Graphics.DrawRectangle(newPen, newRect)
            End Using
        End If
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Repaints the whole form, so the border from BorderPaint is drawn again.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub
    ''' <summary>
    ''' Unless wizard mode is on, mouse capture is released and a non-client button-down on the
    ''' caption is sent, so dragging the header moves the window like a title bar.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        If m_Variable.blnWizardOn = True Then
            Exit Sub
        End If

        ReleaseCapture()
        SendMessage(MyBase.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)

    End Sub

    Private Sub chk_DateDetails_CheckedChanged1(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_DateDetails.CheckedChanged
        ' Skipped until the form exists, so setting Checked during initialisation doesn't resize
        ' panels.
        If Not Me.Created Then Exit Sub
        'Enable Actual setting otherwise default setting of control on WX frmStudentMaster.
        If chk_DateDetails.Checked = True Then
            ' Expanding this section unchecks the other two toggles, and their own handlers
            ' collapse their panels, leaving one section open.
            pnl_Date.AutoSize = True
            chk_DateDetails.Text = "Date Details(-)"
            chk_GroupDtl.Checked = False
            chkEmer.Checked = False
        Else
            pnl_Date.AutoSize = False
            chk_DateDetails.Text = "Date Details(+)"
        End If
    End Sub

    Private Sub chk_GroupDtl_CheckedChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_GroupDtl.CheckedChanged
        If Not Me.Created Then Exit Sub
        'Enable Actual setting otherwise default setting of control on WX frmStudentMaster.
        If chk_GroupDtl.Checked = True Then
            ' Same one-open-section rule as the date toggle.
            pnlGroupDetails.AutoSize = True
            chk_GroupDtl.Text = "Group Details(-)"
            chk_DateDetails.Checked = False
            chkEmer.Checked = False
        Else
            pnlGroupDetails.AutoSize = False
            chk_GroupDtl.Text = "Group Details(+)"
        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEmer.CheckedChanged
        If Not Me.Created Then Exit Sub

        If chkEmer.Checked = True Then
            ' Same one-open-section rule as the date toggle.
            PnlEmergency.AutoSize = True
            chkEmer.Text = "Emergency Details(-)"
            chk_DateDetails.Checked = False
            chk_GroupDtl.Checked = False

        Else
            PnlEmergency.AutoSize = False
            chkEmer.Text = "Emergency Details(+)"
        End If
    End Sub

    Private Sub ddl_School_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ddl_School.KeyPress
        ' Character 13 (Enter) becomes a Tab keystroke, moving focus to the next control.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub DDLSTRUCKOFF_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DDLSTRUCKOFF.SelectedIndexChanged
        ' The case-insensitive compare means "no" or "No" also disables the remarks box; any other
        ' choice enables it.
        If DirectCast(DDLSTRUCKOFF, ComboBox).Text.ToUpper() = "NO" Then
            txtRemarks.Enabled = False
        Else
            txtRemarks.Enabled = True
        End If
    End Sub

    Private Sub ddl_Class_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_Class.SelectedIndexChanged
        Try
            ' Single quotes in the class name are doubled so the Select filter stays valid. If no
            ' row matches, class id 1 is used before the roll number is loaded.
            If blnNew Then
                Dim drCl() As DataRow
                drCl = Dt_Class.Select("class_name='" & DirectCast(ddl_Class, ComboBox).Text.Trim().Replace("'", "''") & "'")
                If drCl.Length > 0 Then
                    intClassId = Val(drCl(0)("id"))
                Else
                    intClassId = 1
                End If
                Me.txt_RollNo.Text = LoadMaxRollNo(intClassId)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the common-master object for "STU_ROLL_NO" and the class id, and returns its max
    ''' master id; Using disposes it. An exception's message is shown in a message box.
    ''' </summary>
    Public Function LoadMaxRollNo(ByVal intClassId As Integer) As Integer
        Using masObjectCom As New BCLEFM.TORMENEXCommonMaster(G_ConString, "STU_ROLL_NO", strDatabaseType, intClassId)
            Try
                Return masObjectCom.GetMaxMasterID(strDatabaseType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString())
            End Try
        End Using
    End Function

End Class
