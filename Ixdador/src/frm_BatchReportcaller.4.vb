' Lets the user tick batches or subjects in check-box grids, search each grid by the column last
' entered, pick a single-date or period filter, and then open a report viewer for the ticked
' items. Grid and filter events call Filter_List after committing the change, and every grid and
' combo handler returns early while blnLoad is True. btn_Generate_Click reads the table behind the
' grid chosen by the radio buttons, keeps the ids of rows whose chk is 1, and serialises them to
' XML. It passes that XML, the date range and the Parameter fields to frmReportsViewer.
Imports CustomGridView.CustomGridView
Imports CustomTextBox
Imports System.IO
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frm_BatchReportcaller
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Name of the batch grid column last entered, used as the search column for txt_SearchBatch;
    ''' stays empty until a batch cell has been entered after loading.
    ''' </summary>
    Private strFieldNmBatch As String = String.Empty
    ''' <summary>
    ''' Name of the subject grid column last entered, used as the search column for
    ''' txt_SerachSubject; stays empty until a subject cell is entered.
    ''' </summary>
    Private strFieldNmSubject As String = String.Empty

#Region "ComboBox Events"

    ''' <summary>
    ''' This Event is used to Fill Filter Wise Date in The date Time Picker
    ''' </summary>
    Private Sub ddl_FilterBy_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ddl_FilterBy.SelectedIndexChanged
        Try
            ' blnDtp_To stays True while this handler rewrites the pickers and is set back to
            ' False once Filter_List has run.
            blnDtp_To = True
            If ddl_FilterBy.Text.ToUpper.Trim = "DATE WISE" Then
                dtp_From.CustomFormat = "dd/MM/yyyy"
                dtp_Till.CustomFormat = "dd/MM/yyyy"
                dtp_Till.Enabled = False
                Lbl_DateTill.Enabled = False
                ' In date-wise mode the till picker copies the from picker and is disabled, so the
                ' range starts and ends on the same day.
                dtp_Till.Value = dtp_From.Value
                ' .Date drops the time part, so the stored bounds are always at midnight.
                dt_Startval = dtp_From.Value.Date
                dt_Endval = dtp_From.Value.Date
            ElseIf ddl_FilterBy.Text.ToUpper.Trim = "PERIOD WISE" Then
                dtp_Till.Enabled = True
                Lbl_DateTill.Enabled = True
                dtp_From.CustomFormat = "dd/MM/yyyy"
                dtp_Till.CustomFormat = "dd/MM/yyyy"
                dt_Startval = dtp_From.Value.Date
                ' Period-wise mode takes each picker's own date, so the range can span several
                ' days.
                dt_Endval = dtp_Till.Value.Date
            End If
            ' Writing the stored dates back sets both pickers to midnight before the list is
            ' filtered.
            dtp_From.Value = dt_Startval.Date
            dtp_Till.Value = dt_Endval.Date
            Filter_List()
            blnDtp_To = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region "Batch Grid View Events"

    ''' <summary>
    ''' This Event is Used to Set Header Text of Search
    ''' </summary>
    Private Sub dgv_Batch_CellEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Batch.CellEnter
        Try
            ' While blnLoad is True, cell entries caused by filling the grid do not change the
            ' search column or the label.
            If blnLoad = True Then Exit Sub
            strFieldNm = dgv_Batch.Columns(e.ColumnIndex).Name
            strFieldNmBatch = strFieldNm
            ' The label shows the column's HeaderText, while the search uses the column's Name
            ' stored above.
            lbl_searchbatch.Text = "Search " + dgv_Batch.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' These Events are used to filter the list when a check box changes
    ''' </summary>
    Private Sub dgv_Batch_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Batch.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            ' Only check-box cells trigger a refilter; edits in other cell types are ignored here.
            If TypeOf ((dgv_Batch.CurrentCell)) Is DataGridViewCheckBoxCell Then
                ' Committing pushes the tick into the cell value at once; otherwise the value
                ' stays pending until the cell loses focus and Filter_List would read the old
                ' state.
                dgv_Batch.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_List()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' DirtyStateChanged fires on the first click, before the value changes; committing here raises
    ''' CellValueChanged, so one tick can reach Filter_List from both handlers.
    ''' </summary>
    Private Sub dgv_Batch_CurrentCellDirtyStateChanged(sender As Object, e As System.EventArgs) Handles dgv_Batch.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf ((dgv_Batch.CurrentCell)) Is DataGridViewCheckBoxCell Then
                dgv_Batch.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_List()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' These Events are Used to Search Value from DataGridview
    ''' </summary>
    Private Sub dgv_Batch_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Batch.KeyPress
        Try
            ' Typing while the batch grid has focus is forwarded with the search box to
            ' Data_Grid_KeyPress.
            Data_Grid_KeyPress(txt_SearchBatch, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_ClearBatch_Click(sender As System.Object, e As System.EventArgs) Handles btn_ClearBatch.Click
        ' Clearing the text raises TextChanged, which reruns the search with an empty string.
        txt_SearchBatch.Text = String.Empty
    End Sub

    ''' <summary>
    ''' These Events are Used to Search Data from Datagridview
    ''' </summary>
    Private Sub txt_SearchBatch_TextChanged(sender As Object, e As System.EventArgs) Handles txt_SearchBatch.TextChanged
        Try
            ' strFieldNm is shared by every grid of the form, so the column last entered in
            ' the batch grid is kept apart in strFieldNmBatch.
            Search_Master_TextChanged(Dt_Batch, dgv_Batch, strFieldNmBatch, txt_SearchBatch, Dt_SearchBatch)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' This Events are uese to Check and UnCheck check box which are showing in Datagridview
    ''' </summary>
    Private Sub chk_AllBatch_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chk_AllBatch.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            ' Writes 1 or 0 into the chk column of each grid row, matching the "chk=1" filter used
            ' in btn_Generate_Click; with no rows the loops do nothing.
            If chk_AllBatch.Checked = True Then
                For intRowCheck = 0 To dgv_Batch.Rows.Count - 1
                    dgv_Batch.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Batch.Rows.Count - 1
                    dgv_Batch.Item("chk", intRowCheck).Value = 0
                Next
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region "Subject Data gridview Events"

    ''' <summary>
    ''' This Event is Used to Set Header Text of Search
    ''' </summary>
    Private Sub dgv_Subject_CellEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Subject.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            ' Sets both the form-wide strFieldNm and the subject grid's own copy.
            strFieldNm = dgv_Subject.Columns(e.ColumnIndex).Name
            strFieldNmSubject = strFieldNm
            lbl_Searchsubject.Text = "Search " + dgv_Subject.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' These Event are used to Filter the list when a check box changes
    ''' </summary>
    Private Sub dgv_Subject_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Subject.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            ' As in the batch grid, only check-box cells commit and refilter.
            If TypeOf ((dgv_Subject.CurrentCell)) Is DataGridViewCheckBoxCell Then
                dgv_Subject.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_List()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Subject_CurrentCellDirtyStateChanged(sender As Object, e As System.EventArgs) Handles dgv_Subject.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf ((dgv_Subject.CurrentCell)) Is DataGridViewCheckBoxCell Then
                ' Commits on the first click so CellValueChanged follows and the filter sees the
                ' new tick.
                dgv_Subject.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_List()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' These Events are Used to Search Data from Datagridview
    ''' </summary>
    Private Sub dgv_Subject_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Subject.KeyPress
        Try
            ' Keys typed in the subject grid go to the subject search box.
            Data_Grid_KeyPress(txt_SerachSubject, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_ClearSubject_Click(sender As System.Object, e As System.EventArgs) Handles btn_ClearSubject.Click
        ' Clearing the box raises TextChanged, which reruns the subject search with empty text.
        txt_SerachSubject.Text = String.Empty
    End Sub

    ''' <summary>
    ''' These Events are Used to Search Data from Datagridview
    ''' </summary>
    Private Sub txt_SerachSubject_TextChanged(sender As Object, e As System.EventArgs) Handles txt_SerachSubject.TextChanged
        Try
            ' The column last entered in the subject grid, kept apart from the shared strFieldNm.
            Search_Master_TextChanged(Dt_Subject, dgv_Subject, strFieldNmSubject, txt_SerachSubject, Dt_SearchSubject)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' This Events are uese to Check and UnCheck check box which are showing in Datagridview
    ''' </summary>
    Private Sub chk_AllSubject_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chk_AllSubject.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            ' Marks every subject grid row 1 or 0 in chk, matching the filter applied when the
            ' report is generated.
            If chk_AllSubject.Checked = True Then
                For intRowCheck = 0 To dgv_Subject.Rows.Count - 1
                    dgv_Subject.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Subject.Rows.Count - 1
                    dgv_Subject.Item("chk", intRowCheck).Value = 0
                Next
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region "Generate Events"

    ''' <summary>
    ''' This Events are used to generate Batch Report(Batch details Show Batch Wise)
    ''' </summary>
    Private Sub btn_Generate_Click(sender As System.Object, e As System.EventArgs) Handles btn_Generate.Click
        Try
            Dim lstDepartmentID As New ArrayList
            Dim dtDept_Head As New DataTable
            Dim dtDept_Child As New DataTable
            ' The three batch-wise modes all read the batch grid; each of the other modes reads
            ' its own grid's table.
            If rbtn_batchWisesubject.Checked = True Or rbtn_BatchWiseClass.Checked = True Or rbtn_batchwiseStu.Checked = True Then
                ' Commits any pending tick so the underlying table holds it before being copied.
                dgv_Batch.CommitEdit(DataGridViewDataErrorContexts.Commit)
                ' DefaultView.ToTable copies only the rows the table's default view currently
                ' exposes.
                dtDept_Child = Dt_Batch.DefaultView.ToTable
            ElseIf rbtn_Subjectwisebatch.Checked = True Then
                dgv_Subject.CommitEdit(DataGridViewDataErrorContexts.Commit)
                dtDept_Child = Dt_Subject.DefaultView.ToTable
            ElseIf rbtn_classWisebatch.Checked = True Then
                dgv_Class.CommitEdit(DataGridViewDataErrorContexts.Commit)
                dtDept_Child = Dt_class.DefaultView.ToTable
            ElseIf rbtn_StudentWiseBatch.Checked = True Then
                dgv_Student.CommitEdit(DataGridViewDataErrorContexts.Commit)
                dtDept_Child = Dt_student.DefaultView.ToTable
            End If

            Dim strSplit() As String
            Dim strSplit1() As String
            ' The kept column is student_id for student-wise reports and id for all others.
            If rbtn_StudentWiseBatch.Checked = True Then
                strSplit = "chk,student_id".Split(",")
                dtDept_Child.DefaultView.RowFilter = "chk=1"
                ' The result is a one-column table of ticked rows only; with distinct set to
                ' False, repeated ids stay. For example rows with chk 1, 0, 1 and student_id 4, 7,
                ' 9 give the rows 4 and 9.
                dtDept_Head = dtDept_Child.DefaultView.ToTable(String.Empty, False, strSplit(1))
            Else
                strSplit1 = "chk,id".Split(",")
                dtDept_Child.DefaultView.RowFilter = "chk=1"
                dtDept_Head = dtDept_Child.DefaultView.ToTable(String.Empty, False, strSplit1(1))
            End If

            If rbtn_batchWisesubject.Checked = True Or rbtn_BatchWiseClass.Checked = True Or rbtn_batchwiseStu.Checked = True Then
                ' With nothing ticked, a mode-specific message is shown and the method stops
                ' before any report field is set.
                If dtDept_Head.Rows.Count = 0 Then
                    MessageBox.Show("Please Select Batch...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
            ElseIf rbtn_Subjectwisebatch.Checked = True Then
                If dtDept_Head.Rows.Count = 0 Then
                    MessageBox.Show("Please Select Subject...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
            ElseIf rbtn_classWisebatch.Checked = True Then
                If dtDept_Head.Rows.Count = 0 Then
                    MessageBox.Show("Please Select class...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
            ElseIf rbtn_StudentWiseBatch.Checked = True Then
                If dtDept_Head.Rows.Count = 0 Then
                    MessageBox.Show("Please Select Student...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
            End If

            ' These form-level values are set before the viewer is built; Parameter1 carries
            ' intSessionID as text.
            strEmpID = "a"
            Parameter1 = intSessionID.ToString

            ' Batch-wise subject mode calls the three-argument overload with 2 and keeps its
            ' returned list; every other mode calls the two-argument overload.
            If rbtn_batchWisesubject.Checked = True Then
                lstDepartmentID = CraeteStaticBulk_EmpTable(dtDept_Head, 2, strDbType)
            Else
                CraeteStaticBulk_EmpTable(dtDept_Head, strDbType)
            End If

            ' DataTable.WriteXml needs a table name, and "Emp" becomes the element wrapping each
            ' row, so each ticked id appears inside an Emp element.
            dtDept_Head.TableName = "Emp"
            Dim strChildXML As String = ""
            ' The StringWriter collects the XML in memory, and the Using block disposes it once
            ' the text is taken.
            Using swDept_Child As New StringWriter
                dtDept_Head.WriteXml(swDept_Child)
                strChildXML = swDept_Child.ToString
            End Using

            ' Each radio button sets a report code in Parameter2 and the title used in the header
            ' below.
            If rbtn_batchWisesubject.Checked = True Then
                Parameter2 = "BATCH_WISE_SUB"
                strSubHeader = "Batch wise Subject Report"
            ElseIf rbtn_Subjectwisebatch.Checked = True Then
                Parameter2 = "SUB_WISE_BATCH"
                strSubHeader = "Subject wise Batch Report"
            ElseIf rbtn_BatchWiseClass.Checked = True Then
                Parameter2 = "BATCH_WISE_CLASS"
                strSubHeader = "Batch Wise Class Report"
            ElseIf rbtn_classWisebatch.Checked = True Then
                Parameter2 = "CLASS_WISE_BATCH"
                strSubHeader = "Class Wise Batch Report"
            ElseIf rbtn_batchwiseStu.Checked = True Then
                Parameter2 = "BATCH_WISE_STU"
                strSubHeader = "Batch Wise Student Report"
            ElseIf rbtn_StudentWiseBatch.Checked = True Then
                Parameter2 = "STU_WISE_BATCH"
                strSubHeader = "Student Wise Batch Report"
            End If

            ' Both branches take the range from the pickers; only the header wording differs, with
            ' period-wise showing from and till and date-wise showing the from date alone.
            If Me.ddl_FilterBy.Text.Trim.ToUpper = "PERIOD WISE" Then
                dt_Startval = dtp_From.Value.Date
                dt_Endval = dtp_Till.Value.Date
                ' vbCr puts the period text on a new line under the report title.
                Parameter3 = strSubHeader + vbCr + "For Period  : " + dtp_From.Text.Trim + " To " + dtp_Till.Text.Trim + " "
            Else
                dt_Startval = dtp_From.Value.Date
                dt_Endval = dtp_Till.Value.Date
                Parameter3 = strSubHeader + vbCr + "On Dated  : " + dtp_From.Text.Trim
            End If

            ' ShowDialog blocks until the viewer is closed, and the Using block then disposes the
            ' viewer form.
            Using Frm As New frmReportsViewer(Caller, strChildXML, dt_Startval, dt_Endval, "", "", Parameter1, Parameter2, Parameter3, Parameter4, Parameter5, Nothing, strFilterBy, strDbType)
                Frm.ShowDialog()
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

End Class
