' Fills the student master form's drop-down lists from master tables and from fixed lists. Each
' master table is fetched through a TORMENEXCommonMaster object built from the shared connection
' string, a master name, the database type and a user id. The table is kept in a form field and
' bound to one or more CustomComboBox controls. The blnNew and blnEdit flags decide whether a list
' starts with an item selected, so they must be set before these methods run. Errors are caught in
' each method and shown to the user rather than passed to the caller.
Imports BCLEFM

Partial Public Class frmStudentMaster
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fetches the occupation master once and binds the same table to three lists. Each list is
    ''' reset, switched to table loading with two source columns, and given the table. In new mode
    ''' it then selects its first row if it has any.
    ''' </summary>
    Private Sub fill_Occupation()
        Try
            ' The empty table assigned here is what Dt_occupation keeps if the fetch below throws.
            ' In that case no list has been cleared yet, so all three keep their earlier items.
            Dt_occupation = New DataTable

            ' The Using block disposes the master object on both the normal path and the exception
            ' path, so the object lives only for the one fetch.
            Using ObjOccupation As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "OCCUPATION", strDatabaseType, m_Variable.intGlobalUserID)
                ' DataTableCollection returns Nothing for a table name it does not hold, so if the
                ' result set has no "Master_info" table the field becomes Nothing rather than the
                ' empty table created above.
                Dt_occupation = ObjOccupation.GetMaster(-1, strDatabaseType).Tables("Master_info")
            End Using


            ' Each list is reset the same way: its selection is cleared, its items are removed,
            ' its loading mode is set, then its source columns, and last its table.
            ddlFOccupation.SelectedIndex = -1
            ddlFOccupation.Items.Clear()
            ddlFOccupation.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ddlFOccupation.SourceDataString = New String() {"name", "id"}
            ddlFOccupation.SourceDataTable = Dt_occupation
            ' The count test keeps index 0 from being set on a list that the table left empty.
            ' VB's And evaluates both sides, but both are cheap reads here.
            If blnNew = True And ddlFOccupation.Items.Count > 0 Then
                ddlFOccupation.SelectedIndex = 0
            End If

            ' This list is bound to the same DataTable instance as the list above, so all three
            ' lists show the rows of a single fetch.
            ddlMOccupation.SelectedIndex = -1
            ddlMOccupation.Items.Clear()
            ddlMOccupation.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ddlMOccupation.SourceDataString = New String() {"name", "id"}
            ddlMOccupation.SourceDataTable = Dt_occupation
            If blnNew = True And ddlMOccupation.Items.Count > 0 Then
                ddlMOccupation.SelectedIndex = 0
            End If

            ' Same binding again for the third list. An exception here leaves the first two lists
            ' already filled.
            ddlGoccuption.SelectedIndex = -1
            ddlGoccuption.Items.Clear()
            ddlGoccuption.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ddlGoccuption.SourceDataString = New String() {"name", "id"}
            ddlGoccuption.SourceDataTable = Dt_occupation
            If blnNew = True And ddlGoccuption.Items.Count > 0 Then
                ddlGoccuption.SelectedIndex = 0
            End If

        Catch x As Exception
            ' Failures go through ShowErrorMessage and are not rethrown, so the caller carries on
            ' with whatever lists were filled before the error.
            ShowErrorMessage(x)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the department lists the same way. The fetch runs before any list is cleared, so a
    ''' failed fetch leaves all three lists with their earlier contents. An error ends the method
    ''' with a message to the user.
    ''' </summary>
    Private Sub fill_Department()
        Try

            ' As with occupation, if the fetch throws, Dt_Department is left holding this empty
            ' table.
            Dt_Department = New DataTable

            Using ObjDepartment As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "DEPARTMENT", strDatabaseType, m_Variable.intGlobalUserID)
                ' The department master is requested with -1 as the first GetMaster argument, the
                ' same value used for occupation, qualification and designation.
                Dt_Department = ObjDepartment.GetMaster(-1, strDatabaseType).Tables("Master_info")
            End Using

            ddlFDepartment.SelectedIndex = -1
            ddlFDepartment.Items.Clear()
            ddlFDepartment.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ddlFDepartment.SourceDataString = New String() {"name", "id"}
            ddlFDepartment.SourceDataTable = Dt_Department
            If blnNew = True And ddlFDepartment.Items.Count > 0 Then
                ddlFDepartment.SelectedIndex = 0
            End If

            ddlMdepartment.SelectedIndex = -1
            ddlMdepartment.Items.Clear()
            ddlMdepartment.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ddlMdepartment.SourceDataString = New String() {"name", "id"}
            ddlMdepartment.SourceDataTable = Dt_Department
            If blnNew = True And ddlMdepartment.Items.Count > 0 Then
                ddlMdepartment.SelectedIndex = 0
            End If

            ddlGdepartment.SelectedIndex = -1
            ddlGdepartment.Items.Clear()
            ddlGdepartment.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ddlGdepartment.SourceDataString = New String() {"name", "id"}
            ddlGdepartment.SourceDataTable = Dt_Department
            If blnNew = True And ddlGdepartment.Items.Count > 0 Then
                ddlGdepartment.SelectedIndex = 0
            End If

        Catch x As Exception
            ShowErrorMessage(x)

        End Try
    End Sub

    ''' <summary>
    ''' Fills the qualification lists the same way. A failure ends the method with a message and
    ''' leaves the remaining lists untouched.
    ''' </summary>
    Private Sub fill_QUALIFICATION()
        Try
            ' If the fetch throws, Dt_Qualification is left holding this empty table.
            Dt_Qualification = New DataTable

            Using ObjQualification As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "QUALIFICATION", strDatabaseType, m_Variable.intGlobalUserID)
                ' Qualification rows are fetched once and bound to all three qualification lists
                ' below.
                Dt_Qualification = ObjQualification.GetMaster(-1, strDatabaseType).Tables("Master_info")
            End Using

            ddlFQualification.SelectedIndex = -1
            ddlFQualification.Items.Clear()
            ddlFQualification.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ddlFQualification.SourceDataString = New String() {"name", "id"}
            ddlFQualification.SourceDataTable = Dt_Qualification
            If blnNew = True And ddlFQualification.Items.Count > 0 Then
                ddlFQualification.SelectedIndex = 0
            End If

            ddlMqualification.SelectedIndex = -1
            ddlMqualification.Items.Clear()
            ddlMqualification.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ddlMqualification.SourceDataString = New String() {"name", "id"}
            ddlMqualification.SourceDataTable = Dt_Qualification
            If blnNew = True And ddlMqualification.Items.Count > 0 Then
                ddlMqualification.SelectedIndex = 0
            End If

            ddlGQualifiction.SelectedIndex = -1
            ddlGQualifiction.Items.Clear()
            ddlGQualifiction.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ddlGQualifiction.SourceDataString = New String() {"name", "id"}
            ddlGQualifiction.SourceDataTable = Dt_Qualification
            If blnNew = True And ddlGQualifiction.Items.Count > 0 Then
                ddlGQualifiction.SelectedIndex = 0
            End If

        Catch x As Exception
            ShowErrorMessage(x)

        End Try
    End Sub

    ''' <summary>
    ''' Fills the designation lists the same way. A failure ends the method with a message and
    ''' leaves the remaining lists untouched.
    ''' </summary>
    Private Sub Fill_Degination()
        Try
            ' If the fetch throws, dt_designation is left holding this empty table.
            dt_designation = New DataTable

            Using ObjDegination As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "DESIGNATION", strDatabaseType, m_Variable.intGlobalUserID)
                ' Designation rows are fetched once and bound to all three designation lists
                ' below.
                dt_designation = ObjDegination.GetMaster(-1, strDatabaseType).Tables("Master_info")
            End Using

            ddlFDesignatin.SelectedIndex = -1
            ddlFDesignatin.Items.Clear()
            ddlFDesignatin.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ddlFDesignatin.SourceDataString = New String() {"name", "id"}
            ddlFDesignatin.SourceDataTable = dt_designation
            If blnNew = True And ddlFDesignatin.Items.Count > 0 Then
                ddlFDesignatin.SelectedIndex = 0
            End If

            ddlMdesignation.SelectedIndex = -1
            ddlMdesignation.Items.Clear()
            ddlMdesignation.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ddlMdesignation.SourceDataString = New String() {"name", "id"}
            ddlMdesignation.SourceDataTable = dt_designation
            If blnNew = True And ddlMdesignation.Items.Count > 0 Then
                ddlMdesignation.SelectedIndex = 0
            End If

            ddlGDesignation.SelectedIndex = -1
            ddlGDesignation.Items.Clear()
            ddlGDesignation.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ddlGDesignation.SourceDataString = New String() {"name", "id"}
            ddlGDesignation.SourceDataTable = dt_designation
            If blnNew = True And ddlGDesignation.Items.Count > 0 Then
                ddlGDesignation.SelectedIndex = 0
            End If

        Catch x As Exception
            ShowErrorMessage(x)

        End Try

    End Sub

    ''' <summary>
    ''' Fills every remaining list in one pass: first the master-table lists, each with its own
    ''' fetch, then the lists built from fixed item arrays. The steps run in order inside one Try,
    ''' so an error stops the pass and every list after that point keeps its earlier contents.
    ''' </summary>
    Private Sub Fill_All_Combo()
        Try
            dt_session = New DataTable
            ' Session is the only master in this method fetched with -1; every later fetch here
            ' passes 0 as the first GetMaster argument.
            Using ObjSession As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "SESSIONMASTER", strDatabaseType, m_Variable.intGlobalUserID)
                dt_session = ObjSession.GetMaster(-1, strDatabaseType).Tables("Master_info")
            End Using

            ddl_session.SelectedIndex = -1
            ddl_session.Items.Clear()
            ddl_session.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ' Only one source column is given for sessions, unlike the "name"/"id" pairs used by
            ' most lists. Blood group, religion, social status and nationality also use a single
            ' column.
            ddl_session.SourceDataString = New String() {"session_name"}
            ddl_session.SourceDataTable = dt_session
            If blnNew = True And ddl_session.Items.Count > 0 Then
                ddl_session.SelectedIndex = 0
            End If

            Dt_Branch = New System.Data.DataTable
            Using ObjBranchMst As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "BRANCH", strDatabaseType, m_Variable.intGlobalUserID)
                ' Branch rows are requested with 0 and bound to ddl_Branch with the "name" and
                ' "id" columns.
                Dt_Branch = ObjBranchMst.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            ddl_Branch.SelectedIndex = -1
            ddl_Branch.Items.Clear()
            ddl_Branch.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ddl_Branch.SourceDataString = New String() {"name", "id"}
            ddl_Branch.SourceDataTable = Dt_Branch
            If blnNew = True And ddl_Branch.Items.Count > 0 Then
                ddl_Branch.SelectedIndex = 0
            End If

            Dt_SchoolName = New DataTable
            Using ObjSchool As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "SCHOOL", strDatabaseType, m_Variable.intGlobalUserID)
                Dt_SchoolName = ObjSchool.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using

            ddl_School.SelectedIndex = -1
            ddl_School.Items.Clear()
            ddl_School.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ' The school master is read through its "school_nm" column, not "name", so the column
            ' list must match that master's schema.
            ddl_School.SourceDataString = New String() {"school_nm", "id"}
            ddl_School.SourceDataTable = Dt_SchoolName
            If blnNew = True And ddl_School.Items.Count > 0 Then
                ddl_School.SelectedIndex = 0
            End If

            Dt_Class = New DataTable
            Using ObjClass As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "CLASS", strDatabaseType, m_Variable.intGlobalUserID)
                Dt_Class = ObjClass.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using

            ddl_Class.SelectedIndex = -1
            ddl_Class.Items.Clear()
            ddl_Class.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ' The class master's display column is "class_name".
            ddl_Class.SourceDataString = New String() {"class_name", "id"}
            ddl_Class.SourceDataTable = Dt_Class
            If blnNew = True And ddl_Class.Items.Count > 0 Then
                ddl_Class.SelectedIndex = 0
            End If

            Dt_BloodGrp = New DataTable
            ' Blood group passes the literal 1 in the user-id position instead of
            ' m_Variable.intGlobalUserID. Religion, social status, nationality, shift group, shift
            ' master and holiday group do the same.
            Using ObjBloodGroup As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "BLOODGROUP", strDatabaseType, 1)
                Dt_BloodGrp = ObjBloodGroup.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using

            ddl_BloodGroup.SelectedIndex = -1
            ddl_BloodGroup.Items.Clear()
            ddl_BloodGroup.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ddl_BloodGroup.SourceDataString = New String() {"name"}
            ddl_BloodGroup.SourceDataTable = Dt_BloodGrp
            If blnNew = True And ddl_BloodGroup.Items.Count > 0 Then
                ddl_BloodGroup.SelectedIndex = 0
            End If


            Dt_Religion = New DataTable
            Using ObjReligion As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "RELIGION", strDatabaseType, 1)
                Dt_Religion = ObjReligion.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using

            ' Unlike most lists, religion gets no first-item default in new mode, so it stays at
            ' index -1 until the user picks.
            ddl_Reglion.SelectedIndex = -1
            ddl_Reglion.Items.Clear()
            ddl_Reglion.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ddl_Reglion.SourceDataString = New String() {"name"}
            ddl_Reglion.SourceDataTable = Dt_Religion

            Dt_Social_Status = New DataTable
            Using ObjSocialStatus As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "SOCIALSTATUS", strDatabaseType, 1)
                Dt_Social_Status = ObjSocialStatus.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using


            ' Social status also has no new-mode default and stays unselected.
            ddlSocial.SelectedIndex = -1
            ddlSocial.Items.Clear()
            ddlSocial.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ddlSocial.SourceDataString = New String() {"name"}
            ddlSocial.SourceDataTable = Dt_Social_Status

            Dt_Nationality = New DataTable
            Using ObjNationality As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "NATIONALITY", strDatabaseType, 1)
                Dt_Nationality = ObjNationality.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using

            ' Nationality also has no new-mode default and stays unselected.
            ddlNationality.SelectedIndex = -1
            ddlNationality.Items.Clear()
            ddlNationality.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ddlNationality.SourceDataString = New String() {"name"}
            ddlNationality.SourceDataTable = Dt_Nationality

            Dt_ShiftGroup = New DataTable
            Using objShiftGroup As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "SHIFTGROUP", strDatabaseType, 1)
                Dt_ShiftGroup = objShiftGroup.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using

            ddl_ShiftGroup.SelectedIndex = -1
            ddl_ShiftGroup.Items.Clear()
            ddl_ShiftGroup.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ddl_ShiftGroup.SourceDataString = New String() {"name", "id"}
            ddl_ShiftGroup.SourceDataTable = Dt_ShiftGroup
            If blnNew = True And ddl_ShiftGroup.Items.Count > 0 Then
                ddl_ShiftGroup.SelectedIndex = 0
            End If


            Dt_ShiftMst = New DataTable
            ' The name objShiftGroup is reused here. This is legal because each Using block scopes
            ' its own variable, and this one reads the "SHIFTMASTER" master into Dt_ShiftMst for
            ' ddl_ShiftEmp.
            Using objShiftGroup As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "SHIFTMASTER", strDatabaseType, 1)
                Dt_ShiftMst = objShiftGroup.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using

            ddl_ShiftEmp.SelectedIndex = -1
            ddl_ShiftEmp.Items.Clear()
            ddl_ShiftEmp.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ddl_ShiftEmp.SourceDataString = New String() {"name", "id"}
            ddl_ShiftEmp.SourceDataTable = Dt_ShiftMst
            If blnNew = True And ddl_ShiftEmp.Items.Count > 0 Then
                ddl_ShiftEmp.SelectedIndex = 0
            End If

            Dt_HolidayGroup = New DataTable
            Using ObjHolidayGrp As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "HOLIDAYGROUP", strDatabaseType, 1)
                Dt_HolidayGroup = ObjHolidayGrp.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            ddl_HolidayGroup.SelectedIndex = -1
            ddl_HolidayGroup.Items.Clear()
            ddl_HolidayGroup.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ' The holiday group master is read through its "group_name" column.
            ddl_HolidayGroup.SourceDataString = New String() {"group_name", "id"}
            ddl_HolidayGroup.SourceDataTable = Dt_HolidayGroup
            If blnNew = True And ddl_HolidayGroup.Items.Count > 0 Then
                ddl_HolidayGroup.SelectedIndex = 0
            End If

            Dt_EmpGroup = New DataTable
            ' This fetch goes back to passing the logged-in user id. Its rows land in Dt_EmpGroup
            ' and are bound to ddl_StuGroup.
            Using objEmpGroup As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "STUCATEGORY", strDatabaseType, m_Variable.intGlobalUserID)
                Dt_EmpGroup = objEmpGroup.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using


            ddl_StuGroup.SelectedIndex = -1
            ddl_StuGroup.Items.Clear()
            ddl_StuGroup.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ddl_StuGroup.SourceDataString = New String() {"name", "id"}
            ddl_StuGroup.SourceDataTable = Dt_EmpGroup
            If blnNew = True And ddl_StuGroup.Items.Count > 0 Then
                ddl_StuGroup.SelectedIndex = 0
            End If


            ' In VB the array bound is the upper index, so AryCate1(2) holds three items, indexes
            ' 0 to 2. The fixed lists below follow the same rule.
            Dim AryCate1(2) As MTGCComboBoxItem
            AryCate1(0) = New MTGCComboBoxItem("Good", "", "", "")
            AryCate1(1) = New MTGCComboBoxItem("Handicaped", "", "", "")
            AryCate1(2) = New MTGCComboBoxItem("Other", "", "", "")
            ddlPhysical.SelectedIndex = -1
            ddlPhysical.Items.Clear()
            ' Loading type 0 is used with Items.AddRange, in place of the ArrayList mode with a
            ' source table used above. Each item carries its text and three empty strings.
            ddlPhysical.LoadingType = 0
            ddlPhysical.Items.AddRange(AryCate1)
            ' There is no count check because the array always supplies three items. In new mode
            ' index 0 selects "Good".
            If blnNew Then
                ddlPhysical.SelectedIndex = 0
            End If


            Dim ArrayCategory(2) As MTGCComboBoxItem
            ' Item order sets the index: in new mode index 0 selects "Male".
            ArrayCategory(0) = New MTGCComboBoxItem("Male", "", "", "")
            ArrayCategory(1) = New MTGCComboBoxItem("Female", "", "", "")
            ArrayCategory(2) = New MTGCComboBoxItem("Trans Gender", "", "", "")
            ddl_Gender.SelectedIndex = -1
            ddl_Gender.Items.Clear()
            ddl_Gender.LoadingType = 0
            ddl_Gender.Items.AddRange(ArrayCategory)
            If blnNew Then
                ddl_Gender.SelectedIndex = 0
            End If


            Dim ArrayCate(1) As MTGCComboBoxItem
            ArrayCate(0) = New MTGCComboBoxItem("YES", "", "", "")
            ArrayCate(1) = New MTGCComboBoxItem("NO", "", "", "")
            ' The YES/NO list is reset like the others, but its default depends on blnEdit rather
            ' than blnNew.
            DDLSTRUCKOFF.SelectedIndex = -1
            DDLSTRUCKOFF.Items.Clear()
            DDLSTRUCKOFF.LoadingType = 0
            DDLSTRUCKOFF.Items.AddRange(ArrayCate)
            ' In edit mode index 1 selects "NO". In new mode nothing is selected and the list
            ' stays at -1.
            If blnEdit Then
                DDLSTRUCKOFF.SelectedIndex = 1
            End If

            ' ArrayCate2(3) holds four items, indexes 0 to 3. In new mode index 0 selects "Father
            ' & Mother".
            Dim ArrayCate2(3) As MTGCComboBoxItem
            ArrayCate2(0) = New MTGCComboBoxItem("Father & Mother", "", "", "")
            ArrayCate2(1) = New MTGCComboBoxItem("Father", "", "", "")
            ArrayCate2(2) = New MTGCComboBoxItem("Mother", "", "", "")
            ArrayCate2(3) = New MTGCComboBoxItem("Guardians", "", "", "")
            ddl_Living.SelectedIndex = -1
            ddl_Living.Items.Clear()
            ddl_Living.LoadingType = 0
            ddl_Living.Items.AddRange(ArrayCate2)
            If blnNew Then
                ddl_Living.SelectedIndex = 0
            End If

            ''''''Father Marital Statues''''''''
            Dim AryCate3(3) As MTGCComboBoxItem
            ' Four marital-status items, indexes 0 to 3. In new mode each of the three
            ' marital-status lists starts at "Married".
            AryCate3(0) = New MTGCComboBoxItem("Married", "", "", "")
            AryCate3(1) = New MTGCComboBoxItem("Unmarried", "", "", "")
            AryCate3(2) = New MTGCComboBoxItem("Divorced", "", "", "")
            AryCate3(3) = New MTGCComboBoxItem("Widowed", "", "", "")
            ddlG_Father_MStatus.SelectedIndex = -1
            ddlG_Father_MStatus.Items.Clear()
            ddlG_Father_MStatus.LoadingType = 0
            ddlG_Father_MStatus.Items.AddRange(AryCate3)
            If blnNew Then
                ddlG_Father_MStatus.SelectedIndex = 0
            End If

            ''''''Mother Marital Statues''''''''
            Dim AryCate4(3) As MTGCComboBoxItem
            ' A separate array of new items is built for each marital-status list, so no item
            ' object is shared between two controls.
            AryCate4(0) = New MTGCComboBoxItem("Married", "", "", "")
            AryCate4(1) = New MTGCComboBoxItem("Unmarried", "", "", "")
            AryCate4(2) = New MTGCComboBoxItem("Divorced", "", "", "")
            AryCate4(3) = New MTGCComboBoxItem("Widowed", "", "", "")
            ddlMother_Marital_Status.SelectedIndex = -1
            ddlMother_Marital_Status.Items.Clear()
            ddlMother_Marital_Status.LoadingType = 0
            ddlMother_Marital_Status.Items.AddRange(AryCate4)
            If blnNew Then
                ddlMother_Marital_Status.SelectedIndex = 0
            End If

            Dim AryCate5(3) As MTGCComboBoxItem
            ' The third copy of the same four items, for the guardian marital-status list.
            AryCate5(0) = New MTGCComboBoxItem("Married", "", "", "")
            AryCate5(1) = New MTGCComboBoxItem("Unmarried", "", "", "")
            AryCate5(2) = New MTGCComboBoxItem("Divorced", "", "", "")
            AryCate5(3) = New MTGCComboBoxItem("Widowed", "", "", "")
            ddlGuardian_marital_status.SelectedIndex = -1
            ddlGuardian_marital_status.Items.Clear()
            ddlGuardian_marital_status.LoadingType = 0
            ddlGuardian_marital_status.Items.AddRange(AryCate5)
            If blnNew Then
                ddlGuardian_marital_status.SelectedIndex = 0
            End If
        Catch x As Exception
            ' Unlike the other fill methods, this one reports errors with a plain MsgBox of the
            ' exception message, without ShowErrorMessage.
            MsgBox(x.Message)
        End Try

    End Sub


End Class
