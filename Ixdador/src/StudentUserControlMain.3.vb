' Loads the lookup lists and the main grid for a master-listing user control, then narrows that
' grid by the user's filter choices. Fill_Master_Filter_Combo pulls school, branch, session,
' student group, class and section lists through TORMENEXCommonMaster and binds them to the filter
' combos; every list except sessions gets an extra All row with id 0. Fill_MasterGrid fetches the
' master named by strFrmTag into objMasterDataSet, binds its Master_info table to DgvMain and
' defines student or batch columns. Filter_MasterGrid then rebuilds a DataView RowFilter on that
' already-loaded table from the combo selections and stores the visible rows in Dt_Record. Both
' fills set the shared blnLoad flag while they run, and Filter_MasterGrid does nothing while it is
' True, so filtering only takes effect once a fill has finished and objMasterDataSet has been
' loaded.
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Text.RegularExpressions
Imports BCLEFM
Imports Microsoft.Office.Interop
Partial Public Class StudentUserControlMain
    Inherits System.Windows.Forms.UserControl

#Region "FILL_GRID"

    Private Sub Fill_Master_Filter_Combo()
        ' will fill company location and department combo for given logged on user 
        Dim DrEmp As DataRow
        Dim DrClass As DataRow
        Dim DrSection As DataRow
        Dim DrSchool As DataRow
        Dim DrGrp As DataRow
        Try
            ' Filter_MasterGrid returns at once while blnLoad is True, so the selection changes
            ' made below do not trigger a filter pass against half-built lists.
            blnLoad = True
            lbl_Location.Visible = True
            ddl_Location.Visible = True
            lbl_Department.Visible = True
            ddl_Session.Visible = True
            lbl_Company.Visible = True
            ddl_School.Visible = True
            lbl_Group.Visible = True
            ddl_StudentGroup.Visible = True

            Dt_School = New DataTable
            Using Cm As New TORMENEXCommonMaster(m_Variable.G_ConString, "SCHOOL", strDbtype, m_Variable.intGlobalUserID)
                ' GetMaster returns a DataSet; only its Master_info table is used here and in
                ' every other lookup below.
                Dt_School = Cm.GetMaster(0, strDbtype).Tables("Master_info")
            End Using
            ' The All row carries id 0. Filter_MasterGrid drops the school condition only when the
            ' resolved school id is 0 and the combo text reads All, so this row is what "no school
            ' filter" looks like.
            DrSchool = Dt_School.NewRow()
            DrSchool("id") = 0
            DrSchool("school_nm") = "All"
            Dt_School.Rows.Add(DrSchool)
            ModGeneral.SortTable(Dt_School, "id")
            ' Each combo goes through the same steps: clear the selection and the items, set the
            ' loading type, name the text and id columns, assign the table, and select the first
            ' entry if there is one.
            ddl_School.SelectedIndex = -1
            ddl_School.Items.Clear()
            ddl_School.LoadingType = CustomComboBox.CaricamentoCombo.ComboChiuso
            ddl_School.SourceDataString = New String(1) {"school_nm", "id"}
            ddl_School.SourceDataTable = Dt_School
            If ddl_School.Items.Count > 0 Then ddl_School.SelectedIndex = 0

            Dt_Master_1 = New DataTable
            Using Cm As New TORMENEXCommonMaster(m_Variable.G_ConString, "BRANCH", strDbtype, m_Variable.intGlobalUserID)
                Dt_Master_1 = Cm.GetMaster(0, strDbtype).Tables("Master_info")
            End Using
            DrEmp = Dt_Master_1.NewRow()
            DrEmp("id") = 0
            DrEmp("name") = "All"
            Dt_Master_1.Rows.Add(DrEmp)
            ModGeneral.SortTable(Dt_Master_1, "id")
            ddl_Location.SelectedIndex = -1
            ddl_Location.Items.Clear()
            ddl_Location.LoadingType = CustomComboBox.CaricamentoCombo.ComboChiuso
            ddl_Location.SourceDataString = New String(1) {"name", "id"}
            ddl_Location.SourceDataTable = Dt_Master_1
            ' This test uses Count > 1 rather than > 0, so when the branch list holds only the
            ' added All row, no branch is preselected.
            If ddl_Location.Items.Count > 1 Then ddl_Location.SelectedIndex = 0

            Dt_Session = New DataTable
            Using Cm As New TORMENEXCommonMaster(m_Variable.G_ConString, "SESSIONMASTER", strDbtype, m_Variable.intGlobalUserID)
                ' Sessions are fetched with -1 instead of 0 and get no All row, so the combo lists
                ' only real sessions and the first one is selected.
                Dt_Session = Cm.GetMaster(-1, strDbtype).Tables("Master_info")
            End Using
            ddl_Session.SelectedIndex = -1
            ddl_Session.Items.Clear()
            ddl_Session.LoadingType = CustomComboBox.CaricamentoCombo.ComboChiuso
            ' Only the session_name column is named here, while the other combos pair a text
            ' column with id.
            ddl_Session.SourceDataString = New String(0) {"session_name"}
            ddl_Session.SourceDataTable = Dt_Session
            If ddl_Session.Items.Count > 0 Then ddl_Session.SelectedIndex = 0

            Dt_StudentGroup = New DataTable
            Using Cm As New TORMENEXCommonMaster(m_Variable.G_ConString, "STUCATEGORY", strDbtype, m_Variable.intGlobalUserID)
                Dt_StudentGroup = Cm.GetMaster(0, strDbtype).Tables("Master_info")
            End Using
            DrGrp = Dt_StudentGroup.NewRow()
            DrGrp("id") = 0
            DrGrp("name") = "All"
            Dt_StudentGroup.Rows.Add(DrGrp)
            ModGeneral.SortTable(Dt_StudentGroup, "id")
            ddl_StudentGroup.SelectedIndex = -1
            ddl_StudentGroup.Items.Clear()
            ddl_StudentGroup.LoadingType = CustomComboBox.CaricamentoCombo.ComboChiuso
            ddl_StudentGroup.SourceDataString = New String(1) {"name", "id"}
            ddl_StudentGroup.SourceDataTable = Dt_StudentGroup
            If ddl_StudentGroup.Items.Count > 0 Then ddl_StudentGroup.SelectedIndex = 0

            Dt_Class = New DataTable
            Using Cm As New TORMENEXCommonMaster(m_Variable.G_ConString, "CLASS_FOR_SESSION", strDbtype, m_Variable.intGlobalUserID)
                Dt_Class = Cm.GetMaster(0, strDbtype).Tables("Master_info")
            End Using
            DrClass = Dt_Class.NewRow()
            DrClass("id") = 0
            DrClass("class_name") = "All"
            Dt_Class.Rows.Add(DrClass)
            ModGeneral.SortTable(Dt_Class, "id")
            ddl_Class.SelectedIndex = -1
            ddl_Class.Items.Clear()
            ddl_Class.LoadingType = CustomComboBox.CaricamentoCombo.ComboChiuso
            ddl_Class.SourceDataString = New String(1) {"class_name", "id"}
            ddl_Class.SourceDataTable = Dt_Class
            If ddl_Class.Items.Count > 0 Then ddl_Class.SelectedIndex = 0

            Dt_Section = New DataTable
            Using Cm As New TORMENEXCommonMaster(m_Variable.G_ConString, "CLASSSECTION", strDbtype, m_Variable.intGlobalUserID)
                Dt_Section = Cm.GetMaster(0, strDbtype).Tables("Master_info")
            End Using
            DrSection = Dt_Section.NewRow()
            DrSection("id") = 0
            DrSection("Name") = "All"
            Dt_Section.Rows.Add(DrSection)
            ModGeneral.SortTable(Dt_Section, "id")
            ddl_Section.SelectedIndex = -1
            ddl_Section.Items.Clear()
            ddl_Section.LoadingType = CustomComboBox.CaricamentoCombo.ComboChiuso
            ddl_Section.SourceDataString = New String(1) {"Name", "id"}
            ddl_Section.SourceDataTable = Dt_Section
            If ddl_Section.Items.Count > 0 Then ddl_Section.SelectedIndex = 0

            ' These texts line up with Filter_MasterGrid. For BATCHMST, "In Active" filters
            ' IsActive to 'False' and "Active" to 'True'. For other tags, "Struck Off" adds
            ' struck_off='Y' and "All" adds no status condition.
            Dim arrStu(1) As MTGCComboBoxItem
            If strFrmTag.ToUpper = "BATCHMST" Then
                arrStu(0) = New MTGCComboBoxItem("Active", "", "", "")
                arrStu(1) = New MTGCComboBoxItem("In Active", "", "", "")
            Else
                arrStu(0) = New MTGCComboBoxItem("All", "", "", "")
                arrStu(1) = New MTGCComboBoxItem("Struck Off", "", "", "")
            End If
            ddl_StuStatus.SelectedIndex = -1
            ddl_StuStatus.Items.Clear()
            ddl_StuStatus.LoadingType = CustomComboBox.CaricamentoCombo.ComboAutomatico
            ddl_StuStatus.Items.AddRange(arrStu)
            If ddl_StuStatus.Items.Count > 0 Then ddl_StuStatus.SelectedIndex = 0
            ddl_StuStatus.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList

            blnLoad = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub


    ''' <summary>
    ''' This loads the master named by strFrmTag through TORMENEXCommonMaster and defines grid columns
    ''' for students or batches. DEVICE, LEAVE_ENTRY and USER skip the load and only get the styling
    ''' and count below.
    ''' </summary>
    Private Sub Fill_MasterGrid()
        'will fill grid information based on input parameter.
        Try
            blnLoad = True
            txt_Search.Clear()

            ' DEVICE, LEAVE_ENTRY and USER skip the whole load, so objMasterDataSet and Dt_Record
            ' keep whatever they held before.
            If strFrmTag.ToUpper <> "DEVICE" And strFrmTag.ToUpper <> "LEAVE_ENTRY" And strFrmTag.ToUpper <> "USER" Then
                ' fill grid related to pre define master info.
                strHeaderNm = "Device Details"


                Using Cm As New TORMENEXCommonMaster(m_Variable.G_ConString, strFrmTag, strDbtype, m_Variable.intGlobalUserID)
                    Try


                        ' The student list is fetched by the current session id, which replaces
                        ' intMaster_Id before the GetMaster call.
                        If strFrmTag.ToUpper = "STUDENTMST" Then
                            intMaster_Id = intSessionId
                        End If

                        objMasterDataSet = Cm.GetMaster(intMaster_Id, strDbtype)

                        ' Clearing DataSource first detaches the previous table, so the new
                        ' Master_info table is bound from scratch.
                        DgvMain.DataSource = Nothing
                        DgvMain.DataSource = objMasterDataSet.Tables("Master_info")
                        DgvMain.GridDateFormat = "dd/MM/yyyy"

                        If strFrmTag.ToUpper = "STUDENTMST" Then

                            strHeaderNm = "Student Master"

                            ' The column names passed here must match the result-set columns.
                            ' Filter_MasterGrid's row filter refers to school_id, branch_id,
                            ' stu_group_id, class, id, [Left Date] and struck_off.
                            DgvMain.CreateTextBox("student_id", "student_id", 0, True, False)

                            DgvMain.CreateTextBox("Admission No", "Admission No", 100, True, True)

                            DgvMain.CreateTextBox("Card No", "Card No", 90, True, True)

                            DgvMain.CreateTextBox("Enrollment No", "Roll No", 90, True, True)
                            DgvMain.CreateTextBox("Student Name", "Student Name", 200, True, True)

                            DgvMain.CreateTextBox("Class", "Class", 0, True, False)
                            DgvMain.CreateTextBox("Id", "Id", 0, True, False)
                            DgvMain.CreateTextBox("Class Name", "Class Name", 100, True, True)

                            DgvMain.CreateTextBox("Section", "Section", 0, True, False)

                            DgvMain.CreateTextBox("Father Name", "Father Name", 180, True, True)
                            DgvMain.CreateTextBox("Mother Name", "Mother Name", 180, True, True)

                            DgvMain.CreateTextBox("Gender", "Gender", 70, True, True)
                            DgvMain.CreateTextBox("Birth Date", "Birth Date", 80, True, True)
                            DgvMain.CreateTextBox("Admission Date", "Admission Date", 100, True, True)
                            DgvMain.CreateTextBox("Left Date", "Left Date", 200, True, False)

                            DgvMain.CreateTextBox("School Code", "School Code", 200, True, False)
                            DgvMain.CreateTextBox("School", "School", 200, True, False)
                            DgvMain.CreateTextBox("Branch", "Branch", 200, True, False)
                            DgvMain.CreateTextBox("Department", "Department", 200, True, False)
                            DgvMain.CreateTextBox("Department_Id", "Department_Id", 200, True, False)

                            DgvMain.CreateTextBox("Social Status", "Social Status", 200, True, False)
                            DgvMain.CreateTextBox("Blood Group", "Blood Group", 200, True, False)
                            DgvMain.CreateTextBox("Nationality", "Nationality", 200, True, False)
                            DgvMain.CreateTextBox("School Status", "School Status", 200, True, False)
                            DgvMain.CreateTextBox("Religion", "Religion", 200, True, False)
                            DgvMain.CreateTextBox("Medium", "Medium", 200, True, False)

                            DgvMain.CreateTextBox("Class_Id", "Class_Id", 200, True, False)
                            DgvMain.CreateTextBox("Branch_Id", "Branch_Id", 200, True, False)
                            DgvMain.CreateTextBox("School_Id", "School_Id", 200, True, False)
                            DgvMain.CreateTextBox("stu_Group_Id", "stu_Group_Id", 200, True, False)

                            DgvMain.CreateTextBox("Sibling", "Sibling", 200, True, False)

                            DgvMain.CreateTextBox("FeeStatus", "FeeStatus", 200, True, False)

                            DgvMain.CreateTextBox("struck_off", "struck_off", 200, True, False)
                            DgvMain.CreateTextBox("struck_remarks", "struck_remarks", 200, True, False)

                            DgvMain.CreateTextBox("sms_alert", "sms_alert", 200, True, False)
                            DgvMain.CreateTextBox("email_alert", "email_alert", 200, True, False)
                            ' Student Name takes up the width left over by the fixed-width
                            ' columns.
                            DgvMain.Columns("Student Name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                        ElseIf strFrmTag.ToUpper = "BATCHMST" Then

                            strHeaderNm = "Batch Master"
                            DgvMain.CreateTextBox("id", "Batch Id", 50, True, False)
                            DgvMain.CreateTextBox("Batch_Code", "Code", 100, True, True)
                            DgvMain.CreateTextBox("Batch_Name", "Name", 50, True, True)
                            ' Dates are shown as dd/MM/yyyy, and the time pickers below use HH:mm,
                            ' a 24-hour clock.
                            DgvMain.CreateDatePicker("start_date", "Start Date", 80, True, True, "dd/MM/yyyy")
                            DgvMain.CreateDatePicker("end_date", "End Date", 80, True, True, "dd/MM/yyyy")


                            DgvMain.CreateDatePicker("start_time", "Start Time", 80, True, True, "HH:mm")
                            DgvMain.CreateDatePicker("end_time", "End Time", 80, True, True, "HH:mm")

                            DgvMain.CreateTextBox("remarks", "Remarks", 0, True, False)
                            DgvMain.CreateLinkButton("assign", "Assign", "Assign Subjects", 150, False, True, 3)
                            DgvMain.CreateLinkButton("view_Subjects", "View", "View Subjects", 100, False, True, 3)
                            DgvMain.CreateLinkButton("assign_class", "Assign", "Assign Class", 100, False, True, 3)
                            DgvMain.CreateLinkButton("assign_student", "View", "Assign Student", 100, False, True, 3)


                            ' Filter_MasterGrid's BATCHMST branch compares this column with the
                            ' strings 'True' and 'False'.
                            DgvMain.CreateTextBox("IsActive", "IsActive", 0, True, False)
                            DgvMain.CreateTextBox("IsSmsRequired", "IsSmsRequired", 0, True, False)
                            DgvMain.Columns("Batch_Name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                        End If

                        ' Dt_Record starts as an unfiltered copy, so it is independent of later
                        ' RowFilter changes until Filter_MasterGrid replaces it.
                        Dt_Record = objMasterDataSet.Tables("Master_info").Copy

                    Catch ex As Exception
                        ' A load failure is only shown in a message box, and execution still falls
                        ' through to the styling and record count below.
                        System.Windows.Forms.MessageBox.Show(ex.Message.ToString)
                    End Try
                End Using

            End If
            DgvMain.MultiSelect = False
            DgvMain.DefaultCellStyle.BackColor = Color.White
            blnLoad = False

            ' The styling and count run for every tag, including the ones that skipped the load.
            With DgvMain
                'Set the style of the column headers.
                .EnableHeadersVisualStyles = False
                With .ColumnHeadersDefaultCellStyle

                    .Alignment = DataGridViewContentAlignment.MiddleLeft
                    .BackColor = Color.Black
                    .ForeColor = Color.White
                    ' The header font keeps its family and existing style flags, adds Bold, and is
                    ' fixed at 8 points.
                    .Font = New Font(.Font.FontFamily, 8, .Font.Style Or FontStyle.Bold, GraphicsUnit.Point)
                End With
                ' Height can only be set while the mode is not auto-size. It is switched to
                ' EnableResizing, set to 25, and then locked with DisableResizing.
                .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
                .ColumnHeadersHeight = 25
                .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
                .AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
                ' The integer RowCount is converted to text implicitly.
                lbl_TotalRecord.Text = DgvMain.RowCount
                lbl_TotalRecord.Refresh()
            End With
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub Filter_MasterGrid()
        ' will take master filter value and apply them one-by-one.
        Dim Str_Branch As String
        Dim Str_Class As String
        Dim Str_Section As String
        Dim Str_School As String
        Dim Str_Group As String
        Dim Str_Notwhere As String
        Dim Str_Struct As String
        Dim Str_Date As String
        Dim strReportFilter As String
        Dim strGlobalMonthIn As String
        Try
            ' Calls that arrive while a fill is still running are ignored; see blnLoad.
            If blnLoad = True Then Exit Sub
            If strFrmTag.ToUpper <> "DEVICE" And strFrmTag.ToUpper <> "USER" Then
                ' intSchool_Id, intBranchId, intStuGrpId, intClassId and intSectionId are read
                ' only after this call.
                Get_Master_Id()
                If strFrmTag.ToUpper = "STUDENTMST" Then
                    ' A condition is left out only when the id is 0 and the combo text also says
                    ' All. A 0 id next to any other text still yields "school_id=0".
                    If intSchool_Id = 0 And ddl_School.Text.ToUpper = "ALL" Then
                        Str_School = ""
                    Else
                        Str_School = " and school_id=" & intSchool_Id.ToString & ""

                    End If
                    If intBranchId = 0 And ddl_Location.Text.ToUpper = "ALL" Then
                        Str_Branch = ""
                    Else
                        Str_Branch = " and branch_id=" & intBranchId.ToString & ""
                    End If
                    If intStuGrpId = 0 And ddl_StudentGroup.Text.ToUpper = "ALL" Then
                        Str_Group = ""
                    Else
                        Str_Group = " and stu_group_id=" & intStuGrpId.ToString & " "
                    End If
                    If intClassId = 0 And ddl_Class.Text.ToUpper = "ALL" Then
                        Str_Class = ""
                    Else
                        ' Class is matched on its displayed name, not on intClassId. Single quotes
                        ' are doubled so the name cannot close the string literal early, e.g.
                        ' 5'A gives class='5''A'.
                        Str_Class = " and class='" & ddl_Class.Text.Trim.Replace("'", "''") & "'"
                    End If
                    ' The section condition is also left out when the combo reads SELECT, not just
                    ' All.
                    If intSectionId = 0 And (ddl_Section.Text.ToUpper = "ALL" Or ddl_Section.Text.ToUpper = "SELECT") Then
                        Str_Section = ""
                    Else
                        Str_Section = " and id=" & intSectionId.ToString & ""
                    End If
                    ' student_id>0 is always present, so every optional part can start with " and
                    ' " and still form a valid expression.
                    Str_Notwhere = "student_id>0"
                    Str_Date = "01/01/1900"

                    ' For Access, the 1900 sentinel date is rebuilt with the separator from
                    ' GetDateSeparator. For example, if it returns "-", Str_Date becomes
                    ' 01-01-1900.
                    If strDbtype.ToUpper = "ACCESS" Then
                        strGlobalMonthIn = ModGeneral.GetDateSeparator()
                        Str_Date = "01" & strGlobalMonthIn & "01" & strGlobalMonthIn & "1900"
                    End If
                    ' LEFT keeps rows whose Left Date differs from the sentinel, and WORKING keeps
                    ' rows equal to it. Both compare the column as text, in quotes.
                    If ddl_StuStatus.Text.Trim.ToUpper = "LEFT" Then
                        Str_Struct = " and( [Left Date]<>'" & Str_Date & "')"
                    ElseIf ddl_StuStatus.Text.Trim.ToUpper = "WORKING" Then
                        Str_Struct = " and ([Left Date]='" & Str_Date & "')"
                    ElseIf ddl_StuStatus.Text.Trim.ToUpper = "STRUCK OFF" Then
                        Str_Struct = " and struck_off='Y' "
                    Else
                        Str_Struct = ""
                    End If


                    strReportFilter = Str_Notwhere & Str_Branch & Str_School & Str_Group & Str_Class & Str_Section & Str_Struct
                    ' A DataGridView bound to a DataTable shows its DefaultView, so this filter
                    ' narrows the grid directly. For example, with school id 3, everything else
                    ' set to All and status Struck Off, the filter is "student_id>0 and
                    ' school_id=3 and struck_off='Y' ".
                    objMasterDataSet.Tables("Master_info").DefaultView.RowFilter = Str_Notwhere & Str_Branch & Str_School & Str_Group & Str_Class & Str_Section & Str_Struct
                ElseIf strFrmTag.ToUpper = "HOLIDAYMST" And ddl_Section.Text.Length > 0 Then
                    ' This filter goes on Dt_FilterEmployee rather than Master_info, and the
                    ' section combo text is inserted unquoted as the holiday year.
                    Dt_FilterEmployee.DefaultView.RowFilter = "holiday_year=" & ddl_Section.Text.ToString & " "
                ElseIf strFrmTag.ToUpper = "BATCHMST" Then
                    Dim strchk As String
                    ' Only the text "In Active" selects inactive batches; any other status text,
                    ' including an empty one, selects 'True'.
                    If ddl_StuStatus.Text.Trim.ToUpper = "In Active".ToUpper Then
                        strchk = "False"
                    Else
                        strchk = "True"
                    End If
                    objMasterDataSet.Tables("Master_info").DefaultView.RowFilter = "IsActive='" & strchk & "' "
                Else
                    objMasterDataSet.Tables("Master_info").DefaultView.RowFilter = ""
                End If
                ' Dt_Record is rebuilt from the filtered view, so it holds only the rows that pass
                ' the current filter.
                Dt_Record = objMasterDataSet.Tables("Master_info").DefaultView.ToTable.Copy
            Else
                ' For DEVICE and USER, the filters on their own tables are simply cleared, and
                ' Dt_Record is left unchanged.
                If strFrmTag.ToUpper = "DEVICE" Then
                    objMasterDataSet.Tables("Device").DefaultView.RowFilter = ""
                ElseIf strFrmTag.ToUpper = "USER" Then
                    objMasterDataSet.Tables("Users_info").DefaultView.RowFilter = ""
                End If
            End If

            ' The count is re-read after filtering, so it reflects only the rows that pass the
            ' current filter.
            lbl_TotalRecord.Text = DgvMain.RowCount
            lbl_TotalRecord.Refresh()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

End Class
