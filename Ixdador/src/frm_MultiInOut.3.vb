' Loads the lookup lists (company, branch, department, designation, grade, shift group, shift,
' employee category) into form-level DataTables and binds most of them to grids that each get a
' leading "chk" tick column, keeping a Copy of each table in a matching Dt_Search field. The
' employee grid is filled separately: the branch table built here supplies the branch ids used to
' filter the employee list. A print-option grid lists selectable fields, and SP_EmployeeInfo
' recreates a stored procedure that turns chosen employee fields into one row per field. A
' checkbox handler expands or collapses the container holding the print options, and a helper
' reads a network adapter's physical address.
Partial Public Class frm_MultiInOut
    Inherits System.Windows.Forms.Form

#Region "Functions"

    ''' <summary>
    ''' Each master list is loaded in its own Try block, so a failure on one list shows an error and
    ''' the remaining lists are still loaded and bound.
    ''' </summary>
    Private Sub Fill_AllGrid()
        Try

            ' The command name passed to the master object selects which list comes back; the
            ' result is read from the "Master_info" table of the returned DataSet, and the Using
            ' block disposes the master object once the table has been taken.
            Using ObjCommon As New BCLEFM.TORMENEXCommonMaster(G_ConString, "SELECT_COMPANY", strDbType, intGlobalUserID)
                Dt_Company = ObjCommon.GetMaster(0, strDbType).Tables("Master_info")
            End Using

            With dgv_Company
                ' Clearing DataSource before assigning the new table drops the previous binding,
                ' so a repeated call rebinds to the freshly fetched rows.
                .DataSource = Nothing
                .DataSource = Dt_Company

                .CreateCheckBox("chk", "", 30, False, True, False, False)

                ' The key column id is declared with zero width and False as its last argument,
                ' the same pattern used for every key column in this file, while the readable name
                ' column gets the width and fill mode.
                .CreateTextBox("school_nm", "School Name", 100, True, True)
                .CreateTextBox("id", "id", 0, True, False)

                .Columns("school_nm").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                .MultiSelect = False
                .AllowUserToResizeRows = False
                .ColumnHeadersHeight = 24
                .AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            End With
            ' Copy duplicates both structure and rows, so the search copy can be filtered or
            ' changed without touching the table bound to the grid.
            Dt_SearchCompany = Dt_Company.Copy

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        Try

            Using ObjCommon As New BCLEFM.TORMENEXCommonMaster(G_ConString, "SELECT_BRANCH", strDbType, intGlobalUserID)
                Dt_Branch = ObjCommon.GetMaster(0, strDbType).Tables("Master_info")
            End Using

            ' A synthetic "All" row with id 0 is appended to the branch list. Fill_GridEmployee
            ' falls back to id 0 when the combo text matches no branch.
            Dim _dr As DataRow
            _dr = Dt_Branch.NewRow()
            _dr("id") = 0
            _dr("name") = "All"
            Dt_Branch.Rows.Add(_dr)
            ' When SortTable orders ascending and the real branch ids are positive, the id 0 row
            ' lands first. For example, ids 3 and 5 plus 0 become 0, 3, 5, so selecting index 0
            ' below shows "All".
            SortTable(Dt_Branch, "id")

            With ddl_Branch
                ' The selection and items are cleared before the new source is attached, so
                ' reloading does not leave entries from an earlier fill in the combo.
                .SelectedIndex = -1
                .Items.Clear()
                .LoadingType = CustomComboBox.CaricamentoCombo.Ddl_AutoCompleteSuggest
                .SourceDataString = New String() {"name", "id"}
                .SourceDataTable = Dt_Branch
                ' Because the "All" row was just added, the count is at least 1 here whenever the
                ' fetch succeeded.
                If Dt_Branch.Rows.Count > 0 Then
                    .SelectedIndex = 0
                End If
            End With

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        Try

            Using ObjCommon As New BCLEFM.TORMENEXCommonMaster(G_ConString, "SELECT_DEPARTMENT", strDbType, intGlobalUserID)
                Dt_Department = ObjCommon.GetMaster(0, strDbType).Tables("Master_info")
            End Using

            With dgv_Department
                .DataSource = Nothing
                .DataSource = Dt_Department

                .CreateCheckBox("chk", "", 30, False, True, False, False)

                .CreateTextBox("name", "Department", 100, True, True)
                .CreateTextBox("id", "id", 0, True, False)

                .Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                .AllowUserToAddRows = False
                .MultiSelect = False
                .AllowUserToResizeRows = False
                .ColumnHeadersHeight = 24
                .AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            End With
            Dt_SearchDepartment = Dt_Department.Copy

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try


        Try

            Using ObjCommon As New BCLEFM.TORMENEXCommonMaster(G_ConString, "SELECT_DESIGNATION", strDbType, intGlobalUserID)
                Dt_Designation = ObjCommon.GetMaster(0, strDbType).Tables("Master_info")
            End Using

            With dgv_Designation
                .DataSource = Nothing
                .DataSource = Dt_Designation

                .CreateCheckBox("chk", "", 30, False, True, False, False)

                .CreateTextBox("name", "Designation", 100, True, True)
                .CreateTextBox("id", "id", 0, True, False)

                .Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                .AllowUserToAddRows = False
                .MultiSelect = False
                .AllowUserToResizeRows = False
                .ColumnHeadersHeight = 24
                .AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            End With
            Dt_SearchDesignation = Dt_Designation.Copy

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try


        Try

            ' The grade, shift group and shift masters are requested with user id 1 instead of
            ' intGlobalUserID.
            Using ObjCommon As New BCLEFM.TORMENEXCommonMaster(G_ConString, "SELECT_GRADE", strDbType, 1)
                Dt_Grade = ObjCommon.GetMaster(0, strDbType).Tables("Master_info")
            End Using

            With dgv_Grade
                .DataSource = Nothing
                .DataSource = Dt_Grade

                .CreateCheckBox("chk", "", 30, False, True, False, False)

                .CreateTextBox("name", "Grade", 100, True, True)
                .CreateTextBox("id", "id", 0, True, False)

                .Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                .AllowUserToAddRows = False
                .MultiSelect = False
                .AllowUserToResizeRows = False
                .ColumnHeadersHeight = 24
                .AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            End With
            Dt_SearchGrade = Dt_Grade.Copy

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try


        Try
            ' Assigning an empty table first means that if GetMaster throws, Dt_ShiftGroup is left
            ' as an empty table rather than keeping its earlier value.
            Dt_ShiftGroup = New DataTable

            Using ObjCommon As New BCLEFM.TORMENEXCommonMaster(G_ConString, "SELECT_SHIFTGROUP", strDbType, 1)
                Dt_ShiftGroup = ObjCommon.GetMaster(0, strDbType).Tables("Master_info")
            End Using

            With dgv_ShiftGroup
                .DataSource = Nothing
                .DataSource = Dt_ShiftGroup

                .CreateCheckBox("chk", "", 30, False, True, False, False)

                .CreateTextBox("name", "Shift Group", 100, True, True)
                .CreateTextBox("id", "id", 0, True, False)

                .Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                .AllowUserToAddRows = False
                .MultiSelect = False
                .AllowUserToResizeRows = False
                .ColumnHeadersHeight = 24
                .AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            End With
            Dt_SearchShiftGroup = Dt_ShiftGroup.Copy

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        Try
            Dt_ShiftMst = New DataTable

            Using ObjCommon As New BCLEFM.TORMENEXCommonMaster(G_ConString, "SELECT_SHIFT", strDbType, 1)
                Dt_ShiftMst = ObjCommon.GetMaster(0, strDbType).Tables("Master_info")
            End Using

            With dgv_Shift
                .DataSource = Nothing
                .DataSource = Dt_ShiftMst

                .CreateCheckBox("chk", "", 30, False, True, False, False)

                ' The shift grid shows name, start time, end time and group; the shift key and the
                ' group key are both kept as zero-width columns.
                .CreateTextBox("shift_name", "Shift Name", 100, True, True)
                .CreateTextBox("shift_start", "In Time", 70, True, True)
                .CreateTextBox("shift_end", "out Time", 70, True, True)
                .CreateTextBox("shift_group", "Shift Group", 100, True, True)
                .CreateTextBox("id", "id", 0, True, False)
                .CreateTextBox("grp_id", "grp_id", 0, True, False)

                .Columns("shift_group").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                .AllowUserToAddRows = False
                .MultiSelect = False
                .AllowUserToResizeRows = False
                .ColumnHeadersHeight = 24
                .AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            End With
            Dt_SearchShiftMst = Dt_ShiftMst.Copy

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        Try
            ' Dt_EmpGroupA is reset to an empty table here but not filled in this method, and the
            ' category list in Dt_EmpGroup is loaded without being bound to any grid.
            Dt_EmpGroup = New DataTable
            Dt_EmpGroupA = New DataTable

            Using ObjComm As New BCLEFM.TORMENEXCommonMaster(G_ConString, "EMPCATEGORY_COMBO", strDbType, intGlobalUserID)
                Dt_EmpGroup = ObjComm.GetMaster(0, strDbType).Tables("Master_info")
            End Using


        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Builds the employee grid from the full employee list, keeping only rows whose branch_id is
    ''' one of the real branch ids in Dt_Branch, and stores a search copy of the result.
    ''' </summary>
    Private Sub Fill_GridEmployee()

        Try

            Dim dr() As DataRow
            ' Single quotes in the combo text are doubled so a name containing an apostrophe does
            ' not break the Select expression. Text that matches no branch name sets intBranchID
            ' to 0, the id of the "All" row.
            dr = Dt_Branch.Select("name='" & ddl_Branch.Text.Trim.Replace("'", "''") & "'")
            If dr.Length > 0 Then
                intBranchID = dr(0)("id")
            Else
                intBranchID = 0
            End If
            Using ObjCommon As New BCLEFM.TORMENEXCommonMaster(G_ConString, "REP_EMP_LIST", strDbType, intGlobalUserID)
                Dt_EmpList = ObjCommon.GetMaster(0, strDbType).Tables("Master_info")
            End Using

            ' Builds a comma list of every nonzero id in Dt_Branch, independent of which branch is
            ' selected. For example, ids 0, 3 and 5 give "3,5,"; the "All" row is skipped by the
            ' comparison with 0.
            strBranchID = New System.Text.StringBuilder
            For intRow = 0 To Dt_Branch.Rows.Count - 1
                intRec = IIf(IsDBNull(Dt_Branch.Rows(intRow)("id").ToString), 0, Dt_Branch.Rows(intRow)("id").ToString)
                If intRec <> 0 Then
                    strBranchID.Append(Dt_Branch.Rows(intRow)("id").ToString & ",")
                End If
            Next
            ' With no real branches the list becomes "0,", so the filter reads "branch_id in (0)"
            ' instead of an empty "in ()" that the expression parser would reject.
            If strBranchID.Length = 0 Then
                strBranchID.Append(0 & ",")
            End If
            ' Mid drops the trailing comma: "3,5," has length 4, so taking 3 characters from
            ' position 1 gives "3,5" and the filter "branch_id in (3,5) ".
            Dt_EmpList.DefaultView.RowFilter = "branch_id in (" & Mid(strBranchID.ToString, 1, strBranchID.Length - 1) & ") "

            ' ToTable copies only the rows passing the filter, so Dt_EmpList afterwards holds just
            ' those rows and no longer depends on the view's filter.
            Dt_EmpList = Dt_EmpList.DefaultView.ToTable()

            With dgv_EmpList
                .DataSource = Nothing
                ' Moving "chk" to ordinal 0 before binding puts the tick column first. This needs
                ' REP_EMP_LIST to return a "chk" column; otherwise Columns("chk") is Nothing, the
                ' call throws, and the Catch below reports it.
                Dt_EmpList.Columns("chk").SetOrdinal(0)
                .DataSource = Dt_EmpList

                ' Visible dates use day-first formatting, while the hidden left_date and join_date
                ' picker columns are declared month-first.
                .GridDateFormat = "dd/MM/yyyy"
                .CreateCheckBox("chk", "", 30, False, True, False, False)
                .CreateTextBox("Employee Code", "Employee Code", 110, True, True)
                .CreateTextBox("Card No", "Card No", 80, True, True)
                .CreateTextBox("Employee Name", "Employee Name", 150, True, True)
                .CreateTextBox("Father Name", "Father Name", 150, True, True)
                .CreateTextBox("Birth Date", "Birth Date", 80, True, True)
                .CreateTextBox("Joining Date", "Joining Date", 95, True, True)
                .CreateTextBox("Employment Type", "Employment Type", 120, True, False)
                .CreateTextBox("employee_id", "employee_id", 0, True, False)
                .CreateTextBox("branch_id", "branch_id", 0, True, False)
                .CreateTextBox("department_id", "department_id", 0, True, False)
                .CreateTextBox("Left Date", "Left Date", 0, True, False)
                .CreateTextBox("comp_id", "comp_id", 0, True, False)
                .CreateTextBox("shift_groupid", "shift_groupid", 0, True, False)
                .CreateTextBox("shift_id", "shift_id", 0, True, False)
                .CreateTextBox("designation_id", "designation_id", 0, True, False)
                .CreateTextBox("grade_id", "grade_id", 0, True, False)
                .CreateTextBox("category_id", "category_id", 0, True, False)
                .CreateDatePicker("left_date", "left_date", 0, True, False, "MM/dd/yyyy")
                .CreateDatePicker("join_date", "join_date", 0, True, False, "MM/dd/yyyy")
                .CreateTextBox("row_num", "row_num", 0, True, False)

                .MultiSelect = False
                .AllowUserToResizeRows = False
                .ColumnHeadersHeight = 24
                ' Freezing the tick column keeps it on screen while the wide employee grid is
                ' scrolled horizontally.
                .Columns("chk").Frozen = True
                .AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque

            End With
            Dt_SearchEmpList = Dt_EmpList.Copy

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Loads the list of printable fields into the print-option grid, raising blnLoad while the
    ''' grid is being rebuilt and lowering it once binding and column setup are done.
    ''' </summary>
    Private Sub FillGrid_PrintOption()

        Try

            blnLoad = True

            Using ObjCommon As New BCLEFM.TORMENEXCommonMaster(G_ConString, "PRINT_OPTION", strDbType, intGlobalUserID)
                Dt_PrintOption = ObjCommon.GetMaster(0, "SQL").Tables("Master_info")
            End Using

            With dgv_PrintOption
                .DataSource = Nothing
                .DataSource = Dt_PrintOption

                .CreateCheckBox("chk", "", 25, False, True, False, False)
                .CreateTextBox("field_name", "Field Name", 120, True, True)
                .CreateTextBox("disp_pos", "disp_pos", 0, True, False)

                .Columns("field_name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                .MultiSelect = False
                .AllowUserToResizeRows = False
                .AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
                .DefaultCellStyle.ForeColor = Color.Black

                ' The tick box on the first row is made read-only, so the user cannot change that
                ' field's selection. An empty result makes this index fail, and the error is
                ' reported by the Catch.
                .Item("chk", 0).ReadOnly = True


                Dim DCol As DataGridViewColumn
                ' Sorting is switched off on every column, so rows keep the order in which
                ' PRINT_OPTION returned them and clicking a header cannot reorder the field list.
                For Each DCol In .Columns
                    DCol.SortMode = DataGridViewColumnSortMode.NotSortable
                Next
            End With

            blnLoad = False
        Catch ex As Exception
            ShowErrorMessage(ex)

        End Try

    End Sub

    ''' <summary>
    ''' Drops MySP_EmployeeInfoList if it exists and then creates it again. Each statement runs on
    ''' its own connection object with its own Try, so a failed drop only shows a message box and
    ''' the create is still attempted.
    ''' </summary>
    Private Sub SP_EmployeeInfo()

        Try

            ' The existence check against sysobjects with IsProcedure = 1 keeps the drop from
            ' raising an error when the procedure is not yet present.
            strSql = "if exists (select * from dbo.sysobjects where id = " & _
                      "object_id(N'[dbo].MySP_EmployeeInfoList') and " & _
                      "OBJECTPROPERTY(id, N'IsProcedure') = 1) " & _
                      "drop procedure [dbo].MySP_EmployeeInfoList "

            Using DBConn As New BCLEFM.TORMENEXCreateDatabase(G_ConString, "SQL")
                Try
                    DBConn.ExecuteQry(strSql, "SQL")
                Catch ex As Exception
                    MessageBox.Show(ex.Message.ToString)

                End Try
            End Using

            ' The procedure takes @EmpList, a comma list of employee_id values placed inside an IN
            ' clause, and @DispFields, a comma list of bracketed column names. It copies
            ' View_Employees into #TempEmp and then converts every column to NVARCHAR(500) in
            ' #EmpInfo, because SQL Server's UNPIVOT requires all unpivoted columns to share one
            ' type. The dynamic exec unpivots the chosen fields into Field_Name and Field_Value
            ' rows per employee and writes them into the permanent table EmpInfoFinal, since a
            ' temp table created inside exec disappears when exec ends. The loop then strips the
            ' brackets and numbers fields in list order; for example, "[Employee Name],[Branch]"
            ' gives sno 1 to Employee Name rows and sno 2 to Branch rows. The procedure finally
            ' returns and drops EmpInfoFinal.
            strSql = "create procedure MySP_EmployeeInfoList @EmpList varchar(8000)," & _
                    "@DispFields varchar(8000) as " & _
                    "declare @Fields varchar(8000)," & _
                    "@position int," & _
                    "@Fldlist varchar(8000)," & _
                    "@FldName varchar(100)," & _
                    "@sno int " & _
                    "set @Fields=@DispFields; " & _
                    "SET @position=0; set @sno=1; " & _
                    "SET @Fldlist=@Fields; set @Fldlist=replace( @Fldlist,'[',''); " & _
                    "set @Fldlist=replace( @Fldlist,']',''); " & _
                    "select " & _
                    "[Employee Code], " & _
                    "[Employee Name] , " & _
                    "[Father Name] , " & _
                    "[Branch] , " & _
                    "[Department] , " & _
                    "[Designation] , " & _
                    "[Category] , " & _
                    "[Birth Date] , " & _
                    "[Joining Date] , " & _
                    "[EMP Gender] , " & _
                    "[Employment Type] , " & _
                    "[Grade] , " & _
                    "[Card No] , " & _
                    "[Mother Name] , " & _
                    "[Residencial Address] , " & _
                    "[Permanent Address] , " & _
                    "[Phone No] , " & _
                    "[Mobile No] , " & _
                    "[Email ID] , " & _
                    "[Extension No] , " & _
                    "[Marital Status] , " & _
                    "[Blood Group] , " & _
                    "[Machine No] , " & _
                    "[Bank A/C No] , " & _
                    "[Bank Name] , " & _
                    "[Branch Name] , " & _
                    "[IFSC Code] , " & _
                    "[Emergency No] , " & _
                    "[Spouse Name] , " & _
                    "[Shift Name],[employee_id],[Branch] as VBranch , [Department] as [VDepartment], [Designation] as [VDesignation]," & _
                    "[Machine No] as [VMachine No] into #TempEmp from View_Employees " & _
                    "SELECT CONVERT(NVARCHAR(500),[Employee Code]) as [Employee Code], " & _
                            "CONVERT(NVARCHAR(500),[Employee Name]) as [Employee Name], " & _
                            "CONVERT(NVARCHAR(500),[Father Name]) as [Father Name]," & _
                           "CONVERT(NVARCHAR(500),[Branch]) as [Branch]," & _
                            "CONVERT(NVARCHAR(500),[Department]) as [Department]," & _
                            "CONVERT(NVARCHAR(500),[Designation]) as [Designation]," & _
                            "CONVERT(NVARCHAR(500),[Category]) as [Category]," & _
                            "CONVERT(NVARCHAR(500),[Birth Date]) as [Birth Date]," & _
                            "CONVERT(NVARCHAR(500),[Joining Date]) as [Joining Date]," & _
                            "CONVERT(NVARCHAR(500),[EMP Gender]) as [EMP Gender]," & _
                            "CONVERT(NVARCHAR(500),[Employment Type]) as [Employment Type]," & _
                            "CONVERT(NVARCHAR(500),[Grade]) as [Grade]," & _
                            "CONVERT(NVARCHAR(500),[Card No]) as [Card No]," & _
                            "CONVERT(NVARCHAR(500),[Mother Name]) as [Mother Name]," & _
                            "CONVERT(NVARCHAR(500),[Residencial Address]) as [Residencial Address]," & _
                            "CONVERT(NVARCHAR(500),[Permanent Address]) as [Permanent Address]," & _
                            "CONVERT(NVARCHAR(500),[Phone No]) as [Phone No]," & _
                            "CONVERT(NVARCHAR(500),[Mobile No]) as [Mobile No]," & _
                            "CONVERT(NVARCHAR(500),[Email ID]) as [Email ID]," & _
                            "CONVERT(NVARCHAR(500),[Extension No]) as [Extension No]," & _
                            "CONVERT(NVARCHAR(500),[Marital Status]) as [Marital Status]," & _
                            "CONVERT(NVARCHAR(500),[Blood Group]) as [Blood Group]," & _
                            "CONVERT(NVARCHAR(500),[Machine No]) as [Machine No]," & _
                            "CONVERT(NVARCHAR(500),[Bank A/C No]) as [Bank A/C No]," & _
                            "CONVERT(NVARCHAR(500),[Bank Name]) as [Bank Name]," & _
                            "CONVERT(NVARCHAR(500),[Branch Name]) as [Branch Name]," & _
                            "CONVERT(NVARCHAR(500),[IFSC Code]) as [IFSC Code]," & _
                            "CONVERT(NVARCHAR(500),[Emergency No]) as [Emergency No]," & _
                            "CONVERT(NVARCHAR(500),[Spouse Name]) as [Spouse Name]," & _
                            "CONVERT(NVARCHAR(500),[Shift Name]) as [Shift Name]," & _
                            "CONVERT(NVARCHAR(500),[VBranch]) as [VBranch]," & _
                            "CONVERT(NVARCHAR(500),[VDepartment]) as [VDepartment]," & _
                            "CONVERT(NVARCHAR(500),[VDesignation]) as [VDesignation]," & _
                            "CONVERT(NVARCHAR(500),[employee_id]) as [employee_id]," & _
                            "CONVERT(NVARCHAR(500),[VMachine No]) as [VMachine No] into #EmpInfo FROM #TempEmp " & _
                                "exec ('select ROW_NUMBER() OVER (partition by [Employee Code] ORDER BY  Field_Name ) AS sno,Field_Name," & _
                                "Field_Value,[employee_id],[Employee Code],VBranch,VDepartment,VDesignation,[VMachine No] into #EmpInfoFinal from #EmpInfo unpivot (Field_Value FOR Field_Name IN ('+ @Fields +')) " & _
                                "AS unpvt select * into EmpInfoFinal from #EmpInfoFinal" & _
                                " where employee_id in ('+  @EmpList +')') " & _
                                "if (right(@Fldlist,1)<>',') " & _
                                "SET @Fldlist=@Fldlist+','; WHILE charindex(',',@Fldlist)>0 " & _
                                "BEGIN SET @FldName = cast(substring(@Fldlist,0, charindex(',',@Fldlist)) " & _
                                "as varchar(100)) update EmpInfoFinal set sno=@sno where Field_Name = @FldName " & _
                                "SET @Fldlist = substring(@Fldlist, charindex(',',@Fldlist)+1, LEN(@Fldlist) - @position); " & _
                                "set @sno=@sno+1; End select * from EmpInfoFinal " & _
                                "drop table EmpInfoFinal "


            ' The create runs only after the drop attempt; if the drop failed while the procedure
            ' still exists, this create fails too and its message is shown.
            Using DBConn As New BCLEFM.TORMENEXCreateDatabase(G_ConString, "SQL")
                Try
                    DBConn.ExecuteQry(strSql, "SQL")
                Catch ex As Exception
                    MessageBox.Show(ex.Message.ToString)
                End Try
            End Using

        Catch ex As Exception
            ShowErrorMessage(ex)

        End Try

    End Sub

#End Region
    ''' <summary>
    ''' Toggles the print-option container. When checked, the parent grows to fit its contents and
    ''' the caption shows "&lt;&lt;"; when unchecked, the parent shrinks to the checkbox size plus 1
    ''' pixel of height and 4 pixels of width, leaving only the checkbox visible with "&gt;&gt;".
    ''' </summary>
    Private Sub Chk_PrintOptionComp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_PrintOptionComp.CheckedChanged

        ' Checked can change while the form is still being constructed, before it is created;
        ' returning early avoids resizing the container during that setup.
        If Not Me.Created Then Exit Sub

        Dim m_Parent As Control
        Dim m_Chk As CheckBox

        ' The container resized is whatever control holds the sender, so the handler works on the
        ' sender's own parent rather than a fixed panel.
        m_Parent = CType(sender, Control).Parent
        m_Chk = CType(sender, CheckBox)

        If m_Chk.Checked = True Then
            m_Parent.AutoSize = True
            m_Chk.Text = "Print Option (<<)"
        Else
            m_Parent.AutoSize = False

            m_Parent.Height = Chk_PrintOptionComp.Height + 1
            m_Parent.Width = Chk_PrintOptionComp.Width + 4

            m_Chk.Text = "Print Option (>>)"
        End If

    End Sub

    ''' <summary>
    ''' Returns the physical address of the first interface in GetAllNetworkInterfaces order, as the
    ''' hex digits produced by PhysicalAddress.ToString without separators. The function has no As
    ''' clause, so its return type is Object.
    ''' </summary>
    Public Function getMacAddress()
        ' Retrieve MAC Address of a System
        Dim allAdapter() As System.Net.NetworkInformation.NetworkInterface
        allAdapter = System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
        Return allAdapter(0).GetPhysicalAddress.ToString
    End Function

End Class
