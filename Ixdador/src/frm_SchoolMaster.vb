' Windows form that adds, modifies or views one school, college or institute record, depending on
' the call type given to its constructor and a global app type. Load picks the mode: New reserves
' the next master ID and fills the country, state and city combos; Modify copies the first row of
' the passed table into the controls before filling the combos; View only fills and disables the
' controls. Country, state and city names are resolved to IDs in one shared table,
' Dt_CountryStateCity, which Fill_All_Combo must load before Get_ID or the cascade fills run. Save
' validates, confirms, then builds a single Master_info row and hands it to the common master
' object to insert or update; in edit mode it then removes or uploads the logo.
Imports System.Runtime.InteropServices
Public Class frm_SchoolMaster
    ''' <summary>
    ''' Holds the data set that the last add or update built its row in; each of those calls
    ''' reassigns it.
    ''' </summary>
    Dim objDataSet As DataSet
    ''' <summary>
    ''' strCallType picks the mode in Load (New, Modify or View, compared case-insensitively);
    ''' strFormName is the header passed to the constructor and is also the tag used for the name
    ''' duplicate check.
    ''' </summary>
    Private strCallType, strFormHeader, strNewText, strFormName, strEmpNm, strTagType, strNm As String
    Private strFile As String
    ''' <summary>
    ''' Record being modified or viewed; Fill_Data reads only its first row. The constructor
    ''' replaces this empty table with its argument, which defaults to Nothing.
    ''' </summary>
    Private Dt_SelectedMaster As New DataTable
    ''' <summary>
    ''' blnNew and blnEdit steer Save and the combo fills; in View mode neither is set to True.
    ''' </summary>
    Private blnLoad, blnNew, blnEdit, blnSizeChange As Boolean
    Dim blnadd As Boolean
    Private strDatabaseType As String
    ''' <summary>
    ''' intSchoolID is the record's ID from the constructor, or in New mode the next ID from
    ''' LoadMaxDriverID. The other three are the ids that Get_ID and the cascade fills resolve from
    ''' the combo names, and they are written to the saved row.
    ''' </summary>
    Private intSchoolID, intCountryID, intStateID, intCityID As Integer
    ''' <summary>
    ''' Dt_CountryStateCity holds every country, state and city row, told apart by tag_type and
    ''' linked to its parent by parent_id; the other three are filtered snapshots bound to the
    ''' combos.
    ''' </summary>
    Dim Dt_CountryStateCity, Dt_Country, Dt_state, Dt_City As DataTable
    Dim OpenFileDialog1 As New OpenFileDialog()
    ''' <summary>
    ''' Logo bytes read from the record in Fill_Data; Updateschool writes them back unless a new
    ''' file was picked.
    ''' </summary>
    Dim Imagedata() As Byte

#Region "User Defined Method"
    Private Sub frm_SchoolMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            blnLoad = True
            strFile = ""
            ' Labels follow the global app type (1, 2 or 3); any other value keeps the designer
            ' texts.
            If m_Variable.intGlobalAppType = 1 Then
                lbl_Header.Text = "School Master"
                Me.lbl_SchoolCode.Text = "School Code"
                Me.lbl_SchoolName.Text = "School Name"
            ElseIf m_Variable.intGlobalAppType = 2 Then
                lbl_Header.Text = "College Master"
                Me.lbl_SchoolCode.Text = "College Code"
                Me.lbl_SchoolName.Text = "College Name"
            ElseIf m_Variable.intGlobalAppType = 3 Then
                lbl_Header.Text = "Institute Master"
                Me.lbl_SchoolCode.Text = "Institute Code"
                Me.lbl_SchoolName.Text = "Institute Name"
            End If
            dtp_Afl_Date.Value = System.DateTime.Now
            ' A call type other than these three leaves the controls as designed and sets no mode
            ' flags.
            If strCallType.ToUpper() = "NEW" Then
                blnNew = True
                blnEdit = False
                Fill_All_Combo()
                ' Get_ID needs the combo fill above to have loaded Dt_CountryStateCity first.
                Get_ID()
                LinkLbl_Logo.Visible = False
                pic_SchoolLogo.Visible = False
                ' Reserves the ID that the duplicate checks in CheckControl use; AddSchool fetches
                ' it again just before inserting.
                intSchoolID = LoadMaxDriverID()
                btn_Clear.Visible = False
            ElseIf strCallType.ToUpper = "MODIFY" Then
                blnNew = False
                blnEdit = True
                ' Fill_Data runs before Fill_All_Combo so the category read from the record is
                ' kept: Fill_All_Combo saves ddl_category's text before reloading its items and
                ' restores it in edit mode.
                Clear_Control(Me)
                Fill_Data()
                Fill_All_Combo()
                Get_ID()
            ElseIf strCallType.ToUpper() = "VIEW" Then
                ' View fills the controls but never loads the combos, so the three location IDs
                ' stay 0 and Save is disabled.
                blnEdit = False
                Fill_Data()
                Enable_False(Me)
                btn_Save.Enabled = False
                LinkLbl_Logo.Enabled = False
                btn_Clear.Enabled = False

            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub Fill_Data()
        Try
            ' An empty table leaves the controls as they are.
            If Dt_SelectedMaster.Rows.Count > 0 Then
                ' Each DBNull column maps to an empty string, or for the two date pickers to the
                ' value they already hold.
                Me.txt_code.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("code")), "", Dt_SelectedMaster.Rows(0)("code"))
                Me.txt_name.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("school_nm")), "", Dt_SelectedMaster.Rows(0)("school_nm"))
                Me.txt_address1.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("addressL1")), "", Dt_SelectedMaster.Rows(0)("addressL1"))
                Me.txt_address2.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("addressL2")), "", Dt_SelectedMaster.Rows(0)("addressL2"))
                Me.txt_PhoneNo.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("phone_no")), "", Dt_SelectedMaster.Rows(0)("phone_no"))
                Me.txt_website.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("website")), "", Dt_SelectedMaster.Rows(0)("website"))
                Me.ddl_Country.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("country_nm")), 0, Dt_SelectedMaster.Rows(0)("country_nm"))
                Me.ddl_State.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("state_nm")), "", Dt_SelectedMaster.Rows(0)("state_nm"))
                Me.ddl_City.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("city_nm")), "", Dt_SelectedMaster.Rows(0)("city_nm"))
                Me.txt_Pincode.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("pin_code")), "", Dt_SelectedMaster.Rows(0)("pin_code"))
                Me.txt_Principle.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("principle_nm")), "", Dt_SelectedMaster.Rows(0)("principle_nm"))
                Me.txt_Board_University.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("board_nm")), "", Dt_SelectedMaster.Rows(0)("board_nm"))
                Me.txt_Afilt_Code.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("reg_no")), "", Dt_SelectedMaster.Rows(0)("reg_no"))
                Me.dtp_Afl_Date.Value = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("afl_validity")), Me.dtp_Afl_Date.Value, Dt_SelectedMaster.Rows(0)("afl_validity"))
                Me.ddl_category.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("school_category")), "", Dt_SelectedMaster.Rows(0)("school_category"))
                Me.txt_Certificate.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("title")), "", Dt_SelectedMaster.Rows(0)("title"))
                Me.dtp_EstbYear.Value = If(IsDBNull(Dt_SelectedMaster.Rows(0)("establish_date")), Me.dtp_EstbYear.Value, Convert.ToDateTime(Dt_SelectedMaster.Rows(0)("establish_date")))
                Me.txt_email.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("email_id")), "", Dt_SelectedMaster.Rows(0)("email_id"))
                ' The logo bytes are kept in Imagedata so Updateschool can write them back
                ' unchanged.
                If Not IsDBNull(Dt_SelectedMaster.Rows(0)("School_Logo")) Then
                    Imagedata = Dt_SelectedMaster.Rows(0)("School_Logo")
                    If Imagedata.Length > 0 Then
                        Using mstream As New System.IO.MemoryStream(Imagedata, 0, Imagedata.Length)
                            mstream.Write(Imagedata, 0, Imagedata.Length)
                            Using img As Image = Image.FromStream(mstream, True)
                                ' The image is copied into a new Bitmap because an image read from
                                ' a stream needs that stream open for its lifetime; the copy
                                ' outlives both Using blocks.
                                Me.pic_SchoolLogo.Image = New Bitmap(img)
                            End Using
                        End Using
                    End If
                End If

            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub Fill_All_Combo()
        Try
            ' Loads all country, state and city rows in one call under the CSC tag; the rows come
            ' back in the Master_info table of the returned set.
            Using objCommon As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "CSC", strDatabaseType, 1)
                Dt_CountryStateCity = objCommon.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            ' The filter is set on the shared DefaultView and ToTable takes a copy, so later
            ' filters on the same view do not change Dt_Country. DataTable.Select, used elsewhere,
            ' ignores this filter.
            Dt_CountryStateCity.DefaultView.RowFilter = "tag_type = 'COUNTRY' "
            Dt_Country = Dt_CountryStateCity.DefaultView.ToTable
            Me.ddl_Country.Items.Clear()
            Me.ddl_Country.LoadingType = CustomComboBox.CaricamentoCombo.DaTabella
            Me.ddl_Country.SourceDataString = New String() {"name", "parent_id"}
            Me.ddl_Country.SourceDataTable = Dt_Country
            Me.ddl_Country.SelectedIndex = -1
            ' The category choices are fixed in code, not read from the database.
            Dim list() As MTGCComboBoxItem
            list = New MTGCComboBoxItem() _
                 {New MTGCComboBoxItem("Primary", "", "", ""), _
                  New MTGCComboBoxItem("Secondary", "", "", ""), _
                  New MTGCComboBoxItem("Sr.Secondary", "", "", "")}
            ' The current category is read before the items are cleared, so in Modify mode the
            ' value Fill_Data set can be restored; otherwise the first entry, Primary, stays
            ' selected.
            Dim strCategory As String = ddl_category.Text
            ddl_category.SelectedIndex = -1
            ddl_category.Items.Clear()
            ddl_category.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
            ddl_category.Items.AddRange(list)
            ddl_category.SelectedIndex = 0
            If blnEdit AndAlso strCategory.Trim.Length > 0 Then ddl_category.Text = strCategory
            ' States are filled for the current country, then cities for the current state, in
            ' this order because the city fill uses the intCountryID that the state fill sets.
            Fill_stateRes_Combo()
            Fill_CityRes_Combo()

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub Fill_stateRes_Combo()
        Try
            Dim dr() As DataRow
            ' Single quotes are doubled so a name containing an apostrophe does not end the filter
            ' literal early.
            dr = Dt_CountryStateCity.Select("name='" & Me.ddl_Country.Text.Trim.Replace("'", "''") & "' and tag_type='COUNTRY'")
            ' With no matching country, the state list and intCountryID are left as they were.
            If dr.Length > 0 Then
                intCountryID = Val(dr(0)("id"))
                ' For country id 5 the filter reads tag_type = 'STATE' and parent_id=5.
                Dt_CountryStateCity.DefaultView.RowFilter = "tag_type = 'STATE' and parent_id=" & intCountryID.ToString & ""
                Dt_state = Dt_CountryStateCity.DefaultView.ToTable
                Me.ddl_State.SelectedIndex = -1
                Me.ddl_State.Items.Clear()
                Me.ddl_State.LoadingType = CustomComboBox.CaricamentoCombo.DaTabella
                Me.ddl_State.SourceDataString = New String() {"name"}
                Me.ddl_State.SourceDataTable = Dt_state
                ' The first state is preselected only in New mode with a chosen country; in other
                ' modes no state is selected here.
                If (blnNew = True And ddl_State.Items.Count > 0 And ddl_Country.SelectedIndex > -1) Then
                    Me.ddl_State.SelectedIndex = 0
                End If
            End If
        Catch ex As Exception
            ' Errors here show only the message text, unlike the other handlers, which call
            ' ShowErrorMessage.
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub Fill_CityRes_Combo()
        Try
            Dim dr() As DataRow
            ' Cities are refilled only when a country name is present; the state is matched by
            ' name under intCountryID, which Fill_stateRes_Combo sets.
            If Me.ddl_Country.Text.Trim.Length > 0 Then
                dr = Dt_CountryStateCity.Select("name='" & Me.ddl_State.Text.Trim.Replace("'", "''") & "' and parent_id=" & intCountryID.ToString & "")
                If dr.Length > 0 Then
                    intStateID = Val(dr(0)("id"))
                    ' For state id 12 this reads tag_type = 'CITY' and parent_id=12.
                    Dt_CountryStateCity.DefaultView.RowFilter = "tag_type = 'CITY' and parent_id=" & intStateID.ToString & ""

                    Dt_City = Dt_CountryStateCity.DefaultView.ToTable
                    Me.ddl_City.SelectedIndex = -1
                    Me.ddl_City.Items.Clear()
                    Me.ddl_City.LoadingType = CustomComboBox.CaricamentoCombo.DaTabella
                    Me.ddl_City.SourceDataString = New String() {"name"}
                    Me.ddl_City.SourceDataTable = Dt_City
                    If (blnNew = True And ddl_City.Items.Count > 0 And ddl_State.SelectedIndex > -1) Then
                        Me.ddl_City.SelectedIndex = -1
                    End If
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Resolves the three combo texts to ids in Dt_CountryStateCity; AddSchool and Updateschool
    ''' call it first so the saved row carries the names shown at save time.
    ''' </summary>
    Private Sub Get_ID()
        Try
            Dim dr() As DataRow


            ' Each level is looked up only when the level above resolved to a non-zero ID. A
            ' failed country or state match leaves the earlier ID in place; a failed city match
            ' resets the city ID to 0.
            dr = Dt_CountryStateCity.Select("name='" & Me.ddl_Country.Text.Trim.Replace("'", "''") & "' and tag_type='COUNTRY'")
            If dr.Length > 0 Then
                intCountryID = Val(dr(0)("id"))
            End If

            If intCountryID <> 0 Then
                ' The state and city queries match on name and parent_id only, not on tag_type.
                dr = Dt_CountryStateCity.Select("name='" & Me.ddl_State.Text.Trim.Replace("'", "''") & "' and parent_id=" & intCountryID.ToString & "")
                If dr.Length > 0 Then
                    intStateID = Val(dr(0)("id"))
                End If

                If intStateID <> 0 Then
                    dr = Dt_CountryStateCity.Select("name='" & Me.ddl_City.Text.Trim.Replace("'", "''") & "' and parent_id=" & intStateID.ToString & "")
                    If dr.Length > 0 Then
                        intCityID = Val(dr(0)("id"))
                    Else
                        intCityID = 0
                    End If
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when every check passes. Each Exit Function leaves the result at its
    ''' default, False, so Save goes no further. Required fields are checked in order, and the check
    ''' stops at the first empty one.
    ''' </summary>
    Public Function CheckControl() As Boolean
        ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
        If IsFieldFilled(Me.txt_code, ep, "Code is Required !", "Require!") = False Then Exit Function
        If IsFieldFilled(Me.txt_name, ep, "Name is Required !", "Require!") = False Then Exit Function
        If IsFieldFilled(Me.txt_address1, ep, "Address is Required!", "Require!") = False Then Exit Function
        If IsFieldFilled(Me.txt_PhoneNo, ep, "Phone No is Required !", "Require!") = False Then Exit Function
        If IsFieldFilled(Me.txt_email, ep, "Email Id is Required !", "Require!") = False Then Exit Function
        If Me.txt_email.Text.Trim.Length > 0 Then
            If ValidateEmail(Me.txt_email, "") = False Then Exit Function
        End If

        ' Both duplicate checks pass the form's intSchoolID as the id argument. That is the record
        ' being modified, or in New mode the ID reserved at load.
        If IsAlreadyExistCompCode(Me.txt_code.Text.Trim, intSchoolID) Then
            MessageBox.Show("Please Check, Code Already Exists...", "Duplicate Code", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        ElseIf IsAlreadyExistCommonMaster(Me.txt_name.Text.Trim, intSchoolID, "") Then
            MessageBox.Show("Please Check, Name Already Exists...", "Duplicate  Name", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        End If

        Return True
    End Function
    ''' <summary>
    ''' Asks the common master object, under the strFormName tag, whether CompanyNm is already in
    ''' use as a name, passing intSchoolID as the id.
    ''' </summary>
    Public Function IsAlreadyExistCommonMaster(ByVal CompanyNm As String, ByVal strcompcode As String, Optional ByVal strTag As String = "") As Boolean
        Using objCommon As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, strFormName, strDatabaseType, 1)
            IsAlreadyExistCommonMaster = objCommon.IsAlreadyMasterName(CompanyNm, CInt(intSchoolID.ToString()), 0, strDatabaseType, Nothing)
        End Using
    End Function
    ''' <summary>
    ''' Same check for the code, under the SCHOOL_MST tag, also passing intSchoolID as the id.
    ''' </summary>
    Public Function IsAlreadyExistCompCode(ByVal strcompcode As String, ByVal strcompId As String) As Boolean
        Using objCommon As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "SCHOOL_MST", strDatabaseType, 1)
            IsAlreadyExistCompCode = objCommon.IsAlreadyMasterName(strcompcode, CInt(intSchoolID.ToString), 0, strDatabaseType, Nothing)
        End Using
    End Function
    ''' <summary>
    ''' New mode confirms, inserts and closes. Edit mode confirms unless the wizard is on, updates,
    ''' then handles the logo and closes. A failed add or update keeps the form open, since the
    ''' called method has already shown the error.
    ''' </summary>
    Private Sub btn_Save_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try
            If CheckControl() Then
                If blnNew Then
                    If MessageBox.Show(ConfirmationMessage(m_Variable.MessageBoxMessage.Save), GetCaption(m_Variable.Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        If AddSchool() Then
                            MessageBox.Show(ResultMessage(m_Variable.MessageBoxMessage.Save), GetCaption(m_Variable.Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Close()
                        End If
                    Else
                        Exit Sub
                    End If
                ElseIf blnEdit Then
                    ' In wizard mode the update goes ahead without asking.
                    If m_Variable.blnWizardOn Then
                    Else
                        If MessageBox.Show(ConfirmationMessage(m_Variable.MessageBoxMessage.Update), GetCaption(m_Variable.Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
                            ' Exit Try leaves the handler without updating.
                            Exit Try
                        End If
                    End If
                    If Updateschool() Then
                        ' This runs after the update, which may have written back the logo the
                        ' record was opened with; an empty picture box therefore ends with the
                        ' logo delete call.
                        If pic_SchoolLogo.Image Is Nothing Then
                            DeleteSchoolLogo(intSchoolID, "School_Logo", strDatabaseType)
                        End If
                        ' A newly picked file is stored through Save_Image after the row update.
                        If strFile.Length > 0 Then
                            Save_Image(strFile, intSchoolID, "School_Logo", "Logo for School", strDatabaseType)
                        End If
                        If m_Variable.blnWizardOn = False Then
                            MessageBox.Show(ResultMessage(m_Variable.MessageBoxMessage.Update), GetCaption(m_Variable.Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                        Close()
                    Else
                        Exit Sub
                    End If
                End If

            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Calls DeleteMaster with the school id under the SCHOOL_LOGO tag. Errors are shown, not
    ''' rethrown, so Save and Clear carry on after a failed delete.
    ''' </summary>
    Sub DeleteSchoolLogo(ByVal intSchoolID As Integer, ByVal strFrmTag As String, ByVal strDbType As String)
        Try
            Using objCommon As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "SCHOOL_LOGO", strDbType, 1)
                objCommon.DeleteMaster(intSchoolID, Nothing, Nothing, strDbType)
            End Using

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub
    ''' <summary>
    ''' If fetching the ID throws, the message is shown and the exception is passed on to the
    ''' caller.
    ''' </summary>
    Function LoadMaxDriverID() As Integer
        ' The common master object is created under the SCHOOLMST tag, the same tag AddSchool
        ' inserts with.
        Using objCommon As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "SCHOOLMST", strDatabaseType, 1)
            Try
                Return objCommon.GetMaxMasterID(strDatabaseType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
                Throw
            End Try
        End Using
    End Function
    ''' <summary>
    ''' Returns True only after AddMaster reports success; an exception or a False result is shown
    ''' as an error and leaves the default False. No logo column is set here, and the logo link is
    ''' hidden in New mode.
    ''' </summary>
    Public Function AddSchool() As Boolean
        Try
            Get_ID()
            Using objCommon As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "SCHOOLMST", strDatabaseType, 1)
                objDataSet = objCommon.GetNewMasterDS
                Dim drNew As DataRow
                drNew = objDataSet.Tables("Master_info").NewRow
                ' The ID is fetched again here, replacing the one reserved in Load, just before
                ' the row is built.
                intSchoolID = LoadMaxDriverID()
                drNew("id") = intSchoolID
                drNew("code") = (Me.txt_code.Text)
                drNew("school_nm") = (Me.txt_name.Text)
                drNew("addressL1") = (Me.txt_address1.Text)
                drNew("addressL2") = (Me.txt_address2.Text)
                drNew("country_id") = intCountryID
                drNew("state_id") = intStateID
                drNew("city_id") = intCityID
                drNew("pin_code") = (Me.txt_Pincode.Text)
                drNew("phone_no") = (Me.txt_PhoneNo.Text)
                drNew("email_id") = (Me.txt_email.Text)
                drNew("website") = (Me.txt_website.Text)
                drNew("school_tag") = "Yes"
                drNew("establish_date") = dtp_EstbYear.Value
                drNew("principle_nm") = (Me.txt_Principle.Text)
                drNew("board_nm") = (Me.txt_Board_University.Text)
                drNew("reg_no") = (Me.txt_Afilt_Code.Text)
                ' Only the date part of the affiliation validity is stored, while the establish
                ' date keeps its time of day.
                drNew("afl_validity") = Me.dtp_Afl_Date.Value.Date
                drNew("school_category") = (Me.ddl_category.Text)
                drNew("title") = (Me.txt_Certificate.Text)
                ' school_tag and viewtype are fixed values on each row this form inserts.
                drNew("viewtype") = "SCHOOL"
                objDataSet.Tables("Master_info").Rows.Add(drNew)
                If objCommon.AddMaster(objDataSet, strDatabaseType) = True Then
                Else
                    Throw New Exception("Insert School Master Failed")
                End If
                Return True
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function
    Public Function Updateschool() As Boolean
        Try
            ' Starts from the bytes that Fill_Data loaded, which are Nothing when the record had
            ' no logo.
            Dim imageBytes() As Byte = Imagedata
            Get_ID()
            ' The image bytes are read only when a new file was picked in this session. Otherwise
            ' the logo the record was opened with is written back.
            If strFile.Length > 0 Then
                imageBytes = ReadImageFile(strFile)

            End If
            Using objCommon As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "SCHOOLMST", strDatabaseType, 1)
                objDataSet = objCommon.GetNewMasterDS
                Dim drNew As DataRow
                drNew = objDataSet.Tables("Master_info").NewRow
                ' intSchoolID comes from the constructor and is not reloaded in edit mode.
                drNew("id") = intSchoolID
                drNew("code") = (Me.txt_code.Text)
                drNew("school_nm") = (Me.txt_name.Text)
                drNew("addressL1") = (Me.txt_address1.Text)
                drNew("addressL2") = (Me.txt_address2.Text)
                drNew("country_id") = intCountryID
                drNew("state_id") = intStateID
                drNew("city_id") = intCityID
                drNew("pin_code") = (Me.txt_Pincode.Text)
                drNew("phone_no") = (Me.txt_PhoneNo.Text)
                drNew("email_id") = (Me.txt_email.Text)
                drNew("website") = (Me.txt_website.Text)
                drNew("school_tag") = "Yes"
                drNew("establish_date") = dtp_EstbYear.Value
                drNew("principle_nm") = (Me.txt_Principle.Text)
                drNew("board_nm") = (Me.txt_Board_University.Text)
                drNew("reg_no") = (Me.txt_Afilt_Code.Text)
                drNew("afl_validity") = Me.dtp_Afl_Date.Value.Date
                drNew("school_category") = (Me.ddl_category.Text)
                drNew("title") = (Me.txt_Certificate.Text)
                drNew("viewtype") = "SCHOOL"
                drNew("school_logo") = imageBytes
                objDataSet.Tables("Master_info").Rows.Add(drNew)
                If objCommon.UpdateMaster(objDataSet, strDatabaseType) = True Then

                Else
                    Throw New Exception("Update School Master Failed")
                End If
                Return True
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function

#End Region

#Region "Event handler"
    ''' <summary>
    ''' Stores the arguments before InitializeComponent; Load reads them later. Modify and View
    ''' expect Dt_Selected_Record to hold the record in its first row, and strDbtype defaults to
    ''' SQL.
    ''' </summary>
    Public Sub New(ByVal CallType As String, ByVal frmHeaderName As String, Optional ByVal intMst_Id As Integer = 0, Optional ByVal Dt_Selected_Record As DataTable = Nothing, Optional ByVal strAddText As String = "", Optional ByVal strDbtype As String = "SQL")
        strCallType = CallType
        strNewText = strAddText
        intSchoolID = intMst_Id
        Dt_SelectedMaster = Dt_Selected_Record
        strFormName = frmHeaderName
        strDatabaseType = strDbtype
        InitializeComponent()

    End Sub

    Private Sub btn_Exit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Draws a one-pixel blue border only when the sender is the form itself; the size is reduced
    ''' by one so the right and bottom edges fall inside the drawn area.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim ctrl As Control = DirectCast(sender, Control)

        If ctrl.Name = Me.Name Then
            e.Graphics.DrawRectangle(New Pen(Color.Blue), New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        End If
        GC.Collect()
    End Sub

    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        If blnSizeChange Then Exit Sub
        Invalidate(sender, e)
    End Sub
    ''' <summary>
    ''' WM_NCLBUTTONDOWN with HT_CAPTION makes Windows treat a press as one on the title bar, which
    ''' starts a window drag.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2
    <DllImportAttribute("user32.dll")> _
    Public Shared Function SendMessage(ByVal hWnd As System.IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function
    <DllImportAttribute("user32.dll")> _
    Public Shared Function ReleaseCapture() As Boolean
    End Function
    ''' <summary>
    ''' Lets the header panel move the form. ReleaseCapture first frees the mouse that the panel
    ''' captured on the press. Dragging is off while the wizard is on.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        If m_Variable.blnWizardOn Then Exit Sub
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub


    Private Sub LinkLbl_Logo_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLbl_Logo.LinkClicked
        Try
            Me.OpenFileDialog1.Filter = "Image Files|*.gif;*.jpg;*.jpeg;*.bmp;*.wmf;*.png"
            If (OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK) Then

                ' The old image is disposed before the new file is checked, so a file rejected for
                ' size leaves the box empty and strFile unchanged.
                Dim oldImage As Image = Me.pic_SchoolLogo.Image
                Me.pic_SchoolLogo.Image = Nothing
                If oldImage IsNot Nothing Then oldImage.Dispose()
                Dim fi As New System.IO.FileInfo(OpenFileDialog1.FileName)
                ' fi.Length / 1024 gives a Double that is rounded to the nearest Long: 10,650
                ' bytes is 10.4 and passes, while 10,860 bytes is 10.6, rounds to 11 and is
                ' rejected.
                Dim intSize As Long = fi.Length / 1024
                If intSize > 10 Then
                    MessageBox.Show("Image size should be less than 10 KB", "Size Is Too Large", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
                ' Copying into a Bitmap lets the Using block release the file, which
                ' Image.FromFile keeps locked while the image lives.
                Using imgFile As Image = Image.FromFile(OpenFileDialog1.FileName)
                    pic_SchoolLogo.Image = New Bitmap(imgFile)
                End Using
                ' strFile marks a new logo for Save; it is set only after the image has loaded.
                strFile = OpenFileDialog1.FileName
                Me.pic_SchoolLogo.BorderStyle = Windows.Forms.BorderStyle.Fixed3D
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Removes the stored logo at once rather than at Save, then clears strFile so a later save
    ''' does not upload the discarded file.
    ''' </summary>
    Private Sub btn_Clear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Clear.Click
        Try
            If pic_SchoolLogo.Image Is Nothing Then Exit Sub
            If MessageBox.Show("Do you want to delete School logo ?", "Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                pic_SchoolLogo.Image = Nothing

                If pic_SchoolLogo.Image Is Nothing Then
                    DeleteSchoolLogo(intSchoolID, "School_Logo", strDatabaseType)
                End If
                strFile = ""
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Changing the country refills only the state list; the city list and the IDs are refreshed
    ''' when the state changes.
    ''' </summary>
    Private Sub ddl_Country_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_Country.SelectedIndexChanged
        Try
            Fill_stateRes_Combo()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Refills the cities for the new state, then resolves all three IDs again from the combo
    ''' texts.
    ''' </summary>
    Private Sub ddl_State_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_State.SelectedIndexChanged
        Try
            Fill_CityRes_Combo()
            Get_ID()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A city change needs no work here, since Get_ID reads the city text when the record is saved.
    ''' </summary>
    Private Sub ddl_City_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_City.SelectedIndexChanged

    End Sub

#End Region
End Class
