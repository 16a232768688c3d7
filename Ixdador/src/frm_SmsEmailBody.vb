' Lets the user view or send one common email or SMS body to every recipient row passed into the
' constructor. The constructor stores the recipient table, the mode, the channel and the gateway
' URL. On load, View mode fills the body from the first row's values and hides Send. A Send click
' validates every row with checkcontrol, then send_email_sms walks the rows. For email it rebuilds
' the shared MailMessage from the EMAIL_SETUP master and sends it over SMTP; for SMS it fills the
' gateway URL from the tag rows and requests it over HTTP, and rows that succeed are logged
' through SMSEmail_Log.
Imports BCLEFM
Imports System.Net
Imports System.Net.Mail
Imports System.IO
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports System.ServiceProcess

Public Class frm_SmsEmailBody
    ''' <summary>
    ''' Recipient rows, one per person; sending reads the Email or Mobile No column and the userid
    ''' column by name.
    ''' </summary>
    Dim Dt_Record As New DataTable
    ''' <summary>
    ''' Gateway parameter rows: field_name is the placeholder text in the URL and tag says which
    ''' value replaces it.
    ''' </summary>
    Dim Dt_SMS_tran As New DataTable
    Dim int_templateid As Integer
    Dim strDatabaseType, strsubject, modetype, strRadioBtn As String
    Dim str_mailheader As String
    Dim strapi As String
    Dim str_template As String
    Dim strAplPath As String, strwebapi As String, strdata As String
    Dim strFind, s_SmsReturnMsg, strReplace, StrTag As String
    Dim strSMSTemplate As String
    Dim strMobile As String
    Dim strEmailHost As String
    Dim strEmailUser As String
    Dim strEmailPwd As String
    Dim strEmailPort As String
    ''' <summary>
    ''' Shared by all email rows: send_email_sms clears its recipients and alternate views for each
    ''' row, and get_email_setup overwrites From, Subject and Body, so nothing from the previous
    ''' recipient is sent again.
    ''' </summary>
    Dim myMailMessage As New MailMessage
    Dim df As New MyProgress

    ''' <summary>
    ''' Only View mode fills the body here; in any other mode this handler leaves rtxt_body as it
    ''' is.
    ''' </summary>
    Private Sub frm_SmsEmailBody_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            If modetype = "View" Then
                view()
                If strRadioBtn = "Email" Then
                    lbl_Header.Text = "View Common Email"
                Else
                    lbl_Header.Text = "View Common SMS"
                End If

                rtxt_body.Enabled = False
                btn_Send.Visible = False
            Else
                If strRadioBtn = "Email" Then
                    lbl_Header.Text = "Send Common Email"
                Else
                    lbl_Header.Text = "Send Common SMS"
                End If

            End If

            ' Resize invalidates the whole form, so BorderPaint redraws the rectangle at the new
            ' size.
            AddHandler Me.Paint, New PaintEventHandler(AddressOf BorderPaint)
            AddHandler Me.Resize, AddressOf Invalidate

        Catch ex As Exception

            MsgBox(ex.Message)

        End Try
    End Sub


    ''' <summary>
    ''' Fields are set before InitializeComponent, so they are ready when Load runs. Mode "View"
    ''' makes the form read-only, and any other value opens it for sending; StrRbclick "Email"
    ''' selects email, and any other value selects SMS.
    ''' </summary>
    Sub New(Optional ByVal strDbType As String = "SQL", Optional ByVal Mode As String = "New", Optional ByVal strmailheader As String = "", Optional ByVal dt_SelectedRecord As DataTable = Nothing, Optional ByVal strwebapi As String = "", Optional ByVal templatetext As String = "", Optional ByVal dt_smstrans As DataTable = Nothing, Optional ByVal StrRbclick As String = "Email")

        strDatabaseType = strDbType
        str_mailheader = strmailheader
        Dt_Record = dt_SelectedRecord
        modetype = Mode
        strRadioBtn = StrRbclick
        strapi = strwebapi
        strsubject = templatetext
        Dt_SMS_tran = dt_smstrans
        ' Add any initialization after the InitializeComponent() call.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Replaces each &lt;&lt;ColumnName&gt;&gt; token with that column's value from the first row,
    ''' padded with one space on each side; both branches do the same. Example: "Roll:
    ''' &lt;&lt;Roll&gt;&gt;." with Roll = 12 gives "Roll:  12 .". Matching is case-sensitive,
    ''' unmatched tokens stay, and an empty table throws at Rows(0), which the Catch shows.
    ''' </summary>
    Private Sub view()
        Try
            str_template = str_mailheader
            If Dt_Record.Columns(0).ColumnName = "Employee_id" Then
                For j As Integer = 0 To (Dt_Record.Columns.Count - 1)
                    str_template = str_template.Replace("<<" & Dt_Record.Columns(j).ColumnName & ">>", " " & Dt_Record.Rows(0).Item(j).ToString & " ")
                Next
            Else

                For j As Integer = 0 To (Dt_Record.Columns.Count - 1)
                    str_template = str_template.Replace("<<" & Dt_Record.Columns(j).ColumnName & ">>", " " & Dt_Record.Rows(0).Item(j).ToString & " ")
                Next
            End If

            rtxt_body.Text = str_template
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Returns True only if every row was delivered. The body text from rtxt_body goes unchanged to
    ''' every recipient. An exception stops the loop and is shown, and the function then returns
    ''' False, the Boolean default, because the Catch has no Return.
    ''' </summary>
    Public Function send_email_sms() As Boolean
        Dim blnAllSent As Boolean = True
        Try

            For count = 0 To Dt_Record.Rows.Count - 1

                str_template = rtxt_body.Text
                If strRadioBtn = "Email" Then
                    myMailMessage.To.Clear()
                    myMailMessage.AlternateViews.Clear()
                    Call get_email_setup()
                    myMailMessage.To.Add(Dt_Record.Rows(count).Item("Email").ToString)
                    ' A row counts as STUDENT when the table has a Student Name column and as
                    ' EMPLOYEE otherwise. A failed send is not logged and clears blnAllSent, but
                    ' the loop goes on to the next row.
                    If get_emailsend_data() Then SMSEmail_Log(Dt_Record.Rows(count).Item("userid"), IIf(Dt_Record.Columns.Contains("Student Name"), "STUDENT", "EMPLOYEE"), strsubject, "", "", "", Dt_Record.Rows(count).Item("Email").ToString, str_template, "Sent") Else blnAllSent = False
                Else

                    strMobile = Dt_Record.Rows(count).Item("Mobile No")
                    ' strdata starts from a fresh copy of the gateway URL for each row, so the
                    ' placeholders filled for one number are present again for the next.
                    strwebapi = strapi
                    strdata = strwebapi
                    If Dt_SMS_tran.Rows.Count > 0 Then
                        ' Store field name ,tag,value into array list from datable

                        For k As Integer = 1 To Dt_SMS_tran.Rows.Count - 1
                            strFind = Dt_SMS_tran.Rows(k)("field_name").ToString()
                            strReplace = Dt_SMS_tran.Rows(k)("field_value").ToString()
                            StrTag = Dt_SMS_tran.Rows(k)("tag").ToString()

                            ' Tag matching ignores case. Recipient or To takes the mobile number,
                            ' Message takes the body text, both URL-encoded, and any other tag
                            ' leaves the URL as it is. Replace changes every occurrence of
                            ' field_name in the URL.
                            If StrTag.ToUpper() = "Recipient".ToUpper() Or StrTag.ToUpper() = "To".ToUpper() Then
                                strdata = strdata.Replace(strFind, Uri.EscapeDataString(strMobile))

                            ElseIf StrTag.ToUpper() = "Message".ToUpper() Then
                                strdata = strdata.Replace(strFind, Uri.EscapeDataString(str_template))
                            End If

                        Next
                    End If
                    ' Every "<" left in the finished URL is removed; one typed in the message is
                    ' encoded by then and reaches the gateway. With one string argument this
                    ' resolves to the HTTP overload of SendMessage, not the user32 one.
                    s_SmsReturnMsg = SendMessage(strdata.Replace("<", ""))
                    ' SendMessage returns an empty string on any error, so an empty reply counts
                    ' as a failed SMS and is not logged. Any non-empty reply, whatever it says, is
                    ' logged as the gateway's answer.
                    If s_SmsReturnMsg <> "" Then SMSEmail_Log(Dt_Record.Rows(count).Item("userid"), IIf(Dt_Record.Columns.Contains("Student Name"), "STUDENT", "EMPLOYEE"), strsubject, strMobile, str_template, s_SmsReturnMsg, "", "", "") Else blnAllSent = False
                End If
            Next
            Return blnAllSent
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Runs once per email row, so the SMTP settings and the HTML body are built again for each
    ''' recipient. The header title follows intGlobalAppType: 3 gives Institute, 2 gives Campus, and
    ''' any other value gives School.
    ''' </summary>
    Private Sub get_email_setup()
        Dim strdatetime As String
        Dim strheader As String
        strdatetime = System.DateTime.Now.ToString("dd-MM-yyyy HH:mm:ss")
        If m_Variable.intGlobalAppType = 3 Then
            strheader = "Ixdador Institute Attendance"
        ElseIf m_Variable.intGlobalAppType = 2 Then
            strheader = "Ixdador Campus Attendance"
        Else
            strheader = "Ixdador School Attendance"
        End If

        Dim dtSetup As New DataTable()
        Using objMasterSetupTblCls As New TORMENEXCommonMaster(m_Variable.G_ConString, "EMAIL_SETUP", strDatabaseType, 1)
            dtSetup = objMasterSetupTblCls.GetMaster(int_templateid, strDatabaseType).Tables("Master_info")
        End Using

        ' With no setup row, the fields and the message keep their earlier values, which are empty
        ' on the first call.
        If dtSetup.Rows.Count > 0 Then
            strEmailHost = dtSetup.Rows(0).Item("smtp_server").ToString().Trim
            strEmailUser = dtSetup.Rows(0).Item("username").ToString().Trim
            strEmailPwd = dtSetup.Rows(0).Item("password").ToString().Trim
            strEmailPort = dtSetup.Rows(0).Item("smtp_port").ToString().Trim

            myMailMessage.From = New System.Net.Mail.MailAddress(strEmailUser, "Ixdador-No-Reply")
            myMailMessage.Subject = strsubject
            myMailMessage.IsBodyHtml = True
            ' The typed text goes inside a <pre> element, so its line breaks and spaces show as
            ' entered. The header row holds the title and the current time, and the footer holds a
            ' no-reply notice.
            myMailMessage.Body = "<table align='center' style ='width:800px;border-collapse: collapse;'><tr style='background-color: black;height:20px;width:800px;'><td style ='border-collapse: collapse;border-top: 1px solid black;text-align:left;padding-left:5px;'><pre style='font-family:verdana;color:yellow;font-size:18px;'>" & strheader & "</pre></td><td style ='border-collapse: collapse;border-top: 1px solid black;text-align: right;padding-right:5px;'><pre style='font-family:verdana;color:white;font-size:12px;'>On Date : " & System.DateTime.Now.ToString & "</pre><td></tr><tr ><td colspan='2' style ='width:800px;border:1px solid black;padding-left:5px;' valign ='top''><pre style='font-family:verdana;color:navy;font-size:12px;'>" & str_template & "</pre></tr><tr ><td style ='width:800px;height:20px;border:1px solid black;padding-left:5px;' colspan='2'><pre style='font-family:verdana;color:navy;font-size:10px;width:780px;'>Please do not reply this mail, As this mail Id is not checked and this is a system generated message</pre></td></tr></table>"
        End If
    End Sub

    ''' <summary>
    ''' Returns True only after SmtpClient.Send completes. Any exception goes to ShowErrorMessage,
    ''' and the function then falls through and returns False.
    ''' </summary>
    Private Function get_emailsend_data() As Boolean
        Try


            ' The caller clears AlternateViews before each row, so each message carries exactly
            ' one text/html view of the body.
            Dim view_mail As System.Net.Mail.AlternateView = System.Net.Mail.AlternateView.CreateAlternateViewFromString(myMailMessage.Body, Nothing, System.Net.Mime.MediaTypeNames.Text.Html)

            myMailMessage.AlternateViews.Add(view_mail)
            Dim smtpClient As New SmtpClient
            smtpClient.DeliveryMethod = System.Net.Mail.SmtpDeliveryMethod.Network
            Dim basicAuthenticationInfo As System.Net.NetworkCredential = New System.Net.NetworkCredential(strEmailUser, strEmailPwd)
            smtpClient.Host = strEmailHost
            ' An empty or non-numeric port throws here. ShowErrorMessage handles it and does not
            ' rethrow, so the loop in send_email_sms goes on to the next row and reports the mail
            ' not sent at its end.
            smtpClient.Port = CInt(strEmailPort)
            smtpClient.UseDefaultCredentials = False
            smtpClient.Credentials = basicAuthenticationInfo
            smtpClient.EnableSsl = True
            df = New MyProgress
            df.show_data("Please Wait ...Sending")
            smtpClient.Send(myMailMessage)
            Return True
        Catch ex As Exception
            ShowErrorMessage(ex)
        Finally
            df.Close()
            df.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Checks every row before anything is sent and stops at the first problem with a message
    ''' naming the person, so one bad row blocks the whole send. A first column named id marks
    ''' student rows; any other name marks employee rows. A mobile number passes when its trimmed
    ''' length is exactly 10 and digits are not checked: "9876543210" passes, while "+919876543210"
    ''' (13 characters) fails.
    ''' </summary>
    Public Function checkcontrol() As Boolean
        Try


            For count = 0 To Dt_Record.Rows.Count - 1
                If strRadioBtn = "Email" Then
                    If Dt_Record.Rows(count).Item("Email").ToString = "" Then
                        If Dt_Record.Columns(0).ColumnName = "id" Then
                            MessageBox.Show("Please provide Email address of" & Dt_Record.Rows(count).Item("Student Name").ToString, "Require", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Return False
                        Else

                            MessageBox.Show("Please provide Email address of" & Dt_Record.Rows(count).Item("Employee Name").ToString, "Require", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Return False
                        End If

                    End If
                Else
                    strMobile = Dt_Record.Rows(count).Item("Mobile No")
                    If Dt_Record.Columns(0).ColumnName = "id" Then
                        If Dt_Record.Rows(count).Item("Mobile No") = "" Then
                            MessageBox.Show("Please provide Mobile Number of" & Dt_Record.Rows(count).Item("Student Name").ToString, "Require", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Return False
                        Else
                            If strMobile.Trim.Length <> 10 Then
                                MessageBox.Show("Please provide 10 digit Mobile Number of" & Dt_Record.Rows(count).Item("Student Name").ToString, "Require", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Return False
                            End If
                        End If
                    Else
                        If Dt_Record.Rows(count).Item("Mobile No") = "" Then
                            MessageBox.Show("Please provide Mobile Number of" & Dt_Record.Rows(count).Item("Employee Name").ToString, "Require", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Return False
                        Else
                            If strMobile.Trim.Length <> 10 Then
                                MessageBox.Show("Please provide 10 digit Mobile Number of" & Dt_Record.Rows(count).Item("Employee Name").ToString, "Require", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Return False
                            End If
                        End If
                    End If

                End If
            Next
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Requests the finished gateway URL with a GET, the HttpWebRequest default, and returns the
    ''' whole response body as text. Any failure, including an error status, which makes GetResponse
    ''' throw, is swallowed and gives an empty string.
    ''' </summary>
    Public Function SendMessage(ByVal BaseUrl As String) As String
        Dim Url As String = ""
        Dim s As String = ""

        Try
            Url = BaseUrl
            Dim request As HttpWebRequest
            Dim response As HttpWebResponse = Nothing
            Dim reader As StreamReader
            request = DirectCast(WebRequest.Create(Url), HttpWebRequest)

            response = DirectCast(request.GetResponse(), HttpWebResponse)

            reader = New StreamReader(response.GetResponseStream())
            s = reader.ReadToEnd()
            reader.Close()
            response.Close()

            If File.Exists(strAplPath & "debug.txt") Then
            End If
        Catch ex As Exception
            If File.Exists(strAplPath & "debug.txt") Then
            End If

        End Try
        Return s
    End Function
    ''' <summary>
    ''' The checks run in order: a non-empty body, then checkcontrol on every row, then a Yes/No
    ''' confirmation. Only a Yes runs send_email_sms, and its result picks the success or failure
    ''' message.
    ''' </summary>
    Private Sub btn_Send_Click(sender As Object, e As EventArgs) Handles btn_Send.Click

        If rtxt_body.Text = "" Then
            MessageBox.Show("Please enter text in body....", "Message Body cannot be blank", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If checkcontrol() Then
            If strRadioBtn = "Email" Then
                If MessageBox.Show("Do You want to send Mail", "Email", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    If send_email_sms() Then
                        MessageBox.Show("Email Successfully Sent", "Sent", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        MessageBox.Show("Email not Sent Successfully", "Not Sent", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If
            Else
                If MessageBox.Show("Do You want to send SMS", "SMS", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                    If send_email_sms() Then
                        MessageBox.Show("SMS Sent Sucessfully", "Sent", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    Else
                        MessageBox.Show("SMS Not Sent Sucessfully", "Not Sent", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If

                End If
            End If
        End If
        ' The form is closed after a Send click whether the user confirmed, declined or the send
        ' failed.
        Me.Close()
    End Sub

    Private Sub btn_Exit_Click(sender As Object, e As EventArgs) Handles btn_Exit.Click
        Try

            ' This flag is set only on Cancel. The Send path closes the form without setting it.
            m_Variable.blnGlobalIsCancel = True
            Me.Close()

        Catch ex As Exception

            MsgBox(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Draws a one-pixel blue frame, and only when the paint is for the form itself. Width - 1 and
    ''' Height - 1 keep the right and bottom edges inside the drawable area.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim ctrl As Control = DirectCast(sender, Control)
        If ctrl.Name = Me.Name Then
            Using borderPen As New Pen(Color.Blue)
                e.Graphics.DrawRectangle(borderPen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
        End If
        GC.Collect()
    End Sub

    Private Sub Invalidate(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub

#Region "  Drag Form "

    ''' <summary>
    ''' Win32 values: WM_NCLBUTTONDOWN is the non-client left-button-down message, and HT_CAPTION
    ''' marks the press as being on the title bar.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Int32 = 161
    Public Const HT_CAPTION As Int32 = 2

    <DllImportAttribute("user32.dll")> _
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

    <DllImportAttribute("user32.dll")> _
    Public Shared Function ReleaseCapture() As Boolean
    End Function

    ''' <summary>
    ''' Wired to pnl_Header. Releasing the mouse capture and sending a caption click makes Windows
    ''' run its own move loop, so dragging the header moves the form. Does nothing while blnWizardOn
    ''' is set.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        If m_Variable.blnWizardOn Then Exit Sub
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

#End Region


End Class
