' A user control for sending email or SMS to students or employees chosen in a grid, with
' templates that are filled from each person's row. The send, compose and view buttons all run
' checkcontrol first, which leaves the chosen rows in the shared table dt; Get_from_MasterInfo
' then loads the template text and, for SMS, the API URL and its substitution rows. send_sms and
' send_email walk dt row by row, replace each <<Column>> placeholder with that row's value, send
' one message per row and log each success. A header checkbox drawn over the grid and a pair of
' counters keep the select-all box in step with the row checkboxes.
Imports System.Net.Mail

Partial Public Class UserControl_EmailSms
    Inherits System.Windows.Forms.UserControl

#Region "BUTTON CLICK EVENTS"
    ''' <summary>
    ''' Send runs only when checkcontrol passes and the user confirms. Both send functions return
    ''' False when they catch an error, so a failure inside them shows the "not sent" message and
    ''' not this handler's MsgBox.
    ''' </summary>
    Private Sub btn_send_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_send.Click
        Try
            If checkcontrol() = True Then
                If rb_Email.Checked = True Then
                    '-----------------------------------------------------------------------------------------------
                    If MessageBox.Show("Do You want to send Mail", "Email", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        If send_email() = True Then
                            MessageBox.Show("Email Successfully Sent", "Sent", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            MessageBox.Show("Email not Sent Successfully", "Not Sent", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                    '------------------------------------------------------------------------------------------------------
                Else
                    If MessageBox.Show("Do You want to send SMS", "SMS", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        If send_sms() = True Then
                            MessageBox.Show("SMS Sent Sucessfully", "Sent", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            MessageBox.Show("SMS Not Sent Sucessfully", "Not Sent", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Returns True only when every check passes. Each Exit Function leaves the default False,
    ''' after a message that names the first row that fails. When strFrmTag is "ATT_LOG", no check
    ''' runs and the result is True. On success, dt holds only the rows whose chk column is 1, and
    ''' later steps read that table.
    ''' </summary>
    Public Function checkcontrol() As Boolean
        Dim strValues() As String
        Dim strval() As String
        Try
            Call Get_Master_Id()
            ' Uppercasing strFrmTag makes the "ATT_LOG" test ignore case.
            If strFrmTag.ToUpper <> "ATT_LOG" Then
                If inttemplate = 0 Then
                    MessageBox.Show("Please select any template....", "Template cannot be blank", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Function
                End If
                dt = Nothing
                ' An intuser_Id of 0 picks the student list. Any other value picks the employee
                ' list, and the column names used in the messages below follow the same choice.
                If intuser_Id = 0 Then
                    ' ToTable copies the filtered view, so the "chk=1" filter set below changes
                    ' only the copy and not the grid's source table.
                    Dt_SelectedEmp = Dt_FilterStudent.DefaultView.ToTable
                    strValues = "chk,id".Split(New Char() {","c})
                    Dt_SelectedEmp.DefaultView.RowFilter = "chk=1"
                    dt = Dt_SelectedEmp.DefaultView.ToTable(String.Empty, False)
                    If dt.Rows.Count = 0 Then
                        MessageBox.Show("Please Select Student...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Function
                    End If
                Else
                    Dt_SelectedEmp = Dt_filterEmployee.DefaultView.ToTable
                    strval = "chk,employee_id".Split(New Char() {","c})
                    Dt_SelectedEmp.DefaultView.RowFilter = "chk=1"
                    dt = Dt_SelectedEmp.DefaultView.ToTable(String.Empty, False)
                    If dt.Rows.Count = 0 Then
                        MessageBox.Show("Please Select Employee...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Function
                    End If
                End If


                For i = 0 To dt.Rows.Count - 1
                    If rb_Email.Checked = True Then
                        If dt.Rows(i)("Email").ToString = "" Then
                            If intuser_Id = 0 Then
                                MessageBox.Show("Please provide Email address for student " & dt.Rows(i)("Student Name").ToString(), "Require", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Exit Function
                            Else
                                MessageBox.Show("Please provide Email address for employee" & dt.Rows(i)("Employee Name").ToString(), "Require", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Exit Function
                            End If
                        End If
                    Else
                        ' A DBNull number becomes "0" and is reported as missing. Any other value
                        ' must be exactly 10 characters after trimming; for example, "98765 4321"
                        ' has 10 characters and passes, while "9876543" fails.
                        strMobile = IIf(IsDBNull(dt.Rows(i)("Mobile No")), "0", dt.Rows(i)("Mobile No").ToString)
                        If intuser_Id = 0 Then
                            If strMobile = "0" Then
                                MessageBox.Show("Please provide Mobile Number for student  " & dt.Rows(i)("Student Name").ToString(), "Require", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Exit Function
                            ElseIf strMobile.Trim.Length <> 10 Then
                                MessageBox.Show("Please provide 10 digit Mobile Number for student  " & dt.Rows(i)("Student Name").ToString(), "Require", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Exit Function
                            End If
                        Else
                            If strMobile = "0" Then
                                MessageBox.Show("Please provide Mobile Number for employee " & dt.Rows(i)("Employee Name").ToString(), "Require", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Exit Function
                            ElseIf strMobile.Trim.Length <> 10 Then
                                MessageBox.Show("Please provide 10 digit Mobile Number for employee " & dt.Rows(i)("Employee Name").ToString(), "Require", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Exit Function
                            End If
                        End If

                    End If

                Next


            End If
            Return True
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Function
    ''' <summary>
    ''' Loads the template chosen by inttemplate into str_mailheader and dt_mailheader, reading row
    ''' 0 without checking the row count. For SMS, it also loads the API URL and the APIGRID
    ''' substitution rows into Dt_SMS_tran. If no SMS API row exists, the method returns early and
    ''' leaves strwebapi and Dt_SMS_tran as they were from any earlier call.
    ''' </summary>
    Public Sub Get_from_MasterInfo()
        Call Get_Master_Id()
        Using BCOMMON As New BCLEFM.TORMENEXCommonMaster(G_ConString, "MAIL_HEADER", strDatabaseType, 1)
            dt_mailheader = BCOMMON.GetMaster(inttemplate, strDatabaseType).Tables("Master_info")
            strmailheader = dt_mailheader.Rows(0)("mailheader").ToString
        End Using
        str_mailheader = strmailheader
        If rb_sms.Checked = True Then
            Using BSET As New BCLEFM.TORMENEXCommonMaster(G_ConString, "SMSAPI", strDatabaseType, 1)
                Dt_SMSSetup = BSET.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            If Dt_SMSSetup.Rows.Count > 0 Then
                strwebapi = Dt_SMSSetup.Rows(0)("api").ToString

            Else
                MessageBox.Show("Please configure SMS API", "Required SMS API Configuration", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            Using BTRAN As New BCLEFM.TORMENEXCommonMaster(G_ConString, "APIGRID", strDatabaseType, 1)
                Dt_SMS_tran = BTRAN.GetMaster(1, strDatabaseType).Tables("Master_info")
            End Using
        End If
    End Sub
    ''' <summary>
    ''' Opens the body editor in "New" mode with the checked rows, the template text and, for SMS,
    ''' the API settings. checkcontrol has to run first so that dt and inttemplate are current.
    ''' </summary>
    Private Sub btn_Common_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Common.Click
        Try
            If checkcontrol() = True Then
                If rb_Email.Checked = True Then
                    StrRb = "Email"
                Else
                    StrRb = "SMS"
                End If
                Call Get_from_MasterInfo()
                Dim i_template As New frm_SmsEmailBody(strDatabaseType, "New", str_mailheader, dt, strwebapi, ddl_template.Text, Dt_SMS_tran, StrRb)
                i_template.ShowInTaskbar = False
                i_template.ShowDialog()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Does the same as the compose button, but opens the body editor in "View" mode.
    ''' </summary>
    Private Sub btn_View_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_View.Click
        Try
            If checkcontrol() = True Then
                If rb_Email.Checked = True Then
                    StrRb = "Email"
                Else
                    StrRb = "SMS"
                End If
                Call Get_from_MasterInfo()
                Dim i_template1 As New frm_SmsEmailBody(strDatabaseType, "View", str_mailheader, dt, strwebapi, ddl_template.Text, Dt_SMS_tran, StrRb)
                i_template1.ShowInTaskbar = False
                i_template1.ShowDialog()
            End If
        Catch ex As Exception
            Call ShowErrorMessage(ex)

        End Try
    End Sub
    ''' <summary>
    ''' Opens the template settings for the current template. The user type shown in ddl_SelectUser
    ''' decides whether the student or the employee template set is edited.
    ''' </summary>
    Private Sub btn_Change_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Change.Click
        Try
            Call Get_Master_Id()
            Call Get_from_MasterInfo()
            Dim user As String
            Dim str_caption As String
            If ddl_SelectUser.Text.Trim = "Student" Then
                user = "STU_TEMPLATE"
            Else
                user = "EMP_TEMPLATE"
            End If
            str_caption = "Template Master Setting"
            Dim frm_template As New frm_TemplateConfiq("Modify", str_caption, "Email/SMS Configuration Setting", inttemplate, dt_mailheader, "", "SQL", user)
            frm_template.ShowInTaskbar = False
            frm_template.ShowDialog()
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Clears the menu state before returning to the home screen.
    ''' </summary>
    Private Sub btn_exit_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_exit.Click
        Try
            Call Reset_MenuVariable(True)
            myStartupForm.MYHOme()
        Catch ex As Exception
            Call ShowErrorMessage(ex)

        End Try
    End Sub
    Private Sub btn_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Clear.Click
        Try
            txt_Search.Text = String.Empty
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Adding the checkbox as a child of the grid lets it sit on top of the first header cell.
    ''' ResetHeaderCheckBoxLocation positions it each time that cell is painted.
    ''' </summary>
    Private Sub AddHeaderCheckBox()
        HeaderCheckBox = New CheckBox()
        HeaderCheckBox.Size = New Size(15, 15)
        DgvMain.Controls.Add(HeaderCheckBox)
    End Sub
    ''' <summary>
    ''' Sorts the table in place, in ascending order, by copying it, clearing it and importing the
    ''' copied rows back in sorted order. For example, a column "name" with rows B, A, C comes back
    ''' as A, B, C. The column name goes straight into the Select sort string.
    ''' </summary>
    Public Sub SortTable(ByRef mytable As DataTable, ByVal column As String)

        Dim i_DataRow As DataRow
        Dim i_Rows() As DataRow
        Dim i_NewTable As New DataTable

        i_NewTable = mytable.Copy
        mytable.Clear()

        ' Sorts into array of datarows ( "column name asc" / "column name desc")
        i_Rows = i_NewTable.Select("", column & " asc")

        For Each i_DataRow In i_Rows
            mytable.ImportRow(i_DataRow)
        Next

        ' Clean temp table
        i_NewTable.Clear()

    End Sub
#End Region

#Region "GRID EVENT"
    ''' <summary>
    ''' Sets every row's chk cell to 1 or 0. The blnload guard stops this from running while the
    ''' control is still filling its data.
    ''' </summary>
    Private Sub chk_All_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_All.CheckedChanged
        Try


            If blnload = True Then Exit Sub
            Dim i As Integer
            If chk_All.Checked = True Then
                For i = 0 To DgvMain.Rows.Count - 1
                    DgvMain("chk", i).Value = 1
                Next
            Else
                For i = 0 To DgvMain.Rows.Count - 1
                    DgvMain("chk", i).Value = 0
                Next
            End If
            DgvMain.Refresh()
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Only arrow keys are passed to GridCol_TextSerch, and every other key returns at once.
    ''' </summary>
    Private Sub txt_Search_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Try
            If e.KeyCode <> Keys.Right And e.KeyCode <> Keys.Left And e.KeyCode <> Keys.Up And e.KeyCode <> Keys.Down Then
                Exit Sub
            Else
                Call GridCol_TextSerch(sender, DgvMain, e)
            End If
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Skipped while HeaderCheckBoxClick is setting every row, so the checked counter is not
    ''' stepped once per row and then overwritten.
    ''' </summary>
    Private Sub dgvSelectAll_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DgvMain.CellValueChanged
        If (Not IsHeaderCheckBoxClicked) Then
            RowCheckBoxClick(DgvMain(e.ColumnIndex, e.RowIndex))
        End If
    End Sub
    ''' <summary>
    ''' A checkbox edit is committed at once, so CellValueChanged fires on the click itself and not
    ''' only when the cell loses focus.
    ''' </summary>
    Private Sub dgvSelectAll_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DgvMain.CurrentCellDirtyStateChanged
        If (TypeOf DgvMain.CurrentCell Is DataGridViewCheckBoxCell) Then
            DgvMain.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub
    Private Sub HeaderCheckBox_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        HeaderCheckBoxClick(DirectCast(sender, CheckBox))
    End Sub
    Private Sub HeaderCheckBox_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If (e.KeyCode = Keys.Space) Then
            HeaderCheckBoxClick(DirectCast(sender, CheckBox))
        End If
    End Sub
    ''' <summary>
    ''' Handles the header cell of column 0 (row index -1). Moving the checkbox on every paint keeps
    ''' it over that cell after scrolling or resizing.
    ''' </summary>
    Private Sub dgvSelectAll_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles DgvMain.CellPainting

        If (e.RowIndex = -1) AndAlso e.ColumnIndex = 0 Then
            ResetHeaderCheckBoxLocation(e.ColumnIndex, e.RowIndex)
        End If
    End Sub
    ''' <summary>
    ''' Centers the checkbox in the header cell using integer division. For example, a cell at X=10
    ''' and 50 wide with a 15-wide box gives 10 + 35\2 + 1 = 28. This only applies when strFrmTag is
    ''' "BULK_EMAILSMS".
    ''' </summary>
    Private Sub ResetHeaderCheckBoxLocation(ByVal ColumnIndex As Integer, ByVal RowIndex As Integer)
        Dim oRectangle As Rectangle
        Dim oPoint As Point
        If strFrmTag <> "BULK_EMAILSMS" Then Exit Sub
        oRectangle = DgvMain.GetCellDisplayRectangle(ColumnIndex, RowIndex, True)
        oPoint = New Point()
        oPoint.X = oRectangle.Location.X + (oRectangle.Width - HeaderCheckBox.Width) \ 2 + 1
        oPoint.Y = oRectangle.Location.Y + (oRectangle.Height - HeaderCheckBox.Height) \ 2 + 1
        HeaderCheckBox.Location = oPoint
    End Sub
    ''' <summary>
    ''' The flag is set around the loop so that the row handler does not change the counter. The
    ''' counter is then set directly to the total or to 0.
    ''' </summary>
    Private Sub HeaderCheckBoxClick(ByVal HCheckBox As CheckBox)
        IsHeaderCheckBoxClicked = True
        Dim Rowhk As DataGridViewRow
        For Each Rowhk In DgvMain.Rows
            CType(Rowhk.Cells("chk"), DataGridViewCheckBoxCell).Value = HCheckBox.Checked
        Next
        DgvMain.RefreshEdit()
        TotalCheckedCheckBoxes = IIf(HCheckBox.Checked, TotalCheckBoxes, 0)
        IsHeaderCheckBoxClicked = False
    End Sub
    ''' <summary>
    ''' Keeps TotalCheckedCheckBoxes within 0 to TotalCheckBoxes and syncs the header box. For
    ''' example, with a total of 3 and a count of 2, checking one more row gives 3 and ticks the
    ''' header, and unchecking then gives 2 and clears it.
    ''' </summary>
    Private Sub RowCheckBoxClick(ByVal RCheckBox As DataGridViewCheckBoxCell)
        If (RCheckBox IsNot Nothing) Then
            ' Modifiy Counter;
            Dim IsChecked As Integer = IIf(IsDBNull(RCheckBox.Value), 0, RCheckBox.Value)
            If (IsChecked <> 0) AndAlso (TotalCheckedCheckBoxes < TotalCheckBoxes) Then
                TotalCheckedCheckBoxes += 1
            ElseIf TotalCheckedCheckBoxes > 0 Then
                TotalCheckedCheckBoxes -= 1
            End If
            ' Change state of the header CheckBox.
            If (TotalCheckedCheckBoxes < TotalCheckBoxes) Then
                HeaderCheckBox.Checked = False
            ElseIf (TotalCheckedCheckBoxes = TotalCheckBoxes) And (TotalCheckedCheckBoxes <> 0) Then
                HeaderCheckBox.Checked = True
            ElseIf (TotalCheckedCheckBoxes = 0) And (TotalCheckBoxes = 0) Then
                HeaderCheckBox.Checked = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Typing while the grid has focus is passed on to the search box: Backspace removes the last
    ''' character, and other characters are appended.
    ''' </summary>
    Private Sub DgvMain_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DgvMain.KeyPress
        Try
            Dim length As Integer = txt_Search.Text.Length()
            Select Case e.KeyChar
                ' Tab, Escape and Enter are left to the grid and do not change the search text.
                Case Chr(Keys.Tab), Chr(Keys.Escape)
                    Exit Sub
                Case Chr(Keys.Enter)
                    Exit Sub
                Case Chr(Keys.Back)
                    If length > 0 Then
                        txt_Search.Text = txt_Search.Text.Substring(0, length - 1)
                    End If
                Case Else
                    txt_Search.Text = txt_Search.Text & e.KeyChar
            End Select
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region " SEND SMS  "

    ''' <summary>
    ''' Builds one request URL per checked row from the API URL, then sends it with SendMessage.
    ''' Returns True only if every row got a response. If Dt_SMS_tran has no rows, it stops with a
    ''' message and returns False.
    ''' </summary>
    Public Function send_sms() As Boolean
        Dim blnAllSent As Boolean = True
        Try

            ' Reloads the template and API settings so that the URL and substitution rows match
            ' the current template.
            Get_from_MasterInfo()
            For i = 0 To dt.Rows.Count - 1
                strMobile = dt.Rows(i)("Mobile No")
                If Dt_SMS_tran.Rows.Count > 0 Then
                    ' The URL and the template are reset for every row, so one recipient's values
                    ' never carry over to the next.
                    strdata = strwebapi
                    strSMSTemplate = str_mailheader
                    For j = 1 To Dt_SMS_tran.Rows.Count - 1
                        strFind = Dt_SMS_tran.Rows(j)("field_name").ToString()
                        strReplace = Dt_SMS_tran.Rows(j)("field_value").ToString()
                        StrTag = Dt_SMS_tran.Rows(j)("tag").ToString()
                        ' Tags are compared case-insensitively. "Recipient" or "To" puts the
                        ' mobile number into the URL, and "Message" puts in the filled template,
                        ' both URL-encoded. Rows with any other tag change nothing.
                        If StrTag.ToUpper = "Recipient".ToUpper Or StrTag.ToUpper = "To".ToUpper Then
                            strdata = strdata.Replace(strFind, Uri.EscapeDataString(strMobile))
                        ElseIf StrTag.ToUpper = "Message".ToUpper Then
                            For m = 0 To dt.Columns.Count - 1
                                ' Each <<ColumnName>> is replaced by the row's value padded with
                                ' one space on each side. For example, "Dear <<Student Name>>,"
                                ' with the value "A" becomes "Dear  A ,".
                                strSMSTemplate = strSMSTemplate.Replace("<<" & dt.Columns(m).ColumnName & ">>", " " & dt.Rows(i)(m).ToString & " ")
                            Next
                            strdata = strdata.Replace(strFind, Uri.EscapeDataString(strSMSTemplate))
                        End If
                    Next
                Else
                    MessageBox.Show("Please check your SMS API Configuration settings", "Incorrect SMS API Configuration", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Function
                End If
                ' Only '<' characters left in the finished URL are stripped. The number and the
                ' text are encoded by then, so an unfilled "<<X>>" in the text is sent as it is.
                s_SmsReturnMsg = SendMessage(strdata.Replace("<", ""))
                ' A Nothing response, meaning the request failed, marks the whole run as not fully
                ' sent. Only rows that got a response are logged.
                If s_SmsReturnMsg IsNot Nothing Then SMSEmail_Log(dt.Rows(i)("userid"), IIf(intuser_Id = 0, "STUDENT", "EMPLOYEE"), ddl_template.Text, strMobile, strSMSTemplate, s_SmsReturnMsg, "", "", "") Else blnAllSent = False
            Next
            Return blnAllSent
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Sends a GET request to the URL and returns the full response body as text. On any error, it
    ''' shows the error and returns Nothing, which send_sms treats as a failed send.
    ''' </summary>
    Public Function SendMessage(ByVal BaseUrl As String) As String
        Try
            Dim url As String = ""
            Dim response As String = ""
            url = BaseUrl
            Dim httpReq__1 As System.Net.HttpWebRequest = CType(System.Net.WebRequest.Create(url), System.Net.HttpWebRequest)
            Dim httpResp__2 As System.Net.HttpWebResponse = CType(httpReq__1.GetResponse(), System.Net.HttpWebResponse)
            Dim rdr__3 As New System.IO.StreamReader(httpResp__2.GetResponseStream())
            response = rdr__3.ReadToEnd()
            rdr__3.Close()
            httpResp__2.Close()
            Return response

        Catch ex As Exception
            Call ShowErrorMessage(ex)

        End Try
    End Function

    ''' <summary>
    ''' Sends one HTML mail per checked row and logs each one. Returns True only if every send
    ''' succeeded. Within each row, the template must be filled before get_email_setup, because the
    ''' body is built from str_template, and get_email_setup must run before get_emailsend_data,
    ''' which uses that body and the SMTP settings.
    ''' </summary>
    Public Function send_email() As Boolean
        Dim blnAllSent As Boolean = True
        Try
            Ds_EmailConfig = New DataTable
            Using bcom As New BCLEFM.TORMENEXCommonMaster(G_ConString, "EMAIL_SETUP", strDatabaseType, 1)
                Ds_EmailConfig = bcom.GetMaster(inttemplate, strDatabaseType).Tables("Master_info")
            End Using
            Get_from_MasterInfo()
            For i = 0 To dt.Rows.Count - 1
                ' The template is reset from str_mailheader for each row before its placeholders
                ' are replaced, using the same padding as the SMS text.
                str_template = str_mailheader
                Get_from_MasterInfo()
                For j = 0 To dt.Columns.Count - 1
                    str_template = str_template.Replace("<<" & dt.Columns(j).ColumnName & ">>", " " & dt.Rows(i)(j).ToString & " ")
                Next
                Call get_email_setup()
                ' myMailMessage is shared across recipients. Clearing To and the views ensures each
                ' message goes only to the current row's address, with only its own body.
                myMailMessage.To.Clear()
                myMailMessage.AlternateViews.Clear()
                myMailMessage.To.Add(dt.Rows(i)("Email").ToString)
                If get_emailsend_data() Then SMSEmail_Log(dt.Rows(i)("userid"), IIf(intuser_Id = 0, "STUDENT", "EMPLOYEE"), ddl_template.Text, "", "", "", dt.Rows(i)("Email").ToString, str_template, "Sent") Else blnAllSent = False
            Next
            Return blnAllSent
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Reads the SMTP host, user, password and port for the current template into shared fields,
    ''' and sets the sender, subject and HTML body on myMailMessage. If the setup table has no rows,
    ''' all of these keep their earlier values.
    ''' </summary>
    Private Sub get_email_setup()
        Try
            Dim strtime As String
            Dim str_companyname As String
            Dim dst_email As DataTable
            Dim bcom_email As BCLEFM.TORMENEXCommonMaster
            strtime = Date.Now.ToString("dd-MM-yyyy HH:mm:ss")
            ' intGlobalAppType picks the title for the banner: 3 and 2 each have their own title,
            ' and any other value uses the third.
            If intGlobalAppType = 3 Then
                str_companyname = "Calvitra Institute Attendance"
            ElseIf intGlobalAppType = 2 Then
                str_companyname = "Calvitra Campus Attendance"
            Else
                str_companyname = "Calvitra School Attendance"
            End If

            dst_email = New DataTable
            bcom_email = New BCLEFM.TORMENEXCommonMaster(G_ConString, "EMAIL_SETUP", strDatabaseType, 1)
            Try
                dst_email = bcom_email.GetMaster(inttemplate, strDatabaseType).Tables("Master_info")
            Finally
                If Not IsNothing(bcom_email) Then
                    bcom_email.Dispose()
                End If
            End Try
            If dst_email.Rows.Count > 0 Then
                strEmailHost = dst_email.Rows(0)("smtp_server").ToString.Trim
                strEmailUser = dst_email.Rows(0)("username").ToString.Trim
                strEmailPwd = dst_email.Rows(0)("password").ToString.Trim
                strEmailPort = dst_email.Rows(0)("smtp_port").ToString.Trim
                myMailMessage.From = New MailAddress(strEmailUser, "Calvitra-No-Reply")
                myMailMessage.Subject = ddl_template.Text
                myMailMessage.IsBodyHtml = True
                ' The filled template sits inside a pre element, so its line breaks and spacing
                ' show in the mail as typed.
                myMailMessage.Body = "<table align='center' style ='width:800px;border-collapse: collapse;'>" & _
                                     "<tr style='background-color: black;height:20px;width:800px;'>" & _
                                     "<td style ='border-collapse: collapse;border-top: 1px solid black;text-align:left;padding-left:5px;'><pre style='font-family:verdana;color:yellow;font-size:18px;'>" & str_companyname & "</pre></td>" & _
                                     "<td style ='border-collapse: collapse;border-top: 1px solid black;text-align: right;padding-right:5px;'><pre style='font-family:verdana;color:white;font-size:12px;'>On Date : " & Date.Now.ToString & "</pre><td></tr>" & _
                                     "<tr ><td colspan='2' style ='width:800px;border:1px solid black;padding-left:5px;' valign ='top''><pre style='font-family:verdana;color:navy;font-size:12px;'>" & str_template & "</pre></tr>" & _
                                     "<tr ><td style ='width:800px;height:20px;border:1px solid black;padding-left:5px;' colspan='2'><pre style='font-family:verdana;color:navy;font-size:10px;width:780px;'>Please do not reply this mail, As this mail Id is not checked and this is a system generated message</pre></td></tr></table>"

            End If
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Attaches the body as an HTML alternate view, then sends through the stored server with SSL
    ''' and the stored credentials. The port text is converted to a number on assignment, so text
    ''' that is not numeric fails here and the method returns False.
    ''' </summary>
    Private Function get_emailsend_data() As Boolean
        Try
            Dim aview As AlternateView
            aview = AlternateView.CreateAlternateViewFromString(myMailMessage.Body, Nothing, System.Net.Mime.MediaTypeNames.Text.Html)
            myMailMessage.AlternateViews.Add(aview)
            Dim Client As New SmtpClient
            Client.DeliveryMethod = SmtpDeliveryMethod.Network
            Dim basicAuthenticationInfo As New System.Net.NetworkCredential(strEmailUser, strEmailPwd)
            Client.Host = strEmailHost
            Client.Port = strEmailPort
            Client.UseDefaultCredentials = False
            Client.Credentials = basicAuthenticationInfo
            Client.EnableSsl = True
            ' A progress window is shown during the blocking Send and is closed in Finally,
            ' whether the send succeeds or fails.
            df = New MyProgress
            df.show_data("Please Wait ...Sending")
            ' Failures are reported here and not rethrown, so the loop in send_email goes on to
            ' the next recipient and reports the mail not sent at its end; only a message sent
            ' gives True.
            Client.Send(myMailMessage)
            Return True
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        Finally
            df.Close()
            df.Dispose()
        End Try

    End Function


#End Region
End Class
