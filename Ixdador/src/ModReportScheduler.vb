Imports System.IO
Imports System.Net.Mail
Imports CrystalDecisions.Shared

''' <summary>
''' The scheduled report mailer. Once App Configuration's Automatic Reporting System is on and the
''' Report scheduler's time of the day has come, each report group's reports due that day are built
''' (rptSchedulerReport, caller 35) and mailed as PDF files, through the default mail account of
''' Email setup, to the group's employees who have not had them that day; each mail is logged.
''' </summary>
Module ModReportScheduler
    Private blnRunning As Boolean

    Public Sub AutoReport_Mailer(ByVal dtNow As Date)
        ' A message box shown below keeps the program's timer ticking: one run at a time.
        If blnRunning Or intGlobalUserID <= 0 Then Exit Sub
        blnRunning = True
        Try
            Using objMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "APP_RULES", "SQL", 1)
                Dim dtRules As DataTable = objMaster.GetMaster(0, "SQL").Tables("Master_info")
                If dtRules.Rows.Count = 0 OrElse dtRules.Rows(0)("value").ToString.ToUpper <> "YES" Then Exit Sub
            End Using
            Dim dtScheduler As DataTable = Nothing
            Using objMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "SCHEDULER", "SQL", 1)
                For Each dr As DataRow In objMaster.GetMaster(0, "SQL").Tables("Master_info").Select("type='Report'")
                    dtScheduler = objMaster.GetMasterByName("Report", CInt(dr("id")), 0, "SQL").Tables("Master_info")
                Next
            End Using
            If dtScheduler Is Nothing OrElse dtScheduler.Rows.Count = 0 Then Exit Sub
            If dtNow.TimeOfDay < CDate(dtScheduler.Rows(0)("time_")).TimeOfDay Then Exit Sub

            Using objMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "REPORTGROUPCONFIG", "SQL", 1)
                For Each drGroup As DataRow In objMaster.Execute_AutoReportCaller(0, dtNow.Date, "reportgroup", "", "SQL").Tables(0).Rows
                    Dim intGroupId As Integer = CInt(drGroup("id"))
                    objMaster.Execute_StoredProcedure(intGroupId, dtNow.Date, "", "SQL")
                    Dim dtReports As DataTable = objMaster.Execute_AutoReportCaller(intGroupId, dtNow.Date, "reportgrouptra", "", "SQL").Tables(0)
                    Dim dtEmployees As DataTable = objMaster.Execute_AutoReportCaller(intGroupId, dtNow.Date, "getemp", "", "SQL").Tables(0)
                    If dtReports.Rows.Count = 0 Or dtEmployees.Rows.Count = 0 Then Continue For
                    Dim lstFiles As List(Of String) = dtReports.Rows.Cast(Of DataRow)().Select(Function(r) Report_File(r, dtNow.Date)).ToList()
                    Dim strSubject As String = drGroup("name").ToString & " : " & dtNow.ToString("dd/MM/yyyy")
                    Dim blnAllSent As Boolean = True
                    For Each drEmp As DataRow In dtEmployees.Rows
                        If Mail_Reports(drEmp("email").ToString, strSubject, dtReports, lstFiles) Then
                            SMSEmail_Log(CInt(drEmp("emp_id")), "EMPLOYEE", "Report Scheduler", "", "", "", drEmp("email").ToString, strSubject, "Sent")
                        Else
                            blnAllSent = False
                        End If
                    Next
                    ' A group whose mails did not all go out is tried again at the next run.
                    If blnAllSent Then objMaster.Execute_SetStatus(intGroupId, dtNow.Date, "SQL")
                Next
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        Finally
            blnRunning = False
        End Try
    End Sub

    ''' <summary>
    ''' Builds one report of the group as a PDF file: a daily report covers the day, a weekly one the
    ''' last seven days, a monthly one the month before, a yearly one the year before.
    ''' </summary>
    Private Function Report_File(ByVal drReport As DataRow, ByVal dtDay As Date) As String
        Dim dtFrom As Date = dtDay, dtTo As Date = dtDay
        If drReport("weekly").ToString = "1" Then
            dtFrom = dtDay.AddDays(-6)
        ElseIf drReport("monthly").ToString = "1" Then
            dtFrom = New Date(dtDay.Year, dtDay.Month, 1).AddMonths(-1) : dtTo = New Date(dtDay.Year, dtDay.Month, 1).AddDays(-1)
        ElseIf drReport("yearly").ToString = "1" Then
            dtFrom = New Date(dtDay.Year - 1, 1, 1) : dtTo = New Date(dtDay.Year - 1, 12, 31)
        End If
        Dim dsReport As DataSet
        Using objDevice As New BCLEFM.TORMENEXDevice(G_ConString, 35, "SQL")
            dsReport = objDevice.GetReport_DataSet(35, "", dtFrom, dtTo, drReport("report_name").ToString)
        End Using
        Dim rd As New rptSchedulerReport
        rd.SetDataSource(dsReport.Tables("Emp_Info_PaySlip"))
        rd.SetParameterValue(0, drReport("report_name").ToString)
        rd.SetParameterValue(1, dtFrom.ToString("dd/MM/yyyy") & " - " & dtTo.ToString("dd/MM/yyyy"))
        Dim strFile As String = Path.Combine(Path.GetTempPath(), drReport("report_name").ToString.Replace("/", "-") & " " & dtDay.ToString("yyyyMMdd") & ".pdf")
        rd.ExportOptions.ExportFormatType = ExportFormatType.PortableDocFormat
        rd.ExportOptions.ExportDestinationType = ExportDestinationType.DiskFile
        rd.ExportOptions.DestinationOptions = New DiskFileDestinationOptions With {.DiskFileName = strFile}
        rd.Export()
        rd.Close()
        Return strFile
    End Function

    ''' <summary>
    ''' Mails the report files to one address through the default account of Email setup, with SSL as the
    ''' other senders do; a failure is shown and gives False.
    ''' </summary>
    Private Function Mail_Reports(ByVal strTo As String, ByVal strSubject As String, ByVal dtReports As DataTable, ByVal lstFiles As List(Of String)) As Boolean
        Try
            Dim dtSetup As DataTable
            Using objMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "EMAIL_SETUP", "SQL", 1)
                dtSetup = objMaster.GetMaster(0, "SQL").Tables("Master_info")
            End Using
            Using objMail As New MailMessage()
                objMail.From = New MailAddress(dtSetup.Rows(0)("username").ToString.Trim, "Calvitra-No-Reply")
                objMail.To.Add(strTo)
                objMail.Subject = strSubject
                objMail.Body = "Scheduled reports: " & String.Join(", ", dtReports.Rows.Cast(Of DataRow)().Select(Function(r) r("report_name").ToString))
                For Each strFile As String In lstFiles
                    objMail.Attachments.Add(New Attachment(strFile))
                Next
                Using objClient As New SmtpClient(dtSetup.Rows(0)("smtp_server").ToString.Trim, CInt(dtSetup.Rows(0)("smtp_port")))
                    objClient.UseDefaultCredentials = False
                    objClient.Credentials = New Net.NetworkCredential(dtSetup.Rows(0)("username").ToString.Trim, dtSetup.Rows(0)("password").ToString.Trim)
                    objClient.EnableSsl = True
                    objClient.Send(objMail)
                End Using
            End Using
            Return True
        Catch ex As Exception
            ShowErrorMessage(ex)
            Return False
        End Try
    End Function
End Module
