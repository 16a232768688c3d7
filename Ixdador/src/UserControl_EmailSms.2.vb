' Sets up the email/SMS control when it loads, choosing one of three layouts from strFrmTag: an
' attendance log, an SMS/email log detail view, or the default student grid used for sending.
' First it picks the connection string and a database-type label from the global SQL Server and
' Access flags. Then it shows, hides and moves controls for the chosen mode and calls that mode's
' fill routine. blnload stays True while this runs and is set back to False at the end. The record
' count is taken from DgvMain only after the grid has been filled.
Partial Public Class UserControl_EmailSms


    Private Sub UserControl_EmailSms_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Only the SQL Server and Access branches copy G_ConString into strConstring; the
            ' Oracle fallback sets blnValidLic instead and leaves strConstring unchanged.
            If blnSqlServer = True Then
                strConstring = G_ConString
                strDatabaseType = "SQL"
            ElseIf blnAccess = True Then
                strConstring = G_ConString
                strDatabaseType = "ACCESS"
            Else
                blnValidLic = True
                strDatabaseType = "ORACLE"
            End If
            blnload = True
            blnHome = True
            Me.BackColor = Color.Transparent
            ' ToUpper makes the tag match case-insensitive, so "att_log" also selects the
            ' attendance layout.
            If strFrmTag.ToUpper = "ATT_LOG" Then
                btn_Refresh.Visible = True
                btn_Clear.Location = New System.Drawing.Point(20, 6)
                txt_Search.Location = New System.Drawing.Point(78, 1)
                lbl_Search.Location = New System.Drawing.Point(275, 5)
                txt_Search.Size = New System.Drawing.Size(170, 20)
                Lbl_branch.Visible = False : ddl_branch.Visible = False
                btn_send.Visible = False : btn_Common.Visible = False : btn_View.Visible = False : btn_Change.Visible = False : btn_Export.Visible = True
                lbl_From.Visible = True : dtp_From.Visible = True
                lbl_Status.Visible = False : ddl_StuStatus.Visible = False
                Lbl_dept.Visible = False : Lbl_class.Visible = False : Lbl_Template.Visible = False : rb_Email.Visible = False : rb_sms.Visible = False : ddl_dept.Visible = False : ddl_template.Visible = False : ddl_class.Visible = False : chk_All.Visible = False
                If blnload = True Then
                    dtp_From.Value = Date.Now
                End If
                FILL_ALL_COMBO()
                Fill_Att_log()
            ElseIf strFrmTag.ToUpper = "SMS_EMAIL_LOG_DET" Then
                ' dtp_To is set first because the From date is built from its year and month.
                dtp_To.Value = Date.Now
                ' The range defaults to the month so far: on 15 March, From becomes 1 March and To
                ' becomes the current date and time.
                dtp_From.Value = (New Date(dtp_To.Value.Year, dtp_To.Value.Month, 1))
                lblFrmHeader.Text = strFrmHdr
                btn_send.Visible = False : btn_Common.Visible = False : btn_Change.Visible = False : btn_Refresh.Visible = False : btn_View.Visible = False
                lbl_Status.Visible = False : ddl_StuStatus.Visible = False
                Lbl_dept.Visible = False : ddl_dept.Visible = False
                rb_Email.Visible = False : rb_sms.Visible = False : Lbl_Template.Visible = False : ddl_template.Visible = False : chk_All.Visible = False
                pnlFrmHeader.Visible = True
                btn_Export.Visible = True

                Lbl_branch.Location = New System.Drawing.Point(503, 4)
                ddl_branch.Location = New System.Drawing.Point(555, 1)
                lbl_From.Visible = True : dtp_From.Visible = True : lbl_To.Visible = True : dtp_To.Visible = True
                lbl_From.Location = New System.Drawing.Point(520, 4)
                dtp_From.Location = New System.Drawing.Point(560, 4)
                lbl_To.Location = New System.Drawing.Point(700, 5)
                dtp_To.Location = New System.Drawing.Point(720, 1)
                btn_Clear.Location = New System.Drawing.Point(273, 5)
                txt_Search.Location = New System.Drawing.Point(300, 5)
                lbl_Search.Location = New System.Drawing.Point(460, 5)

                FILL_ALL_COMBO()
                FILL_CLASS_COMBO()
                Fill_SMS_Email_Log_Det()
            Else
                FILL_ALL_COMBO()
                FILL_CLASS_COMBO()
                Fill_GridStudent()
                rb_Email.Checked = True
                chk_All.Checked = True
                ' Setting Checked raises CheckedChanged only if the value actually changes, so
                ' calling the handler directly makes its logic run even when the box was already
                ' checked.
                chk_All_CheckedChanged(sender, e)
                AddHeaderCheckBox()
                ' These handlers are attached after AddHeaderCheckBox, and only in the default
                ' mode.
                AddHandler HeaderCheckBox.KeyUp, AddressOf HeaderCheckBox_KeyUp
                AddHandler HeaderCheckBox.MouseClick, AddressOf HeaderCheckBox_MouseClick
            End If
            ' DropDownList style is applied in every mode, so users can only pick listed items.
            ddl_branch.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList : ddl_StuStatus.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_class.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList : ddl_SelectUser.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList : ddlSession.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_template.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList : ddl_dept.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            Me.Dock = DockStyle.Fill
            ' The count shows the rows loaded by whichever fill routine ran above.
            lbl_TotalRecord.Text = DgvMain.RowCount
            lbl_TotalRecord.Refresh()
            blnload = False
        Catch ex As Exception
            ' Any error during load is shown to the user and is not rethrown.
            ShowErrorMessage(ex)
        End Try
    End Sub
End Class
