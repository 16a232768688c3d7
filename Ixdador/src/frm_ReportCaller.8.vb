' Drives the report-choosing form: ReportKinds gives each mode's "Title|KIND" list from
' strCallType, Show_ReportButtons labels the radio buttons from it, and Checked_ReportKind maps
' the checked button back to its kind. Report_Period then sets dt_Startval and dt_Endval and
' builds the heading. Other handlers keep a comma-separated list of print fields, bound the date
' pickers, clear the search boxes, and commit and sort edits in the employee grid. The blnLoad and
' blnCheckAll flags are shared and make handlers return early during loading or bulk checking.
Imports BCLEFM.TORMENEXDevice
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Imports System.Drawing.Printing
Imports System.Net.Mail

Partial Public Class frm_ReportCaller
    Inherits System.Windows.Forms.Form

#Region "Variable Defination"
#End Region

#Region "User Defined Functions"
    ''' <summary>The report buttons in their order on the form: 1 to 10 in the first box, 11 to 14 in the second.</summary>
    Private Function ReportButtons() As RadioButton()
        ' The order matters: index i of this array pairs with entry i of ReportKinds, and
        ' Checked_ReportKind relies on that pairing.
        Return New RadioButton() {RadioButton1, RadioButton2, RadioButton3, RadioButton4, RadioButton5, RadioButton6, RadioButton7,
                                  RadioButton8, RadioButton9, RadioButton10, RadioButton11, RadioButton12, RadioButton13, RadioButton14}
    End Function

    ''' <summary>
    ''' Title and kind ("Title|KIND") of each report button in daily, monthly and leave mode; the kind
    ''' is the report's condition that frmReportsViewer and GetReport_DataSet read. Daily buttons 1 to 8
    ''' are daily attendance (caller 3), 9 and 10 present and absent (caller 1), 11 to 14 punch reports
    ''' (caller 2), as their CheckedChanged handlers set.
    ''' </summary>
    Private Function ReportKinds() As String()
        ' Any value other than DAILY or MONTHLY, in any letter case, gets the leave list.
        Select Case strCallType.ToUpper
            Case "DAILY"
                ' The daily and monthly lists have 14 entries each, so every button is used.
                Return New String() {"Daily Attendance|DETAIL", "Card Wise Attendance|CARDWISE", "Half Day|HALFDAY", "Late Arrival|LATE_ARR",
                    "Early Departure|EARLY_DEP", "Over Time|OVERTIME", "Missed Punch|MISSED_PUNCH", "Time Loss|TOTAL_LOSS", "Present|PRESENT", "Absent|ABSENT",
                    "Punch Summary|GRPSUMMARY", "Punch Detail|GRPDETAIL", "Punch Matrix|MATRIX", "Punch with Image|PUNCH_IMAGE"}
            Case "MONTHLY"
                Return New String() {"Monthly Summary|SUMMARY", "Monthly Detail|DETAIL", "Muster Roll|MROLL", "Performance Register|PR", "Early Arrival|EARLY_ARR",
                    "Late Arrival|LATE_ARR", "Early Departure|EARLY_DEP", "Over Time|OVERTIME", "Absent|ABSENT", "Attendance Percentage|E",
                    "Late and Over Stay|LATE_OVERSTAY", "Over Time Summary|OVERTIME_SUMM", "Early Departure Summary|EARLY_DEP_SUMM", "Form 12|FORM12"}
            Case Else
                ' There are only 6 leave entries, so buttons 7 to 14 are hidden in leave mode.
                Return New String() {"Leave Card|LEAVECARD", "Leave Detail|DETAIL", "Previous Leave Taken|PREVIOUSTAKEN", "Leave Matrix|MATRIX",
                    "Yearly Leave Matrix|YEARLYMATRIX", "Leave Register|LEAVEREGISTER"}
        End Select
    End Function

    ''' <summary>Names and shows the report buttons of daily, monthly or leave mode and checks the first.</summary>
    Private Sub Show_ReportButtons()
        Dim arrKinds() As String = ReportKinds()
        Dim arrButtons() As RadioButton = ReportButtons()
        For intRow = 0 To arrButtons.Length - 1
            ' For example, in leave mode the length is 6, so indexes 0 to 5 are shown and renamed,
            ' and indexes 6 to 13 are hidden and keep their old text.
            arrButtons(intRow).Visible = intRow < arrKinds.Length
            If intRow < arrKinds.Length Then arrButtons(intRow).Text = arrKinds(intRow).Split("|"c)(0)
        Next
        Rectangle_1.Visible = True
        Lbl_Rect1.Visible = True
        Line_Rect1.Visible = True
        ' The second box appears only when there are more than 10 kinds: 14 in daily or monthly
        ' mode shows it, 6 in leave mode hides it.
        Rectangle_2.Visible = arrKinds.Length > 10
        Lbl_Rect2.Visible = arrKinds.Length > 10
        Line_Rect2.Visible = arrKinds.Length > 10
        ' Daily mode keeps the designer's box labels and filter choice.
        If strCallType.ToUpper = "MONTHLY" Then
            Lbl_Rect1.Text = "Monthly Attendance"
            Lbl_Rect2.Text = "Summary Report"
            ddl_FilterBy.SelectedIndex = 2
        ElseIf strCallType.ToUpper = "LEAVE" Then
            Lbl_Rect1.Text = "Leave Report"
            ddl_FilterBy.SelectedIndex = 1
            ' In leave mode the machine number label and dropdown are reused to pick a leave type.
            Lbl_MachineNo.Text = "Leave Type"
            Lbl_MachineNo.Visible = True
            ddl_MachineNo.Visible = True
        End If
        ' This leaves a report selected after the buttons are set up.
        RadioButton1.Checked = True
    End Sub

    ''' <summary>The kind of the checked report button (see ReportKinds); strTitle gets its title.</summary>
    Private Function Checked_ReportKind(ByRef strTitle As String) As String
        Dim arrKinds() As String = ReportKinds()
        Dim arrButtons() As RadioButton = ReportButtons()
        ' The loop stops at the mode's kind count, so a checked but hidden button beyond that
        ' count is ignored.
        For intRow = 0 To arrKinds.Length - 1
            If arrButtons(intRow).Checked Then
                strTitle = arrKinds(intRow).Split("|"c)(0)
                ' Index 1 of the split is the kind after the "|".
                Return arrKinds(intRow).Split("|"c)(1)
            End If
        Next
        ' Returns an empty kind when no shown button is checked; strTitle is then left unchanged.
        Return ""
    End Function

    ''' <summary>
    ''' Sets dt_Startval and dt_Endval from the filter (the From day, the period, or the month of the
    ''' From date) and returns the report's heading: strTitle, then the day, period or month.
    ''' </summary>
    Private Function Report_Period(ByVal strTitle As String) As String
        ' Any filter text other than DATE WISE or PERIOD WISE falls through to the monthly range
        ' below.
        If ddl_FilterBy.Text.Trim.ToUpper = "DATE WISE" Then
            dt_Startval = dtp_From.Value.Date
            dt_Endval = dtp_From.Value.Date
            ' Chr(13) breaks the heading so the title and the date line print on separate lines.
            Return strTitle & Chr(13) & "On Dated  : " & dtp_From.Text.Trim
        ElseIf ddl_FilterBy.Text.Trim.ToUpper = "PERIOD WISE" Then
            dt_Startval = dtp_From.Value.Date
            dt_Endval = dtp_Till.Value.Date
            Return strTitle & Chr(13) & "For Period   : " & dtp_From.Text.Trim & " To " & dtp_Till.Text.Trim
        End If
        ' The start is the first day of the From date's month; for example, a From date on the
        ' 17th gives the 1st of that month and year. The end comes from Custom_Date.
        dt_Startval = New DateTime(dtp_From.Value.Year, dtp_From.Value.Month, 1)
        dt_Endval = Custom_Date(dt_Startval, "M", "F")
        ' "MMMM/yyyy" gives the full month name, a slash and the four-digit year.
        Return strTitle & Chr(13) & "For the Month of  : " & dtp_From.Value.ToString("MMMM/yyyy")
    End Function

    ''' <summary>
    ''' Keeps txt_DispFields as a comma-separated list of print fields, in the order they were
    ''' ticked in the current row of dgv_PrintOption. A chk value of 1 appends the field and any
    ''' other value removes it. The working values go into the shared fields strFld, intRow and
    ''' intRec.
    ''' </summary>
    Private Sub Fill_TextBox_PrintSeq()
        Try
            strFld = String.Empty
            intRow = dgv_PrintOption.CurrentCell.RowIndex
            ' DBNull counts as unticked (0) and as an empty field name.
            intRec = CInt(IIf(IsDBNull(dgv_PrintOption.Item("chk", intRow).Value), 0, dgv_PrintOption.Item("chk", intRow).Value))
            strFld = CStr(IIf(IsDBNull(dgv_PrintOption.Item("field_name", intRow).Value), "", dgv_PrintOption.Item("field_name", intRow).Value))
            If intRec = 1 Then
                If txt_DispFields.Text.Trim.Length = 0 Then
                    txt_DispFields.Text = strFld
                Else
                    ' This only stops a repeat when the field is already the last one in the list.
                    If Not txt_DispFields.Text.EndsWith(strFld) Then txt_DispFields.Text = txt_DispFields.Text & ", " & strFld
                End If
            Else
                If txt_DispFields.Text.Trim.Length = 0 Then
                    txt_DispFields.Text = txt_DispFields.Text.Replace(strFld, "")
                ElseIf strFld.ToUpper = "BRANCH" And txt_DispFields.Text.EndsWith(strFld) Then
                    ' ", " plus "Branch" is 8 characters, so this cuts the trailing entry: "Name,
                    ' Branch" (length 12) becomes Remove(4, 8), which gives "Name".
                    txt_DispFields.Text = txt_DispFields.Text.Remove(txt_DispFields.Text.Trim.Length - 8, 8)
                Else
                    If txt_DispFields.Text.EndsWith(strFld) Then
                        ' Removes a trailing field together with its separator; for example,
                        ' unticking Dept turns "Name, Dept" into "Name".
                        txt_DispFields.Text = txt_DispFields.Text.Replace(", " & strFld, "")
                    Else
                        ' Removes a middle field; for example, "Name, Dept, Grade" becomes "Name,
                        ' Grade".
                        txt_DispFields.Text = txt_DispFields.Text.Replace(", " & strFld & ", ", ", ")
                    End If
                End If
            End If
            ' On Oracle only, the running text length is shown in Lbl_DateTill.
            If strDbType = "ORACLE" Then Lbl_DateTill.Text = "Textlength = " & txt_DispFields.Text.Length
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Limits both date pickers to the earliest and latest dates returned for this caller, and
    ''' keeps those dates in Min_Date and Max_Date. The Using block disposes the device object
    ''' afterwards.
    ''' </summary>
    Private Sub FillDate(ByVal caller As Integer)
        Using c As New BCLEFM.TORMENEXDevice(G_ConString, caller, "SQL")
            Min_Date = c.GetMax_MinDate(caller, "MIN", "SQL")
            Max_Date = c.GetMax_MinDate(caller, "MAX", "SQL")
            dtp_From.MinDate = Min_Date.Date
            dtp_From.MaxDate = Max_Date.Date
            dtp_Till.MinDate = Min_Date.Date
            dtp_Till.MaxDate = Max_Date.Date
        End Using
    End Sub
#End Region

#Region " Reset Textbox_Controls"
    ''' <summary>
    ''' Each clear button only empties its own search box.
    ''' </summary>
    Private Sub btn_ClearComp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearComp.Click
        txt_SearchComp.Text = String.Empty
    End Sub

    Private Sub btn_ClearBranch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearBranch.Click
        txt_SearchBranch.Text = String.Empty
    End Sub

    Private Sub btn_ClarDept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClarDept.Click
        txt_SearchDept.Text = String.Empty
    End Sub

    Private Sub btn_ClearDesig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearDesig.Click
        txt_SearchDesig.Text = String.Empty
    End Sub

    Private Sub btn_ClearGrade_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearGrade.Click
        txt_SearchGrade.Text = String.Empty
    End Sub

    Private Sub btn_ClearShiftGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearShiftGroup.Click
        txt_SearchShiftGroup.Text = String.Empty
    End Sub

    Private Sub btn_ClearShift_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearShift.Click
        txt_SearchShift.Text = String.Empty
    End Sub
#End Region

#Region "Filter dgv_EmpList"
    Private Sub ddl_Branch_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ddl_Branch.SelectedIndexChanged
        Try
            ' Skips refiltering while blnLoad is set during loading.
            If blnLoad = True Then Exit Sub
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region "DGV EMpList RelatedCode"
    Private Sub dgv_EmpList_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dgv_EmpList.CurrentCellDirtyStateChanged
        Try
            ' Committing at once turns a checkbox click into a cell value now, rather than when
            ' the cell loses focus. During a bulk check-all, blnCheckAll skips this.
            If blnLoad Or blnCheckAll = True Then Exit Sub
            If TypeOf (dgv_EmpList.CurrentCell) Is DataGridViewCheckBoxCell Then dgv_EmpList.CommitEdit(DataGridViewDataErrorContexts.Commit)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpList_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgv_EmpList.CellValueChanged
        Try
            If blnLoad Or blnCheckAll = True Then Exit Sub
            ' Repeats the commit for checkbox cells whenever their value changes, under the same
            ' load and check-all guards.
            If TypeOf (dgv_EmpList.CurrentCell) Is DataGridViewCheckBoxCell Then dgv_EmpList.CommitEdit(DataGridViewDataErrorContexts.Commit)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region "DGV EMpList Sorting"
    Private Sub dgv_EmpList_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles dgv_EmpList.ColumnHeaderMouseClick
        Try
            ' Only the header of column 1 sorts, and it always sorts by row_num. blnSort
            ' alternates: when False it sorts descending and sets True, and the next click sorts
            ' ascending.
            If e.ColumnIndex = 1 Then
                If blnSort = True Then
                    dgv_EmpList.Sort(dgv_EmpList.Columns("row_num"), System.ComponentModel.ListSortDirection.Ascending)
                    blnSort = False
                Else
                    dgv_EmpList.Sort(dgv_EmpList.Columns("row_num"), System.ComponentModel.ListSortDirection.Descending)
                    blnSort = True
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

End Class
