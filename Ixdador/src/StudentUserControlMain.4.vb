' Lists master records in DgvMain and opens the matching entry dialog for a new, modified or
' viewed record, with the behaviour chosen by the upper-cased tag in strFrmTag (the buttons here
' handle the student, employee and batch tags). Entering a grid cell stores the row's id and
' display name in intMaster_Id and strEmpName, and the button handlers read those fields. Before a
' dialog opens, Filter_Record resolves the combo selections through Get_Master_Id and narrows
' Dt_Record, or Fill_SelectedEmployee and Fill_SelectedStudent fetch the record from the database
' into Dt_Filter_Record, which is then handed to the dialog. After New or Modify the grid is
' reloaded and refiltered, while View only refilters. While blnLoad is True, Filter_Record and the
' cell-enter handler do nothing, and the New, Modify and View handlers set it to False before they
' start.
Partial Public Class StudentUserControlMain
    Inherits System.Windows.Forms.UserControl

#Region " VARIABLE DECLARATION "

    ''' <summary>
    ''' Holds the record handed to the entry dialogs: either a filtered copy of Dt_Record made by
    ''' Filter_Record or a table fetched by Fill_SelectedEmployee or Fill_SelectedStudent; each of
    ''' those replaces the whole table rather than adding rows to it.
    ''' </summary>
    Private Dt_Filter_Record As New DataTable
    ''' <summary>
    ''' Source table whose DefaultView.RowFilter Filter_Record rewrites; the filter stays on the
    ''' view after the call, so later reads of the view see only the selected id.
    ''' </summary>
    Private Dt_Record As New DataTable

    ''' <summary>
    ''' Get_Master_Id looks this table up on its name column to turn the location combo text into
    ''' intBranchId.
    ''' </summary>
    Private Dt_Master_1 As New DataTable
    Private Dt_Master_2 As New DataTable
    Private Dt_Comapny As New DataTable

    Private Dt_EmpGroup As New DataTable
    Private Dt_FilterEmployee As New DataTable
    Private Dt_Designation As New DataTable
    Private Dt_LeaveGroup As New DataTable
    Private Dt_Master_1A As New DataTable
    Private Dt_Master_2A As New DataTable
    Private Dt_ComapnyA As New DataTable
    Private Dt_EmpGroupA As New DataTable
    Private Dt_FilterEmployeeA As New DataTable
    Private Dt_DesignationA As New DataTable
    Private Dt_HolidayYear As New DataTable
    Private dt_AllowedMaster As New DataTable

#End Region

    ''' <summary>
    ''' Narrows Dt_Record to the selected record with a RowFilter built from intMaster_Id and the
    ''' column that holds the id for the current tag, then copies the view into Dt_Filter_Record.
    ''' For example, with tag BATCHMST and intMaster_Id 12 the filter is "id=12", and for
    ''' LEAVE_ENTRY it is "employee_id=12". A tag that matches no branch leaves the previous
    ''' RowFilter in place. A copy is made only when the checked table has rows, so Dt_Filter_Record
    ''' can still hold an earlier record.
    ''' </summary>
    Private Sub Filter_Record()
        Try
            ' During loading the selection fields do not yet hold a chosen record, so nothing is
            ' filtered.
            If blnLoad = True Then Exit Sub
            ' Refreshes the branch, session, school, group, class and section ids from the combos
            ' before the filter is built.
            Get_Master_Id()
            If strFrmTag.ToUpper <> "DEVICE" And strFrmTag.ToUpper <> "USER" And strFrmTag.ToUpper <> "USERACCESS" Then

                If strFrmTag.ToUpper = "EMPMST" Then

                    ' Employees are not filtered here, because the Modify and View handlers fetch
                    ' them with Fill_SelectedEmployee. This return also skips the record-count
                    ' label update at the end.
                    Exit Sub

                ElseIf strFrmTag.ToUpper = "STUDENTMST" Then

                    Dt_Record.DefaultView.RowFilter = "student_id=" & intMaster_Id.ToString & ""

                ElseIf strFrmTag.ToUpper = "BATCHMST" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString & ""
                ElseIf strFrmTag.ToUpper = "DEPARTMENT" Or strFrmTag.ToUpper = "DESIGNATION" Or strFrmTag.ToUpper = "GRADE" _
                Or strFrmTag.ToUpper = "QUALIFICATION" Or strFrmTag.ToUpper = "BLOODGROUP" Or strFrmTag.ToUpper = "RELIGION" _
                Or strFrmTag.ToUpper = "NATIONALITY" Or strFrmTag.ToUpper = "SOCIALSTATUS" Or strFrmTag.ToUpper = "SHIFTGROUP" _
                Or strFrmTag.ToUpper = "LEAVETYPE" Or strFrmTag.ToUpper = "LEAVE_APPROVAL" Or strFrmTag.ToUpper = "ROLE" Or strFrmTag.ToUpper = "REPORTGROUPMASTER" Then

                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString & ""

                ElseIf strFrmTag.ToUpper = "BRANCH" Then

                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString & ""

                ElseIf strFrmTag.ToUpper = "COUNTRY" Or strFrmTag.ToUpper = "STATE" _
                Or strFrmTag.ToUpper = "CITY" Then

                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString & ""

                ElseIf strFrmTag.ToUpper = "SHIFTMASTER" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString & ""

                ElseIf strFrmTag.ToUpper = "ROSTERMASTER" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString & ""
                ElseIf strFrmTag.ToUpper = "LEAVEGROUP" Then

                    ' Leave groups are keyed by id plus start month, so the same id paired with
                    ' another date_Applicable value matches no row.
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString & " and start_month='" & date_Applicable & "'"

                ElseIf strFrmTag.ToUpper = "HOLIDAYMST" Then

                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString & ""

                ElseIf strFrmTag.ToUpper = "HOLIDAYGROUP" Then

                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString & ""

                ElseIf strFrmTag.ToUpper = "CATEGORY" Or strFrmTag.ToUpper = "STUCATEGORY" Then

                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString & ""

                ElseIf strFrmTag.ToUpper = "COMPMST" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString & ""
                ElseIf strFrmTag.ToUpper = "LEAVE_ENTRY" Or strFrmTag.ToUpper = "ONDUTY_ENTRY" Then

                    Dt_Record.DefaultView.RowFilter = "employee_id=" & intMaster_Id.ToString & ""

                ElseIf strFrmTag.ToUpper = "SCHEDULER" Then

                    ' The type value comes from strEmpName, the name read from the grid row, and
                    ' is placed inside quotes in the filter expression.
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString & " and type ='" & strEmpName & "' "

                ElseIf strFrmTag.ToUpper = "USERPERMISSION" Then

                    Dt_Record.DefaultView.RowFilter = "userid=" & intMaster_Id.ToString
                ElseIf strFrmTag.ToUpper = "EMAILCONFIQ" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString
                ElseIf strFrmTag.ToUpper = "TEMPLATE_MST" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString
                ElseIf strFrmTag.ToUpper = "REPORTGROUPCONFIG" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString
                ElseIf strFrmTag.ToUpper = "REPORTGROUPEMP" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString
                ElseIf strFrmTag.ToUpper = "REPORTCONFIGTRA" Then
                    Dt_Record.DefaultView.RowFilter = "report_groupid=" & intMaster_Id.ToString
                ElseIf strFrmTag.ToUpper = "APPROVER" Then
                    Dt_Record.DefaultView.RowFilter = "emp_userid=" & intMaster_Id.ToString
                ElseIf strFrmTag.ToUpper = "TEMPLATE" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString
                ElseIf strFrmTag.ToUpper = "SMSCONFIQ" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString
                ElseIf strFrmTag.ToUpper = "SMSAPI" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString
                ElseIf strFrmTag.ToUpper = "REPORTTEMPLATE" Then
                    Dt_Record.DefaultView.RowFilter = "template_id=" & intMaster_Id.ToString
                ElseIf strFrmTag.ToUpper = "SESSION_MST" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString & ""
                ElseIf strFrmTag.ToUpper = "CLASS_MST" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString & ""
                End If
                ' The copy depends on rows in the shared dataset's Master_info table, not on rows
                ' left in the filtered view. An id with no match therefore yields an empty
                ' Dt_Filter_Record that still has the source's columns.
                If objMasterDataSet.Tables("Master_info").DefaultView.ToTable.Rows.Count > 0 Then
                    Dt_Filter_Record = Dt_Record.DefaultView.ToTable
                End If

            ElseIf strFrmTag.ToUpper = "DEVICE" Then

                Dt_Record.DefaultView.RowFilter = "Dev_id=" & intMaster_Id.ToString & ""
                If objMasterDataSet.Tables("Device").DefaultView.ToTable.Rows.Count > 0 Then
                    Dt_Filter_Record = Dt_Record.DefaultView.ToTable
                End If

            ElseIf strFrmTag.ToUpper = "USER" Then

                Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString & ""
                If objMasterDataSet.Tables("Users_info").DefaultView.ToTable.Rows.Count > 0 Then
                    Dt_Filter_Record = Dt_Record.DefaultView.ToTable
                End If

            ElseIf strFrmTag.ToUpper = "USERACCESS" Then

                Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString & ""
                ' Unlike the other branches, this one tests the filtered view itself, so an
                ' unmatched id keeps the previous Dt_Filter_Record.
                If Dt_Record.DefaultView.ToTable.Rows.Count > 0 Then
                    Dt_Filter_Record = Dt_Record.DefaultView.ToTable
                End If

            End If
            ' The label shows the grid's row count, which does not depend on the RowFilter set
            ' above.
            lbl_TotalRecord.Text = CStr(DgvMain.RowCount)
            lbl_TotalRecord.Refresh()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The tag is upper-cased once here, although the handlers still call ToUpper on each
    ''' comparison. The header label can only be set after InitializeComponent has created it.
    ''' </summary>
    Public Sub New(ByVal FormTag As String, ByVal FormHeader As String)

        strFrmTag = FormTag.ToUpper
        strFrmHdr = FormHeader
        InitializeComponent()
        lblFrmHeader.Text = FormHeader

    End Sub
   
#Region " FUNCTION FOR DTABASE OPERATION "
    

    ''' <summary>
    ''' Replaces Dt_Filter_Record with the first table that the EMPMST_SELECTED master returns for
    ''' the given employee id. On failure the error is shown and Dt_Filter_Record keeps whatever it
    ''' held before.
    ''' </summary>
    Private Sub Fill_SelectedEmployee(ByVal intEmpId As Integer)
        Try
            Using objMaster As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "EMPMST_SELECTED", strDbtype, 1)
                Dt_Filter_Record = objMaster.GetMaster(intEmpId, strDbtype).Tables(0)
            End Using

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The selected student's record, with the columns frmStudentMaster fills its fields from.
    ''' On failure the error is shown and Dt_Filter_Record keeps its columns but no rows.
    ''' </summary>
    Private Sub Fill_SelectedStudent(ByVal intStuId As Integer)
        Try
            Using objMaster As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "STUDENTMST_SELECTED", strDbtype, 1)
                Dt_Filter_Record = objMaster.GetMaster(intStuId, strDbtype).Tables(0)
            End Using
        Catch ex As Exception
            ' Modify and View stop when this table has no rows, so clearing it keeps an earlier
            ' student's record from being opened.
            Dt_Filter_Record = Dt_Filter_Record.Clone()
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Each tag opens its dialog in NEW mode. The grid is reloaded and refiltered after the Try, so
    ''' this also happens after a caught error. It does not happen after the licence Exit Sub paths,
    ''' which leave the method at once.
    ''' </summary>
    Private Sub btn_New_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_New.Click
        Try
            blnLoad = False
            If strFrmTag.ToUpper = "EMPMST" Then

                Using objMaster As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, strFrmTag, strDbtype, 1)
                    ' The complete employee list (id 0) is stored in the shared objMasterDataSet,
                    ' which Filter_Record later checks for rows.
                    objMasterDataSet = objMaster.GetMaster(0, strDbtype)
                End Using
                If m_Variable.intValid_Emp <> 0 Then
                    Dim intValidCnt As Integer = objMasterDataSet.Tables("Master_info").Rows.Count
                    ' A limit of zero disables the check; otherwise the number of listed employees
                    ' must stay below the limit. With a limit of 50 and 50 rows, the message shows
                    ' and no dialog opens.
                    If intValidCnt >= m_Variable.intValid_Emp Then
                        MessageBox.Show("Please upgrade license to add more Employees.", "Upgrade License", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                End If
                ' The currently selected employee is still fetched, so the NEW dialog receives
                ' that record's table rather than an empty one.
                Fill_SelectedEmployee(intMaster_Id)
                Dim objfrmEmployeeMaster As New frm_EmployeeMaster("NEW", Dt_Filter_Record, 0, "", strDbtype)
                objfrmEmployeeMaster.ShowInTaskbar = False
                objfrmEmployeeMaster.ShowDialog()

            ElseIf strFrmTag.ToUpper = "STUDENTMST" Then
                ' As for employees: every session's students count against the licence, and a
                ' limit of zero means no limit.
                If m_Variable.intValid_Stu <> 0 Then
                    Using objMaster As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, strFrmTag, strDbtype, 1)
                        If objMaster.GetMaster(0, strDbtype).Tables("Master_info").Rows.Count >= m_Variable.intValid_Stu Then
                            MessageBox.Show("Please upgrade license to add more Students.", "Upgrade License", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        End If
                    End Using
                End If
                ' Unlike the employee dialog, the student dialog gets Nothing as its record in NEW
                ' mode.
                Dim objfrmEmployeeMaster As New frmStudentMaster("NEW", Nothing, 0, "", strDbtype)
                objfrmEmployeeMaster.ShowInTaskbar = False
                objfrmEmployeeMaster.ShowDialog()

            ElseIf strFrmTag.ToUpper = "BATCHMST" Then
                strFormName = "Batch Master"
                ' The batch dialog receives the current intMaster_Id and whatever Dt_Filter_Record
                ' last held.
                Dim objBatchMaster As New frm_BatchMaster("NEW", strFormName, intMaster_Id, Dt_Filter_Record, strDbtype)
                objBatchMaster.ShowInTaskbar = False
                objBatchMaster.ShowDialog()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
        Fill_MasterGrid()
        Filter_MasterGrid()
        DgvMain.Focus()
    End Sub

    ''' <summary>
    ''' Does nothing on an empty grid. The refresh calls sit inside the Try, so an exception, or an
    ''' empty student fetch that exits early, leaves the grid as it was.
    ''' </summary>
    Private Sub btn_Modify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Modify.Click
        Try
            blnLoad = False
            If DgvMain.RowCount = 0 Then Exit Sub
            Filter_Record()

            If strFrmTag.ToUpper = "EMPMST" Then

                Fill_SelectedEmployee(intMaster_Id)
                intCommPort = CInt(Dt_Filter_Record.Columns.Count)
                Dim objfrmEmployeeMaster As New frm_EmployeeMaster("MODIFY", Dt_Filter_Record, 0, strEmpName, strDbtype)
                objfrmEmployeeMaster.ShowInTaskbar = False
                objfrmEmployeeMaster.ShowDialog()

            ElseIf strFrmTag.ToUpper = "STUDENTMST" Then
                Fill_SelectedStudent(intMaster_Id)
                ' Fill_SelectedStudent leaves an empty table when the fetch fails, so no dialog
                ' opens without a record.
                If Dt_Filter_Record.Rows.Count = 0 Then Exit Sub
                Dim objfrmEmployeeMaster As New frmStudentMaster("MODIFY", Dt_Filter_Record, 0, strEmpName, strDbtype)
                objfrmEmployeeMaster.ShowInTaskbar = False
                objfrmEmployeeMaster.ShowDialog()
            ElseIf strFrmTag.ToUpper = "BATCHMST" Then
                strFormName = "Batch Master Modification"
                Dim objBatchMaster As New frm_BatchMaster("MODIFY", strFormName, intMaster_Id, Dt_Filter_Record, strDbtype)
                objBatchMaster.ShowInTaskbar = False
                objBatchMaster.ShowDialog()
            End If
            Fill_MasterGrid()
            Filter_MasterGrid()
            DgvMain.Focus()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same path as Modify but opens the dialogs in VIEW mode. Afterwards only the
    ''' filter is reapplied; the grid data is not reloaded.
    ''' </summary>
    Private Sub btn_View_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_View.Click
        Try
            blnLoad = False
            If DgvMain.RowCount = 0 Then Exit Sub
            Filter_Record()

            If strFrmTag.ToUpper = "EMPMST" Then

                Fill_SelectedEmployee(intMaster_Id)
                Dim objfrmEmployeeMaster As New frm_EmployeeMaster("VIEW", Dt_Filter_Record, 0, strEmpName, strDbtype)
                objfrmEmployeeMaster.ShowInTaskbar = False
                objfrmEmployeeMaster.ShowDialog()

            ElseIf strFrmTag.ToUpper = "STUDENTMST" Then

                Fill_SelectedStudent(intMaster_Id)
                If Dt_Filter_Record.Rows.Count = 0 Then Exit Sub
                Dim objfrmEmployeeMaster As New frmStudentMaster("VIEW", Dt_Filter_Record, 0, strEmpName, strDbtype)
                objfrmEmployeeMaster.ShowInTaskbar = False
                objfrmEmployeeMaster.ShowDialog()

            ElseIf strFrmTag.ToUpper = "BATCHMST" Then
                ' strFormName is not assigned in this handler, so the batch dialog gets the value
                ' last stored in it, for example by New or Modify.
                Dim objBatchMaster As New frm_BatchMaster("VIEW", strFormName, intMaster_Id, Dt_Filter_Record, strDbtype)
                objBatchMaster.ShowInTaskbar = False
                objBatchMaster.ShowDialog()
            End If
            Filter_MasterGrid()
            DgvMain.Focus()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Turns the text of each filter combo into the id of the first lookup row whose name matches
    ''' the trimmed text, and sets the id to 0 when no row matches. A combo with empty text leaves
    ''' its id unchanged. For example, class text "V " trims to "V", and a Dt_Class row with
    ''' class_name V and id 7 sets intClassId to 7.
    ''' </summary>
    Private Sub Get_Master_Id()
        Dim foundRows() As DataRow
        Try
            If ddl_Location.Text.Length > 0 Then
                ' Apostrophes are doubled so the text cannot break the quoted Select expression.
                foundRows = Dt_Master_1.Select("name='" + ddl_Location.Text.Trim.Replace("'", "''") + "'")
                If foundRows.Length > 0 Then
                    intBranchId = CInt(foundRows(0)("id"))
                Else
                    intBranchId = 0
                End If
            End If

            ' Text made only of spaces passes the length test but trims to an empty name, which is
            ' then looked up as such.
            If ddl_Session.Text.Length > 0 Then
                foundRows = Dt_Session.Select("session_name='" + ddl_Session.Text.Trim.Replace("'", "''") + "'")
                If foundRows.Length > 0 Then
                    intSessionId = CInt(foundRows(0)("id"))
                Else
                    intSessionId = 0
                End If
            End If
            If ddl_School.Text.Length > 0 Then
                foundRows = Dt_School.Select("school_nm='" + ddl_School.Text.Trim.Replace("'", "''") + "'")
                If foundRows.Length > 0 Then
                    intSchool_Id = CInt(foundRows(0)("id"))
                Else
                    intSchool_Id = 0
                End If
            End If

            If ddl_StudentGroup.Text.Length > 0 Then
                foundRows = Dt_StudentGroup.Select("name='" + ddl_StudentGroup.Text.Trim.Replace("'", "''") + "'")
                If foundRows.Length > 0 Then
                    intStuGrpId = CInt(foundRows(0)("id"))
                Else
                    intStuGrpId = 0
                End If
            End If
            If ddl_Class.Text.Length > 0 Then
                foundRows = Dt_Class.Select("class_name='" + ddl_Class.Text.Trim.Replace("'", "''") + "'")
                If foundRows.Length > 0 Then
                    intClassId = CInt(foundRows(0)("id"))
                Else
                    intClassId = 0
                End If
            End If
            If ddl_Section.Text.Length > 0 Then
                foundRows = Dt_Section.Select("name='" + ddl_Section.Text.Trim.Replace("'", "''") + "'")
                If foundRows.Length > 0 Then
                    intSectionId = CInt(foundRows(0)("id"))
                Else
                    intSectionId = 0
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Records the current row's key for the button handlers each time a cell is entered.
    ''' strFieldNm and the search label follow the entered column, so a search uses the column last
    ''' entered.
    ''' </summary>
    Private Sub DgvMain_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMain.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            If strFrmTag.ToUpper = "STUDENTMST" Then
                ' Students are keyed by student_id and named by the Student Name column. Tags
                ' other than student and batch leave intMaster_Id and strEmpName unchanged.
                intMaster_Id = CInt(DgvMain("student_id", e.RowIndex).Value)
                strEmpName = CStr(DgvMain("Student Name", e.RowIndex).Value)
            ElseIf strFrmTag.ToUpper = "BATCHMST" Then
                intMaster_Id = CInt(DgvMain("id", e.RowIndex).Value)
                strEmpName = CStr(DgvMain("batch_name", e.RowIndex).Value)
            End If
            strFieldNm = DgvMain.Columns(e.ColumnIndex).Name
            lbl_Search.Text = "Search On " + DgvMain.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The menu items reuse the button handlers, so shortcuts and buttons follow the same path.
    ''' </summary>
    Private Sub NewAltNToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewAltNToolStripMenuItem.Click
        Try
            btn_New_Click(sender, e)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub ModifyAltMToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModifyAltMToolStripMenuItem.Click
        Try
            btn_Modify_Click(sender, e)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub ViewAltVToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewAltVToolStripMenuItem.Click
        Try
            btn_View_Click(sender, e)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub DeleteAltDToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteAltDToolStripMenuItem.Click
        Try
            ' Employees cannot be deleted through this menu item; every other tag goes to
            ' btn_Delete_Click.
            If strFrmTag.ToUpper = "EMPMST" Then
                MessageBox.Show("Sorry... You can't delete employeee here click on above Delete button", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                btn_Delete_Click(sender, e)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


#End Region

#Region " FUNCTION FOR VALIDATION "

    ''' <summary>
    ''' Asks the master object for strTag whether a name already exists, passing an empty name, the
    ''' current intMaster_Id, zero and Date.MinValue. The database type is fixed to "SQL" here
    ''' rather than taken from strDbtype. Exceptions are not caught and reach the caller.
    ''' </summary>
    Public Function IsAlreadyExistName(ByVal strTag As String) As Boolean
        Using objMaster As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, strTag, "SQL", 1)
            IsAlreadyExistName = objMaster.IsAlreadyMasterName("", CInt(intMaster_Id.ToString), 0, "SQL", Date.MinValue)
        End Using
    End Function

    ''' <summary>
    ''' Returns the string that the master object's Validate_Deletion gives for the current
    ''' intMaster_Id, with strCode defaulting to "0". If that call throws, the message is shown and
    ''' the function returns Nothing, the default for an unassigned String. A failure while creating
    ''' the master object is not caught here.
    ''' </summary>
    Public Function Validate_Deletion(ByVal strTag As String, Optional ByVal strCode As String = "0") As String

        Using objMaster As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, strTag, strDbtype, 1)
            Try
                Validate_Deletion = objMaster.Validate_Deletion(intMaster_Id, strDbtype, strCode)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using

    End Function

#End Region

 
End Class
