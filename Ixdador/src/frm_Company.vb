' Runs a single form that creates, edits or shows one company record together with its machine
' rules, saving both through the COMPMST and COMP_RULES masters of the data layer. The constructor
' stores the call type, company ID and selected row, and the Load handler uses them to pick a
' mode, fill the fields from that row and bind the rules grid. Saving first validates, then writes
' the company and afterwards its rules, because the rule rows take their comp_id from
' intMaxCompId, which the company step sets or keeps. In edit mode the old rules are deleted and
' rewritten from the grid, and a newly picked logo file is stored as well.
Imports BCLEFM
Public Class frm_Company

    Dim objDataSet As DataSet
    Dim strCallType, strFormHeader As String
    Dim strNewText, strFile As String
    Dim Dt_SelectedMaster As New DataTable
    Dim Dt_User As New DataTable
    Dim Dt_Rules As New DataTable
    ''' <summary>
    ''' intMaxCompId is the ID of the company shown; the constructor sets it for edit and view, and
    ''' AddCompany replaces it with the new ID before the rules are written.
    ''' </summary>
    Dim objUser As TORMENEXUser
    Dim intMaxCompId, intUserID, intApplied As Integer
    ''' <summary>
    ''' Class-level counter that CheckControl, Add_CompRules and the loops share, so each use
    ''' overwrites the value left by the one before.
    ''' </summary>
    Dim i As Integer
    Dim df As MyProgress
    Private blnLoad As Boolean
    ''' <summary>
    ''' blnNew and blnEdit are set only by the Load handler; in view mode both stay False, which
    ''' FillData_Grid and the save handler rely on.
    ''' </summary>
    Private blnNew, blnEdit, blnVisible As Boolean
    Dim Arr As New ArrayList
    Dim OpenFileDialog1 As New OpenFileDialog
    Private strDatabaseType As String

    ''' <summary>
    ''' SendMessage and ReleaseCapture are used together by the header MouseDown handler to let the
    ''' user drag the borderless form.
    ''' </summary>
    Public Declare Auto Function SendMessage Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer

    Public Declare Function ReleaseCapture Lib "user32.dll" () As Boolean

    Public Const WM_NCLBUTTONDOWN As Integer = &HA1

    Public Const HT_CAPTION As Integer = &H2

    ''' <summary>
    ''' Returns True only when every check passes; each Exit Function leaves the default False, so
    ''' btn_Save_Click stops without saving.
    ''' </summary>
    Public Function CheckControl() As Boolean
        ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
        If IsFieldFilled(txt_CompName, ep, "Company Name is Required !", "Require!") = False Then Exit Function
        If IsFieldFilled(txt_CompCode, ep, "Company Code is Required !", "Require!") = False Then Exit Function
        If IsFieldFilled(txt_Address1, ep, "Address is Required!", "Require!") = False Then Exit Function
        If IsFieldFilled(txt_Phone, ep, "Phone No is Required !", "Require!") = False Then Exit Function
        If IsFieldFilled(txt_Email, ep, "Email Id is Required !", "Require!") = False Then Exit Function
        If txt_Email.Text.Trim.Length > 0 Then
            If ValidateEmail(txt_Email, "") = False Then Exit Function
        End If

        ' Commits pending edits in the rules table before the tick boxes are counted below.
        Dt_Rules.AcceptChanges()

        ' Counts rules whose chk value is 1: two ticked rules give 2 and the save stops, while
        ' none or one ticked passes.
        i = CInt(Dt_Rules.Compute("count(chk)", "chk=1"))
        If i > 1 Then
            MessageBox.Show("Sorry... Please Select only One Company Machine Rule", "Invalid Company Rule Selection", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        End If
        ' The duplicate checks pass intMaxCompId along with the text, so an edited company is
        ' checked under its own ID.
        If IsAlreadyExistCommonMaster(txt_CompName.Text.Trim, intMaxCompId.ToString) = True Then
            MessageBox.Show("Please Check, Company Name Already Exists...", "Duplicate Company Name", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txt_CompName.Focus()
            Exit Function
        End If

        If IsAlreadyExistCompCode(txt_CompCode.Text.Trim, intMaxCompId.ToString) = True Then
            MessageBox.Show("Please Check, Company Code Already Exists...", "Duplicate Company Code", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txt_CompCode.Focus()
            Exit Function
        End If
        Return True
    End Function

    Public Function IsAlreadyExistCommonMaster(ByVal CompanyNm As String, ByVal strcompcode As String) As Boolean
        ' Asks the COMPMST master whether the trimmed name text box value is already used as a
        ' company name.
        Using objMst As TORMENEXCommonMaster = New TORMENEXCommonMaster(G_ConString, "COMPMST", strDatabaseType, 1)
            Return objMst.IsAlreadyMasterName(txt_CompName.Text.Trim, CInt(intMaxCompId.ToString), mastertype.Companyname, strDatabaseType, Date.MinValue)
        End Using
    End Function

    Public Function IsAlreadyExistCompCode(ByVal CompanyCode As String, ByVal strcompcode As String) As Boolean
        ' Same check as above, but for the company code, using the CompanyCode master type.
        Using objMst As TORMENEXCommonMaster = New TORMENEXCommonMaster(G_ConString, "COMPMST", strDatabaseType, 1)
            Return objMst.IsAlreadyMasterName(txt_CompCode.Text.Trim, CInt(intMaxCompId.ToString), mastertype.CompanyCode, strDatabaseType, Date.MinValue)
        End Using
    End Function

    ''' <summary>
    ''' AddCompany uses the value returned here as the ID of the new company. If the call throws,
    ''' the message is shown and the function ends without a Return, so it yields 0.
    ''' </summary>
    Public Function LoadMaxCompanyID() As Integer
        Using objMst As TORMENEXCommonMaster = New TORMENEXCommonMaster(G_ConString, "COMPMST", strDatabaseType, 1)
            Try
                Return objMst.GetMaxMasterID(strDatabaseType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Looks up the login name typed in the user combo in Dt_User and stores its id in intUserID,
    ''' or 0 when no row matches.
    ''' </summary>
    Private Sub Get_User_Id()
        Dim User As DataRow()
        ' Single quotes are doubled for the filter expression, so a login such as ab'c is searched
        ' as 'ab''c'.
        User = Dt_User.Select("login_name='" & ddl_UserId.Text.Trim.Replace("'", "''") & "'")
        If User.Length > 0 Then
            intUserID = CInt(User(0).Item("id"))
            Exit Sub
        End If
        intUserID = 0
    End Sub

    ''' <summary>
    ''' Inserts one COMP_RULES row for every grid row, tied to intMaxCompId; it must run after
    ''' AddCompany or after the delete in Update_CompRules has set that ID context.
    ''' </summary>
    Private Sub Add_CompRules()
        Dim strChecked As String
        Dim objrule As TORMENEXCommonMaster
        Dim objNewRow As DataRow
        Try

            For i = 0 To dgv_CompRules.Rows.Count - 1

                ' A bound check box can hold True or 1 when ticked; a null cell becomes "0", which
                ' counts as not applied.
                strChecked = CStr(IIf(IsDBNull(dgv_CompRules.Item("chk", i).Value), "0", dgv_CompRules.Item("chk", i).Value.ToString.Trim))
                If strChecked = "True" Or strChecked = "1" Then
                    intApplied = 1
                Else
                    intApplied = 0
                End If
                ' A separate master object is created per row and disposed in the Finally block,
                ' even when the insert throws.
                objrule = New TORMENEXCommonMaster(G_ConString, "COMP_RULES", strDatabaseType, 1)
                Try

                    objDataSet = objrule.GetNewMasterDS()

                    objNewRow = objDataSet.Tables("Master_info").NewRow()

                    objNewRow("comp_id") = intMaxCompId

                    objNewRow("rule_id") = IIf(IsDBNull(dgv_CompRules.Item("id", i).Value), "0", dgv_CompRules.Item("id", i).Value.ToString.Trim)
                    objNewRow("disp_pos") = IIf(IsDBNull(dgv_CompRules.Item("disp_pos", i).Value), "0", dgv_CompRules.Item("disp_pos", i).Value.ToString.Trim)
                    objNewRow("applied") = intApplied

                    ' An empty value cell is stored as "No", the second choice in the grid's value
                    ' column.
                    objNewRow("value") = IIf(IsDBNull(dgv_CompRules.Item("value", i).Value), "No", dgv_CompRules.Item("value", i).Value.ToString.Trim)

                    objDataSet.Tables("Master_info").Rows.Add(objNewRow)

                    ' A failed insert throws, which ends the loop, so later grid rows are not
                    ' written; the rethrow passes the error to btn_Save_Click.
                    If objrule.AddMaster(objDataSet, strDatabaseType) = False Then Throw New Exception("Insert Company Failed")
                Finally
                    If Not objrule Is Nothing Then
                        objrule.Dispose()
                    End If
                End Try

            Next

        Catch ex As Exception
            Throw
        End Try

    End Sub

    Public Function AddCompany() As Boolean
        Dim objNewRow As DataRow

        ' The owner is taken from the user combo only while it is shown (toggled with F8);
        ' otherwise user ID 1 is stored.
        If ddl_UserId.Visible = True Then
            Get_User_Id()
        Else
            intUserID = 1
        End If

        Using objMst As TORMENEXCommonMaster = New TORMENEXCommonMaster(G_ConString, "COMPMST", strDatabaseType, 1)

            objDataSet = objMst.GetNewMasterDS()

            objNewRow = objDataSet.Tables("Master_info").NewRow()
            ' The new ID is fetched just before the row is built and kept in intMaxCompId for
            ' Add_CompRules.
            intMaxCompId = LoadMaxCompanyID()
            objNewRow("ID") = intMaxCompId
            objNewRow("Code") = Trim(txt_CompCode.Text.Trim)
            objNewRow("company_nm") = Trim(txt_CompName.Text.Trim)
            objNewRow("addressL1") = Trim(txt_Address1.Text.Trim)
            objNewRow("addressL2") = Trim(txt_Address2.Text.Trim)
            objNewRow("country_nm") = Trim(txt_Country.Text.Trim)
            objNewRow("state_nm") = Trim(txt_State.Text.Trim)
            objNewRow("city_nm") = Trim(txt_City.Text.Trim)
            objNewRow("pin_code") = Trim(txt_Pin.Text.Trim)
            objNewRow("phone_no") = Trim(txt_Phone.Text.Trim)
            objNewRow("email_id") = Trim(txt_Email.Text.Trim)
            objNewRow("website") = Trim(txt_web.Text.Trim)
            objNewRow("tin_no") = Trim(txt_TinNo.Text.Trim)
            objNewRow("pan_no") = Trim(txt_PanNo.Text.Trim)
            ' A blank visibility combo is saved as "Yes".
            If ddl_IsVisible.Text.Trim.Length = 0 Then
                objNewRow("comp_tag") = "Yes"
            Else
                objNewRow("comp_tag") = Trim(ddl_IsVisible.Text.Trim)
            End If
            objNewRow("user_id") = intUserID
            objDataSet.Tables("Master_info").Rows.Add(objNewRow)

            ' Failure throws instead of returning False, so the caller's error branch is reached
            ' only through its exception handler.
            If objMst.AddMaster(objDataSet, strDatabaseType) = False Then Throw New Exception("Insert Company Failed")

            Return True

        End Using
    End Function

    ''' <summary>
    ''' Rules are replaced rather than edited: every rule of this company is deleted first, then all
    ''' grid rows are inserted again.
    ''' </summary>
    Private Sub Update_CompRules()
        Try

            Using objrule As TORMENEXCommonMaster = New TORMENEXCommonMaster(G_ConString, "COMP_RULES", strDatabaseType, 1)
                objrule.DeleteMaster(CInt(intMaxCompId.ToString), CDate("01/01/1900"), 0, strDatabaseType)
            End Using
            Add_CompRules()

        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Writes the same columns as AddCompany to the existing row with ID intMaxCompId; both column
    ''' lists need to change together.
    ''' </summary>
    Public Function UpdateCompany() As Boolean
        Dim objNewRow As DataRow

        If ddl_UserId.Visible = True Then
            Get_User_Id()
        Else
            ' While the user field is hidden, the stored owner is kept; user ID 1 is used only if
            ' it cannot be found.
            If Dt_User.Rows.Count = 0 Then
                Using objUsr As TORMENEXCommonMaster = New TORMENEXCommonMaster(G_ConString, "USER", strDatabaseType, 1)
                    Dt_User = objUsr.GetMaster(0, strDatabaseType).Tables("Master_info")
                End Using
            End If
            Get_User_Id()
            If intUserID = 0 Then intUserID = 1
        End If
        Using objMst As TORMENEXCommonMaster = New TORMENEXCommonMaster(G_ConString, "COMPMST", strDatabaseType, 1)

            objDataSet = objMst.GetNewMasterDS()

            objNewRow = objDataSet.Tables("Master_info").NewRow()
            objNewRow("ID") = intMaxCompId
            objNewRow("Code") = Trim(txt_CompCode.Text.Trim)
            objNewRow("company_nm") = Trim(txt_CompName.Text.Trim)
            objNewRow("addressL1") = Trim(txt_Address1.Text.Trim)
            objNewRow("addressL2") = Trim(txt_Address2.Text.Trim)
            objNewRow("country_nm") = Trim(txt_Country.Text.Trim)
            objNewRow("state_nm") = Trim(txt_State.Text.Trim)
            objNewRow("city_nm") = Trim(txt_City.Text.Trim)
            objNewRow("pin_code") = Trim(txt_Pin.Text.Trim)
            objNewRow("phone_no") = Trim(txt_Phone.Text.Trim)
            objNewRow("email_id") = Trim(txt_Email.Text.Trim)
            objNewRow("website") = Trim(txt_web.Text.Trim)
            objNewRow("tin_no") = Trim(txt_TinNo.Text.Trim)
            objNewRow("pan_no") = Trim(txt_PanNo.Text.Trim)
            If ddl_IsVisible.Text.Trim.Length = 0 Then
                objNewRow("comp_tag") = "Yes"
            Else
                objNewRow("comp_tag") = Trim(ddl_IsVisible.Text.Trim)
            End If
            objNewRow("user_id") = intUserID
            objDataSet.Tables("Master_info").Rows.Add(objNewRow)

            If objMst.UpdateMaster(objDataSet, strDatabaseType) = False Then Throw New Exception("Update Company Failed")

            Return True
        End Using

    End Function

    ''' <summary>
    ''' Reloads the user list and the Yes/No visibility choices; Dt_User is replaced here, so
    ''' Get_User_Id afterwards searches the fresh list.
    ''' </summary>
    Private Sub Fill_Combo()
        Try

            '================User=========================
            Dt_User = New DataTable
            Using objMst As TORMENEXCommonMaster = New TORMENEXCommonMaster(G_ConString, "USER", strDatabaseType, 1)
                ' Passing 0 here is read as a request for the whole user list, which feeds the
                ' combo below by its login_name column.
                Dt_User = objMst.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using

            Dim comparr() As MTGCComboBoxItem

            ddl_UserId.SelectedIndex = -1
            ddl_UserId.Items.Clear()

            ddl_UserId.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ddl_UserId.SourceDataString = New String() {"login_name"}
            ddl_UserId.SourceDataTable = Dt_User
            ' A new company defaults to the first user in the list.
            If blnNew = True And ddl_UserId.Items.Count > 0 Then ddl_UserId.SelectedIndex = 0
            '=====================================================================================
            comparr = New MTGCComboBoxItem() {New MTGCComboBoxItem("Yes", "", "", ""), _
                                              New MTGCComboBoxItem("No", "", "", "")}

            ' The current text is read before the items are cleared, because clearing loses it.
            Dim strTag As String = ddl_IsVisible.Text.Trim
            ddl_IsVisible.SelectedIndex = -1
            ddl_IsVisible.Items.Clear()

            ddl_IsVisible.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
            ddl_IsVisible.Items.AddRange(comparr)
            ' The first item is "Yes"; it is selected unless the current value was "No", which is
            ' kept.
            If strTag = "No" Then ddl_IsVisible.SelectedIndex = 1 Else ddl_IsVisible.SelectedIndex = 0
            ' For a new company the first item, "Yes", is forced even when the earlier text was
            ' "No".
            If blnNew = True And ddl_IsVisible.Items.Count > 0 Then ddl_IsVisible.SelectedIndex = 0
            '========================================================

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sets the form up according to strCallType; it needs the parameterised constructor, since
    ''' with the plain one strCallType is Nothing and the ToUpper call throws into the handler
    ''' below.
    ''' </summary>
    Private Sub frm_Company_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Only the details tab is kept on the tab control.
            Tab_Company.TabPages.Clear()
            Tab_Company.TabPages.Add(tp_CompDtl)

            ' The three default rule rows are inserted only when the rules master reports exactly
            ' 1.
            If IsExist_CateRules() - 1 = 0 Then
                Insert_CategoryRules()
            End If

            strFile = ""
            blnLoad = True
            ' The Yes/No list must exist before FillData_Grid, which uses it for the value column.
            Fill_ArrayList()
            If strCallType.ToUpper = "NEW" Then
                blnNew = True
                blnEdit = False
                Enable_true(Me)
                Clear_Control(Me)
                FillData_Grid()
                txt_CompName.Focus()

                LinkLbl_Logo.Visible = False
                pic_CompLogo.Visible = False

            ElseIf strCallType.ToUpper = "MODIFY" Then
                ' Fill_Data runs before the flags are set; blnNew stays False, so FillData_Grid
                ' loads the rules saved for this company rather than the full list.
                Fill_Data()
                blnNew = False
                blnEdit = True
                FillData_Grid()
                txt_CompName.Focus()

                LinkLbl_Logo.Visible = True

            ElseIf strCallType.ToUpper = "VIEW" Then

                Fill_Data()
                ' View mode never sets blnNew, so the grid shows this company's saved rules and is
                ' made read-only.
                FillData_Grid()
                Enable_False(Me)
                dgv_CompRules.ReadOnly = True
                btn_Save.Enabled = False
                LinkLbl_Logo.Visible = False
            End If

            blnLoad = False
            ' The blue border and resize repaint are only wired up outside the wizard; inside it
            ' the form's own save and exit buttons are hidden.
            If blnWizardOn = False Then
                AddHandler Paint, AddressOf BorderPaint
                AddHandler Resize, AddressOf Invalidate
            Else
                btn_Save.Visible = False
                btn_Exit.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Inserts the three default company rules, one query at a time; for Access the column is
    ''' value_data instead of value.
    ''' </summary>
    Private Sub Insert_CategoryRules()

        Try
            Dim qry As ArrayList
            Dim str As String
            qry = New ArrayList
            If strDatabaseType.ToUpper = "ACCESS" Then

                qry.Add("insert into company_rules (id,disp_pos,name,value_data) values (1,1,'Display Company','')")

                qry.Add("insert into company_rules (id,disp_pos,name,value_data) values (2,2,'Separate In-Out Machine','')")

                qry.Add("insert into company_rules (id,disp_pos,name,value_data) values (3,3,'Same In-Out Machine','')")

            Else

                qry.Add("insert into company_rules (id,disp_pos,name,value) values (1,1,'Display Company','')")

                qry.Add("insert into company_rules (id,disp_pos,name,value) values (2,2,'Separate In-Out Machine','')")

                qry.Add("insert into company_rules (id,disp_pos,name,value) values (3,3,'Same In-Out Machine','')")

            End If

            For i As Int32 = 0 To qry.Count - 1

                str = CStr(qry(i))
                ' Each query gets its own connection object, and a failing insert only shows its
                ' message, so the remaining queries still run.
                Using objBs As TORMENEXCreateDatabase = New TORMENEXCreateDatabase(G_ConString, strDatabaseType)
                    Try
                        objBs.ExecuteQry(str, strDatabaseType)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message.ToString)
                    End Try
                End Using

            Next

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Despite its name this returns the master ID value from COMP_RULES, which the Load handler
    ''' compares with 1; on an error it shows the message and returns 0.
    ''' </summary>
    Public Function IsExist_CateRules() As Integer

        Using objMst As TORMENEXCommonMaster = New TORMENEXCommonMaster(G_ConString, "COMP_RULES", strDatabaseType, 1)
            Try
                Return objMst.GetMaxMasterID(strDatabaseType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using

    End Function

    ''' <summary>
    ''' Copies the first row of the selected record into the controls, turning database nulls into
    ''' empty text. An empty table leaves the controls unchanged, and a table that was never passed
    ''' makes Rows throw into the handler.
    ''' </summary>
    Private Sub Fill_Data()

        Try
            If Dt_SelectedMaster.Rows.Count > 0 Then
                txt_CompName.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("company_nm")), "", Dt_SelectedMaster.Rows(0).Item("company_nm").ToString.Trim)
                txt_CompCode.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("code")), "", Dt_SelectedMaster.Rows(0).Item("code").ToString.Trim)

                txt_Address1.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("AddressL1")), "", Dt_SelectedMaster.Rows(0).Item("AddressL1").ToString.Trim)
                txt_Address2.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("AddressL2")), "", Dt_SelectedMaster.Rows(0).Item("AddressL2").ToString.Trim)
                txt_Country.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("country_nm")), "", Dt_SelectedMaster.Rows(0).Item("country_nm").ToString.Trim)
                txt_State.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("state_nm")), "", Dt_SelectedMaster.Rows(0).Item("state_nm").ToString.Trim)
                txt_City.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("city_nm")), "", Dt_SelectedMaster.Rows(0).Item("city_nm").ToString.Trim)
                txt_Pin.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("pin_code")), "", Dt_SelectedMaster.Rows(0).Item("pin_code").ToString.Trim)
                txt_Email.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("email_id")), "", Dt_SelectedMaster.Rows(0).Item("email_id").ToString.Trim)
                txt_web.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("website")), "", Dt_SelectedMaster.Rows(0).Item("website").ToString.Trim)
                txt_Phone.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("phone_no")), "", Dt_SelectedMaster.Rows(0).Item("phone_no").ToString.Trim)
                txt_TinNo.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("tin_no")), "", Dt_SelectedMaster.Rows(0).Item("tin_no").ToString.Trim)
                txt_PanNo.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("pan_no")), "", Dt_SelectedMaster.Rows(0).Item("pan_no").ToString.Trim)
                ddl_IsVisible.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("comp_tag")), "", Dt_SelectedMaster.Rows(0).Item("comp_tag").ToString.Trim)
                ' The user combo gets the stored user_name text, which Get_User_Id later looks up
                ' again by login name.
                ddl_UserId.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("user_name")), "", Dt_SelectedMaster.Rows(0).Item("user_name").ToString.Trim)
                ' The logo is read by company ID from the stored image named Company_Logo.
                pic_CompLogo.Image = Fill_Image("Company_Logo", intMaxCompId, strDatabaseType)
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Arr supplies the Yes/No choices for the grid's value column.
    ''' </summary>
    Private Sub Fill_ArrayList()
        Try
            Arr.Clear()
            Arr.Add("Yes")
            Arr.Add("No")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub FillData_Grid()
        Try
            ' A new company starts from the full rule list (ID 0); otherwise only the rules saved
            ' for intMaxCompId are loaded.
            If blnNew Then
                Using objMst As TORMENEXCommonMaster = New TORMENEXCommonMaster(G_ConString, "COMP_RULES", strDatabaseType, 1)
                    Dt_Rules = objMst.GetMaster(0, strDatabaseType).Tables("Master_info")
                End Using
            Else

                Using objMst As TORMENEXCommonMaster = New TORMENEXCommonMaster(G_ConString, "COMP_RULES", strDatabaseType, 1)
                    Dt_Rules = objMst.GetMasterById(intMaxCompId, CDate("01/01/1900"), strDatabaseType).Tables("Master_info")
                End Using
            End If

            ' The source is cleared first so that rebinding starts from an empty grid before the
            ' columns are added.
            dgv_CompRules.DataSource = Nothing
            dgv_CompRules.DataSource = Dt_Rules
            ' The chk column created here is the one CheckControl counts and Add_CompRules reads;
            ' id and disp_pos get a width of 0.
            dgv_CompRules.CreateCheckBox("chk", "Select", 50, False, True, False, False)
            dgv_CompRules.CreateTextBox("id", "id", 0, True, False)
            dgv_CompRules.CreateTextBox("disp_pos", "disp_pos", 0, True, False)
            dgv_CompRules.CreateTextBox("name", "Rule Name", 200, True, True)

            dgv_CompRules.CreateCombo("value", "Value", Arr, 80, False, True)

            dgv_CompRules.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_CompRules.AllowUserToAddRows = False
            dgv_CompRules.MultiSelect = False

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click

        Me.Close()
    End Sub

    ''' <summary>
    ''' Public so it can be called from outside the form; in wizard mode the edit path skips both
    ''' the confirmation and the result message.
    ''' </summary>
    Public Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try
            If CheckControl() = False Then Exit Sub

            If blnNew Then
                If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    If AddCompany() = True Then
                        ' Rules are written only after the company insert, since their comp_id
                        ' comes from the ID AddCompany just set.
                        Add_CompRules()

                        MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Close()
                    Else
                        MessageBox.Show("Error during Save Process !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If

            ElseIf blnEdit Then
                If Not blnWizardOn Then
                    If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
                End If

                If UpdateCompany() = True Then
                    ' The company row is updated before its rules are replaced, and the logo is
                    ' saved last, only when a file was picked in this session.
                    Update_CompRules()
                    If strFile.Length > 0 Then
                        Save_Image(strFile, intMaxCompId, "Company_Logo", "Logo for Company", strDatabaseType)
                    End If
                    If Not blnWizardOn Then MessageBox.Show(ResultMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                Else
                    MessageBox.Show("Error during Update Process !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        End Try
    End Sub

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' The fields are stored before InitializeComponent; the Load handler reads them later to
    ''' choose the mode and fill the data.
    ''' </summary>
    Sub New(ByVal CallType As String, ByVal frmHeaderName As String, Optional ByVal intMst_Id As Integer = 0, Optional ByVal Dt_Selected_Record As DataTable = Nothing, Optional ByVal strAddText As String = "", Optional ByVal strDbType As String = "SQL")
        strCallType = CallType
        strNewText = strAddText
        intMaxCompId = intMst_Id
        Dt_SelectedMaster = Dt_Selected_Record
        strFormHeader = frmHeaderName
        strDatabaseType = strDbType

        InitializeComponent()
    End Sub

    ''' <summary>
    ''' F8 in the name box toggles the hidden visibility and user fields, but only in new or edit
    ''' mode.
    ''' </summary>
    Private Sub txt_CompName_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_CompName.KeyDown
        Try
            If blnNew = True Or blnEdit = True Then
                If e.KeyCode = Keys.F8 Then
                    If blnVisible = True Then
                        Visible_True_False(False)
                    Else
                        Visible_True_False(True)
                    End If
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shows or hides the visibility and user combos and keeps blnVisible in step, which the F8
    ''' handler uses to decide which way to toggle.
    ''' </summary>
    Private Sub Visible_True_False(ByVal IsVisible As Boolean)
        Try
            If IsVisible = True Then
                Lbl_IsVisible.Visible = True
                Lbl_User.Visible = True
                ddl_IsVisible.Visible = True
                ddl_UserId.Visible = True
                ddl_IsVisible.Enabled = True
                ddl_UserId.Enabled = True
                ' The combos are reloaded every time the fields are shown, which replaces the
                ' user loaded by Fill_Data; the visibility value is kept.
                Fill_Combo()
                blnVisible = True
            Else
                Lbl_IsVisible.Visible = False
                Lbl_User.Visible = False
                ddl_IsVisible.Visible = False
                ddl_UserId.Visible = False
                blnVisible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Lets the user pick a logo file; the path is kept in strFile so the edit save can store it.
    ''' </summary>
    Private Sub LinkLbl_Logo_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLbl_Logo.LinkClicked
        Try

            OpenFileDialog1.Filter = "Image Files|*.gif;*.jpg;*.jpeg;*.bmp;*.wmf;*.png"

            If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The old image is disposed before the new one is loaded; Image.FromFile keeps its
                ' file open until the image is disposed.
                Dim oldImage As Image = pic_CompLogo.Image
                pic_CompLogo.Image = Nothing
                If oldImage IsNot Nothing Then oldImage.Dispose()
                pic_CompLogo.Image = Image.FromFile(OpenFileDialog1.FileName)
                strFile = OpenFileDialog1.FileName
                pic_CompLogo.BorderStyle = BorderStyle.Fixed3D
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Draws a one-pixel blue frame around the form. The size is reduced by 1 so the right and
    ''' bottom edges stay visible: a 400 by 300 form gets a rectangle from 0,0 to 399,299.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As PaintEventArgs)
        Dim aCtrl As Control = CType(sender, Control)
        Dim graphicsObj As Graphics
        Dim myPen As Pen
        Dim aRectangle As Rectangle

        graphicsObj = e.Graphics
        myPen = New Pen(Color.Blue)
        If aCtrl.Name = Me.Name Then
            aRectangle = New Rectangle(0, 0, _
            Me.Width - 1, Me.Height - 1)
            graphicsObj.DrawRectangle(myPen, aRectangle)
        End If
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Used as the Resize handler so the whole form repaints and the border is drawn again at the
    ''' new size.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As EventArgs)
        MyBase.Invalidate()
    End Sub

    ''' <summary>
    ''' Releasing the mouse capture and then sending a left-button-down on the caption makes Windows
    ''' move the form while the header panel is dragged; this is skipped in wizard mode.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        If blnWizardOn Then Exit Sub
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub
End Class
