' Turns the text shown in the form's many combo boxes into numeric ids kept in form-level fields,
' and fills cascading country, state and city lists for three address sets whose names start with
' F, M and G. Get_CountryStateCity loads one shared table in which countries, states and cities
' are told apart by tag_type and linked upward by parent_id. Fill_Country_DataTable must run after
' it, copying the country rows into three tables bound to the country combos. Fill_statePer_Combo
' and Fill_CityPer_Combo then narrow that shared table by parent_id for the set named in
' strddlState or strddlcity, storing the chosen country or state id as they go. Get_Master_Id
' reads those per-set tables, so it can resolve states and cities only after the cascade has
' filled them.
Partial Public Class frmStudentMaster
    Inherits System.Windows.Forms.Form

#Region "Combobox Declaration"


#End Region

#Region "Fill/Get Fid when Combo box selcted index is change"
    ''' <summary>
    ''' Each lookup matches the combo's trimmed text exactly against one name column of its source
    ''' DataTable and copies the first matching row's id into a field. Single quotes are doubled so
    ''' a name like O'Neil still forms a valid Select filter instead of ending the string early.
    ''' What happens on no match differs by lookup: some fields fall back to 1, some to 0, and some
    ''' keep their earlier value.
    ''' </summary>
    Private Sub Get_Master_Id()
        Try
            Dim dtRowArray As DataRow()

            ' An empty session text leaves intsessionId untouched, while text that matches no
            ' session sets it to 0.
            If ddl_session.Text.Length > 0 Then
                dtRowArray = dt_session.Select("session_name='" & ddl_session.Text.Trim.Replace("'", "''") & "'")
                If dtRowArray.Length > 0 Then
                    ' Unlike most lookups below, the id is assigned without Val.
                    intsessionId = dtRowArray(0).Item("id")
                Else
                    intsessionId = 0
                End If
            End If
            ' Branch, school and class fall back to 1 rather than 0 when the text matches no row.
            dtRowArray = Dt_Branch.Select("name='" & ddl_Branch.Text.Trim.Replace("'", "''") & "'")
            If dtRowArray.Length > 0 Then
                intBranchId = Val(dtRowArray(0).Item("id"))
            Else
                intBranchId = 1
            End If
            dtRowArray = Dt_SchoolName.Select("school_nm='" & ddl_School.Text.Trim.Replace("'", "''") & "'")
            If dtRowArray.Length > 0 Then
                intSchoolId = Val(dtRowArray(0).Item("id"))
            Else
                intSchoolId = 1
            End If
            dtRowArray = Dt_Class.Select("class_name='" & ddl_Class.Text.Trim.Replace("'", "''") & "'")
            If dtRowArray.Length > 0 Then
                intClassId = Val(dtRowArray(0).Item("id"))
            Else
                intClassId = 1
            End If

            ' From here on, a lookup without an Else keeps the field's previous value when nothing
            ' matches, so an id from an earlier record or selection can survive into this one.
            dtRowArray = Dt_EmpGroup.Select("name='" & ddl_StuGroup.Text.Trim.Replace("'", "''") & "'")
            If dtRowArray.Length > 0 Then
                intCategoryId = Val(dtRowArray(0).Item("id"))
            End If

            dtRowArray = Dt_Religion.Select("name='" & ddl_Reglion.Text.Trim.Replace("'", "''") & "'")
            If dtRowArray.Length > 0 Then
                intReligion_Id = Val(dtRowArray(0).Item("id"))
            End If

            dtRowArray = Dt_Social_Status.Select("name='" & ddlSocial.Text.Trim.Replace("'", "''") & "'")
            If dtRowArray.Length > 0 Then
                intSocStatus_Id = Val(dtRowArray(0).Item("id"))
            End If

            dtRowArray = Dt_Nationality.Select("name='" & ddlNationality.Text.Trim.Replace("'", "''") & "'")
            If dtRowArray.Length > 0 Then
                intNationality_Id = Val(dtRowArray(0).Item("id"))
            End If

            dtRowArray = Dt_BloodGrp.Select("name='" & ddl_BloodGroup.Text.Trim.Replace("'", "''") & "'")
            If dtRowArray.Length > 0 Then
                intBloodGrp_Id = Val(dtRowArray(0).Item("id"))
            End If


            dtRowArray = Dt_HolidayGroup.Select("group_name='" & ddl_HolidayGroup.Text.Trim.Replace("'", "''") & "'")
            If dtRowArray.Length > 0 Then
                intHolidayGroup = Val(dtRowArray(0).Item("id"))
            End If

            dtRowArray = Dt_ShiftGroup.Select("name='" & ddl_ShiftGroup.Text.Trim.Replace("'", "''") & "'")
            If dtRowArray.Length > 0 Then
                intShiftGroup = Val(dtRowArray(0).Item("id"))
            End If

            dtRowArray = Dt_ShiftMst.Select("name='" & ddl_ShiftEmp.Text.Trim.Replace("'", "''") & "'")
            If dtRowArray.Length > 0 Then
                intShiftID = Val(dtRowArray(0).Item("id"))
            End If
            dtRowArray = Dt_Department.Select("name='" & ddlFDepartment.Text.Trim.Replace("'", "''") & "'")
            If dtRowArray.Length > 0 Then
                intFDeparment = Val(dtRowArray(0).Item("id"))
            End If

            dtRowArray = dt_designation.Select("name='" & ddlFDesignatin.Text.Trim.Replace("'", "''") & "'")
            If dtRowArray.Length > 0 Then
                intFDesignation = Val(dtRowArray(0).Item("id"))
            End If

            ' The state, city and country tables for each set are filled by the cascade methods.
            ' An empty father-side state table forces intFstate to 0, but empty city and country
            ' tables leave their fields unchanged.
            If Dt_FState_Per.Rows.Count > 0 Then
                dtRowArray = Dt_FState_Per.Select("name='" & ddlFstate.Text.Trim.Replace("'", "''") & "'")
                If dtRowArray.Length > 0 Then
                    intFstate = Val(dtRowArray(0).Item("id"))
                End If
            Else
                intFstate = 0
            End If

            If Dt_FCity_Per.Rows.Count > 0 Then
                dtRowArray = Dt_FCity_Per.Select("name='" & ddlFcity.Text.Trim.Replace("'", "''") & "'")
                If dtRowArray.Length > 0 Then
                    intFcity = Val(dtRowArray(0).Item("id"))
                End If
            End If

            If Dt_FCountry_Per.Rows.Count > 0 Then
                dtRowArray = Dt_FCountry_Per.Select("name='" & ddlFCountry.Text.Trim.Replace("'", "''") & "'")
                If dtRowArray.Length > 0 Then
                    intFCountry = Val(dtRowArray(0).Item("id"))
                End If
            End If
            ' Qualification and occupation lookups reset their field to 0 when there is no match,
            ' so a cleared combo is stored as 0.
            dtRowArray = Dt_Qualification.Select("name='" & ddlFQualification.Text.Trim.Replace("'", "''") & "'")
            If dtRowArray.Length > 0 Then
                intFQualification = dtRowArray(0).Item("id")
            Else
                intFQualification = 0
            End If

            ' The same department and designation tables serve the F, M and G sets; only the combo
            ' and the target field differ.
            dtRowArray = Dt_Department.Select("name='" & ddlMdepartment.Text.Trim.Replace("'", "''") & "'")
            If dtRowArray.Length > 0 Then
                intMDeparment = Val(dtRowArray(0).Item("id"))
            End If

            dtRowArray = dt_designation.Select("name='" & ddlMdesignation.Text.Trim.Replace("'", "''") & "'")
            If dtRowArray.Length > 0 Then
                intMDesignation = Val(dtRowArray(0).Item("id"))
            End If

            ' Unlike the F set, an empty M state table does not reset intMstate.
            If Dt_MState_Per.Rows.Count > 0 Then
                dtRowArray = Dt_MState_Per.Select("name='" & DDlMstate.Text.Trim.Replace("'", "''") & "'")
                If dtRowArray.Length > 0 Then
                    intMstate = Val(dtRowArray(0).Item("id"))
                End If
            End If


            If Dt_MCountry_Per.Rows.Count > 0 Then
                dtRowArray = Dt_MCountry_Per.Select("name='" & ddlMcountry.Text.Trim.Replace("'", "''") & "'")
                If dtRowArray.Length > 0 Then
                    intMCountry = Val(dtRowArray(0).Item("id"))
                End If
            End If


            If Dt_MCity_Per.Rows.Count > 0 Then
                dtRowArray = Dt_MCity_Per.Select("name='" & ddlMcity.Text.Trim.Replace("'", "''") & "'")
                If dtRowArray.Length > 0 Then
                    intMcity = Val(dtRowArray(0).Item("id"))
                End If
            End If

            dtRowArray = Dt_Qualification.Select("name='" & ddlMqualification.Text.Trim.Replace("'", "''") & "'")
            If dtRowArray.Length > 0 Then
                intMQualification = dtRowArray(0).Item("id")
            Else
                intMQualification = 0
            End If

            dtRowArray = Dt_Department.Select("name='" & ddlGdepartment.Text.Trim.Replace("'", "''") & "'")
            If dtRowArray.Length > 0 Then
                intGDeparment = Val(dtRowArray(0).Item("id"))
            End If

            dtRowArray = dt_designation.Select("name='" & ddlGDesignation.Text.Trim.Replace("'", "''") & "'")
            If dtRowArray.Length > 0 Then
                intGDesignation = Val(dtRowArray(0).Item("id"))
            End If


            If Dt_GState_Per.Rows.Count > 0 Then
                dtRowArray = Dt_GState_Per.Select("name='" & ddlGstate.Text.Trim.Replace("'", "''") & "'")
                If dtRowArray.Length > 0 Then
                    intGstate = Val(dtRowArray(0).Item("id"))
                End If
            End If


            If Dt_GCountry_Per.Rows.Count > 0 Then
                dtRowArray = Dt_GCountry_Per.Select("name='" & ddlGCountry.Text.Trim.Replace("'", "''") & "'")
                If dtRowArray.Length > 0 Then
                    intGCountry = Val(dtRowArray(0).Item("id"))
                End If

            End If


            If Dt_GCity_Per.Rows.Count > 0 Then
                dtRowArray = Dt_GCity_Per.Select("name='" & ddlGcity.Text.Trim.Replace("'", "''") & "'")
                If dtRowArray.Length > 0 Then
                    intGcity = Val(dtRowArray(0).Item("id"))
                End If
            End If

            ' As with the other qualification lookups, there is no Val conversion here, and a miss
            ' gives 0.
            dtRowArray = Dt_Qualification.Select("name='" & ddlGQualifiction.Text.Trim.Replace("'", "''") & "'")
            If dtRowArray.Length > 0 Then
                intGQualification = dtRowArray(0).Item("id")
            Else
                intGQualification = 0
            End If

            ' All three occupation lookups share Dt_occupation and differ only in the combo read
            ' and the field written.
            dtRowArray = Dt_occupation.Select("name='" & ddlFOccupation.Text.Trim.Replace("'", "''") & "'")
            If dtRowArray.Length > 0 Then
                intFOccuption = dtRowArray(0).Item("id")
            Else
                intFOccuption = 0
            End If

            dtRowArray = Dt_occupation.Select("name='" & ddlMOccupation.Text.Trim.Replace("'", "''") & "'")
            If dtRowArray.Length > 0 Then
                intMOccuption = dtRowArray(0).Item("id")
            Else
                intMOccuption = 0
            End If

            dtRowArray = Dt_occupation.Select("name='" & ddlGoccuption.Text.Trim.Replace("'", "''") & "'")
            If dtRowArray.Length > 0 Then
                intGOccuption = dtRowArray(0).Item("id")
            Else
                intGOccuption = 0
            End If
        Catch ex As Exception
            ' An exception stops the remaining lookups. Fields already assigned keep their new
            ' values and later ones keep their old values.
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region

#Region "Country state city combo fill"

    ''' <summary>
    ''' Replaces Dt_CountryStateCity with the "Master_info" table returned by GetMaster. If that
    ''' call throws, the field is left holding the empty DataTable created just before, so every
    ''' later filter on it finds no rows.
    ''' </summary>
    Private Sub Get_CountryStateCity()
        Try
            Dt_CountryStateCity = New DataTable
            Using objcsc As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "CSC", strDatabaseType, 1)
                Dt_CountryStateCity = objcsc.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Each country combo gets its own ToTable copy of the country rows, so later changes to the
    ''' shared DefaultView.RowFilter for states and cities do not alter the country lists. The
    ''' country filter stays on the shared view until a cascade method replaces it.
    ''' </summary>
    Private Sub Fill_Country_DataTable()
        Try
            Dt_CountryStateCity.DefaultView.RowFilter = "tag_type = 'COUNTRY' "
            Dt_FCountry_Per = Dt_CountryStateCity.DefaultView.ToTable
            ' The selection is reset and the old items are cleared before rebinding, so the combo
            ' holds only rows from the new table.
            ddlFCountry.SelectedIndex = -1
            ddlFCountry.Items.Clear()
            ddlFCountry.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            ddlFCountry.SourceDataString = New String() {"name", "parent_id"}
            ddlFCountry.SourceDataTable = Dt_FCountry_Per
            Dt_CountryStateCity.DefaultView.RowFilter = "tag_type = 'COUNTRY' "
            Dt_MCountry_Per = Dt_CountryStateCity.DefaultView.ToTable
            ddlMcountry.SelectedIndex = -1
            ddlMcountry.Items.Clear()
            ddlMcountry.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            ddlMcountry.SourceDataString = New String() {"name", "parent_id"}
            ddlMcountry.SourceDataTable = Dt_MCountry_Per
            Dt_CountryStateCity.DefaultView.RowFilter = "tag_type = 'COUNTRY' "
            Dt_GCountry_Per = Dt_CountryStateCity.DefaultView.ToTable
            ddlGCountry.SelectedIndex = -1
            ddlGCountry.Items.Clear()
            ddlGCountry.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            ddlGCountry.SourceDataString = New String() {"name", "parent_id"}
            ddlGCountry.SourceDataTable = Dt_GCountry_Per
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' strddlState picks which set to refresh. The country row is found by name with tag_type
    ''' COUNTRY, its id is stored, and the state filter uses it as parent_id. For example, if the
    ''' selected country's row has id 5, the filter becomes tag_type = 'STATE' and parent_id=5, and
    ''' Dt_FState_Per receives only that country's states. If no country matches, the state combo
    ''' and the country id keep their previous contents.
    ''' </summary>
    Private Sub Fill_statePer_Combo()
        Try
            Dim drArray As DataRow()
            If strddlState = "FCOUNTRY" Then
                drArray = Dt_CountryStateCity.Select("name='" & ddlFCountry.Text.Trim.Replace("'", "''") & "' and tag_type='COUNTRY'")
                If drArray.Length > 0 Then
                    intFCountry = Val(drArray(0).Item("id"))
                    ' The filtered view is copied with ToTable, so Dt_FState_Per keeps these rows
                    ' even after the shared RowFilter is changed again.
                    Dt_CountryStateCity.DefaultView.RowFilter = "tag_type = 'STATE' and parent_id=" + intFCountry.ToString() + "  "
                    Dt_FState_Per = Dt_CountryStateCity.DefaultView.ToTable

                    ddlFstate.SelectedIndex = -1
                    ddlFstate.Items.Clear()
                    ddlFstate.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
                    ddlFstate.SourceDataString = New String() {"name"}
                    ddlFstate.SourceDataTable = Dt_FState_Per
                    ' SelectedIndex was just set to -1 and the items cleared, so the first state
                    ' is chosen only for a new record and only if binding the new table left an
                    ' item selected.
                    If blnNew = True And ddlFstate.Items.Count > 0 And ddlFstate.SelectedIndex > -1 Then
                        ddlFstate.SelectedIndex = 0
                    End If

                End If
            End If
            ' These are separate If blocks rather than ElseIf, but strddlState holds a single
            ' value, so at most one block runs per call.
            If strddlState = "MCOUNTRY" Then
                drArray = Dt_CountryStateCity.Select("name='" & ddlMcountry.Text.Trim.Replace("'", "''") & "' and tag_type='COUNTRY'")
                If drArray.Length > 0 Then
                    intMCountry = Val(drArray(0).Item("id"))
                    Dt_CountryStateCity.DefaultView.RowFilter = "tag_type = 'STATE' and parent_id=" + intMCountry.ToString() + "  "
                    Dt_MState_Per = Dt_CountryStateCity.DefaultView.ToTable

                    DDlMstate.SelectedIndex = -1
                    DDlMstate.Items.Clear()
                    DDlMstate.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
                    DDlMstate.SourceDataString = New String() {"name"}
                    DDlMstate.SourceDataTable = Dt_MState_Per
                    If blnNew = True And DDlMstate.Items.Count > 0 And DDlMstate.SelectedIndex > -1 Then
                        DDlMstate.SelectedIndex = 0
                    End If

                End If
            End If

            ' Same steps for the G set, storing the country id in intGCountry.
            If strddlState = "GCOUNTRY" Then
                drArray = Dt_CountryStateCity.Select("name='" & ddlGCountry.Text.Trim.Replace("'", "''") & "' and tag_type='COUNTRY'")
                If drArray.Length > 0 Then
                    intGCountry = Val(drArray(0).Item("id"))
                    Dt_CountryStateCity.DefaultView.RowFilter = "tag_type = 'STATE' and parent_id=" + intGCountry.ToString() + "  "
                    Dt_GState_Per = Dt_CountryStateCity.DefaultView.ToTable


                    ddlGstate.SelectedIndex = -1
                    ddlGstate.Items.Clear()
                    ddlGstate.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
                    ddlGstate.SourceDataString = New String() {"name"}
                    ddlGstate.SourceDataTable = Dt_GState_Per
                    If blnNew = True And ddlGstate.Items.Count > 0 And ddlGstate.SelectedIndex > -1 Then
                        ddlGstate.SelectedIndex = 0
                    End If

                End If
            End If


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Works like the state step one level down, with strddlcity choosing the set. It returns with
    ''' nothing changed when that set's country text is blank. The state row is matched by name and
    ''' by parent_id equal to the stored country id, so the state step must have stored that id
    ''' first. For example, with intFCountry 5 and the chosen state's id 12, the city filter becomes
    ''' tag_type = 'CITY' and parent_id=12.
    ''' </summary>
    Private Sub Fill_CityPer_Combo()
        Try
            Dim drArray As DataRow()
            If strddlcity = "FCITY" Then
                ' Exit Sub leaves the whole method. Since only one set matches strddlcity, no
                ' other set is skipped.
                If ddlFCountry.Text.Trim.Length <= 0 Then
                    Exit Sub

                End If
                ' This filter has no tag_type condition, so any row with this name whose parent is
                ' the stored country id will match.
                drArray = Dt_CountryStateCity.Select("name='" & ddlFstate.Text.Trim.Replace("'", "''") & "' and parent_id=" + intFCountry.ToString() + "")
                If drArray.Length > 0 Then

                    intFstate = Val(drArray(0).Item("id"))
                    Dt_CountryStateCity.DefaultView.RowFilter = "tag_type = 'CITY' and parent_id=" + intFstate.ToString() + ""
                    Dt_FCity_Per = Dt_CountryStateCity.DefaultView.ToTable

                    ddlFcity.SelectedIndex = -1
                    ddlFcity.Items.Clear()
                    ddlFcity.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
                    ddlFcity.SourceDataString = New String() {"name"}
                    ddlFcity.SourceDataTable = Dt_FCity_Per
                    ' The first city is auto-selected only for a new record whose city combo still
                    ' has a selection after binding.
                    If blnNew = True And ddlFcity.Items.Count > 0 And ddlFcity.SelectedIndex > -1 Then
                        ddlFcity.SelectedIndex = 0
                    End If

                End If
            End If

            If strddlcity = "MCITY" Then
                If ddlMcountry.Text.Trim.Length <= 0 Then
                    Exit Sub
                End If

                ' Relies on intMCountry from the M-country step. A stale value from a different
                ' country finds no state, and the city list is left as it was.
                drArray = Dt_CountryStateCity.Select("name='" & DDlMstate.Text.Trim.Replace("'", "''") & "' and parent_id=" + intMCountry.ToString() + "")
                If drArray.Length > 0 Then

                    intMstate = Val(drArray(0).Item("id"))
                    Dt_CountryStateCity.DefaultView.RowFilter = "tag_type = 'CITY' and parent_id=" + intMstate.ToString() + ""
                    Dt_MCity_Per = Dt_CountryStateCity.DefaultView.ToTable

                    ddlMcity.SelectedIndex = -1
                    ddlMcity.Items.Clear()
                    ddlMcity.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
                    ddlMcity.SourceDataString = New String() {"name"}
                    ddlMcity.SourceDataTable = Dt_MCity_Per
                    ' In the M and G sets, the auto-select test reads the state combo's
                    ' SelectedIndex. The first city is chosen when a state is selected on a new
                    ' record and the city list has items.
                    If blnNew = True And ddlMcity.Items.Count > 0 And DDlMstate.SelectedIndex > -1 Then
                        ddlMcity.SelectedIndex = 0
                    End If

                End If
            End If

            If strddlcity = "GCITY" Then
                If ddlGCountry.Text.Trim.Length <= 0 Then
                    Exit Sub
                End If
                ' Uses intGCountry as the parent, so the G country must have been resolved before
                ' its cities can be listed.
                drArray = Dt_CountryStateCity.Select("name='" & ddlGstate.Text.Trim.Replace("'", "''") & "' and parent_id=" + intGCountry.ToString() + "")
                If drArray.Length > 0 Then
                    intGstate = Val(drArray(0).Item("id"))
                    Dt_CountryStateCity.DefaultView.RowFilter = "tag_type = 'CITY' and parent_id=" + intGstate.ToString() + ""
                    Dt_GCity_Per = Dt_CountryStateCity.DefaultView.ToTable

                    ddlGcity.SelectedIndex = -1
                    ddlGcity.Items.Clear()
                    ddlGcity.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
                    ddlGcity.SourceDataString = New String() {"name"}
                    ddlGcity.SourceDataTable = Dt_GCity_Per
                    If blnNew = True And ddlGcity.Items.Count > 0 And ddlGstate.SelectedIndex > -1 Then
                        ddlGcity.SelectedIndex = 0
                    End If

                End If
            End If


        Catch ex As Exception
            ' Any failure here is only shown in a message box. Ids and tables set before the
            ' failure keep their new values.
            MsgBox(ex.Message)
        End Try

    End Sub
#End Region

End Class
