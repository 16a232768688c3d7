' Lets the user pick schools, branches, classes, a session, a date range, students and batches,
' then runs one of three in/out attendance reports and exports the result to Excel. Checking rows
' in the school, branch and class grids, or changing the filter mode, calls filter_List, which
' rebuilds the row filter on Dt_student; the student grid is bound to that filtered view. A header
' checkbox on the student grid checks or clears every row, and the TotalCheckedCheckBoxes and
' TotalCheckBoxes counters keep its state in step with the row checkboxes. btn_Generate_Click
' takes the checked students and batches, sends them to a stored procedure as XML together with
' the picker dates, trims helper columns from the result and exports it. blnLoad is set before
' InitializeComponent and makes the school grid handlers return early while it stays True.
Partial Public Class Frm_ReportCallerStudentWithBatch
    Inherits Form

#Region "Variable Declaration"
    Private Sub btn_Generate_Click(sender As Object, e As EventArgs) Handles btn_Generate.Click
        Try
            Dim arr As New ArrayList
            Dim arr_stu As String()
            Dim arr_Batch As String()
            Dim Dt_selStu As New DataTable
            Dim Dt_selBatch As New DataTable

            Dim Dt_SelectedStu As New DataTable
            Dim Dt_SelectedBatch As New DataTable

            ' Commits any pending edit in the student grid, so a checkbox the user has just
            ' clicked counts in the selection below.
            dgv_Student.CommitEdit(CType(-1, DataGridViewDataErrorContexts))

            If Dt_student.Rows.Count > 0 Then
                ' ToTable copies only the rows visible under the filter set by filter_List, so a
                ' checked student hidden by the current filter is not selected.
                Dt_SelectedStu = Dt_student.DefaultView.ToTable

                arr_stu = "chk,student_id".Split(",")
                Dt_SelectedStu.DefaultView.RowFilter = "chk=1"

                ' Keeps just the student_id column of the checked rows, without removing
                ' duplicates; arr_stu(1) is "student_id".
                Dt_selStu = Dt_SelectedStu.DefaultView.ToTable(String.Empty, False, arr_stu(1))

            End If

            ' If Dt_student had no rows, Dt_selStu is still the empty table created above, so the
            ' same message appears.
            If Dt_selStu.Rows.Count = 0 Then
                MessageBox.Show("Please Select Student...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ' Batches are selected the same way as students, but with no empty check, so the batch
            ' XML may hold no rows.
            Dt_SelectedBatch = Dt_batch.DefaultView.ToTable
            arr_Batch = "chk,id".Split(",")
            Dt_SelectedBatch.DefaultView.RowFilter = "chk=1"

            Dt_selBatch = Dt_SelectedBatch.DefaultView.ToTable(String.Empty, False, arr_Batch(1))

            strEmpID = "a"
            Parameter1 = intSessionID.ToString

            ' WriteXml uses the table name as the element name of each row, so every checked
            ' student becomes a "stu" element with a student_id child, and every batch becomes a
            ' "batch" element with an id child.
            Dt_selStu.TableName = "stu"
            Dim strxml As String = ""
            Using writer As New System.IO.StringWriter()
                Dt_selStu.WriteXml(writer)
                strxml = writer.ToString()
            End Using
            Dt_selBatch.TableName = "batch"
            Dim strxmlBatch As String = ""
            Using writer As New System.IO.StringWriter()
                Dt_selBatch.WriteXml(writer)
                strxmlBatch = writer.ToString()
            End Using

            ' Each report branch ends in Exit Sub, so the Parameter3 block below runs only when
            ' none of the three radio buttons is checked.
            If rbtn_InOutPunch.Checked = True Then 'In Out Punch
                Try
                    Dim dt_selected As New DataTable
                    strSubHeader = "Student InOut Report"
                    Using ObjStudent As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "STUDENT_INOUT", "SQL", m_Variable.intGlobalUserID)
                        ' If the procedure call throws, only its message is shown: dt_selected
                        ' stays the empty table created above, the column removal is skipped and
                        ' an empty table is exported.
                        Try
                            dt_selected = ObjStudent.Execute_StoredProcedure(strxml, dtp_From.Value.Date, dtp_Till.Value.Date, 0, "SQL", 0, strxmlBatch).Tables("Attendance_info")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message.ToString)
                        End Try
                    End Using
                    ' Helper columns are removed only when rows came back; a missing column makes
                    ' Remove throw, and the outer Catch reports it.
                    If dt_selected.Rows.Count > 0 Then
                        dt_selected.Columns.Remove("student_id")
                        dt_selected.Columns.Remove("row_num")

                    End If
                    ' strBatchHeader1 is not reset in this branch, so it carries whatever value
                    ' the field last held, such as the batch list from an earlier batch-wise run.
                    ModGeneral.ExportDataTableToExcel(dt_selected, strSubHeader, False, strBatchHeader1)
                    Exit Sub

                Catch ex As Exception
                    ModGeneral.ShowErrorMessage(ex)
                End Try
            ElseIf rbtn_StudentWiseInOutPunch.Checked = True Then 'Student wise InOut Punch
                Try
                    Dim dt_selected As New DataTable
                    strSubHeader = "Student Wise InOut Report"
                    ' Clears any batch header left by an earlier batch-wise run before exporting.
                    strBatchHeader1 = ""
                    Using ObjStudent As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "STUDENT_WISEINOUT", "SQL", m_Variable.intGlobalUserID)
                        Try
                            dt_selected = ObjStudent.Execute_StoredProcedure(strxml, dtp_From.Value.Date, dtp_Till.Value.Date, 0, "SQL", 0, strxmlBatch).Tables("Attendance_info")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message.ToString)
                        End Try
                    End Using
                    If dt_selected.Rows.Count > 0 Then
                        dt_selected.Columns.Remove("student_id")
                        dt_selected.Columns.Remove("CONTACT NO")
                        dt_selected.Columns.Remove("row_num")
                        dt_selected.Columns.Remove("batch_name")
                    End If
                    ModGeneral.ExportDataTableToExcel(dt_selected, strSubHeader, True, strBatchHeader1)
                    Exit Sub

                Catch ex As Exception
                    ModGeneral.ShowErrorMessage(ex)
                End Try
            ElseIf rbtn_BatchWise.Checked = True Then
                Try
                    Dim dt_selected As New DataTable
                    Dim dt_bth As New DataTable
                    strSubHeader = "Batch Wise InOut Report"
                    ' Calls the same procedure as the student-wise report; only the processing of
                    ' the result below is different.
                    Using ObjBatch As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "STUDENT_WISEINOUT", "SQL", m_Variable.intGlobalUserID)
                        Try
                            dt_selected = ObjBatch.Execute_StoredProcedure(strxml, dtp_From.Value.Date, dtp_Till.Value.Date, 0, "SQL", 0, strxmlBatch).Tables("Attendance_info")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message.ToString)
                        End Try
                    End Using
                    If dt_selected.Rows.Count > 0 Then
                        ' Distinct values of the Batch column, one row per batch. Column lookup by
                        ' name ignores case here, so "Batch" and "BATCH" refer to the same column.
                        dt_bth = dt_selected.DefaultView.ToTable(True, "Batch")
                        For intRow = 0 To dt_bth.Rows.Count - 1
                            strBatchHeader = Trim(dt_bth.Rows(intRow).Item("BATCH"))
                            ' Builds a comma-separated header. For batches "A" and "B" the result
                            ' is "Batch: A,B". The first pass overwrites any earlier value, but
                            ' with no rows the old value stays.
                            If intRow > 0 Then
                                strBatchHeader1 = strBatchHeader1 & "," & strBatchHeader
                            Else
                                strBatchHeader1 = "Batch: " & strBatchHeader
                            End If
                        Next

                        ' The batch names now appear in the header, so the Batch column and the
                        ' per-status total columns are dropped from the exported grid.
                        dt_selected.Columns.Remove("BATCH")
                        dt_selected.Columns.Remove("student_id")
                        dt_selected.Columns.Remove("row_num")
                        dt_selected.Columns.Remove("batch_name")
                        dt_selected.Columns.Remove("Total A")
                        dt_selected.Columns.Remove("Total H")
                        dt_selected.Columns.Remove("Total P")
                    End If
                    ModGeneral.ExportDataTableToExcel(dt_selected, strSubHeader, True, strBatchHeader1)
                    Exit Sub

                Catch ex As Exception
                    ModGeneral.ShowErrorMessage(ex)
                End Try
            End If

            ' Both branches set the same start and end dates; only the caption differs, giving a
            ' range for period-wise and the start date alone otherwise.
            If ddl_FilterBy.Text.Trim.ToUpper = "PERIOD WISE" Then
                dt_Startval = dtp_From.Value.Date
                dt_Endval = dtp_Till.Value.Date
                Parameter3 = strSubHeader & vbCr & "For Period  : " & dtp_From.Text.Trim & " To " & dtp_Till.Text.Trim & " "
            Else
                dt_Startval = dtp_From.Value.Date
                dt_Endval = dtp_Till.Value.Date
                Parameter3 = strSubHeader & vbCr & "On Dated  : " & dtp_From.Text.Trim
            End If

        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region "Form Event"

    Sub New(ByVal strCall As String, ByVal strHeaderNm As String, Optional ByVal _strDbType As String = "SQL")

        ' Set before InitializeComponent, so the designer's setting of the pickers reaches no handler.
        blnLoad = True
        strCallType = strCall
        strHeaderName = strHeaderNm
        strDbType = _strDbType
        ' This call is required by the designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Same as the other constructor, but also stores iCaller in Caller.
    ''' </summary>
    Sub New(ByVal strCall As String, ByVal strHeaderNm As String, ByVal iCaller As Int32, Optional ByVal _strDbType As String = "SQL")

        blnLoad = True
        strCallType = strCall
        strHeaderName = strHeaderNm
        Caller = iCaller
        strDbType = _strDbType
        ' This call is required by the designer.
        InitializeComponent()
    End Sub

    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)

        Dim ctl As Control = DirectCast(sender, Control)
        ' Draws the border only when the control being painted is the form itself. Width - 1 and
        ' Height - 1 keep the right and bottom edges inside the drawable area.
        If ctl.Name = Name Then
            Dim g As Graphics = e.Graphics
            Dim rectBorder As New Rectangle(0, 0, Width - 1, Height - 1)
            g.DrawRectangle(Pens.Blue, rectBorder)
        End If
        GC.Collect()

    End Sub

    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Skips repainting while blnSizeChange is set, so a resize in progress does not trigger
        ' repeated invalidation.
        If blnSizeChange = True Then
            Exit Sub
        Else
            MyBase.Invalidate()
        End If
    End Sub
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        ' Dragging is disabled while blnWizardOn is set.
        If m_Variable.blnWizardOn Then
            Exit Sub
        End If
        ' Releasing capture and sending WM_NCLBUTTONDOWN with HT_CAPTION makes Windows treat the
        ' press as a title-bar drag, so the form moves with the header panel.
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub
#End Region

#Region "Check_All_Header_CheckBox"

    Private Sub AddHeaderCheckBox()
        ' The checkbox is added as a child control of the grid and starts checked.
        ' ResetHeaderCheckBoxLocation later centres it over the first column header.
        HeaderCheckBox = New CheckBox()
        ' Set the Size & Location as required
        HeaderCheckBox.Size = New Size(15, 15)
        HeaderCheckBox.Location = New Point(9, 7) ' We will set it's exact location later
        dgv_Student.Controls.Add(HeaderCheckBox)
        HeaderCheckBox.Checked = True
    End Sub

    Private Sub dgvSelectAll_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Student.CellValueChanged
        ' Row changes made in bulk by HeaderCheckBoxClick are ignored here, so the counter is not
        ' adjusted once per row during a select-all.
        If IsHeaderCheckBoxClicked = False Then RowCheckBoxClick(dgv_Student(e.ColumnIndex, e.RowIndex))
    End Sub

    Private Sub dgvSelectAll_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Student.CurrentCellDirtyStateChanged
        ' Commits a checkbox edit straight away, so CellValueChanged fires on the click itself
        ' rather than when the cell loses focus.
        If TypeOf dgv_Student.CurrentCell Is DataGridViewCheckBoxCell Then dgv_Student.CommitEdit(DataGridViewDataErrorContexts.Commit)
    End Sub

    Private Sub HeaderCheckBox_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        HeaderCheckBoxClick(sender)
    End Sub

    Private Sub HeaderCheckBox_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Space Then HeaderCheckBoxClick(sender)
    End Sub

    Private Sub dgvSelectAll_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles dgv_Student.CellPainting
        ' RowIndex -1 is the header row, so the checkbox is moved each time the first column
        ' header is painted, for example after scrolling or a column resize.
        If e.ColumnIndex = 0 AndAlso e.RowIndex = -1 Then ResetHeaderCheckBoxLocation(e.ColumnIndex, e.RowIndex)
    End Sub

    Private Sub ResetHeaderCheckBoxLocation(ByVal ColumnIndex As Integer, ByVal RowIndex As Integer)
        ' Get the column header cell bounds
        Dim oRectangle As Rectangle = dgv_Student.GetCellDisplayRectangle(ColumnIndex, RowIndex, True)
        Dim oPoint As New Point
        ' Centres the checkbox using integer division. For a 40x22 header cell and a 15x15 box,
        ' the offsets are (25\2)+1 = 13 and (7\2)+1 = 4.
        oPoint.X = oRectangle.Location.X + (oRectangle.Width - HeaderCheckBox.Width) \ 2 + 1
        oPoint.Y = oRectangle.Location.Y + (oRectangle.Height - HeaderCheckBox.Height) \ 2 + 1
        ' Change the location of the CheckBox to make it stay on the header
        HeaderCheckBox.Location = oPoint
    End Sub

    Private Sub HeaderCheckBoxClick(ByVal HCheckBox As CheckBox)
        IsHeaderCheckBoxClicked = True

        ' Sets every row's chk cell to the header state. The flag set above keeps these changes
        ' from being counted one by one.
        For Each Row As DataGridViewRow In dgv_Student.Rows
            CType(Row.Cells("chk"), DataGridViewCheckBoxCell).Value = HCheckBox.Checked
        Next
        ' Redraws the cell being edited, so the current cell also shows the new value.
        dgv_Student.RefreshEdit()

        ' After a bulk change, either all TotalCheckBoxes rows are checked or none are.
        TotalCheckedCheckBoxes = IIf(HCheckBox.Checked = True, TotalCheckBoxes, 0)

        IsHeaderCheckBoxClicked = False
    End Sub

    Private Sub RowCheckBoxClick(ByVal RCheckBox As DataGridViewCheckBoxCell)
        If RCheckBox Is Nothing Then Return

        ' Modifiy Counter;            
        Dim Chkd As Integer = IIf(IsDBNull(RCheckBox.Value), 0, RCheckBox.Value)
        ' The counter stays between 0 and TotalCheckBoxes. Checking a row adds one only while it
        ' is below the total; unchecking removes one only while it is above zero.
        If Chkd <> 0 AndAlso TotalCheckedCheckBoxes < TotalCheckBoxes Then
            TotalCheckedCheckBoxes += 1
        ElseIf TotalCheckedCheckBoxes > 0 Then
            TotalCheckedCheckBoxes -= 1
        End If

        ' Change state of the header CheckBox.
        If TotalCheckedCheckBoxes < TotalCheckBoxes Then
            HeaderCheckBox.Checked = False
        ElseIf TotalCheckedCheckBoxes = TotalCheckBoxes Then
            HeaderCheckBox.Checked = True
        End If
    End Sub

#End Region

#Region "Control Event"
    Private Sub btn_Exit_Click(sender As Object, e As EventArgs) Handles btn_Exit.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub ddl_FilterBy_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddl_FilterBy.SelectedIndexChanged

        Try
            ' blnDtp_To stays True while this handler sets the pickers itself, and is reset at the
            ' end.
            blnDtp_To = True
            If ddl_FilterBy.Text.ToUpper.Trim = "DATE WISE" Then
                dtp_From.CustomFormat = "dd/MM/yyyy"
                dtp_Till.CustomFormat = "dd/MM/yyyy"

                ' In date-wise mode the till picker is locked and set equal to the from date, so
                ' the range covers one day.
                dtp_Till.Enabled = False
                Lbl_DateTill.Enabled = False
                dtp_Till.Value = dtp_From.Value
                dt_Startval = dtp_From.Value.Date
                dt_Endval = dtp_From.Value.Date
            ElseIf ddl_FilterBy.Text.ToUpper.Trim = "PERIOD WISE" Then
                dtp_Till.Enabled = True
                Lbl_DateTill.Enabled = True
                dtp_From.CustomFormat = "dd/MM/yyyy"
                dtp_Till.CustomFormat = "dd/MM/yyyy"

                dt_Startval = dtp_From.Value.Date
                dt_Endval = dtp_Till.Value.Date
            End If
            ' Writes the stored dates back to the pickers. For any other filter text, dt_Startval
            ' and dt_Endval keep their previous values.
            dtp_From.Value = dt_Startval.Date
            dtp_Till.Value = dt_Endval.Date
            ' Re-filters the students and reloads the batch grid for the new date range.
            filter_List()
            Fill_BatchGrid(dtp_From.Value, dtp_Till.Value)
            blnDtp_To = False
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub filter_List()
        Dim str_rec_nm As String
        Dim struser_cls As String
        Dim strstudent_id As String
        Try
            ' With no students loaded (none yet before the Student tab is opened), the existing filter
            ' and grid are left unchanged.
            If Dt_student Is Nothing OrElse Dt_student.Rows.Count = 0 Then
                Exit Sub
            End If
            ' The ID lists are rebuilt from scratch on every call from the currently checked rows
            ' of each grid.
            strSchoolID = New System.Text.StringBuilder
            strBranchID = New System.Text.StringBuilder
            strClassID = New System.Text.StringBuilder

            For intRow = 0 To dgv_school.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_school.Item("chk", intRow).Value) = True, 0, dgv_school.Item("chk", intRow).Value)
                If intrec <> 0 Then
                    ' Only rows whose chk value equals 1 add their id, followed by a trailing
                    ' comma.
                    If dgv_school.Item("chk", intRow).Value = 1 Then
                        strSchoolID.Append(dgv_school.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            ' The session is looked up by its displayed name. If no row matches, intSessionID is
            ' 0, which disables the student filter below.
            Dim dr_Session() As DataRow = Dt_Session.Select("session_name='" & ddl_Session.Text.Trim & "'")
            If dr_Session.Length > 0 Then
                intSessionID = CInt(dr_Session(0).Item("id"))
            Else
                intSessionID = 0
            End If

            For intRow = 0 To dgv_Branch.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_Branch.Item("chk", intRow).Value) = True, 0, dgv_Branch.Item("chk", intRow).Value)
                If intrec <> 0 Then
                    If dgv_Branch.Item("chk", intRow).Value = 1 Then
                        strBranchID.Append(dgv_Branch.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            For intRow = 0 To dgv_Class.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_Class.Item("chk", intRow).Value) = True, 0, dgv_Class.Item("chk", intRow).Value)
                If intrec <> 0 Then
                    If dgv_Class.Item("chk", intRow).Value = 1 Then
                        strClassID.Append(dgv_Class.Item("id", intRow).Value & ",")
                    End If
                End If
            Next


            ' With nothing checked, the list becomes "0,", so the filter gets "in (0)": it stays
            ' valid syntax and matches no row with an id of 0.
            If strBranchID.Length = 0 Then strBranchID.Append(0 & ",") 'in condition error free
            If strSchoolID.Length = 0 Then strSchoolID.Append(0 & ",")
            If strClassID.Length = 0 Then strClassID.Append(0 & ",")


            Select Case strDbType.ToUpper()
                Case "SQL"
                    ' Keeps students who have not left, marked by the 1900 sentinel date, or who
                    ' left on or after the from date. DataView filter expressions take dates in #
                    ' delimiters in month/day/year order, so the format is fixed here. This
                    ' expression is built only when strDbType is SQL.
                    str_rec_nm = String.Format("([Left Date]= '01-01-1900 00:00:00' or [Left Date] >= #{0:MM/dd/yyyy}#)", dtp_From.Value)

            End Select


            ' Keeps students admitted on or before the till date.
            struser_cls = String.Format("[Admission Date] <= #{0:MM/dd/yyyy}#", dtp_Till.Value)

            If intSessionID > 0 Then
                ' Mid drops the trailing comma from each list; for example, "3,7," with length 4
                ' becomes "3,7".
                strstudent_id = "school_id in (" & Mid(strSchoolID.ToString, 1, strSchoolID.Length - 1) & ") and  branch_id in (" & Mid(strBranchID.ToString, 1, strBranchID.Length - 1) & ") and class_id in (" & Mid(strClassID.ToString, 1, strClassID.Length - 1) & ") and " & str_rec_nm & " and " & struser_cls & "    "
            End If


            ' When intSessionID is 0, strstudent_id was never assigned, so the filter is cleared
            ' and every student row is shown.
            Dt_student.DefaultView.RowFilter = strstudent_id
            lblNoOfStudent.Text = "No of Student :  " & Dt_student.DefaultView.Count.ToString()
            lblNoOfStudent.Refresh()

            ' The grid is bound to the filtered view, so it shows only the rows counted in the
            ' label above.
            dgv_Student.DataSource = Dt_student.DefaultView

        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Name of the school grid column last entered. The school search box filters on this column.
    ''' </summary>
    Private strFieldNmSchool As String = String.Empty
    Private Sub dgv_school_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_school.CellEnter
        Try

            If blnLoad Then Exit Sub
            ' Records the column the user entered so the search box filters on it, and puts its
            ' header text in the search label.
            strFieldNm = dgv_school.Columns(e.ColumnIndex).Name
            strFieldNmSchool = strFieldNm
            Lbl_SearchSchool.Text = "Search " & dgv_school.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_school_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_school.CellValueChanged
        Try
            If blnLoad Then Exit Sub
            ' This handler and the dirty-state handler below both commit checkbox edits and
            ' re-filter the students, so school ticks take effect at once.
            If TypeOf dgv_school.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_school.CommitEdit(DataGridViewDataErrorContexts.Commit)
                filter_List()
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_school_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_school.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then Exit Sub
            If TypeOf dgv_school.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_school.CommitEdit(DataGridViewDataErrorContexts.Commit)
                filter_List()
            End If

        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_school_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_school.KeyPress
        Try
            ' Passes keys typed in the grid to the school search box.
            ModGeneral.Data_Grid_KeyPress(txt_SearchSchool, e.KeyChar)
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_ClearSchool_Click(sender As Object, e As EventArgs) Handles btn_ClearSchool.Click
        ' Clearing the text fires TextChanged, which reruns the school search with an empty term.
        txt_SearchSchool.Text = String.Empty
    End Sub

    Private Sub txt_SearchSchool_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchSchool.TextChanged
        Try
            ' Searches the column last entered in the school grid, which CellEnter stores in
            ' strFieldNmSchool.
            ModGeneral.Search_Master_TextChanged(Dt_School, dgv_school, strFieldNmSchool, txt_SearchSchool, Dt_SearchSchool)
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub


    Private Sub btn_ClearBranch_Click(sender As Object, e As EventArgs) Handles btn_ClearBranch.Click
        ' Clears the branch search text.
        txt_SearchBranch.Text = String.Empty
    End Sub




#End Region

End Class
