' Builds an HTML notification listing the period and hour threshold for a report of employees who
' worked fewer hours than that threshold, and sends it with one file attached. It can send either
' through the local Outlook client over COM interop or through an SMTP host with SSL and user
' credentials. GetMessageTemplate reads the threshold text box and the two date pickers, and the
' string it returns fits the pBody parameter of either sender. The Outlook path reads the shared
' G_AplPath folder to decide whether failures are shown. ValidateEmail is a standalone regex check
' on one address string.
Imports System.IO

Partial Public Class frm_WeekWorkHrReportCaller
    Inherits System.Windows.Forms.Form

    Private Sub ddl_FileFormat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_FileFormat.SelectedIndexChanged

    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click
    End Sub

    Private Sub RectangleShape4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RectangleShape4.Click

    End Sub

    Private Sub LineShape4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LineShape4.Click

    End Sub

    Private Sub RectangleShape1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RectangleShape1.Click

    End Sub

    Private Sub LineShape1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LineShape1.Click

    End Sub

    Private Sub dgv_ShiftGroup_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_ShiftGroup.CellContentClick

    End Sub

    Private Sub txt_SearchShiftGroup_OnVaidationError(ByVal _ErrorMsg As String) Handles txt_SearchShiftGroup.OnVaidationError

    End Sub

    Private Sub dgv_Shift_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Shift.CellContentClick

    End Sub

    Private Sub txt_SearchShift_OnVaidationError(ByVal _ErrorMsg As String) Handles txt_SearchShift.OnVaidationError

    End Sub

    Private Sub Lbl_SearchShiftGrp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_SearchShiftGrp.Click

    End Sub

    Private Sub lbl_SearchShift_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_SearchShift.Click

    End Sub

    Private Sub tp_Shift_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tp_Shift.Click

    End Sub

    Private Sub TC_Filteration_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TC_Filteration.SelectedIndexChanged

    End Sub

    Private Sub RectangleShape2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RectangleShape2.Click

    End Sub

    Private Sub LineShape2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LineShape2.Click

    End Sub

    Private Sub Lbl_FromDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_FromDate.Click

    End Sub

    Private Sub txt_WorkHr_OnVaidationError(ByVal _ErrorMsg As String) Handles txt_WorkHr.OnVaidationError

    End Sub

    Private Sub Lbl_DateTill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_DateTill.Click

    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub lbl_FrmDay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_FrmDay.Click

    End Sub

    Private Sub lbl_TillDay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_TillDay.Click

    End Sub

    Private Sub tp_Main_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tp_Main.Click

    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub

    Private Sub dgv_Company_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Company.CellContentClick

    End Sub

    Private Sub txt_SearchComp_OnVaidationError(ByVal _ErrorMsg As String) Handles txt_SearchComp.OnVaidationError

    End Sub

    Private Sub Lbl_SearchComp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_SearchComp.Click

    End Sub

    Private Sub tp_Company_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tp_Company.Click

    End Sub

    Private Sub dgv_Department_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Department.CellContentClick

    End Sub

    Private Sub txt_SearchDept_OnVaidationError(ByVal _ErrorMsg As String) Handles txt_SearchDept.OnVaidationError

    End Sub

    Private Sub Lbl_SearchDept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_SearchDept.Click

    End Sub

    Private Sub tp_Department_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tp_Department.Click

    End Sub

    Private Sub dgv_Designation_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Designation.CellContentClick

    End Sub

    Private Sub txt_SearchDesig_OnVaidationError(ByVal _ErrorMsg As String) Handles txt_SearchDesig.OnVaidationError

    End Sub

    Private Sub Lbl_SearchDesig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_SearchDesig.Click

    End Sub

    Private Sub tp_Designation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tp_Designation.Click

    End Sub

    Private Sub dgv_Grade_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Grade.CellContentClick

    End Sub

    Private Sub txt_SearchGrade_OnVaidationError(ByVal _ErrorMsg As String) Handles txt_SearchGrade.OnVaidationError

    End Sub

    Private Sub Lbl_SearchGrade_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_SearchGrade.Click

    End Sub

    Private Sub tp_Grade_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tp_Grade.Click

    End Sub

    Private Sub dgv_EmpList_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpList.CellContentClick

    End Sub

    Private Sub txt_Search_OnVaidationError(ByVal _ErrorMsg As String) Handles txt_Search.OnVaidationError

    End Sub

    Private Sub lbl_Search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_Search.Click

    End Sub

    Private Sub lblNoOfEmp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblNoOfEmp.Click

    End Sub

    Private Sub tp_Employee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tp_Employee.Click

    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    Private Sub Lbl_Header_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Header.Click

    End Sub

    Private Sub pnl_Header_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnl_Header.Paint

    End Sub
#Region " Email Function Needed for Notification "


    ''' <summary>
    ''' Nests the summary sentence inside a fixed 800px three-row table and returns the whole table
    ''' as one string. If anything throws, ShowErrorMessage runs and the function ends without a
    ''' Return, so VB hands back Nothing rather than an empty string.
    ''' </summary>
    Private Function GetMessageTemplate() As String

        Try
            Dim StrMail As String
            StrMail = ""

            ' Dots in the threshold become colons, so "7.30" reads "7:30" and "8.5" reads "8:5".
            ' Only the date part of each picker is used, printed as two-digit day, abbreviated
            ' month name and four-digit year.
            StrMail = "Please find the attachment of the employees who have worked less than " & _
                       txt_WorkHr.Text.Replace(".", ":") & " Hrs from period " & dtp_From.Value.Date.ToString("dd-MMM-yyyy") & " to" & _
                       " " & dtp_Till.Value.Date.ToString("dd-MMM-yyyy") & " "

            ' The first row is a black banner with the title on the left and a send timestamp on
            ' the right. The second row spans both columns and holds the greeting, the summary
            ' sentence and the sign-off. The third row holds the no-reply notice.
            ' DateTime.Now.ToString() follows the current culture's format, so the timestamp text
            ' differs between machines.
            Dim msgdetail = "<table align='center' style ='width: 800px;border-collapse: collapse;'>" & _
                "<tr style='background-color: black;height:25px;width:800px;'>" & _
                "<td style ='border-collapse: collapse;border-top: 1px solid black;text-align:left;padding-left:5px;'>" & _
                "<pre style='font-family:verdana;color:yellow;font-size:18px;'>Ixdador Email</pre>" & _
                "</td>" & _
                "<td style ='border-collapse: collapse;border-top: 1px solid black;text-align: right;padding-right:5px;'>" & _
                "<pre style='font-family:verdana;color:white;font-size:12px;'>On Dated : " & DateTime.Now.ToString() & "</pre>" & _
                "</td>" & _
                "</tr>" & _
                "<tr >" & _
                "<td colspan='2' style ='width:800px;border:1px solid black;padding-left:5px;' valign ='top''>" & _
                "<pre style='font-family:verdana;color:navy;font-size:12px;'>Dear Sir/Madam,</pre>" & _
                "<pre style='font-family:verdana;color:navy;font-size:12px;width:780px;'>" & StrMail & "<br/><br/><br/>Thanks & Regards <br/><br/>Ixdador</pre>" & _
                "</td>" & _
                "</tr>" & _
                "<tr >" & _
                "<td style ='width:800px;height:20px;border:1px solid black;padding-left:5px;' colspan='2'>" & _
                "<pre style='font-family:verdana;color:navy;font-size:10px;width:780px;'>Please do not reply this mail, As this mail Id is not checked and this is a system generated message</pre>" & _
                "</td>" & _
                "</tr>" & _
                "</table>"

            Return msgdetail

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function

    ''' <summary>
    ''' Starts or attaches to Outlook through interop and builds one mail item with an HTML body,
    ''' one attachment, a subject and one trimmed recipient, then sends it. It returns True once
    ''' Send returns and False on any exception. A failure is reported to the user only in debug
    ''' mode, as the catch block shows.
    ''' </summary>
    Private Function SendEmailOutlook7(ByVal pTo As String, _
              ByVal pSubject As String, _
              ByVal pBody As String, strAttach As String, _
               Optional ByVal pSenderNm As String = "Ixdador-No-Reply") As Boolean
        Try


            Dim Report_Path As String = G_AplPath



            ' Creating the Application object needs Outlook installed and registered for COM;
            ' without it this line throws and the method returns False.
            Dim OutApp As New Microsoft.Office.Interop.Outlook.Application

            Dim OutMail As Microsoft.Office.Interop.Outlook.MailItem = OutApp.CreateItem(Microsoft.Office.Interop.Outlook.OlItemType.olMailItem)

            ' HTMLBody is set before the attachment is added because the next lines read Body to
            ' place the attachment.
            OutMail.HTMLBody = pBody



            Dim DisplayAs As String = "Emp Work Hrs"
            'Attach object

            Dim DisplayPosition As Integer = OutMail.Body.Length + 1
            Dim AttachType As Integer = 1
            ' The position is the length of the body text plus one, which puts the attachment
            ' after the end of the message text. DisplayAs gives the attachment a fixed caption,
            ' whatever the file is named.
            Dim X As Microsoft.Office.Interop.Outlook.Attachment = OutMail.Attachments.Add(strAttach, AttachType, DisplayPosition, DisplayAs)

            OutMail.Subject = pSubject

            Dim Recipients As Microsoft.Office.Interop.Outlook.Recipients = OutMail.Recipients
            ' pTo is trimmed and added as a single recipient, so the whole string is handed to
            ' Outlook as one entry.
            Dim Recipient As Microsoft.Office.Interop.Outlook.Recipient = Recipients.Add(pTo.Trim())
            ' The Boolean from Resolve is not checked, so Send runs either way. Any exception Send
            ' raises goes to the catch below and yields False.
            Recipient.Resolve()
            OutMail.Send()

            ' Setting these to Nothing only drops the managed references. The COM objects are
            ' released when the runtime frees their wrappers.
            Recipient = Nothing
            Recipients = Nothing
            OutMail = Nothing
            OutApp = Nothing
            Return True

        Catch ex As Exception
            ' An error message is shown only when a Debug.txt file sits in the application folder.
            ' Otherwise a failure is silent, and only the False return signals it.
            If File.Exists(G_AplPath & "\Debug.txt") Then
                ShowErrorMessage(ex)
            End If
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Despite the parameter names, any SMTP host can be used: pSmtpEmail is the server name and
    ''' pGmailEmail is both the sender address and the login. The port defaults to 25 and SSL is
    ''' always on. Only SmtpException is caught and turned into False. A malformed address from
    ''' MailAddress or To.Add, or a missing attachment file, throws a different exception that
    ''' propagates to the caller.
    ''' </summary>
    Private Function SendEmailGmail(ByVal pSmtpEmail As String, _
                 ByVal pGmailEmail As String, _
                  ByVal pGmailPassword As String, _
                  ByVal pTo As String, _
                  ByVal pSubject As String, _
                  ByVal pBody As String, _
                  ByVal pAttachmentPath As String, _
                  Optional ByVal pServerPort As Integer = 25) As Boolean


        Try

            Dim NewDetail As String = Nothing
            Dim subject As String = Nothing
            Dim dt_det As New DataTable

            Dim m_Message As New System.Net.Mail.MailMessage()
            m_Message.From = New System.Net.Mail.MailAddress(pGmailEmail)
            m_Message.To.Add(pTo)
            m_Message.Subject = pSubject
            m_Message.IsBodyHtml = True
            m_Message.Priority = System.Net.Mail.MailPriority.High
            ' The attachment opens the file at pAttachmentPath, so the file must already exist
            ' here.
            m_Message.Attachments.Add(New System.Net.Mail.Attachment(pAttachmentPath))
            '*********************  Provide Html ********************************
            m_Message.Body = pBody
            ' The same HTML string is set as the body and also added as an HTML alternate view.
            ' Passing Nothing for the encoding leaves the view on the default content encoding.
            Dim htmlView As System.Net.Mail.AlternateView = System.Net.Mail.AlternateView.CreateAlternateViewFromString(m_Message.Body, Nothing, System.Net.Mime.MediaTypeNames.Text.Html)

            m_Message.AlternateViews.Add(htmlView)
            '********************************************************************

            Dim SmtpMail As New System.Net.Mail.SmtpClient(pSmtpEmail)
            Dim basicAuth As New System.Net.NetworkCredential(pGmailEmail, pGmailPassword)
            'Sets the SMTP port
            SmtpMail.Port = pServerPort
            ' UseDefaultCredentials is assigned before Credentials because setting it resets the
            ' client's credentials. Swapping these two lines would discard basicAuth and send
            ' unauthenticated.
            SmtpMail.UseDefaultCredentials = False
            SmtpMail.Credentials = basicAuth
            SmtpMail.DeliveryMethod = Net.Mail.SmtpDeliveryMethod.Network
            ' An idle time of 2 milliseconds makes the pooled connection close almost as soon as
            ' the send finishes, so later calls open a fresh connection.
            SmtpMail.ServicePoint.MaxIdleTime = 2

            'Send Email
            SmtpMail.EnableSsl = True

            ' The Finally block disposes the message and client even when Send throws. This
            ' releases the attachment's file handle before an SmtpException reaches the outer
            ' Catch and the method returns False.
            Try
                SmtpMail.Send(m_Message)
            Finally
                'Clean up Attachment
                m_Message.Dispose()
                SmtpMail.Dispose()
            End Try
            Return True
        Catch SmtpEx As Net.Mail.SmtpException
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The pattern requires at least two characters before the @, starting with a letter and ending
    ''' with a letter or digit. The domain name must be at least two characters starting and ending
    ''' alphanumeric, followed by a dot and an ending of two or more letters that may contain dots.
    ''' A one-letter name before the @ or a one-character domain name therefore fails.
    ''' </summary>
    Private Function ValidateEmail(ByVal strEmail As String) As Boolean
        Dim strPattern As String = "^[a-zA-Z][\w\.-]*[a-zA-Z0-9]@[a-zA-Z0-9][\w\.-]*[a-zA-Z0-9]\.[a-zA-Z][a-zA-Z\.]*[a-zA-Z]$"
        Dim ck As New System.Text.RegularExpressions.Regex(strPattern)
        ' An empty string returns False before matching. A Nothing argument throws here on
        ' .Length, because the check reads the length directly.
        If strEmail.Length = 0 Then
            Return False
        End If

        If ck.IsMatch(strEmail) Then
            Return True
        Else
            Return False
        End If

    End Function

#End Region


End Class
