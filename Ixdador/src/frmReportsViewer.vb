' Shows one of many Crystal Reports in a viewer form and lets the user page, search, zoom, print
' and export it. A caller passes a report number and a set of condition strings to the
' constructor, which only stores them in fields. The Load handler then uses the number to run a
' query through LoadEmployee and checks that rows came back. It then builds the matching
' ReportDocument, binds its tables and positional parameters, and hands it to the viewer. The
' document stays in rd, which the FORM12 summary and detail buttons swap, the export paths read,
' and the exit button closes and disposes. Export uses either the viewer's own export or, for some
' report and mode combinations, a save dialog that sets rd's export options and writes the file
' directly.
Option Strict On
Option Explicit On
Imports System.IO
Imports System.Data
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Public Class frmReportsViewer
    Public Shared ReportIndex As Byte
    Private objEmp As BCLEFM.TORMENEXCommonMaster
    ''' <summary>
    ''' Filled by LoadEmployee and read by the Load handler. The FORM12 summary and detail buttons
    ''' read it again later and rebuild their layouts from the same tables without querying a second
    ''' time.
    ''' </summary>
    Private objEmpDataSet As DataSet
    Dim Dt_Image As DataTable
    ''' <summary>
    ''' Report number, set once by the parameterised constructor. It picks the query and layout in
    ''' Load and the export route in btnExport_Click, so both Select Case blocks must agree on what
    ''' each number means.
    ''' </summary>
    Private intCaller As Integer
    Private strEmpID As String
    Private dtpFrom As Date
    Private dtpTo As Date
    ''' <summary>
    ''' Replaced by a new instance at the start of Load. Load shows that instance with a wait
    ''' message, and the Finally at the end of Load closes and disposes it on every path out of the
    ''' handler.
    ''' </summary>
    Dim df As New MyProgress
    Dim strCompName As String
    Dim strCompAddress As String
    ''' <summary>
    ''' What each Condition field means depends on intCaller. The same field can be a query filter
    ''' in one case, a report parameter in another, and a mode key that picks the layout, as
    ''' Condition2 and Condition4 often do. Case 3, the FORM12 branch and the two FORM12 buttons
    ''' overwrite some of these fields after construction.
    ''' </summary>
    Private Condition1, Condition2, Condition3, Condition4, Condition5, Condition6, strDatabaseType As String
    Private Str_FullFromDate As String
    Private Str_FullToDate As String
    ''' <summary>
    ''' The ReportDocument currently given to the viewer. Each Load branch and each FORM12 button
    ''' assigns a new one, Export_Custom writes from it, and btnExit_Click closes and disposes it.
    ''' </summary>
    Dim rd As ReportDocument

    ''' <summary>
    ''' The four navigation buttons call straight into the viewer's paging, so they act on whichever
    ''' report Load or a FORM12 button last assigned to the viewer.
    ''' </summary>
    Private Sub btnFst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFst.Click
        Me.crReports.ShowFirstPage()

    End Sub
    Private Sub btnNxt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNxt.Click
        Me.crReports.ShowNextPage()

    End Sub
    Private Sub btnPrv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrv.Click
        Me.crReports.ShowPreviousPage()

    End Sub
    Private Sub btnLst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLst.Click
        Me.crReports.ShowLastPage()

    End Sub
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        ' An empty search box is refused with a message before the viewer is asked to search. Only
        ' the exact empty string is refused, so a single space is still passed to SearchForText.
        If txtSearch.Text = "" Then
            MessageBox.Show("Please Enter Value to Search !", "Search Field is Blank", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Exit Sub
        Else
            ' The viewer runs the search over the report it is showing at that moment.
            Me.crReports.SearchForText(txtSearch.Text)
        End If

    End Sub
    Private Sub cboZoom_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboZoom.SelectedIndexChanged
        Dim intZoom As Integer
        ' CInt converts the text of the selected entry, so every entry in cboZoom must be a whole
        ' number such as 100 or 75. A text of 150 zooms to 150. A non-numeric entry throws here,
        ' and this handler has no Try of its own.
        intZoom = CInt(cboZoom.Text)
        Me.crReports.Zoom(intZoom)
    End Sub
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        ' Printing goes through the viewer and uses its current report source, including a report
        ' swapped in by the FORM12 summary or detail button.
        Me.crReports.PrintReport()

    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' The report document is closed and disposed before the form closes, so it is released
        ' together with the viewer.
        If rd IsNot Nothing Then
            rd.Close()
            rd.Dispose()
        End If
        Me.Close()
  
    End Sub
    ''' <summary>
    ''' Runs the query for one report number and leaves the result in objEmpDataSet for the caller
    ''' to read. The Cond parameters are positional and do not follow the Condition field numbers.
    ''' Case 2, for example, passes Condition4 as Cond2, and the memo cases skip Cond1 with a bare
    ''' comma so that it stays an empty string. The data layer gets intCaller and strDatabaseType
    ''' twice: once when the device object is built and again with the query call.
    ''' </summary>
    Private Sub LoadEmployee(ByVal intCaller As Integer, Optional ByVal strEmpID As String = "", Optional ByVal dtpFrom As Date = Nothing, Optional ByVal dtTo As Date = Nothing, Optional ByVal Cond1 As String = "", Optional ByVal Cond2 As String = "", Optional ByVal Cond3 As String = "", Optional ByVal Cond4 As String = "", Optional ByVal Cond5 As String = "")
        ' The Using block disposes objDevice when the query returns or throws, so no connection
        ' object outlives this call.
        Using objDevice As New BCLEFM.TORMENEXDevice(m_Variable.G_ConString, intCaller, strDatabaseType)
            Try
                ' A fresh DataSet is stored first. If GetReport_DataSet then throws, objEmpDataSet
                ' is an empty DataSet instead of an earlier result. The caller's table lookup on
                ' it then fails, and the caller's own Catch reports that failure as well.
                objEmpDataSet = New DataSet
                objEmpDataSet = objDevice.GetReport_DataSet(intCaller, strEmpID, dtpFrom, dtpTo, Cond1, Cond2, Cond3, Cond4, Cond5, strDatabaseType)
            Catch ex As Exception
                ' Only the message text is shown and the exception is not rethrown, so control
                ' returns to the caller, which goes on to its row-count test.
                MessageBox.Show(ex.Message.ToString)

            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Each case loads its data, then either shows a no-record message and closes the form, or
    ''' builds the matching report and hands it to the viewer. The test is usually on the first
    ''' table.
    ''' </summary>
    Private Sub frmReportsViewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' A new progress instance is made on every Load, replacing the one from the field
            ' initializer. The Finally at the end of Load closes and disposes this new one.
            df = New MyProgress
            df.show_data("Please Wait ...")
            ' There is no Case Else. A report number outside 1 to 27 and 35 to 39 builds nothing,
            ' and the form stays open with an empty viewer once the Finally has closed df. Numbers
            ' 28 to 34 also have no case.
            Select Case intCaller

                ' Numbers 1 and 2 differ only in which filters they pass to the query. Both then
                ' pick the layout from Condition4 below.
                Case 1, 2 'RecordWise,Biometric Device Wise
                    Try
                        If intCaller = 1 Then 'RecordWise
                            LoadEmployee(intCaller, m_Variable.strstaticTable, dtpFrom, dtpTo, Condition1)
                        ElseIf intCaller = 2 Then 'Biometricdevice
                            ' For the device-wise query, Condition4, Condition5 and Condition6 go
                            ' in as Cond2, Cond3 and Cond4. Condition4 therefore both filters the
                            ' data and, below, chooses the layout.
                            LoadEmployee(intCaller, m_Variable.strstaticTable, dtpFrom, dtpTo, Condition1, Condition4, Condition5, Condition6)
                        End If

                        ' Close ends the dialog from inside its own Load event. The Finally at
                        ' the end of Load still runs afterwards.
                        If objEmpDataSet.Tables(0).Rows.Count = 0 Then
                            ' The progress display is closed before the message box, so the
                            ' message is not hidden behind it.
                            df.Close()
                            df.Dispose()
                            MsgBox("Sorry... No Record Found !           ", MsgBoxStyle.Exclamation, "Record not Found")
                            Me.Close()

                        Else
                                ' Condition4 is compared after ToUpper, so raw_punch and RAW_PUNCH
                                ' choose the same layout. Three modes share rpt_Punch_WithImage,
                                ' and Condition4 itself is passed as parameter 2, which is how
                                ' that one layout receives the mode. Any value not listed, an
                                ' empty Condition4 included, falls to rpt_PresentAbsent.
                                If (Condition4.ToUpper() = "PUNCH_IMAGE") Or (Condition4.ToUpper() = "RAW_PUNCH") Or (Condition4.ToUpper = "GOLDEN") Then
                                    rd = New rpt_Punch_WithImage
                                    Me.Cursor = Cursors.WaitCursor
                                    ' All four layouts in this case read the Present_Absent table
                                    ' by name, while the empty test above counts the rows of
                                    ' Tables(0).
                                    rd.SetDataSource(objEmpDataSet.Tables("Present_Absent"))
                                    Me.Text = "Report"
                                    Me.Cursor = Cursors.Default
                                    ' SetParameterValue binds by position in the report's
                                    ' parameter list, so each index must follow that layout's own
                                    ' order, and the orders differ. The company name is parameter
                                    ' 3 here, parameter 4 in rpt_DevicePunch, and parameter 1 in
                                    ' rpt_PresentAbsent.
                                    rd.SetParameterValue(0, Condition2)
                                    rd.SetParameterValue(1, Condition3)
                                    rd.SetParameterValue(2, Condition4) 'Device Punch checking 
                                    rd.SetParameterValue(3, strCompName)
                                    ' Setting ReportSource is the last step of each branch, so the
                                    ' viewer is given a document only after all of its data and
                                    ' parameters are bound.
                                    crReports.ReportSource = rd
                                ElseIf Condition4.ToUpper() = "DEVICE_PUNCH" Then
                                    rd = New rpt_DevicePunch
                                    Me.Cursor = Cursors.WaitCursor
                                    rd.SetDataSource(objEmpDataSet.Tables("Present_Absent"))
                                    Me.Text = "Report"
                                    Me.Cursor = Cursors.Default
                                    rd.SetParameterValue(0, Condition2)
                                    rd.SetParameterValue(1, Condition3)
                                    rd.SetParameterValue(2, Condition4) 'Device Punch checking 
                                    rd.SetParameterValue(3, Condition5) 'Device Name
                                    rd.SetParameterValue(4, strCompName)
                                    crReports.ReportSource = rd
                                ElseIf Condition4.ToUpper() = "IN_OUT" Then
                                    ' rpt_MultiInOut takes four parameters and receives no company
                                    ' name.
                                    rd = New rpt_MultiInOut
                                    Me.Cursor = Cursors.WaitCursor
                                    rd.SetDataSource(objEmpDataSet.Tables("Present_Absent"))
                                    Me.Text = "Report"
                                    Me.Cursor = Cursors.Default
                                    rd.SetParameterValue(0, Condition2)
                                    rd.SetParameterValue(1, Condition3)
                                    rd.SetParameterValue(2, Condition4) 'Device Punch checking 
                                    rd.SetParameterValue(3, Condition5) 'Device Name
                                    crReports.ReportSource = rd
                                Else
                                    ' The fallback layout for any Condition4 not matched above, an
                                    ' empty string included.
                                    rd = New rpt_PresentAbsent
                                    Me.Cursor = Cursors.WaitCursor
                                    rd.SetDataSource(objEmpDataSet.Tables("Present_Absent"))
                                    Me.Text = "Report"
                                    Me.Cursor = Cursors.Default
                                    rd.SetParameterValue(0, Condition2)
                                    ' rpt_PresentAbsent is the only layout in this case that also
                                    ' receives strCompAddress, as its last parameter.
                                    rd.SetParameterValue(1, strCompName)
                                    rd.SetParameterValue(2, Condition3)
                                    rd.SetParameterValue(3, Condition4)
                                    rd.SetParameterValue(4, strCompAddress)
                                    crReports.ReportSource = rd
                                End If
                        End If
                    Catch ex As Exception
                        ' An error inside one case is shown here and Load goes on to the Finally.
                        ' Because the viewer source is set only at the end of each branch, a
                        ' failure before that step leaves the viewer without a report.
                        MessageBox.Show("Error Occur !" + ex.Message.ToString(), "Report Error")
                        ' The cursor is reset here because a failure between the two cursor
                        ' assignments in a branch would otherwise leave the wait cursor on.
                        Me.Cursor = Cursors.Default
                    End Try
                Case 3 'Daily Attendance CardWise
                    Try
                        ' The query receives Condition4, Condition5, Condition6 and Condition3 as
                        ' Cond1 to Cond4. The report parameters below use Condition1 to Condition3
                        ' and the company fields instead.
                        LoadEmployee(intCaller, m_Variable.strstaticTable, dtpFrom, dtpTo, Condition4, Condition5, Condition6, Condition3)
                        If objEmpDataSet.Tables(0).Rows.Count = 0 Then
                            df.Close()
                            df.Dispose()
                            MsgBox("Sorry... No Record Found !           ", MsgBoxStyle.Exclamation, "Record not Found")
                            Me.Close()
                        Else
                            ' CARDWISE is changed to DETAIL only after the query has run. The data
                            ' layer has therefore already seen CARDWISE, while report parameter 4
                            ' receives DETAIL. The new value also stays in the field for the rest
                            ' of the form's life.
                            If Condition3 = "CARDWISE" Then
                                Condition3 = "DETAIL"
                            End If
                            rd = New rpt_DailyAttendance
                            Me.Cursor = Cursors.WaitCursor
                            ' The daily layout reads the Daily_Attendance table by name.
                            rd.SetDataSource(objEmpDataSet.Tables("Daily_Attendance"))
                            Me.Text = "Daily Attendance Report"
                            Me.Cursor = Cursors.Default
                            rd.SetParameterValue(0, strCompName)
                            rd.SetParameterValue(1, strCompAddress)
                            rd.SetParameterValue(2, Condition1)
                            rd.SetParameterValue(3, Condition2)
                            rd.SetParameterValue(4, Condition3)
                            crReports.ReportSource = rd

                        End If

                    Catch ex As Exception
                        MessageBox.Show("Error Occur !" + ex.Message.ToString(), "Report Error")
                        Me.Cursor = Cursors.Default
                    End Try
                Case 4 'Payslip report
                    Try
                        LoadEmployee(intCaller, m_Variable.strstaticTable, dtpFrom, dtpTo, Condition1, Condition4)
                        ' The payslip test is on the Emp_Earning table by name, not on Tables(0).
                        ' A payslip with employee rows but no earning rows therefore counts as no
                        ' record. Unlike most branches, this one does not close df before its
                        ' message.
                        If objEmpDataSet.Tables("Emp_Earning").Rows.Count = 0 Then
                            MsgBox("Sorry... No Record Found !           ", MsgBoxStyle.Exclamation, "Record not Found")
                            Me.Close()
                        Else
                            rd = New rptPaySlip
                            Me.Cursor = Cursors.WaitCursor
                            ' The main report is bound to the employee table, and each of the
                            ' three named subreports to its own table. The names given to
                            ' Subreports must match the subreport names inside rptPaySlip.
                            rd.SetDataSource(objEmpDataSet.Tables("Emp_info_PaySlip"))
                            ' Subreports are bound only when the layout has any, so a layout
                            ' without subreports still shows the main table.
                            If rd.Subreports.Count > 0 Then
                                rd.Subreports("Attendance_Detail").SetDataSource(objEmpDataSet.Tables("Emp_Att_summary"))
                                rd.Subreports("Earning_Detail").SetDataSource(objEmpDataSet.Tables("Emp_Earning"))
                                rd.Subreports("Deduction_Detail").SetDataSource(objEmpDataSet.Tables("Emp_Deduction"))
                            End If
                            ' Drill-down is turned off only in the payslip branch. It stays off
                            ' for the rest of the form's life, because no other branch sets it.
                            Me.crReports.EnableDrillDown = False
                            Me.Text = "Salary Slip Report"
                            Me.Cursor = Cursors.Default
                            rd.SetParameterValue(0, strCompName)
                            rd.SetParameterValue(1, strCompAddress)
                            rd.SetParameterValue(2, Condition1)
                            rd.SetParameterValue(3, Condition2)
                            crReports.ReportSource = rd
                        End If
                    Catch ex As Exception
                        MessageBox.Show("Error Occur !" + ex.Message.ToString(), "Report Error")
                        Me.Cursor = Cursors.Default
                    End Try
                Case 5 'Salary Report
                    Try
                        ' Only Condition2 reaches the query, while Condition1 to Condition3 become
                        ' report parameters 2 to 4.
                        LoadEmployee(intCaller, m_Variable.strstaticTable, dtpFrom, dtpTo, Condition2)
                        If objEmpDataSet.Tables(0).Rows.Count = 0 Then
                            df.Close()
                            df.Dispose()
                            MsgBox("Sorry... No Record Found !           ", MsgBoxStyle.Exclamation, "Record not Found")
                            Me.Close()
                        Else
                            rd = New rptSalary_Matrix
                            Me.Cursor = Cursors.WaitCursor
                            ' The salary layout reads the Salary_Report table by name.
                            rd.SetDataSource(objEmpDataSet.Tables("Salary_Report"))

                            Me.Text = "Salary Report"
                            Me.Cursor = Cursors.Default
                            rd.SetParameterValue(0, strCompName)
                            rd.SetParameterValue(1, strCompAddress)
                            rd.SetParameterValue(2, Condition1)
                            rd.SetParameterValue(3, Condition2)
                            rd.SetParameterValue(4, Condition3)
                            crReports.ReportSource = rd
                        End If
                    Catch ex As Exception
                        MessageBox.Show("Error Occur !" + ex.Message.ToString(), "Report Error")
                        Me.Cursor = Cursors.Default
                    End Try
                Case 6 'Monthly Attendance
                    Try
                        ' Condition2 is both the query mode and the layout key. The If blocks
                        ' below are separate, not ElseIf, but no value appears in two lists, so at
                        ' most one block builds a report. A value found in no list leaves the
                        ' viewer empty and shows no message. These comparisons are case-sensitive,
                        ' unlike the ToUpper tests in cases 1 and 2.
                        LoadEmployee(intCaller, m_Variable.strstaticTable, dtpFrom, dtpTo, Condition2, Condition5)
                        ' Eighteen listed modes share rpt_MonthlyAttendance, fed from
                        ' Salary_Report. Condition2 reaches the layout as parameter 3, which is
                        ' how the layout receives the mode.
                        If Condition2 = "SUMMARY" Or Condition2 = "DETAIL" Or Condition2 = "MROLL" Or Condition2 = "PR" Or Condition2 = "FORM25" Or Condition2 = "PRS" Or Condition2 = "LATE_ARR" Or Condition2 = "LATE_DEP" Or Condition2 = "EARLY_DEP" Or Condition2 = "OVERTIME" Or Condition2 = "ABSENT" Or Condition2 = "EARLY_ARR" Or _
                                Condition2 = "SUMMARY_FORMAT" Or Condition2 = "RALBENIX" Or Condition2 = "BRASARO" Or Condition2 = "DAILY_WORKHRS" Or Condition2 = "ITI" Or Condition2 = "GOLDEN" Then
                            If objEmpDataSet.Tables(0).Rows.Count = 0 Then
                                df.Close()
                                df.Dispose()
                                MsgBox("Sorry... No Record Found !           ", MsgBoxStyle.Exclamation, "Record not Found")
                                Me.Close()
                            Else
                                rd = New rpt_MonthlyAttendance
                                Me.Cursor = Cursors.WaitCursor
                                rd.SetDataSource(objEmpDataSet.Tables("Salary_Report"))

                                Me.Text = "Monthly Attendance Report"
                                Me.Cursor = Cursors.Default
                                rd.SetParameterValue(0, strCompName)
                                rd.SetParameterValue(1, strCompAddress)
                                rd.SetParameterValue(2, Condition1)
                                rd.SetParameterValue(3, Condition2)
                                rd.SetParameterValue(4, Condition3)
                                crReports.ReportSource = rd
                            End If
                        End If
                        ' For these three modes the rows counted are those of Tables(0), while the
                        ' rows bound come from Dt_Percentage.
                        If Condition2 = "E" Or Condition2 = "D" Or Condition2 = "SHIFTWISEATT" Then
                            If objEmpDataSet.Tables(0).Rows.Count = 0 Then
                                df.Close()
                                df.Dispose()
                                MsgBox("Sorry... No Record Found !           ", MsgBoxStyle.Exclamation, "Record not Found")
                                Me.Close()
                            Else
                                rd = New rpt_percentage_summery
                                Me.Cursor = Cursors.WaitCursor
                                rd.SetDataSource(objEmpDataSet.Tables("Dt_Percentage"))

                                Me.Text = "Monthly Attendance Report"
                                Me.Cursor = Cursors.Default
                                ' The percentage, summary and late-overstay layouts all start with
                                ' Condition3 and Condition1 and end with the company name. They
                                ' differ only in the third parameter.
                                rd.SetParameterValue(0, Condition3)
                                rd.SetParameterValue(1, Condition1)
                                rd.SetParameterValue(2, Condition5)
                                rd.SetParameterValue(3, strCompName)
                                crReports.ReportSource = rd
                            End If
                        End If
                        ' The summary modes read Dt_Summery and receive Condition2 as parameter 2.
                        ' The percentage and late-overstay layouts put Condition5 in that place
                        ' instead.
                        If Condition2 = "EARLY_DEP_SUMM" Or Condition2 = "OVERTIME_SUMM" Or Condition2 = "EARLY_ARR_SUMM" Then
                            If objEmpDataSet.Tables(0).Rows.Count = 0 Then
                                df.Close()
                                df.Dispose()
                                MsgBox("Sorry... No Record Found !           ", MsgBoxStyle.Exclamation, "Record not Found")
                                Me.Close()
                            Else
                                rd = New rpt_Summary
                                Me.Cursor = Cursors.WaitCursor
                                rd.SetDataSource(objEmpDataSet.Tables("Dt_Summery"))

                                Me.Text = "Monthly Attendance Report"
                                Me.Cursor = Cursors.Default
                                rd.SetParameterValue(0, Condition3)
                                rd.SetParameterValue(1, Condition1)
                                rd.SetParameterValue(2, Condition2)
                                rd.SetParameterValue(3, strCompName)
                                crReports.ReportSource = rd
                            End If
                        End If
                        ' TOTAL_LOSS here is a monthly mode. The same text under report numbers 21
                        ' and 22 chooses rpt_TimeLossDaily instead.
                        If Condition2 = "LATE_OVERSTAY" Or Condition2 = "TOTAL_LOSS" Then
                            If objEmpDataSet.Tables(0).Rows.Count = 0 Then
                                df.Close()
                                df.Dispose()
                                MsgBox("Sorry... No Record Found !           ", MsgBoxStyle.Exclamation, "Record not Found")
                                Me.Close()
                            Else
                                rd = New rpt_LateOverStay
                                Me.Cursor = Cursors.WaitCursor
                                rd.SetDataSource(objEmpDataSet.Tables("Dt_Late_Overstay"))

                                Me.Text = "Monthly Attendance Report"
                                Me.Cursor = Cursors.Default
                                rd.SetParameterValue(0, Condition3)
                                rd.SetParameterValue(1, Condition1)
                                rd.SetParameterValue(2, Condition5)
            
                                rd.SetParameterValue(3, strCompName)
                                crReports.ReportSource = rd
                            End If
                        End If
                        ' FORM12 builds its summary layout without a row test. It also shows the
                        ' two buttons that later swap between summary and detail, both of which
                        ' reuse objEmpDataSet.
                        If Condition2 = "FORM12" Then
                            Me.btn_Summary.Visible = True
                            Me.btn_detail.Visible = True
                            ' Condition4 records which FORM12 layout is showing. btnExport_Click
                            ' looks for FORM12_SUMMARY to use the viewer's export, and the
                            ' FORM12_DTL value set by the detail button falls to Export_Custom.
                            Condition4 = "FORM12_SUMMARY"
                            rd = New rpt_Form_Summary12
                            Me.Cursor = Cursors.WaitCursor
                            ' Emp_Info_Payslip here and Emp_info_PaySlip in case 4 differ only in
                            ' letter case. A DataSet lookup by table name falls back to a
                            ' case-insensitive match when there is no exact match and only one
                            ' table fits.
                            rd.SetDataSource(objEmpDataSet.Tables("Emp_Info_Payslip"))
                            Me.Text = "Monthly Attendance Report"
                            Me.Cursor = Cursors.Default
                            rd.SetParameterValue(0, Condition1)
                            rd.SetParameterValue(1, Condition2)
                            rd.SetParameterValue(2, Condition3)
                            rd.SetParameterValue(3, strCompName)
                            crReports.ReportSource = rd
                        End If

                        If Condition2 = "SUNSHINE" Or Condition2 = "SUNSHINE_E" Or Condition2 = "SUNSHINE_L" Then
                            If objEmpDataSet.Tables(0).Rows.Count = 0 Then
                                df.Close()
                                df.Dispose()
                                MsgBox("Sorry... No Record Found !           ", MsgBoxStyle.Exclamation, "Record not Found")
                                Me.Close()
                            Else
                                ' The SUNSHINE modes read Daily_Attendance and pass Condition2 as
                                ' parameter 2, so the one layout receives which of the three modes
                                ' was chosen.
                                rd = New rpt_DailyAttCust
                                Me.Cursor = Cursors.WaitCursor
                                rd.SetDataSource(objEmpDataSet.Tables("Daily_Attendance"))

                                Me.Text = "Monthly Attendance Report"
                                Me.Cursor = Cursors.Default
                                rd.SetParameterValue(0, strCompName)
                                rd.SetParameterValue(1, Condition1)
                                rd.SetParameterValue(2, Condition2)
                                rd.SetParameterValue(3, Condition3)
                                crReports.ReportSource = rd
                            End If

                        End If
                        If Condition2 = "PELDERIO" Then
                            If objEmpDataSet.Tables(0).Rows.Count = 0 Then
                                df.Close()
                                df.Dispose()
                                MsgBox("Sorry... No Record Found !           ", MsgBoxStyle.Exclamation, "Record not Found")
                                Me.Close()
                            Else
                                ' This layout receives only Condition3 and no company fields.
                                rd = New rptDailyAtt3MIndia
                                Me.Cursor = Cursors.WaitCursor
                                rd.SetDataSource(objEmpDataSet.Tables("Daily_Attendance"))

                                Me.Text = "Attendance Report"
                                Me.Cursor = Cursors.Default
                                rd.SetParameterValue(0, Condition3)
                                crReports.ReportSource = rd
                            End If

                        End If
                        If Condition2 = "OBLATOR" Then
                            If objEmpDataSet.Tables(0).Rows.Count = 0 Then
                                df.Close()
                                df.Dispose()
                                MsgBox("Sorry... No Record Found !           ", MsgBoxStyle.Exclamation, "Record not Found")
                                Me.Close()
                            Else
                                ' The OBLATOR layout reads Dt_Emp_Status and sets an empty form
                                ' title.
                                rd = New rpt_EmpOblator
                                Me.Cursor = Cursors.WaitCursor
                                rd.SetDataSource(objEmpDataSet.Tables("Dt_Emp_Status"))
                                Me.Text = ""
                                Me.Cursor = Cursors.Default
                                rd.SetParameterValue(0, Condition3)
                                rd.SetParameterValue(1, Condition1)
                                crReports.ReportSource = rd
                            End If

                        End If
                    Catch ex As Exception
                        MessageBox.Show("Error Occur !" + ex.Message.ToString(), "Report Error")
                        Me.Cursor = Cursors.Default
                    End Try
                Case 7 'Employee Report
                    Try
                        ' The dates are passed as Nothing, which for a Date parameter means the
                        ' default Date value and not a null.
                        LoadEmployee(intCaller, m_Variable.strstaticTable, Nothing, Nothing, Condition3)
                        If objEmpDataSet.Tables(0).Rows.Count = 0 Then
                            df.Close()
                            df.Dispose()
                            MsgBox("Sorry... No Record Found !           ", MsgBoxStyle.Exclamation, "Record not Found")
                            Me.Close()
                        Else
                            rd = New rptEmployee_Info
                            Me.Cursor = Cursors.WaitCursor
                            ' The employee layout takes the address first and the name second, the
                            ' reverse of most layouts in this file.
                            rd.SetDataSource(objEmpDataSet.Tables("Salary_Report"))
                            Me.Text = "Employee Information Report"
                            Me.Cursor = Cursors.Default
                            rd.SetParameterValue(0, strCompAddress)
                            rd.SetParameterValue(1, strCompName)
                            rd.SetParameterValue(2, Condition1)
                            rd.SetParameterValue(3, Condition2)
                            crReports.ReportSource = rd
                        End If
                    Catch ex As Exception
                        MessageBox.Show("Error Occur !" + ex.Message.ToString(), "Report Error")
                        Me.Cursor = Cursors.Default
                    End Try
                Case 8 'LeaveDetailled
                    Try
                        LoadEmployee(intCaller, m_Variable.strstaticTable, dtpFrom, dtpTo, Condition2, Condition4, Condition5, Condition6)

                        ' The row test is on Emp_Leave by name, the table that both leave layouts
                        ' read.
                        If objEmpDataSet.Tables("Emp_Leave").Rows.Count = 0 Then
                            df.Close()
                            df.Dispose()
                            MsgBox("Sorry... No Record Found !           ", MsgBoxStyle.Exclamation, "Record not Found")
                            Me.Close()
                        Else
                            ' ToUpper makes the LEAVEREGISTER test case-insensitive. The register
                            ' layout holds two tables, so each one is bound by its table name
                            ' through rd.Database.Tables. The other leave layout binds only
                            ' Emp_Leave, with a single SetDataSource call.
                            If Condition2.ToUpper = "LEAVEREGISTER" Then
                                rd = New rpt_LeaveRegister
                                rd.Database.Tables("Emp_Leave").SetDataSource(objEmpDataSet.Tables("Emp_Leave"))
                                rd.Database.Tables("Emp_Leave_Detail").SetDataSource(objEmpDataSet.Tables("Emp_Leave_Detail"))
                            Else
                                rd = New rpt_LeaveReport
                                rd.SetDataSource(objEmpDataSet.Tables("Emp_Leave"))
                            End If
                            Me.Cursor = Cursors.WaitCursor

                            Me.Text = "Employee Leave Report"
                            Me.Cursor = Cursors.Default
                            ' Both leave layouts use the same four-parameter order, so the
                            ' parameter calls come after the If instead of being repeated in each
                            ' branch.
                            rd.SetParameterValue(0, Condition1)
                            rd.SetParameterValue(1, Condition3)
                            rd.SetParameterValue(2, Condition2)
                            rd.SetParameterValue(3, strCompName)
                            crReports.ReportSource = rd
                        End If
                    Catch ex As Exception
                        MessageBox.Show("Error Occur !" + ex.Message.ToString(), "Report Error")
                        Me.Cursor = Cursors.Default
                    End Try
                Case 9 'Leave Summary 
                    Try
                        LoadEmployee(intCaller, m_Variable.strstaticTable, dtpFrom, dtpTo, Condition2)
                        If objEmpDataSet.Tables(0).Rows.Count = 0 Then
                            df.Close()
                            df.Dispose()
                            MsgBox("Sorry... No Record Found !           ", MsgBoxStyle.Exclamation, "Record not Found")
                            Me.Close()
                        Else
                            ' The leave summary uses the same layout and parameter order as the
                            ' non-register path of case 8, but its query receives only Condition2.
                            rd = New rpt_LeaveReport
                            Me.Cursor = Cursors.WaitCursor
                            rd.SetDataSource(objEmpDataSet.Tables("Emp_Leave"))
                            Me.Text = "Report"
                            Me.Cursor = Cursors.Default
                            rd.SetParameterValue(0, Condition1)
                            rd.SetParameterValue(1, Condition3)
                            rd.SetParameterValue(2, Condition2)
                            rd.SetParameterValue(3, strCompName)
                            crReports.ReportSource = rd
                        End If
                    Catch ex As Exception
                        MessageBox.Show("Error Occur !" + ex.Message.ToString(), "Report Error")
                        Me.Cursor = Cursors.Default
                    End Try
                Case 10 'Shift Printing 
                    Try
                        ' Shift printing passes no conditions, so every Cond argument to the query
                        ' is an empty string.
                        LoadEmployee(intCaller, m_Variable.strstaticTable, dtpFrom, dtpTo)
                        If objEmpDataSet.Tables(0).Rows.Count = 0 Then
                            df.Close()
                            df.Dispose()
                            MsgBox("Sorry... No Record Found !           ", MsgBoxStyle.Exclamation, "Record not Found")
                            Me.Close()
                        Else
                            rd = New rpt_ShiftSchedule
                            Me.Cursor = Cursors.WaitCursor
                            ' The schedule layout reads Shift_Schedule and takes the company name
                            ' as its last parameter.
                            rd.SetDataSource(objEmpDataSet.Tables("Shift_Schedule"))
                            Me.Text = "Employee Shift Scheduler"
                            Me.Cursor = Cursors.Default
                            rd.SetParameterValue(0, Condition3)
                            rd.SetParameterValue(1, Condition1)
                            rd.SetParameterValue(2, Condition2)
                            rd.SetParameterValue(3, strCompName)
                            crReports.ReportSource = rd
                        End If
                    Catch ex As Exception
                        MessageBox.Show("Error Occur !" + ex.Message.ToString(), "Report Error")
                        Me.Cursor = Cursors.Default
                    End Try
                Case 11 'Master Information Report   
                    Try
                        ' The bare comma skips strEmpID, so the query receives an empty employee
                        ' argument and Condition1 as Cond1.
                        LoadEmployee(intCaller, , dtpFrom, dtpTo, Condition1)

                        If objEmpDataSet.Tables(0).Rows.Count = 0 Then
                            df.Close()
                            df.Dispose()
                            MsgBox("Sorry... No Record Found !           ", MsgBoxStyle.Exclamation, "Record not Found")
                            Me.Close()
                        Else
                            ' ROSTERMASTER and COMPANY use the landscape layout, which also takes
                            ' the company name as a second parameter. Every other master type uses
                            ' the portrait layout with Condition1 alone. Both layouts read the
                            ' Master table.
                            If Condition1 = "ROSTERMASTER" Or Condition1 = "COMPANY" Then
                                rd = New rpt_MasterReportLandscape
                                Me.Cursor = Cursors.WaitCursor
                                rd.SetDataSource(objEmpDataSet.Tables("Master"))
                                Me.Text = "Master Report"
                                Me.Cursor = Cursors.Default
                                rd.SetParameterValue(0, Condition1)
                                rd.SetParameterValue(1, strCompName)
                                crReports.ReportSource = rd
        
                            Else
                                rd = New rpt_MasterReport
                                Me.Cursor = Cursors.WaitCursor
                                rd.SetDataSource(objEmpDataSet.Tables("Master"))
                                Me.Text = "Master Report"
                                Me.Cursor = Cursors.Default
                                rd.SetParameterValue(0, Condition1)
                                crReports.ReportSource = rd

                            End If
                        End If
                    Catch ex As Exception
                        MessageBox.Show("Error Occur !" + ex.Message.ToString(), "Report Error")
                        Me.Cursor = Cursors.Default
                    End Try
                Case 12 To 14 ' Memo
                    Dim Str_FromDate As String
                    Dim Str_ToDate As String
                    Try
                        ' Each date becomes text: CStr of its date part, then the weekday name in
                        ' parentheses, so a Friday ends with (Friday). CStr uses the current
                        ' culture's date format, and it leaves out the midnight time of a date
                        ' part.
                        Str_FromDate = CStr(dtpFrom.Date)
                        Str_FromDate &= "(" & dtpFrom.DayOfWeek.ToString & ")"
                        Str_ToDate = CStr(dtpTo.Date)
                        Str_ToDate &= "(" & dtpTo.DayOfWeek.ToString & ")"
                        ' This call uses strEmpID rather than the static table value. The skipped
                        ' Cond1 means Condition2 arrives as Cond2.
                        LoadEmployee(intCaller, strEmpID, dtpFrom, dtpTo, , Condition2)
                        If objEmpDataSet.Tables(0).Rows.Count = 0 Then
                            df.Close()
                            df.Dispose()
                            MsgBox("Sorry... No Record Found !           ", MsgBoxStyle.Exclamation, "Record not Found")
                            Me.Close()
                        Else
                            rd = New rpt_Memo
                            Me.Cursor = Cursors.WaitCursor
                            rd.SetDataSource(objEmpDataSet.Tables("Template"))

                            Me.Text = "Memo"
                            Me.Cursor = Cursors.Default
                            rd.SetParameterValue(0, Condition3)
                            rd.SetParameterValue(1, Condition1)
                            ' The memo layout gets the formatted date strings, not Date values, as
                            ' parameters 2 and 3.
                            rd.SetParameterValue(2, Str_FromDate)
                            rd.SetParameterValue(3, Str_ToDate)
                            rd.SetParameterValue(4, Condition4)
                            crReports.ReportSource = rd
         
                        End If
                    Catch ex As Exception
                        MessageBox.Show("Error Occur !" + ex.Message.ToString(), "Report Error")
                        Me.Cursor = Cursors.Default
                    End Try
                Case 15 To 17
                    Try
                        ' Condition2 goes in as Cond2 and Condition5 as Cond5. Every skipped
                        ' position is an empty string.
                        LoadEmployee(intCaller, strEmpID, dtpFrom, dtpTo, , Condition2, , , Condition5)
                        If objEmpDataSet.Tables(0).Rows.Count = 0 Then
                            df.Close()
                            df.Dispose()
                            MsgBox("Sorry... No Record Found !", MsgBoxStyle.Exclamation, "Record not Found")
                            Me.Close()
                        Else
                            ' The continued memo layout reads the same Template table as the memo
                            ' cases, but takes no date parameters.
                            rd = New rpt_memoCont
                            Me.Cursor = Cursors.WaitCursor
                            rd.SetDataSource(objEmpDataSet.Tables("Template"))
                            Me.Text = "Memo"
                            Me.Cursor = Cursors.Default
                            rd.SetParameterValue(0, Condition3)
                            rd.SetParameterValue(1, Condition1)
                            rd.SetParameterValue(2, Condition4)
                            crReports.ReportSource = rd
       
                        End If

                    Catch ex As Exception
                        MessageBox.Show("Error Occur !" + ex.Message.ToString(), "Report Error")
                        Me.Cursor = Cursors.Default
                    End Try
                Case 18 To 20 'Continuous Late, Early, Absent Days
                    Try
                        LoadEmployee(intCaller, strEmpID, dtpFrom, dtpTo, , Condition2)
                        If objEmpDataSet.Tables(0).Rows.Count = 0 Then
                            df.Close()
                            df.Dispose()
                            MsgBox("Sorry... No Record Found !", MsgBoxStyle.Exclamation, "Record not Found")
                            Me.Close()
                        Else
                            ' Numbers 18 to 20 share one layout and the Template table. They
                            ' differ only in the report number and Condition2 passed to the query.
                            rd = New rpt_ContLate
                            Me.Cursor = Cursors.WaitCursor
                            rd.SetDataSource(objEmpDataSet.Tables("Template"))
                            Me.Text = "Continuous Report"
                            Me.Cursor = Cursors.Default
                            rd.SetParameterValue(0, Condition3)
                            rd.SetParameterValue(1, Condition1)
                            rd.SetParameterValue(2, strCompName)
                            crReports.ReportSource = rd

                        End If

                    Catch ex As Exception
                        MessageBox.Show("Error Occur !" + ex.Message.ToString(), "Report Error")
                        Me.Cursor = Cursors.Default
                    End Try
                Case 21 To 22 ' TimeLoss, OT
                    Try
                        LoadEmployee(intCaller, strEmpID, dtpFrom, dtpTo, , Condition2)
                        ' Numbers 21 and 22 share the query call and split on Condition2.
                        ' TOTAL_LOSS gives the daily time-loss layout on TimeLoss_Daily. Any other
                        ' value gives rpt_OverTime on Salary_Report, with Condition2 as parameter
                        ' 2.
                        If Condition2 = "TOTAL_LOSS" Then
                            If objEmpDataSet.Tables(0).Rows.Count = 0 Then
                                df.Close()
                                df.Dispose()
                                MsgBox("Sorry... No Record Found !", MsgBoxStyle.Exclamation, "Record not Found")
                                Me.Close()
                            Else

                                rd = New rpt_TimeLossDaily
                                Me.Cursor = Cursors.WaitCursor
                                rd.SetDataSource(objEmpDataSet.Tables("TimeLoss_Daily"))
                                Me.Text = "Report"
                                Me.Cursor = Cursors.Default
                                rd.SetParameterValue(0, Condition1)
                                rd.SetParameterValue(1, Condition3)
                                rd.SetParameterValue(2, strCompName)
                                crReports.ReportSource = rd

                            End If

                        Else
                            If objEmpDataSet.Tables(0).Rows.Count = 0 Then
                                df.Close()
                                df.Dispose()
                                MsgBox("Sorry... No Record Found !", MsgBoxStyle.Exclamation, "Record not Found")
                                Me.Close()
                            Else

                                rd = New rpt_OverTime
                                Me.Cursor = Cursors.WaitCursor
                                rd.SetDataSource(objEmpDataSet.Tables("Salary_Report"))
                                Me.Text = "Report"
                                Me.Cursor = Cursors.Default
                                rd.SetParameterValue(0, Condition1)
                                rd.SetParameterValue(1, Condition3)
                                rd.SetParameterValue(2, Condition2)
                                rd.SetParameterValue(3, strCompName)
                                crReports.ReportSource = rd

                            End If
                        End If
                    Catch ex As Exception
                        MessageBox.Show("Error Occur !" + ex.Message.ToString(), "Report Error")
                        Me.Cursor = Cursors.Default
                    End Try
                Case 23 'Performance Graph
                    Try
                        LoadEmployee(intCaller, strEmpID, dtpFrom, dtpTo, Condition1, Condition2, Condition3, Condition4)
                        ' This branch does not close df before its message. The Exit Sub still
                        ' runs the outer Finally, which closes and disposes it.
                        If objEmpDataSet.Tables(0).Rows.Count = 0 Then
                            MsgBox("Sorry... No Record Found ! ", MsgBoxStyle.Exclamation, "Record not Found")
                            Me.Close()
                            Exit Sub
                        End If
                        ' Condition5 holds three values joined by tildes. For a value of A~B~C,
                        ' the tokens A, B and C become parameters 2, 3 and 4. With fewer than
                        ' three tokens the indexing below throws, and the Catch reports it. rd is
                        ' replaced only after the split, so such a failure leaves rd unchanged.
                        Dim strTokens() As String = Condition5.Split(CChar("~"))
                        rd = New PerformanceGraph
                        Me.Cursor = Cursors.WaitCursor
                        ' The graph layout reads the DAILYPERFORMANCEGRAPH table and takes six
                        ' parameters, the company name last.
                        rd.SetDataSource(objEmpDataSet.Tables("DAILYPERFORMANCEGRAPH"))
                        Me.Text = "Graph Report"
                        Me.Cursor = Cursors.Default
                        rd.SetParameterValue(0, Condition1)
                        rd.SetParameterValue(1, Condition3)
                        rd.SetParameterValue(2, strTokens(0))
                        rd.SetParameterValue(3, strTokens(1))
                        rd.SetParameterValue(4, strTokens(2))
                        rd.SetParameterValue(5, strCompName)
                        crReports.ReportSource = rd
                    Catch ex As Exception
                        MessageBox.Show("Error Occur !" + ex.Message.ToString(), "Report Error")
                        Me.Cursor = Cursors.Default
                    End Try
                Case 24 'LeftJoin Employee Report 
                    Try
                        LoadEmployee(intCaller, m_Variable.strstaticTable, dtpFrom, dtpTo, Condition2)
                        If objEmpDataSet.Tables(0).Rows.Count = 0 Then
                            df.Close()
                            df.Dispose()
                            MsgBox("Sorry... No Record Found !           ", MsgBoxStyle.Exclamation, "Record not Found")
                            Me.Close()
                        Else
                            ' The left-join employee layout reads Emp_Info_PaySlip, as do report
                            ' numbers 26, 27 and 35.
                            rd = New rptLeftJoinEmp
                            Me.Cursor = Cursors.WaitCursor
                            rd.SetDataSource(objEmpDataSet.Tables("Emp_Info_PaySlip"))
                            Me.Text = "Employee Report"
                            Me.Cursor = Cursors.Default
                            rd.SetParameterValue(0, Condition1)
                            rd.SetParameterValue(1, Condition3)
                            rd.SetParameterValue(2, strCompName)
                            crReports.ReportSource = rd
                        End If
                    Catch ex As Exception
                        MessageBox.Show("Error Occur !" + ex.Message.ToString(), "Report Error")
                        Me.Cursor = Cursors.Default
                    End Try
                Case 25 'Daily Attendance with image
                    ' This case has no inner Try, so any error here reaches the outer Catch of
                    ' Load. A Condition2 other than the three listed builds nothing and shows no
                    ' message.
                    LoadEmployee(intCaller, m_Variable.strstaticTable, dtpFrom, dtpTo, Condition2)
                    If Condition2 = "IMAGEDATA" Or Condition2 = "ALL" Or Condition2 = "WITHOUTIMAGE" Then
                        If objEmpDataSet.Tables(0).Rows.Count = 0 Then
                            df.Close()
                            df.Dispose()
                            MsgBox("Sorry... No Record Found !           ", MsgBoxStyle.Exclamation, "Record not Found")
                            Me.Close()
                        Else
                            rd = New rpt_emp_image

                            Me.Cursor = Cursors.WaitCursor
                            rd.SetDataSource(objEmpDataSet.Tables("Present_Absent"))
                            Me.Text = "Employee Report"
                            Me.Cursor = Cursors.Default
                            ' The image layout receives Condition2 as parameter 2, so all three
                            ' image modes share this one layout.
                            rd.SetParameterValue(0, Condition3)
                            rd.SetParameterValue(1, Condition1)
                            rd.SetParameterValue(2, Condition2)
                            rd.SetParameterValue(3, strCompName)
                            crReports.ReportSource = rd

                        End If
                    End If

                Case 26 'cont Employee working left
                    Try
                        LoadEmployee(intCaller, m_Variable.strstaticTable, dtpFrom, dtpTo, Condition2)
                        If objEmpDataSet.Tables(0).Rows.Count = 0 Then
                            df.Close()
                            df.Dispose()
                            MsgBox("Sorry... No Record Found !           ", MsgBoxStyle.Exclamation, "Record not Found")
                            Me.Close()
                        Else
                       
                            ' Reports 26 and 27 read the same table and both pass Condition3 and
                            ' the company name. Report 26 puts Condition1 first, while 27 puts
                            ' Condition2 there.
                            rd = New rpt_Emp_Working_Left
                            Me.Cursor = Cursors.WaitCursor
                            rd.SetDataSource(objEmpDataSet.Tables("Emp_Info_PaySlip"))
                            Me.Text = " Employees Report"
                            Me.Cursor = Cursors.Default
                            rd.SetParameterValue(0, Condition1)
                            rd.SetParameterValue(1, Condition3)
                            rd.SetParameterValue(2, strCompName)
                            crReports.ReportSource = rd
                        End If
                    Catch ex As Exception
                        MessageBox.Show("Error Occur !" + ex.Message.ToString(), "Report Error")
                        Me.Cursor = Cursors.Default
                    End Try
                Case 27
                    Try
                        LoadEmployee(intCaller, m_Variable.strstaticTable, dtpFrom, dtpTo, Condition2)
                        If objEmpDataSet.Tables(0).Rows.Count = 0 Then
                            df.Close()
                            df.Dispose()
                            MsgBox("Sorry... No Record Found !           ", MsgBoxStyle.Exclamation, "Record not Found")
                            Me.Close()
                        Else
                      
                            rd = New rpt_Count_Employee
                            Me.Cursor = Cursors.WaitCursor
                            rd.SetDataSource(objEmpDataSet.Tables("Emp_Info_PaySlip"))
                            Me.Text = "Employees Report"
                            Me.Cursor = Cursors.Default
                            rd.SetParameterValue(0, Condition2)
                            rd.SetParameterValue(1, Condition3)
                            rd.SetParameterValue(2, strCompName)
                            crReports.ReportSource = rd

                        End If
                    Catch ex As Exception
                        MessageBox.Show("Error Occur !" + ex.Message.ToString(), "Report Error")
                        Me.Cursor = Cursors.Default
                    End Try
                Case 35
                    Try
                        ' Report 35 sends Condition3 to the query. btnExport_Click later uses the
                        ' same Condition3 to choose how to export.
                        LoadEmployee(intCaller, strEmpID, dtpFrom, dtpTo, Condition3)
                        If objEmpDataSet.Tables(0).Rows.Count = 0 Then
                            df.Close()
                            df.Dispose()
                            MsgBox("Sorry... No Record Found !           ", MsgBoxStyle.Exclamation, "Record not Found")
                            Me.Close()
                        Else

                            rd = New rptSchedulerReport
                            Me.Cursor = Cursors.WaitCursor
                            rd.SetDataSource(objEmpDataSet.Tables("Emp_Info_PaySlip"))
                            Me.Text = "Employees Report"
                            Me.Cursor = Cursors.Default
                            rd.SetParameterValue(0, Condition1)
                            rd.SetParameterValue(1, Condition3)
                            crReports.ReportSource = rd

                        End If
                    Catch ex As Exception
                        MessageBox.Show("Error Occur !" + ex.Message.ToString(), "Report Error")
                        Me.Cursor = Cursors.Default
                    End Try
                Case 36 'Device report
                    Try
                        LoadEmployee(intCaller, strEmpID, dtpFrom, dtpTo, , Condition2)
                        If objEmpDataSet.Tables(0).Rows.Count = 0 Then
                            df.Close()
                            df.Dispose()
                            MsgBox("Sorry... No Record Found !   ", MsgBoxStyle.Exclamation, "Record not Found")
                            Me.Close()
                        Else

                            ' Only Dev_1 and Dev_2 build a report. Any other Condition2 that still
                            ' returns rows leaves the viewer empty.
                            If Condition2 = "Dev_1" Or Condition2 = "Dev_2" Then
                                rd = New rpt_device
                                Me.Cursor = Cursors.WaitCursor
                                rd.SetDataSource(objEmpDataSet.Tables("Daily_Attendance"))
                                Me.Text = "Device Report"
                                Me.Cursor = Cursors.Default
                                rd.SetParameterValue(0, Condition1)
                                rd.SetParameterValue(1, Condition3)
                                crReports.ReportSource = rd
                            End If
    
                        End If
                    Catch ex As Exception
                        ' From this case on, errors go to ShowErrorMessage rather than to a
                        ' message box.
                        ShowErrorMessage(ex)
                    End Try
                Case 37 'Student Report
                    Try
                        LoadEmployee(intCaller, strEmpID, dtpFrom, dtpTo, Condition1, Condition2, , Condition4)
                        If objEmpDataSet.Tables(0).Rows.Count = 0 Then
                            df.Close()
                            df.Dispose()
                            MsgBox("Sorry... No Record Found !   ", MsgBoxStyle.Exclamation, "Record not Found")
                            Me.Close()
                        Else
                            ' Condition2 picks the student layout. For STUDENTWISE_ATT, Condition4
                            ' then chooses summary, details, or a status layout that also receives
                            ' Condition4 as a parameter. A Condition2 not listed builds nothing.
                            If Condition2 = "STUDENT_WISEATT_PER" Then 'Student Wise Att %
                                rd = New rpt_studentAtt_per
                                Me.Cursor = Cursors.WaitCursor
                                rd.SetDataSource(objEmpDataSet.Tables("dt_stu_attper"))
                                Me.Text = "Student Report"
                                Me.Cursor = Cursors.Default
                                rd.SetParameterValue(0, Condition3)
                                ' Parameter 1 of this layout is always the fixed text S.
                                rd.SetParameterValue(1, "S")
                                crReports.ReportSource = rd
                            ElseIf Condition2 = "STUDENTWISE_ATT" Then
                                If Condition4 = "SUMMARY" Then
                                    rd = New rpt_StuWise_DailyAtt
                                    Me.Cursor = Cursors.WaitCursor
                                    rd.SetDataSource(objEmpDataSet.Tables("Dt_Stu_Attendance"))
                                    Me.Text = "Student Report"
                                    Me.Cursor = Cursors.Default
                                    rd.SetParameterValue(0, Condition3)
                                    crReports.ReportSource = rd
                                ElseIf Condition4 = "DETAILS" Then
                                    rd = New Stu_DailyAttendance
                                    Me.Cursor = Cursors.WaitCursor
                                    rd.SetDataSource(objEmpDataSet.Tables("Dt_Stu_Attendance"))
                                    Me.Text = "Student Report"
                                    Me.Cursor = Cursors.Default
                                    rd.SetParameterValue(0, Condition3)
                                    crReports.ReportSource = rd
                                Else
                                    rd = New rpt_Stu_att_status
                                    Me.Cursor = Cursors.WaitCursor
                                    rd.SetDataSource(objEmpDataSet.Tables("Dt_Stu_Attendance"))
                                    Me.Text = "Student Report"
                                    Me.Cursor = Cursors.Default
                                    rd.SetParameterValue(0, Condition3)
                                    rd.SetParameterValue(1, Condition4)
                                    crReports.ReportSource = rd
                                End If
                            ElseIf Condition2 = "PUNCH_DETAILS" Then
                                rd = New rpt_studentPunch
                                Me.Cursor = Cursors.WaitCursor
                                rd.SetDataSource(objEmpDataSet.Tables("Dt_studentPunch"))
                                Me.Text = "Student Report"
                                Me.Cursor = Cursors.Default
                                rd.SetParameterValue(0, Condition3)
                                crReports.ReportSource = rd
                            End If
                        End If
                    Catch ex As Exception
                        ShowErrorMessage(ex)
                    End Try
                Case 38 'Batch Report
                    Try
                        LoadEmployee(intCaller, strEmpID, dtpFrom, dtpTo, , Condition2)
                        If objEmpDataSet.Tables(0).Rows.Count = 0 Then
                            df.Close()
                            df.Dispose()
                            MsgBox("Sorry... No Record Found !   ", MsgBoxStyle.Exclamation, "Record not Found")
                            Me.Close()
                        Else
                            ' All six batch modes share one layout and reach it through parameter
                            ' 1. Any other mode that returns rows leaves the viewer empty.
                            If Condition2 = "BATCH_WISE_SUB" Or Condition2 = "SUB_WISE_BATCH" Or Condition2 = "BATCH_WISE_CLASS" Or Condition2 = "CLASS_WISE_BATCH" Or Condition2 = "BATCH_WISE_STU" Or Condition2 = "STU_WISE_BATCH" Then
                                rd = New rpt_Batch_Report
                                Me.Cursor = Cursors.WaitCursor
                                rd.SetDataSource(objEmpDataSet.Tables("Dt_Batch_Report"))
                                Me.Text = "Batch Report"
                                Me.Cursor = Cursors.Default
                                rd.SetParameterValue(0, Condition3)
                                rd.SetParameterValue(1, Condition2)
                                crReports.ReportSource = rd
                            End If
                        End If
                    Catch ex As Exception
                        ShowErrorMessage(ex)
                    End Try
                Case 39 'Student Information Report
                    Try
                        ' Condition3 is sent as Cond2 here. The student information layout reads
                        ' the same Dt_Batch_Report table name as the batch report.
                        LoadEmployee(intCaller, m_Variable.strstaticTable, dtpFrom, dtpTo, , Condition3)
                        If objEmpDataSet.Tables(0).Rows.Count = 0 Then
                            df.Close()
                            df.Dispose()
                            MsgBox("Sorry... No Record Found !   ", MsgBoxStyle.Exclamation, "Record not Found")
                            Me.Close()

                        Else

                            rd = New rpt_Student_Info
                            Me.Cursor = Cursors.WaitCursor
                            rd.SetDataSource(objEmpDataSet.Tables("Dt_Batch_Report"))
                            Me.Text = "Student Information Report"
                            Me.Cursor = Cursors.Default
                            rd.SetParameterValue(0, Condition2)
                            rd.SetParameterValue(1, strCompName)
                            crReports.ReportSource = rd
                
                        End If
                    Catch ex As Exception
                        ShowErrorMessage(ex)
                    End Try
            End Select
        Catch ex As Exception
            ' The outer Catch sees only errors not caught inside a case, such as those from case
            ' 25 or from creating df. The Finally below runs after it, as on every path.
            MessageBox.Show("Error Occur !" + ex.Message.ToString(), "Report Error")
            df.Close()
            df.Dispose()
        Finally
            ' Runs on every exit from Load, including the Exit Sub in case 23 and after a
            ' no-record Close, so df is closed before Load returns.
            df.Close()
            df.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Leaves the report number at 0, which no case in Load matches, so a form created this way
    ''' shows no report.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Stores every argument in a field before InitializeComponent, so all of them are set before
    ''' the Load event can run. An omitted date_To is the default Date value. strDbtype defaults to
    ''' SQL and is passed both to the data-layer constructor and to the query. Dt_CompLogo is kept
    ''' in Dt_Image.
    ''' </summary>
    Public Sub New(ByVal caller As Integer, ByVal strEmployeeID As String, ByVal date_From As Date, Optional ByVal date_To As Date = Nothing, Optional ByVal CompNm As String = "", Optional ByVal CmpAddress As String = "", Optional ByVal Cond1 As String = "", Optional ByVal Cond2 As String = "", Optional ByVal Cond3 As String = "", Optional ByVal Cond4 As String = "", Optional ByVal Cond5 As String = "", Optional ByVal Dt_CompLogo As Data.DataTable = Nothing, Optional ByVal Cond6 As String = "", Optional ByVal strDbtype As String = "SQL")
        Try
            intCaller = caller
            strEmpID = strEmployeeID
            dtpFrom = date_From
            dtpTo = date_To
            Condition1 = Cond1
            Condition2 = Cond2
            Condition3 = Cond3
            Condition4 = Cond4
            Condition5 = Cond5
            Condition6 = Cond6
            strCompName = CompNm
            strCompAddress = CmpAddress
            Dt_Image = Dt_CompLogo
            strDatabaseType = strDbtype
            InitializeComponent()

        Catch ex As Exception
            ' A failure here is only shown in a message; the constructor still finishes and the
            ' form is still returned to the caller.
            MessageBox.Show("Error Occur !" + ex.Message.ToString, "Call Report Viewer   ")
        End Try
    End Sub
    'Summary
    Private Sub btn_Summary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Summary.Click

        Try
            ' The old document is kept until the viewer points at the new one, and only then is it
            ' closed and disposed. The viewer therefore never holds a closed document.
            Dim rdOld As ReportDocument = rd
            ' Setting Condition4 back to FORM12_SUMMARY makes btnExport_Click use the viewer's
            ' export again after a switch from the detail layout.
            Condition4 = "FORM12_SUMMARY"
            rd = New rpt_Form_Summary12
            Me.Cursor = Cursors.WaitCursor
            ' Same table, parameters and order as the FORM12 branch in Load, so the summary looks
            ' the same whether it is shown first or swapped back in.
            rd.SetDataSource(objEmpDataSet.Tables("Emp_Info_Payslip"))
            Me.Text = "Monthly Attendance Report"
            Me.Cursor = Cursors.Default
            rd.SetParameterValue(0, Condition1)
            rd.SetParameterValue(1, Condition2)
            rd.SetParameterValue(2, Condition3)
            rd.SetParameterValue(3, strCompName)
            crReports.ReportSource = rd
            If rdOld IsNot Nothing Then
                rdOld.Close()
                rdOld.Dispose()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
     
    End Sub
    'Detail
    Private Sub btn_detail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_detail.Click

        Try
            Dim rdOld As ReportDocument = rd
            ' FORM12_DTL is not in btnExport_Click's list for report 6, so exporting the detail
            ' layout goes through Export_Custom.
            Condition4 = "FORM12_DTL"
            rd = New rpt_Form_Detail12
            Me.Cursor = Cursors.WaitCursor
            ' The detail layout reads Salary_Report and the summary reads Emp_Info_Payslip. Both
            ' tables come from the dataset loaded once for FORM12.
            rd.SetDataSource(objEmpDataSet.Tables("Salary_Report"))
            Me.Text = "Monthly Attendance Report"
            Me.Cursor = Cursors.Default
            rd.SetParameterValue(0, Condition1)
            rd.SetParameterValue(1, Condition2)
            rd.SetParameterValue(2, Condition3)
            rd.SetParameterValue(3, strCompName)
            crReports.ReportSource = rd
            If rdOld IsNot Nothing Then
                rdOld.Close()
                rdOld.Dispose()
            End If
  
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
   
    End Sub

    Private Sub btnExport_Click(sender As System.Object, e As System.EventArgs) Handles btnExport.Click
        Try
            ' The export route depends on the report number and mode. Listed combinations use the
            ' viewer's export dialog. Others use Export_Custom, which writes rd to a file chosen
            ' in a save dialog. A combination matched by no branch does nothing.
            Select Case intCaller

                ' These numbers always use the viewer's export, whatever mode was chosen.
                Case 1, 3, 4, 11, 18, 19, 20, 21, 22, 23, 24, 25, 27, 36, 37, 38 'Recordwise-Daily Attendance CardWise

                    crReports.ExportReport()

                Case 2 'Biometricdevice

                    ' MATRIX and GRPBYDATE go to Export_Custom. A Condition4 found in neither list
                    ' exports nothing.
                    If Condition4 = "GRPDETAIL" Or Condition4 = "PUNCH_IMAGE" Or Condition4 = "GRPSUMMARY" Or Condition4 = "RAW_PUNCH" Or Condition4 = "DEVICE_PUNCH" Or Condition4 = "IN_OUT" Or Condition4 = "GOLDEN" Then
                        crReports.ExportReport()

                    ElseIf Condition4 = "MATRIX" Or Condition4 = "GRPBYDATE" Then
                
                        Export_Custom()
                    End If

                Case 6 ' Monthly Attendance
                    ' The listed monthly modes, and the FORM12 summary marked in Condition4, use
                    ' the viewer's export. Every other monthly mode goes to Export_Custom,
                    ' including FORM12 detail and all the rpt_MonthlyAttendance modes except ITI.
                    If Condition2 = "E" Or Condition2 = "D" Or Condition2 = "SHIFTWISEATT" Or _
                    Condition2 = "EARLY_DEP_SUMM" Or Condition2 = "TOTAL_LOSS" Or Condition2 = "LATE_OVERSTAY" Or Condition2 = "EARLY_ARR_SUMM" Or _
                     Condition2 = "EARLY_DEP_SUMM" Or Condition2 = "OVERTIME_SUMM" Or Condition4 = "FORM12_SUMMARY" _
                     Or Condition2 = "SUNSHINE" Or Condition2 = "SUNSHINE_E" Or Condition2 = "SUNSHINE_L" Or Condition2 = "ITI" _
                     Or Condition2 = "OBLATOR" Then
                        crReports.ExportReport()
                    Else
                        Export_Custom()
                    End If
                Case 5 'Salary Report
                    ' Salary SUMMARY uses the viewer's export. The two matrix modes and PAID_DTL
                    ' use Export_Custom. Any other mode exports nothing.
                    If Condition2 = "SUMMARY" Then
                        crReports.ExportReport()
                    ElseIf Condition2 = "PAIDMATRIX" Or Condition2 = "RATEMATRIX" Or Condition2 = "PAID_DTL" Then
                        Export_Custom()
                    End If
                Case 8, 9 'Leave Report
                    ' Leave reports 8 and 9 share one list. The five detail-type modes use the
                    ' viewer, the two matrix modes use Export_Custom, and any other mode exports
                    ' nothing.
                    If Condition2 = "PREVIOUSTAKEN" Or Condition2 = "DETAIL" Or Condition2 = "LEAVECARD" Or Condition2 = "LEAVEREGISTER" Or Condition2 = "OD_DETAIL" Then
                        crReports.ExportReport()

                    ElseIf Condition2 = "YEARLYMATRIX" Or Condition2 = "MATRIX" Then
                        Export_Custom()

                    End If
                ' These numbers always go through Export_Custom.
                Case 7, 10, 12 To 17, 26, 39
                    Export_Custom()
                Case 35
                    ' Report 35 chooses its route from Condition3, the same value Load sent to its
                    ' query.
                    If Condition3 = "LATE_ARR" Or Condition3 = "HALFDAY_ARR" Then
                        crReports.ExportReport()
                    ElseIf Condition3 = "LT_CNT_WK" Then
                        Export_Custom()
                    End If
                Case Else
                    ' Report numbers without an export route leave without doing anything.
                    Exit Sub
            End Select
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Asks for a file name and format, then sets rd's export options through ExportCrystolReport.
    ''' rd.Export then writes the whole report, not only the page on screen. rd must be set: when
    ''' Load built no report, the failure in ExportCrystolReport is rethrown and reported by the
    ''' Catch here.
    ''' </summary>
    Private Sub Export_Custom()
        Try
            'Open File Dialog box           
            Dim objDestOpt As New DiskFileDestinationOptions
            Dim crExportOptions As ExportOptions
            Dim crformatTypeExcel As New ExcelFormatOptions
            crformatTypeExcel = New ExcelFormatOptions
            Dim crTextFlags As Windows.Forms.TextFormatFlags
            Dim crformatTypePDF As New PdfRtfWordFormatOptions
            Dim crformatTypeWord As New PdfRtfWordFormatOptions
            Dim crformatTypeHTML As New HTMLFormatOptions
            ' crExportOptions is a separate ExportOptions object. It only carries the chosen
            ' format type into ExportCrystolReport, which copies that type onto rd's own options.
            crExportOptions = New ExportOptions
            Dim saveFileDialog1 As New SaveFileDialog
            Dim FilePath As String = ""
            ' RestoreDirectory puts the process's current directory back after the dialog closes.
            saveFileDialog1.InitialDirectory = "c:\"
            saveFileDialog1.Filter = "Excel files (*.xls)|*.xls|PDF files (*.pdf)|*.pdf|Window Word files (*.doc)|*.doc|Comma Separated Value files (*.csv)|*.csv|Text files (*.txt)|*.txt"
            saveFileDialog1.FilterIndex = 1
            saveFileDialog1.RestoreDirectory = True
            saveFileDialog1.Title = "Export Report"
            ' Cancel returns before any export setting on rd is changed.
            If saveFileDialog1.ShowDialog() = DialogResult.Cancel Then
                Exit Sub
            End If
            ' The file name is taken as chosen. Whether the file gets the extension of the
            ' selected filter is left to the dialog's own default behaviour.
            FilePath = saveFileDialog1.FileName
            ' FilterIndex counts the Filter entries from 1, so the mapping 1 Excel, 2 PDF, 3 Word, 4 CSV,
            ' 5 Text must change if the Filter entries are reordered.
            If saveFileDialog1.FilterIndex = 1 Then
                crExportOptions.ExportFormatType = ExportFormatType.Excel
                ExportCrystolReport(FilePath, crformatTypeExcel, crExportOptions)
            ElseIf saveFileDialog1.FilterIndex = 2 Then
                crExportOptions.ExportFormatType = ExportFormatType.PortableDocFormat
                ExportCrystolReport(FilePath, crformatTypePDF, crExportOptions)
            ElseIf saveFileDialog1.FilterIndex = 3 Then
                crExportOptions.ExportFormatType = ExportFormatType.WordForWindows
                ExportCrystolReport(FilePath, crformatTypeWord, crExportOptions)
            ElseIf saveFileDialog1.FilterIndex = 4 Then
                crExportOptions.ExportFormatType = ExportFormatType.CharacterSeparatedValues
                ' CSV and text each get a new format options object created inline, while the
                ' first three formats use the objects prepared above.
                ExportCrystolReport(FilePath, New CharacterSeparatedValuesFormatOptions, crExportOptions)
            ElseIf saveFileDialog1.FilterIndex = 5 Then
                crExportOptions.ExportFormatType = ExportFormatType.Text
                ExportCrystolReport(FilePath, New TextFormatOptions, crExportOptions)
            End If
            ' FilterIndex can only be 1 to 5 with this filter, so one branch above has always set
            ' rd's destination and format by this point. Export then writes the file.
            rd.Export()
            'open File
            If MessageBox.Show("Do You Wish To Open File Now ?", "Record Exported Successfully !!", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' Process.Start with a file path opens the file in the program the system
                ' associates with its extension.
                System.Diagnostics.Process.Start(FilePath)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    
    ''' <summary>
    ''' Copies the chosen path, format type and format options onto rd.ExportOptions, which
    ''' rd.Export reads in Export_Custom. Nothing is written to disk here. Only the ExportFormatType
    ''' of crExportType is used.
    ''' </summary>
    Private Sub ExportCrystolReport(ByVal Path As String, ByVal Format As ExportFormatOptions, ByVal crExportType As ExportOptions)
        Dim objDestOpt As DiskFileDestinationOptions
        Dim crExportOptions As ExportOptions
        Try
            objDestOpt = New DiskFileDestinationOptions
            objDestOpt.DiskFileName = Path
            ' The options object used is rd's own, so the settings apply to rd and not to the
            ' viewer's export dialog.
            crExportOptions = rd.ExportOptions
            With crExportOptions
                ' The destination is always a disk file, named by Path through
                ' DiskFileDestinationOptions.
                .ExportDestinationType = ExportDestinationType.DiskFile
                .ExportFormatType = crExportType.ExportFormatType
                .DestinationOptions = objDestOpt
                ' The format options object must match the format type set above. Excel options
                ' paired with a PDF type, for example, would not describe the export.
                .FormatOptions = Format
            End With
        Catch ex As Exception
            ' The error is passed on to Export_Custom, whose Catch shows it, so rd.Export is
            ' not called.
            Throw
        End Try

    End Sub

End Class
