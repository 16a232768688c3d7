' Builds the filter tabs of a report caller form, where branch, class, student and batch grids
' each carry a "chk" tick column and a search box. Each search box filters its grid through
' Search_Master_TextChanged, using the grid's full table, a search copy made when the grid is
' filled, and the column most recently entered in that grid. Ticking a box in the branch or class
' grid commits the edit and calls filter_List, and a session change refills the class grid before
' filtering again. The batch grid is loaded for a date range and session. Opening tab index 5
' rebuilds the student grid from the ticked batches. Every handler that checks blnLoad does
' nothing while it is set.
Imports System.Data.OleDb
Imports System.IO
Imports BCLEFM
Partial Public Class Frm_ReportCallerStudentWithBatch
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These start empty, so a search typed before any cell of that grid has been entered passes an
    ''' empty column name to Search_Master_TextChanged.
    ''' </summary>
    Private strFieldNmBranch As String = String.Empty
    Private strFieldNmClass As String = String.Empty
    Private strFieldNmStudent As String = String.Empty
    Private strFieldNmBatch As String = String.Empty

#Region "Filter"

#Region "Branch"

    ''' <summary>
    ''' Passes the grid's full table and its search copy together, so the search helper gets both
    ''' the bound data and the snapshot taken when the grid was filled.
    ''' </summary>
    Private Sub txt_SearchBranch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchBranch.TextChanged
        Try
            Search_Master_TextChanged(dt_Branch, dgv_Branch, strFieldNmBranch, txt_SearchBranch, Dt_Searchbranch)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    Private Sub dgv_Branch_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Branch.CellEnter
        Try
            ' While blnLoad is set, entering a cell leaves the search column and its label
            ' unchanged.
            If blnLoad = True Then Exit Sub
            ' strFieldNm is shared by every grid. Each search box filters on the column most
            ' recently entered in its own grid, kept in a field per grid.
            strFieldNm = dgv_Branch.Columns(e.ColumnIndex).Name
            strFieldNmBranch = strFieldNm
            ' The label uses the column's header text while the filter uses its Name, so what the
            ' user reads can differ from the key that is stored.
            Lbl_SearchBranch.Text = "Search " & dgv_Branch.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Branch_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Branch.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            ' Only tick cells lead to a commit and a new filter; edits in other cells are ignored
            ' here.
            If TypeOf (dgv_Branch.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_Branch.CommitEdit(DataGridViewDataErrorContexts.Commit)
                filter_List()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Committing on the dirty-state event makes a tick count at once instead of when the cell
    ''' loses focus; the commit also raises CellValueChanged, which applies the same checkbox test.
    ''' </summary>
    Private Sub dgv_Branch_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Branch.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf (dgv_Branch.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_Branch.CommitEdit(DataGridViewDataErrorContexts.Commit)
                filter_List()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try


    End Sub
    ''' <summary>
    ''' A key typed in the grid is handed to Data_Grid_KeyPress with this grid's own search box, so
    ''' each grid feeds only its own filter.
    ''' </summary>
    Private Sub dgv_Branch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Branch.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchBranch, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region "Class"
    ''' <summary>
    ''' Clearing the text raises TextChanged, which reruns the class search with empty text.
    ''' </summary>
    Private Sub btn_ClearClass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearClass.Click
        txt_Searchclass.Text = String.Empty
    End Sub
    Private Sub txt_Searchclass_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Searchclass.TextChanged
        Try
            Search_Master_TextChanged(Dt_class, dgv_Class, strFieldNmClass, txt_Searchclass, Dt_Searchclass)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    Private Sub dgv_Class_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Class.CellEnter
        Try
            If blnLoad = True Then Exit Sub

            strFieldNm = dgv_Class.Columns(e.ColumnIndex).Name
            strFieldNmClass = strFieldNm
            Lbl_Searchclass.Text = "Search " & dgv_Class.Columns(e.ColumnIndex).HeaderText

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_Class_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Class.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf (dgv_Class.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_Class.CommitEdit(DataGridViewDataErrorContexts.Commit)
                filter_List()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Writes 1 or 0 into the "chk" cell of every row of dgv_school; on an empty grid the loop runs
    ''' zero times, and filter_List is not called directly here.
    ''' </summary>
    Private Sub chk_AllSchool_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllSchool.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            If chk_AllSchool.Checked = True Then
                For intRowCheck = 0 To dgv_school.Rows.Count - 1
                    dgv_school.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_school.Rows.Count - 1
                    dgv_school.Item("chk", intRowCheck).Value = 0
                Next
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Same pattern for the branch grid: every row's "chk" is set to 1 when checked and 0 when
    ''' unchecked.
    ''' </summary>
    Private Sub chk_AllBranch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllBranch.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            If chk_AllBranch.Checked = True Then
                For intRowCheck = 0 To dgv_Branch.Rows.Count - 1
                    dgv_Branch.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Branch.Rows.Count - 1
                    dgv_Branch.Item("chk", intRowCheck).Value = 0
                Next
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern for the class grid, covering every row currently in dgv_Class.
    ''' </summary>
    Private Sub chk_Allclass_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Allclass.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            If chk_Allclass.Checked = True Then
                For intRowCheck = 0 To dgv_Class.Rows.Count - 1
                    dgv_Class.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Class.Rows.Count - 1
                    dgv_Class.Item("chk", intRowCheck).Value = 0
                Next
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the branch grid: committing here lets a class tick reach filter_List without leaving
    ''' the cell.
    ''' </summary>
    Private Sub dgv_Class_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Class.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf (dgv_Class.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_Class.CommitEdit(DataGridViewDataErrorContexts.Commit)
                filter_List()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_Class_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Class.KeyPress
        Try
            Data_Grid_KeyPress(txt_Searchclass, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region "Student"

    ''' <summary>
    ''' Clearing the text raises TextChanged, which reruns the student search with empty text.
    ''' </summary>
    Private Sub btn_ClearStudent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearStudent.Click
        txt_SearchStudent.Text = String.Empty
    End Sub
    Private Sub txt_SearchStudent_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchStudent.TextChanged
        Try
            Search_Master_TextChanged(Dt_student, dgv_Student, strFieldNmStudent, txt_SearchStudent, Dt_SearchStudent)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_Student_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Student.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            strFieldNm = dgv_Student.Columns(e.ColumnIndex).Name
            strFieldNmStudent = strFieldNm
            Lbl_SearchStudent.Text = "Search " & dgv_Student.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Student_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Student.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchStudent, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' The order is kept: Get_ID runs first, then the class grid is refilled, and only then is
    ''' filter_List applied to the new class rows.
    ''' </summary>
    Private Sub ddl_Session_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_Session.SelectedIndexChanged
        Try
            If blnLoad Then Exit Sub
            Get_ID()
            Fill_ClassGrid()
            filter_List()

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub
    ''' <summary>
    ''' One handler serves both date pickers; it is skipped while blnDtp_To or blnLoad is set, and
    ''' otherwise reruns the filter-by selection handler with the same sender and arguments.
    ''' </summary>
    Private Sub dtp_From_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp_From.ValueChanged, dtp_Till.ValueChanged
        Try
            If blnDtp_To Or blnLoad Then Exit Sub
            ddl_FilterBy_SelectedIndexChanged(sender, e)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region "Batch"

    ''' <summary>
    ''' Loads the batches for a date range into dgv_Batch, sets up its columns, takes a search copy
    ''' and shows the row count.
    ''' </summary>
    Private Sub Fill_BatchGrid(ByVal Startdate As Date, ByVal Enddate As Date)

        Try

            ' Get_ID is called before the stored procedure call, whose arguments include
            ' intSessionID.
            Get_ID()
            Using myTORMENEXClient As BCLEFM.TORMENEXCommonMaster = New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "GETBATCH", strDbType, m_Variable.intGlobalUserID)
                Try
                    ' Only the start date, end date, database type and intSessionID are passed
                    ' with real values; the other numeric arguments are zero. The result is read
                    ' from the table named "Attendance_info".
                    Dt_batch = myTORMENEXClient.Execute_StoredProcedure(0, Startdate, Enddate, 0, strDbType, intSessionID, 0).Tables("Attendance_info")

                Catch ex As Exception

                    ' A failed call shows the message and stops the method, so the grid is not
                    ' rebound to an earlier or missing table.
                    MessageBox.Show(ex.Message.ToString)
                    Exit Sub
                End Try
            End Using
            ' Clearing DataSource first makes the grid drop its bindings to the previous table
            ' before the new one is attached.
            dgv_Batch.DataSource = Nothing
            dgv_Batch.DataSource = Dt_batch
            ' Columns are set up after binding, by the names the result table uses, such as "id",
            ' "batch_Code" and "batch_name".
            dgv_Batch.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_Batch.CreateTextBox("id", "BatchId", 100, True, False)
            dgv_Batch.CreateTextBox("batch_Code", "Batch Code", 200, True, True)
            dgv_Batch.CreateTextBox("batch_name", "Batch_Name", 440, True, True)
            dgv_Batch.MultiSelect = False
            dgv_Batch.AllowUserToResizeRows = False
            dgv_Batch.ColumnHeadersHeight = 24
            dgv_Batch.AlternatingRowsDefaultCellStyle.BackColor = System.Drawing.Color.Bisque
            dgv_Batch.Columns("chk").Frozen = True
            ' The search copy is taken only after binding, so it holds every batch row before any
            ' search text narrows the view.
            Dt_Searchbatch = Dt_batch.Copy
            ' DefaultView.Count counts only rows that pass the view's filter; on a freshly loaded
            ' table with no filter, that is every batch row.
            lbtotbatch.Text = "No of Batch :  " & Dt_batch.DefaultView.Count.ToString

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Batch ticks do not call filter_List; they are read only when Getbatchstudent runs.
    ''' </summary>
    Private Sub chk_AllBatch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllBatch.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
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



#Region "Batch / Student"
    ''' <summary>
    ''' Sends the ids of the ticked batches as XML to GETSTUDENTBYBATCH and rebuilds the student
    ''' grid from the result.
    ''' </summary>
    Private Sub Getbatchstudent()
        Try
            Dim dtbatch As DataTable = New DataTable
            Dim dtbatchfilter As DataTable = New DataTable

            ' The filter is set on a copy because dgv_Batch is bound to Dt_batch. Changing
            ' Dt_batch.DefaultView.RowFilter would hide the unticked rows in the grid as well.
            ' A tick still in edit is committed first; ToTable reads it from the row being edited.
            dgv_Batch.CommitEdit(DataGridViewDataErrorContexts.Commit)
            dtbatch = Dt_batch.DefaultView.ToTable
            dtbatch.DefaultView.RowFilter = "chk=1"
            ' Keeps only the distinct "id" values of ticked rows; for example, ticked batches with
            ' ids 3 and 7 give a one-column table of two rows. With nothing ticked the table has
            ' no rows.
            dtbatchfilter = dtbatch.DefaultView.ToTable(String.Empty, True, "id")
            ' DataTable.WriteXml uses the table name as the element name of each row, so every id
            ' is written inside a "batch" element.
            dtbatchfilter.TableName = "batch"
            Dim xmlDocument1 As String = ""
            Using stringWriter As StringWriter = New StringWriter()
                dtbatchfilter.WriteXml(stringWriter)
                xmlDocument1 = stringWriter.ToString()
            End Using
            Using myClient As New TORMENEXCommonMaster(m_Variable.G_ConString, "GETSTUDENTBYBATCH", strDbType, m_Variable.intGlobalUserID)
                ' Dt_student is replaced by the new result, so any student ticks made before this
                ' call are lost.
                Dt_student = myClient.GetMasterByName(xmlDocument1, 0, 0, strDbType).Tables("Master_info")

            End Using
            dgv_Student.DataSource = Nothing
            ' The result must have a "chk" column, or SetOrdinal throws and the outer handler
            ' shows the error. Moving it to position 0 before binding puts the tick column first
            ' in the grid.
            Dt_student.Columns("chk").SetOrdinal(0)
            dgv_Student.DataSource = Dt_student

            dgv_Student.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_Student.CreateTextBox("Admission No", "Admn No.", 80, True, True)
            dgv_Student.CreateTextBox("Card No", "Card No.", 80, True, True)
            dgv_Student.CreateTextBox("Enrollment No", " Roll No.", 100, True, True)
            dgv_Student.CreateTextBox("Student Name", "Student Name", 100, True, True)
            dgv_Student.CreateTextBox("Class", "", 80, True, False)
            dgv_Student.CreateTextBox("Id", "", 80, True, False)
            dgv_Student.CreateTextBox("Class Name", "Class Name", 100, True, True)
            dgv_Student.CreateTextBox("Section", "", 80, True, False)
            dgv_Student.CreateTextBox("Father Name", "", 80, True, False)
            dgv_Student.CreateTextBox("Mother Name", "", 80, True, False)
            dgv_Student.CreateTextBox("Gender", "Gender", 80, True, True)
            dgv_Student.CreateTextBox("Birth Date", "", 80, True, False)
            ' Admission Date gets a date picker column with an MM/dd/yyyy format string; every
            ' other column here is a text box.
            dgv_Student.CreateDatePicker("Admission Date", "Admission Date", 100, True, True, "MM/dd/yyyy")
            dgv_Student.CreateTextBox("Left Date", "", 80, True, False)
            dgv_Student.CreateTextBox("School code", "", 80, True, False)
            dgv_Student.CreateTextBox("School", "", 80, True, False)
            dgv_Student.CreateTextBox("Branch", "", 80, True, False)
            dgv_Student.CreateTextBox("Department", "", 80, True, False)
            dgv_Student.CreateTextBox("Department_id", "", 80, True, False)
            dgv_Student.CreateTextBox("Social Status", "", 80, True, False)
            dgv_Student.CreateTextBox("Blood Group", "", 80, True, False)
            dgv_Student.CreateTextBox("Nationality", "", 80, True, False)
            dgv_Student.CreateTextBox("Religion", "", 80, True, False)
            dgv_Student.CreateTextBox("Medium", "", 80, True, False)
            dgv_Student.CreateTextBox("class_id", "", 80, True, False)
            dgv_Student.CreateTextBox("branch_id", "", 80, True, False)
            dgv_Student.CreateTextBox("session_id", "", 80, True, False)
            dgv_Student.CreateTextBox("School_id", "", 80, True, False)
            dgv_Student.CreateTextBox("stu_group_id", "", 80, True, False)
            dgv_Student.CreateTextBox("Sibling", "", 80, True, False)
            dgv_Student.CreateTextBox("Feestatus", "", 80, True, False)
            dgv_Student.CreateTextBox("struck_off", "", 80, True, False)
            dgv_Student.CreateTextBox("student_id", "", 80, True, False)
            dgv_Student.MultiSelect = False
            dgv_Student.AllowUserToResizeRows = False
            dgv_Student.ColumnHeadersHeight = 24
            dgv_Student.AlternatingRowsDefaultCellStyle.BackColor = System.Drawing.Color.Bisque
            dgv_Student.Columns("chk").Frozen = True
            ' Taken after the columns are set up and before filtering, so the student search copy
            ' holds every student that was returned.
            Dt_SearchStudent = Dt_student.Copy
            ' filter_List runs on the new student table so the other tabs' selections apply at
            ' once.
            filter_List()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

    Private Sub TC_Filteration_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TC_Filteration.SelectedIndexChanged
        Try
            Select Case TC_Filteration.SelectedIndex
                ' Only tab index 5 does any work; each time it is opened, the student list is
                ' rebuilt from the batch ticks as they are at that moment.
                Case 5
                    Getbatchstudent()

            End Select
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    Private Sub dgv_Batch_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Batch.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            ' The field stores the column Name, for example "batch_Code", while the label shows
            ' its header "Batch Code".
            strFieldNm = dgv_Batch.Columns(e.ColumnIndex).Name
            strFieldNmBatch = strFieldNm
            lblSearchbatch.Text = "Search " & dgv_Batch.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub txt_SearchBatch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchBatch.TextChanged
        Try
            ' Filters on strFieldNmBatch, which stays empty until a batch cell has been entered.
            Search_Master_TextChanged(Dt_batch, dgv_Batch, strFieldNmBatch, txt_SearchBatch, Dt_Searchbatch)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

End Class
