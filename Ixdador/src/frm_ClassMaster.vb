' Edits one class record with its optional list of yearly or semester periods, and saves them
' through the common-master helper library. The constructor stores the call type, and Load uses it
' to choose a layout: NEW pre-fills default values, while MODIFY and VIEW load the stored class
' through Fill_data. The period radio buttons and the total box drive fill_grid, which works out
' the duration in months and builds one grid row per period. On save, btn_Save_Click validates the
' input, then calls AddClassMaster to write the class row and AddYearSem to replace its child
' period rows. AddClassMaster and AddYearSem share objDataSet and intClassID, so they must run in
' that order.
Imports BCLEFM
Imports CustomGridView.CustomGridView
Public Class frm_ClassMaster

#Region " Variable Declaration "

    ''' <summary>
    ''' Created by AddClassMaster. AddYearSem then adds the period rows to this same Master_info
    ''' table, so AddYearSem depends on AddClassMaster having run first.
    ''' </summary>
    Dim objDataSet As DataSet
    Dim strCallType, strFormHeader, strNewText, strFormName As String
    Dim strEmpNm, strTagType, strNm As String
    Private Dt_SelectedMaster As New DataTable
    Dim Dt_Year_Semester As New DataTable
    ''' <summary>
    ''' blnNew and blnEdit are set by Load from the call type, and btn_Save_Click picks the insert
    ''' or update confirmation from them. blnEditsection is set only in VIEW mode.
    ''' </summary>
    Dim blnLoad, blnNew, blnEdit, blnSizeChange, blnadd, blnDelPreYrs, blnEditgrid As Boolean
    Dim blnEditsection As Boolean
    Dim strDatabaseType As String
    Dim strShowMessage As String
    ''' <summary>
    ''' intClassID is the id of the class being edited. Each period row written by AddYearSem gets
    ''' it as parent_id, and the delete and filter steps there key on it.
    ''' </summary>
    Dim intClassID, intPrntID, intIndex, intselectId, intMaxClassId As Integer
    Dim Dt_fill, dt, Dt_Selectyear, Dt_filLter As DataTable
    Dim dt_section As DataTable
    Dim Dt_SecName, Dt_Grid As DataTable
    Private TxtBox As TextBox
    ''' <summary>
    ''' Holds one exec statement per grid row, built in AddYearSem. It is appended to the delete
    ''' query only in MODIFY mode.
    ''' </summary>
    Dim strUpdateSectionName As String
    ''' <summary>
    ''' Win32 message and hit-test codes used by lbl_Header_MouseDown, so that dragging the header
    ''' moves the form as if the title bar were dragged.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    Declare Auto Function SendMessage Lib "user32.dll" Alias "SendMessage" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean

#End Region

#Region " Form Events "

    ''' <summary>
    ''' Chooses the layout and starting data from strCallType, compared case-insensitively as NEW,
    ''' MODIFY or VIEW. Any other value leaves the designer layout as it is.
    ''' </summary>
    Private Sub frm_ClassMaster_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            '// Set height and width of the form
            blnLoad = True
            If strCallType.ToUpper = "NEW" Then
                blnNew = True
                blnEdit = False
                ' Assigning txt_year raises TextChanged, so fill_grid runs here. With a count of 1
                ' it hides the grid, and the explicit 12 on the next line then sets the duration.
                txt_year.Text = 1
                Me.txt_duartion.Text = 12
                ' The id loaded here is fetched again in AddClassMaster just before the insert, so
                ' the saved id is the one current at save time.
                intClassID = LoadMaxClassID()

                txt_seniorityNo.Text = GenerateMaxSeniority()
                Me.Size = New System.Drawing.Size(590, 245)
                GroupBox1.Location = New Point(6, 39)
                lbl_Name.Visible = False
                Label10.Visible = False
                dgv_Semester.Visible = False

            ElseIf strCallType.ToUpper = "MODIFY" Then
                blnNew = False
                blnEdit = True
                Me.Size = New System.Drawing.Size(603, 424)
                GroupBox1.Location = New Point(5, 40)
                GroupBox3.Location = New Point(5, 240)
                GroupBox3.Size = New System.Drawing.Size(581, 170)
                dgv_Semester.Size = New System.Drawing.Size(581, 170)


                lbl_Name.Visible = False
                Label10.Visible = False
                Call Fill_data()
            ElseIf strCallType.ToUpper = "VIEW" Then
                ' VIEW still leaves Save enabled. blnEditsection sends it down the update branch
                ' in btn_Save_Click.
                Call Fill_data()
                blnEditsection = True
                lbl_Name.Visible = True
                Label10.Visible = True
                lbl_Name.Text = strNm
            End If

            blnLoad = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Every argument is stored before InitializeComponent, because Load reads strCallType,
    ''' intClassID and strNm later. Dt_Selected_Record is replaced by Fill_data in MODIFY and VIEW.
    ''' </summary>
    Public Sub New(ByVal CallType As String, ByVal strname As String, ByVal frmHeaderName As String, Optional ByVal intMst_Id As Integer = 0, Optional ByVal Dt_Selected_Record As DataTable = Nothing, Optional ByVal strAddText As String = "", Optional ByVal strDbtype As String = "SQL")
        strCallType = CallType
        strNewText = strAddText
        intClassID = intMst_Id
        strNm = strname
        Dt_SelectedMaster = Dt_Selected_Record
        strFormName = frmHeaderName
        strDatabaseType = strDbtype
        InitializeComponent()
    End Sub
#End Region


#Region " Methods "
    ''' <summary>
    ''' Asks the helper for the next value under the CLASS_SENIORITY key. If the call throws, it
    ''' shows the message and falls through, so the function returns the Integer default 0.
    ''' </summary>
    Public Function GenerateMaxSeniority() As Integer
        Using BCLcommonMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "CLASS_SENIORITY", strDatabaseType, 1)
            Try
                Return BCLcommonMaster.GetMaxMasterID(strDatabaseType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Function
    ''' <summary>
    ''' Loads the class by intClassID into the text boxes and radio buttons. For multi-period
    ''' classes it then binds the stored periods to the grid.
    ''' </summary>
    Private Sub Fill_data()
        Try
            Using BCLcommonMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "CLASS_MST", strDatabaseType, 1)
                Dt_SelectedMaster = BCLcommonMaster.GetMasterById(intClassID, "01/01/1900", strDatabaseType).Tables("Master_info")
            End Using
            If Dt_SelectedMaster.Rows.Count > 0 Then

                txt_classname.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("class_name")), "", Dt_SelectedMaster.Rows(0).Item("class_name"))
                txt_displayname.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("disp_name")), "", Dt_SelectedMaster.Rows(0).Item("disp_name"))
                txt_seniorityNo.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("seniority")), "", Dt_SelectedMaster.Rows(0).Item("seniority"))

                ' Exact, case-sensitive match on the strings that AddClassMaster writes from the
                ' radio button captions, so those captions must stay "Yearly" and "Semester". Any
                ' other value selects Monthly. Checking a button raises its CheckedChanged, which
                ' clears the year and duration boxes, so the duration is assigned only after this
                ' block.
                If Dt_SelectedMaster.Rows(0).Item("duration_type") = "Yearly" Then
                    rbtnYearly.Checked = True
                ElseIf Dt_SelectedMaster.Rows(0).Item("duration_type") = "Semester" Then
                    rbtnSem.Checked = True
                Else
                    rbtnMonthly.Checked = True
                End If
                txt_duartion.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("total_duration")), "", Dt_SelectedMaster.Rows(0).Item("total_duration"))
                If rbtnYearly.Checked = True Then
                    ' Converts the stored months back into a period count. For example, Yearly
                    ' with 36 months gives 3, and Semester with 48 months gives 8.
                    txt_year.Text = Val(txt_duartion.Text) / 12
                ElseIf rbtnSem.Checked = True Then
                    txt_year.Text = Val(txt_duartion.Text) / 6
                ElseIf rbtnMonthly.Checked = True Then
                    txt_year.Text = txt_duartion.Text
                End If
                txt_student.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("tot_student")), "", Dt_SelectedMaster.Rows(0).Item("tot_student"))

            End If

            ' Unlike the check above, this comparison is case-insensitive. When the lookup returns
            ' more than one row for a Yearly or Semester class, the period type and count are
            ' locked.
            If Dt_SelectedMaster.Rows(0).Item("duration_type").ToString.ToUpper = "YEARLY" And Dt_SelectedMaster.Rows.Count > 1 Then
                txt_year.Enabled = False
                rbtnMonthly.Enabled = False
                rbtnSem.Enabled = False
                rbtnYearly.Enabled = False

            ElseIf Dt_SelectedMaster.Rows(0).Item("duration_type").ToString.ToUpper = "SEMESTER" And Dt_SelectedMaster.Rows.Count > 1 Then
                txt_year.Enabled = False
                rbtnMonthly.Enabled = False
                rbtnSem.Enabled = False
                rbtnYearly.Enabled = False
            End If

            ' The grid is loaded only when there is more than one period: Semester above 6 months,
            ' or Yearly above 12. For example, Yearly with 36 months loads the grid, and Yearly
            ' with 12 does not. This runs after txt_year was set, so it replaces the grid that
            ' fill_grid generated from the display name.
            If (Dt_SelectedMaster.Rows(0).Item("duration_type") = "Semester" And Dt_SelectedMaster.Rows(0).Item("total_duration") > 6) Or (Dt_SelectedMaster.Rows(0).Item("duration_type") = "Yearly" And Dt_SelectedMaster.Rows(0).Item("total_duration") > 12) Then
                Using BCLcommonMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "GET_SEMYEAR", strDatabaseType, 1)
                    Dt_Grid = BCLcommonMaster.GetMaster(intClassID, strDatabaseType).Tables("Master_info")
                End Using

                Me.dgv_Semester.DataSource = Dt_Grid

                ' The first nine columns get an empty header and zero width. Only class_name,
                ' disp_name and order_no get headers and widths, matching the three columns that
                ' fill_grid sets up.
                dgv_Semester.CreateTextBox("id", "", 0, True, False)
                dgv_Semester.CreateTextBox("section_name", "", 0, True, False)
                dgv_Semester.CreateTextBox("Seniority", "", 0, True, False)
                dgv_Semester.CreateTextBox("tot_student", "", 0, True, False)
                dgv_Semester.CreateTextBox("min_age", "", 0, True, False)
                dgv_Semester.CreateTextBox("total_duration", "", 0, True, False)
                dgv_Semester.CreateTextBox("duration_type", "", 0, False, False)
                dgv_Semester.CreateTextBox("parent_id", "", 0, True, False)
                dgv_Semester.CreateTextBox("room_no", "", 0, True, False)
                dgv_Semester.CreateTextBox("class_name", "Class Name", 200, True, True)
                dgv_Semester.CreateTextBox("disp_name", "Display Name", 180, False, True)
                dgv_Semester.CreateTextBox("order_no", "Seniority Order", 185, False, True)
                Me.dgv_Semester.DefaultCellStyle.BackColor = Color.White
                Me.dgv_Semester.BackgroundColor = Color.SeaShell
                Me.dgv_Semester.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
                Me.dgv_Semester.SelectionMode = DataGridViewSelectionMode.CellSelect
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Checks the required fields in order and stops at the first empty one that IsFieldFilled
    ''' rejects. Return Nothing in a Boolean function yields False, which the caller's = False test
    ''' treats as a failure.
    ''' </summary>
    Function CheckControl() As Boolean
        Try
            Dim b As String
            ep.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.AlwaysBlink
            If txt_classname.Text = "" Then
                If Not IsFieldFilled(txt_classname, ep, "Class Name Can't be Blank", "Require!") Then
                    Return Nothing
                End If
            End If
            If txt_displayname.Text = "" Then
                If Not IsFieldFilled(txt_displayname, ep, "Display Name Can't be Blank", "Require!") Then
                    Return Nothing
                End If
            End If

            If txt_seniorityNo.Text = "" Then
                If Not IsFieldFilled(txt_seniorityNo, ep, "Seniority Can't be Blank", "Require!") Then
                    Return Nothing
                End If
            End If
            ' b only supplies the unit word for the total-count message below.
            If rbtnMonthly.Checked = True Then
                b = "Month"
            ElseIf rbtnYearly.Checked = True Then
                b = "Year"
            ElseIf rbtnSem.Checked = True Then
                b = "Semester"
            End If
            ' A count of "0" is rejected as well as an empty one.
            If txt_year.Text = "" Or txt_year.Text = "0" Then
                If Not IsFieldFilled(txt_year, ep, "Total " & b & " Can't be Blank", "Require!") Then
                    Return Nothing
                End If
            End If

            Dim Dt_Class As New DataTable
            ' Seniority is passed as text to an Integer parameter, so non-numeric text throws. The
            ' Catch below then shows the error, and the function returns False.
            Dt_Class = Validate_Class_Master(txt_classname.Text.Trim, txt_displayname.Text.Trim, txt_seniorityNo.Text, intClassID, txt_classname.Text.Trim & "~" & txt_displayname.Text.Trim, strDatabaseType)
            If Dt_Class Is Nothing Then
            Else
                ' Only the first row's Validate_Result is read, and any non-empty text blocks the
                ' save. A Nothing table means no validation result, and the save continues.
                strShowMessage = Dt_Class.Rows(0).Item("Validate_Result").ToString
                If strShowMessage.Length > 0 Then
                    MessageBox.Show(strShowMessage, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return Nothing
                End If
            End If


            Return True
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function

    ''' <summary>
    ''' Validates the form and then the grid. After a Yes confirmation it saves the class master
    ''' first, then its periods.
    ''' </summary>
    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try
            If CheckControl() = False Then Exit Sub
            Dim i, j, k As Integer
            Dim striDispNm, stris_No As String
            ' Every period row needs a display name before the duplicate checks run.
            For i = 0 To Me.dgv_Semester.Rows.Count - 1
                If Me.dgv_Semester.Rows(i).Cells("disp_name").Value.ToString() = "" Then
                    MessageBox.Show("Display Name cannot be blank", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

            Next
            ' Compares each row with every later row. For example, rows 0 and 2 both named
            ' "Class-Year1" stop the save.
            For i = 0 To Me.dgv_Semester.Rows.Count - 1
                striDispNm = Me.dgv_Semester.Rows(i).Cells("disp_name").Value.ToString().Trim()
                stris_No = Me.dgv_Semester.Rows(i).Cells("order_no").Value.ToString().Trim()
                For k = i + 1 To Me.dgv_Semester.Rows.Count - 1
                    If striDispNm = Me.dgv_Semester.Rows(k).Cells("disp_name").Value.ToString().Trim() Then
                        MessageBox.Show("Duplicate Display Name", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                    ' An empty order number is skipped here, because AddYearSem fills it from the
                    ' row position.
                    If stris_No.Length > 0 Then
                        If stris_No = Me.dgv_Semester.Rows(k).Cells("order_no").Value.ToString().Trim() Then
                            MessageBox.Show("Duplicate Order Number", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If
                    End If
                Next
            Next
            ' blnadd is never set in this class, so only blnNew chooses this insert-confirmation
            ' branch.
            If blnNew Or blnadd Then

                If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                    If AddClassMaster() Then
                        If AddYearSem() Then
                            MessageBox.Show(ResultMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
                            ' The form closes after both success and failure, so the same
                            ' instance cannot retry a failed save.
                            Me.Close()

                        Else
                            MessageBox.Show("Error during Update Process !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Me.Close()
                            Exit Sub

                        End If
                    Else
                        MessageBox.Show("Error during Update Process !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Me.Close()
                        Exit Sub
                    End If
                End If
            ElseIf blnEdit Or blnEditsection Then
                If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    If AddClassMaster() Then
                        If AddYearSem() Then
                            MessageBox.Show(ResultMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Me.Close()

                        Else
                            MessageBox.Show("Error during Update Process !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Me.Close()
                            Exit Sub

                        End If
                    Else
                        MessageBox.Show("Error during Update Process !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Me.Close()
                        Exit Sub
                    End If
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Builds a single Master_info row for the class itself and inserts or updates it depending on
    ''' strCallType. It returns True on success. Errors are shown, and the function then returns the
    ''' default False.
    ''' </summary>
    Public Function AddClassMaster() As Boolean
        Try
            Dim intparentid As Integer
            ' A class with child periods is marked with parent_id -1, and every other class with
            ' 0. For example, Semester gives -1, Yearly with 24 months gives -1, Yearly with 12
            ' gives 0, and Monthly gives 0. The Text comparison with 12 relies on implicit numeric
            ' conversion.
            If rbtnSem.Checked = True Or (rbtnYearly.Checked = True And txt_duartion.Text > 12) Then
                intparentid = -1
            Else
                intparentid = 0
            End If
            '------- Save first year and semester duration like years 4 ,sem 8--------
            Using TORMENEXCommonMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "CLASS_MST", strDatabaseType, 1)
                objDataSet = TORMENEXCommonMaster.GetNewMasterDS()

                Dim objDataRow As DataRow
                objDataRow = objDataSet.Tables("Master_info").NewRow

                If strCallType.ToUpper = "NEW" Then
                    intClassID = LoadMaxClassID()
                End If

                objDataRow("id") = intClassID
                objDataRow("class_name") = txt_classname.Text
                objDataRow("disp_name") = txt_displayname.Text
                objDataRow("section_name") = ""
                ' IIf evaluates both branches, but the conversion applies only to the chosen one,
                ' so an empty box becomes 0.
                objDataRow("tot_student") = Convert.ToInt32(IIf(txt_student.Text = "", 0, txt_student.Text))
                objDataRow("min_age") = 0
                If rbtnYearly.Checked Then
                    objDataRow("duration_type") = rbtnYearly.Text
                ElseIf rbtnSem.Checked Then
                    objDataRow("duration_type") = rbtnSem.Text
                Else
                    objDataRow("duration_type") = rbtnMonthly.Text
                End If

                objDataRow("total_duration") = txt_duartion.Text 'year * 12 total month
                objDataRow("room_no") = 0
                objDataRow("seniority") = txt_seniorityNo.Text
                objDataRow("order_no") = 0
                objDataRow("parent_id") = intparentid
                objDataSet.Tables("Master_info").Rows.Add(objDataRow)


                ' Any call type other than NEW, including VIEW, goes to UpdateMaster.
                If strCallType.ToUpper = "NEW" Then
                    If TORMENEXCommonMaster.AddMaster(objDataSet, strDatabaseType) = False Then
                        Throw New Exception("Insert Class Master Failed")
                    Else : Return True
                    End If
                Else
                    If TORMENEXCommonMaster.UpdateMaster(objDataSet, strDatabaseType) = False Then
                        Throw New Exception("Update Class Master Failed")
                    Else : Return True
                    End If
                End If
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function


    ''' <summary>
    ''' Turns each grid row into a child period row under intClassID and writes them in one bulk
    ''' call, after deleting the existing children. With no grid rows, it instead sends a request to
    ''' remove the periods.
    ''' </summary>
    Public Function AddYearSem() As Boolean
        Try
            Dim strquery As String
            Dim intMaxId As Integer
            ' New period ids start at the next free id from LoadMaxClassID. On NEW it is called
            ' after the master insert, so the ids follow the master id. On MODIFY a stored period
            ' keeps its own id, so the sections under it stay with it.
            If blnNew Then
                intMaxId = LoadMaxClassID()
            Else
                intMaxId = LoadMaxClassID()
            End If

            If Me.dgv_Semester.Rows.Count > 0 Then
                For i = 0 To Me.dgv_Semester.Rows.Count - 1
                    Dim objDataRow As DataRow
                    objDataRow = objDataSet.Tables("Master_info").NewRow

                    ' Tables built by fill_grid have no id column, so their rows always take the
                    ' running intMaxId. intMaxId advances on every row, even one that keeps a
                    ' stored id. For example, with intMaxId 50, a stored row with id 20 leaves the
                    ' next new row at 51.
                    If dgv_Semester.Columns.Contains("id") AndAlso Val(dgv_Semester.Item("id", i).Value & "") > 0 Then
                        objDataRow("id") = Val(dgv_Semester.Item("id", i).Value & "")
                    Else
                        objDataRow("id") = intMaxId
                    End If
                    objDataRow("class_name") = txt_classname.Text
                    objDataRow("disp_name") = dgv_Semester.Item("disp_name", i).Value.ToString().Trim
                    objDataRow("section_name") = ""
                    objDataRow("tot_student") = Convert.ToInt32(IIf(txt_student.Text = "", 0, txt_student.Text))
                    objDataRow("min_age") = 0
                    If rbtnYearly.Checked Then
                        objDataRow("duration_type") = rbtnYearly.Text
                    ElseIf rbtnSem.Checked Then
                        objDataRow("duration_type") = rbtnSem.Text
                    Else
                        objDataRow("duration_type") = rbtnMonthly.Text
                    End If
                    ' Months per period: total duration divided by the period count. For example,
                    ' 48 / 4 gives 12 for Yearly, and 48 / 8 gives 6 for Semester.
                    objDataRow("total_duration") = txt_duartion.Text / txt_year.Text
                    objDataRow("room_no") = 0
                    ' Periods take seniority values just after the class. For example, base 10
                    ' gives 11 for the first row and 12 for the second.
                    objDataRow("seniority") = (Convert.ToInt32((txt_seniorityNo.Text.Trim)) + (i + 1)).ToString()

                    ' An empty Seniority Order cell falls back to the 1-based row position.
                    objDataRow("order_no") = Val(IIf(Me.dgv_Semester.Rows(i).Cells("order_no").Value.ToString().Trim = "", i + 1, Me.dgv_Semester.Rows(i).Cells("order_no").Value))
                    objDataRow("parent_id") = intClassID
                    objDataSet.Tables("Master_info").Rows.Add(objDataRow)

                    ' Single quotes are doubled, so names containing an apostrophe stay inside the
                    ' quoted literals of this batch.
                    strUpdateSectionName = strUpdateSectionName & " exec Sp_ClassMst_Validate @ReqType='Update_Semester_Year_section',@ClassName='" & txt_classname.Text.Replace("'", "''") & "',@DispName='" & dgv_Semester.Item("disp_name", i).Value.ToString.Replace("'", "''") & "',@Seniority=" & (Convert.ToInt32((txt_seniorityNo.Text.Trim)) + (i + 1)).ToString() & ", @Class_id=" & objDataRow("id").ToString() & ";"

                    intMaxId += 1
                Next

                objDataSet.Tables("Master_info").AcceptChanges()
                Dim objdtuser As DataTable = New DataTable()
                objdtuser = objDataSet.Tables("Master_info").Copy()
                objdtuser.AcceptChanges()
                Dim newdt As DataTable = New DataTable()
                ' The table also holds the class row added by AddClassMaster, whose parent_id is
                ' -1 or 0. Filtering on parent_id keeps only the period rows for the bulk insert.
                objdtuser.DefaultView.RowFilter = "parent_id=" & intClassID & ""
                newdt = objdtuser.DefaultView.ToTable()
                newdt.AcceptChanges()

                ' The delete query removes the class's existing period rows. In MODIFY, the
                ' per-row update statements built above are appended to it.
                If strCallType.ToUpper = "NEW" Then
                    strquery = "Delete from class_master where parent_id=" & intClassID & ""
                ElseIf strCallType.ToUpper = "MODIFY" Then
                    strquery = "Delete from class_master where parent_id=" & intClassID & "" & strUpdateSectionName
                End If

                Using objDevice As New BCLEFM.TORMENEXDevice(G_ConString, 0, strDatabaseType)

                    If objDevice.BulkInsert_tran(newdt, "class_master", strquery, strDatabaseType) = False Then
                        Throw New Exception("insert  Master Failed")
                    Else : Return True
                    End If
                End Using
            Else
                Dim tmpStr As String = "exec Sp_ClassMst_Validate @ReqType='Remove_Sme_Year',@Class_id=" & intClassID

                Dim blnFlagmst As Boolean = False
                Using BcObj As New TORMENEXCommonMaster(G_ConString, "", strDatabaseType, intGlobalUserID)

                    blnFlagmst = BcObj.Execute_DML_Qry(tmpStr, strDatabaseType)

                End Using
                Return True
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Function

    ''' <summary>
    ''' Returns the helper's next id for CLASS_MST. On an exception, it shows the message and
    ''' returns the Integer default 0.
    ''' </summary>
    Public Function LoadMaxClassID() As Integer

        Using BCLcommonMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "CLASS_MST", strDatabaseType, 1)
            Try
                Return BCLcommonMaster.GetMaxMasterID(strDatabaseType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try

        End Using
    End Function

    ''' <summary>
    ''' The ampersand in each caption marks the keyboard mnemonic. A "&amp; Cancel" caption only
    ''' switches back to the Exit state, and "E&amp;xit" closes the form.
    ''' </summary>
    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        If btn_Exit.Text = "& Cancel" Then
            blnEdit = False
            btn_Exit.Text = "E&xit"
        ElseIf btn_Exit.Text = "E&xit" Then
            Me.Close()
        End If
    End Sub


    ''' <summary>
    ''' Derives the month duration from the period count and type, and rebuilds or hides the grid.
    ''' It runs on every txt_year change and from the Yearly and Semester handlers.
    ''' </summary>
    Private Sub fill_grid()
        Try
            Dim iiYrsemval As Integer
            iiYrsemval = Val(txt_year.Text)
            If rbtnYearly.Checked Then
                ' Yearly uses 12 months and Semester 6 months per unit. For example, 4 years gives
                ' 48 and 8 semesters gives 48. Monthly copies the count as is.
                txt_duartion.Text = 12 * iiYrsemval
            ElseIf rbtnSem.Checked Then
                txt_duartion.Text = 6 * iiYrsemval
            Else
                txt_duartion.Text = txt_year.Text
            End If
            If rbtnMonthly.Checked = False Then
                Dim Strname As String
                If rbtnYearly.Checked Then
                    Strname = "Year"
                ElseIf rbtnSem.Checked Then
                    Strname = "Sem"
                End If
                ' More than one period shows the grid and enlarges the form. Zero or one period
                ' hides the grid and shrinks the form.
                If iiYrsemval > 1 Then
                    dgv_Semester.Visible = True
                    Me.Size = New System.Drawing.Size(603, 424)
                    Dim strCname As String
                    strCname = txt_classname.Text
                    Dim dtYear_Semester As DataTable = New DataTable()
                    dtYear_Semester.Columns.Add("Class_Name", GetType(String))
                    dtYear_Semester.Columns.Add("Disp_Name", GetType(String))
                    dtYear_Semester.Columns.Add("order_no", GetType(Integer))
                    For i = 1 To iiYrsemval
                        ' Rows are named from the display name, type word and index. For example,
                        ' display name "BSc" with 3 years gives BSc-Year1, BSc-Year2 and
                        ' BSc-Year3, with orders 1 to 3.
                        dtYear_Semester.Rows.Add(strCname, txt_displayname.Text & "-" & Strname & i, i)
                    Next
                    Me.dgv_Semester.DataSource = dtYear_Semester
                    dgv_Semester.CreateTextBox("class_name", "Class Name", 200, True, True)
                    dgv_Semester.CreateTextBox("disp_name", "Display Name", 180, False, True)
                    dgv_Semester.CreateTextBox("order_no", "Seniority Order", 185, False, True)
                    Me.dgv_Semester.DefaultCellStyle.BackColor = Color.White
                    Me.dgv_Semester.BackgroundColor = Color.SeaShell
                    Me.dgv_Semester.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
                    Me.dgv_Semester.SelectionMode = DataGridViewSelectionMode.CellSelect
                Else
                    If rbtnYearly.Checked Then
                        txt_duartion.Text = 12 * iiYrsemval
                    ElseIf rbtnSem.Checked Then
                        txt_duartion.Text = 6 * iiYrsemval


                    Else
                        txt_duartion.Text = txt_year.Text
                    End If
                    dgv_Semester.Visible = False
                    ' Binding an empty table leaves the grid with no columns and no rows.
                    ' AddYearSem then takes its no-rows branch and removes the stored periods.
                    Dt_fill = New DataTable
                    Me.dgv_Semester.DataSource = Dt_fill
                    Me.Size = New System.Drawing.Size(590, 245)
                End If
            Else
                dgv_Semester.Visible = False
                Dt_fill = New DataTable
                Me.dgv_Semester.DataSource = Dt_fill
                Me.Size = New System.Drawing.Size(590, 245)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Relabels the count box to match the selected period type.
    ''' </summary>
    Private Sub checkedchanges()
        Try
            If rbtnYearly.Checked = True Then
                Label5.Text = "Total Year"

            ElseIf rbtnSem.Checked = True Then
                Label5.Text = "Total Semester"
            ElseIf rbtnMonthly.Checked = True Then
                Label5.Text = "Total Months"
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' When the sender is the form, draws a one-pixel blue rectangle on its edge, then forces a
    ''' garbage collection on every paint.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim ActiveControl As Control
        ActiveControl = CType(sender, Control)
        If ActiveControl.Name = Me.Name Then
            e.Graphics.DrawRectangle(New Pen(Color.Blue), New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        End If
        GC.Collect()
    End Sub

    Private Sub Invalidate(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If blnSizeChange Then
            Exit Sub
        End If
        Invalidate(sender, e)
    End Sub

    ''' <summary>
    ''' Releasing mouse capture and sending a caption hit to the form lets Windows move it while the
    ''' header panel is dragged. Dragging is disabled while blnWizardOn is set.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        If blnWizardOn Then
            Exit Sub
        End If
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    ''' <summary>
    ''' CheckedChanged fires both on the button losing the check and on it gaining it. Clearing
    ''' txt_year also raises TextChanged, so fill_grid runs again from there.
    ''' </summary>
    Private Sub rbtnSem_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnSem.CheckedChanged
        Try
            txt_year.Text = ""
            txt_duartion.Text = ""
            checkedchanges()
            dgv_Semester.Visible = True
            fill_grid()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' No direct fill_grid call is made here, but clearing txt_year still runs it through
    ''' TextChanged, which hides the grid for Monthly.
    ''' </summary>
    Private Sub rbtnMonthly_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnMonthly.CheckedChanged
        Try
            txt_year.Text = ""
            txt_duartion.Text = ""
            checkedchanges()

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub rbtnYearly_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnYearly.CheckedChanged
        Try
            txt_year.Text = ""
            txt_duartion.Text = ""
            checkedchanges()
            dgv_Semester.Visible = True
            fill_grid()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub ddl_select_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim dtable As DataTable
        Try
            dgv_Semester.DataSource = dtable
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the helper's combined check on name, display name and seniority for the class. On an
    ''' exception, it shows the message and returns Nothing, which CheckControl lets pass.
    ''' </summary>
    Public Function Validate_Class_Master(ByVal ClassName As String, ByVal DispName As String, ByVal Seniority As Integer, ByVal Class_ID As Integer, ByVal MasterName As String, Optional ByVal strDbType As String = "SQL") As DataTable
        Using TORMENEXCommonMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "CLASS_MASTRE_VALIDATE_ALL", strDbType, 1)
            Try
                Return TORMENEXCommonMaster.Validate_Class_Master(ClassName, DispName, Seniority, Class_ID, MasterName, strDbType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Function


    Private Sub txt_year_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_year.TextChanged
        Try
            fill_grid()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The DataGridView reuses its editing TextBox across cells, so the handler is removed before
    ''' it is added. This keeps exactly one KeyPress subscription on it.
    ''' </summary>
    Private Sub dgv_Semester_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgv_Semester.EditingControlShowing
        Try
            If dgv_Semester.CurrentCell.ColumnIndex = 2 Or dgv_Semester.CurrentCell.ColumnIndex = 11 Then
                TxtBox = CType(e.Control, TextBox)
                RemoveHandler TxtBox.KeyPress, AddressOf TextBox_KeyPress
                AddHandler TxtBox.KeyPress, AddressOf TextBox_KeyPress
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' In the column indexes 2 and 11, only characters that Char.IsNumber accepts and control keys
    ''' such as Backspace get through. Every other key is swallowed by setting Handled.
    ''' </summary>
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Try
            If dgv_Semester.CurrentCell.ColumnIndex = 2 Or dgv_Semester.CurrentCell.ColumnIndex = 11 Then
                If Char.IsNumber(e.KeyChar) Or Char.IsControl(e.KeyChar) Then
                    e.Handled = False
                Else
                    e.Handled = True
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

#End Region

End Class
