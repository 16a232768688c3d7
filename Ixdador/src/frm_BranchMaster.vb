' Windows form for adding, editing or viewing one branch record. The record holds a name, an
' address, contact details, a country/state/city location and a numbering series (prefix, suffix,
' pad character, width and start number). Load reads a single country-state-city lookup table and
' fills the country combo from it. It then fills the state and city combos in cascade, each
' filtered by the parent id resolved from the combo above, and the same cascade reruns when the
' user changes country or state. On save, CheckControl validates, Get_Master_Id turns the three
' combo names back into ids, and AddBranchMaster or UpdateBranchMaster builds a one-row
' Master_info dataset and hands it to TORMENEXCommonMaster.
Imports BCLEFM.TORMENEXCommonMaster
Imports BCLEFM.MastersDB
Imports CustomTextBox
Imports CustomTextBox.clsTextBox
Imports BCLEFM

Public Class frm_BranchMaster
    ''' <summary>
    ''' Set only by the parameterised constructor. Load compares it upper-cased against NEW, MODIFY
    ''' and VIEW; any other value loads the lookups but fills no record and leaves blnNew and
    ''' blnEdit both False, so Save does nothing.
    ''' </summary>
    Private strCallType As String
    Private strFormName As String
    Private strNewText As String
    Private strDatabaseType As String

    ''' <summary>
    ''' Starts as the constructor's intMst_Id, is replaced in NEW mode by LoadMaxEmpID, and is
    ''' replaced again inside AddBranchMaster. UpdateBranchMaster writes it as the row id.
    ''' </summary>
    Private intBranchId As Integer
    ''' <summary>
    ''' Ids resolved from the combo names. A value of -1 after Get_Master_Id means no lookup row
    ''' matched, and that -1 is what gets saved.
    ''' </summary>
    Private intCountryId As Integer
    Private intStateId As Integer
    Private intCityId As Integer

    ''' <summary>
    ''' blnLoad stays True while Load fills the combos, so the SelectedIndexChanged handlers skip
    ''' their cascade. blnNew and blnEdit choose insert or update in btn_Save_Click.
    ''' </summary>
    Dim blnNew, blnEdit, blnLoad As Boolean
    ''' <summary>
    ''' Set while chk_AutoEmpCode resizes the form, so the Resize handler skips its repaint.
    ''' </summary>
    Dim blnSizeChange As Boolean

    Dim Dt_SelectedMaster As New DataTable   'This Datatable is use to receive Selected Record from The Selection Form 

    ''' <summary>
    ''' One lookup table serves all three levels. Rows are told apart by tag_type (COUNTRY, STATE,
    ''' CITY), and a state or city points to its parent row's id through parent_id.
    ''' </summary>
    Dim Dt_CountryStateCity As New DataTable
    Dim Dt_Country As New DataTable
    Dim Dt_State As New DataTable
    Dim Dt_City As New DataTable
    Dim objDataSet As DataSet       'Be used to Collect all resultset data according to business logic.

    ''' <summary>
    ''' Sending the non-client button-down message with the HT_CAPTION hit code makes Windows move
    ''' the form as if its title bar were being dragged.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Int32 = 161
    Public Const HT_CAPTION As Int32 = 2

    <Runtime.InteropServices.DllImport("user32.dll")> _
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Int32, _
    ByVal wParam As Int32, ByVal lParam As Int32) As Int32
    End Function

    <Runtime.InteropServices.DllImport("user32.dll")> _
    Public Shared Function ReleaseCapture() As Boolean
    End Function

    Private Sub frm_BranchMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Order matters here. The lookup table must be loaded before any combo fill, and the
            ' country combo must hold a name before the state fill can resolve a country id and
            ' the city fill a state id.
            blnLoad = True
            Get_CountryStateCity()
            Fill_CountryComboBox_DataTable()
            ' With the parameterless constructor strCallType is Nothing, so ToUpper throws and the
            ' Catch below only shows the message.
            If strCallType.ToUpper = "NEW" Then
                blnNew = True
                blnEdit = False

                Clear_Control(Me)

                ' The id read here is only provisional, because AddBranchMaster asks
                ' GetMaxMasterID again at save time and saves that value.
                intBranchId = LoadMaxEmpID()
                txt_Branch.Text = strNewText
                Fill_StateComboBox_DataTable()
                Fill_CityComboBox_DataTable()
                txt_Branch.Focus()

            ElseIf strCallType.ToUpper = "MODIFY" Then

                Fill_StateComboBox_DataTable()
                Fill_CityComboBox_DataTable()
                ' blnLoad is cleared before Fill_Data here, so any SelectedIndexChanged raised
                ' while Fill_Data sets the combo text is not suppressed. In VIEW mode it stays set
                ' until after Fill_Data.
                blnLoad = False
                Fill_Data()
                blnNew = False
                blnEdit = True
                txt_Branch.Focus()

            ElseIf strCallType.ToUpper = "VIEW" Then
                ' VIEW fills the record without refreshing the state and city lists, then
                ' Enable_False disables the controls on the form.
                Fill_Data()
                Enable_False(Me)
                btn_Save.Enabled = False
            End If
            blnLoad = False

            ' Outside the wizard the form paints its own border and repaints on resize. Inside the
            ' wizard the Save and Exit buttons are hidden.
            If Not m_Variable.blnWizardOn Then
                AddHandler Me.Paint, AddressOf BorderPaint
                AddHandler Me.Resize, AddressOf Invalidate
            Else
                btn_Save.Visible = False
                btn_Exit.Visible = False
            End If
            ddl_Country.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_State.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_City.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub Fill_Data()
        Try
            ' If no selected record was passed, Dt_SelectedMaster is Nothing and this line throws
            ' into the Catch. An empty table just leaves the form blank.
            If Dt_SelectedMaster.Rows.Count > 0 Then
                ' name goes through CStr directly, so a DBNull name throws into the Catch and none
                ' of the later fields load. The other columns use ToString, which turns DBNull
                ' into an empty string.
                txt_Branch.Text = CStr(Dt_SelectedMaster.Rows(0).Item("name"))
                txt_Add1.Text = CStr(Dt_SelectedMaster.Rows(0).Item("addressL1").ToString)
                txt_Add2.Text = CStr(Dt_SelectedMaster.Rows(0).Item("addressL2").ToString)
                txt_Pincode.Text = CStr(Dt_SelectedMaster.Rows(0).Item("pin_code").ToString)
                txt_PhoneNo.Text = CStr(Dt_SelectedMaster.Rows(0).Item("branch_phoneno").ToString)
                txt_MobileNo.Text = CStr(Dt_SelectedMaster.Rows(0).Item("branch_mobileno").ToString)
                txt_email.Text = CStr(Dt_SelectedMaster.Rows(0).Item("branch_email").ToString)
                txt_Remarks.Text = CStr(Dt_SelectedMaster.Rows(0).Item("remarks").ToString)


                txt_Prefix.Text = CStr(Dt_SelectedMaster.Rows(0).Item("prefix").ToString)
                txt_Suffix.Text = CStr(Dt_SelectedMaster.Rows(0).Item("suffix").ToString)
                txt_padChar.Text = CStr(Dt_SelectedMaster.Rows(0).Item("pad_char").ToString)
                txt_NumericWidth.Text = CStr(Dt_SelectedMaster.Rows(0).Item("numeric_width").ToString)
                txt_StartingNo.Text = CStr(Dt_SelectedMaster.Rows(0).Item("start_no").ToString)

                ' The combos receive the stored country_id, state_id and city_id values as their
                ' text.
                ddl_Country.Text = CStr(Dt_SelectedMaster.Rows(0).Item("country_id").ToString)
                ddl_State.Text = CStr(Dt_SelectedMaster.Rows(0).Item("state_id").ToString)
                ddl_City.Text = CStr(Dt_SelectedMaster.Rows(0).Item("city_id").ToString)

                ' Rows ignores the DefaultView RowFilter, so this fallback is the name of the
                ' first row of the whole lookup table, whatever its tag_type.
                If ddl_Country.Text.Trim = "" Then
                    ddl_Country.Text = Dt_CountryStateCity.Rows(0).Item("name").ToString
                End If
                If ddl_State.Text.Trim = "" Then
                    ddl_State.Text = Dt_CountryStateCity.Rows(0).Item("name").ToString
                End If
                If ddl_City.Text.Trim = "" Then
                    ddl_City.Text = Dt_CountryStateCity.Rows(0).Item("name").ToString
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Get_CountryStateCity()
        Try
            ' On failure the field is left as this empty table. Later Rows(0) reads then throw
            ' into their own Catch blocks.
            Dt_CountryStateCity = New DataTable
            Using objCSC As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "CSC", strDatabaseType, 1)
                Dt_CountryStateCity = objCSC.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub Fill_CountryComboBox_DataTable()
        Try
            ' The filter stays on DefaultView until the next fill replaces it. ToTable copies only
            ' the filtered rows into Dt_Country, which becomes the combo source listed by its name
            ' column.
            Dt_CountryStateCity.DefaultView.RowFilter = "tag_type = 'COUNTRY' "
            Dt_Country = Dt_CountryStateCity.DefaultView.ToTable

            ddl_Country.SelectedIndex = -1
            ddl_Country.Items.Clear()
            ddl_Country.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ddl_Country.SourceDataString = New String(0) {"name"}
            ddl_Country.SourceDataTable = Dt_Country
            ' As in Fill_Data, Rows(0) here is the first row of the unfiltered table, not the
            ' first country.
            ddl_Country.Text = Dt_CountryStateCity.Rows(0).Item("name").ToString
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub Fill_StateComboBox_DataTable()
        Try
            Dim drCSC() As DataRow
            ' Quotes in the name are doubled for the DataTable expression; for example, St. John's
            ' becomes 'St. John''s'. The first matching COUNTRY row supplies intCountryId.
            drCSC = Dt_CountryStateCity.Select("name='" & ddl_Country.Text.Trim.Replace("'", "''") & "' and tag_type='COUNTRY'")
            If drCSC.Length > 0 Then
                intCountryId = Val(drCSC(0).Item("id"))

                ' For example, a country row with id 5 gives the filter tag_type = 'STATE' and
                ' parent_id=5, so only that country's states reach Dt_State.
                Dt_CountryStateCity.DefaultView.RowFilter = "tag_type = 'STATE' and parent_id=" & intCountryId.ToString & " "
                Dt_State = Dt_CountryStateCity.DefaultView.ToTable

                ddl_State.SelectedIndex = -1
                ddl_State.Items.Clear()
                ddl_State.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
                ddl_State.SourceDataString = New String(0) {"name"}
                ddl_State.SourceDataTable = Dt_State
            End If
            ' When the country name matches nothing, Dt_State keeps its earlier rows and the list
            ' is not reloaded. When Dt_State has no rows, the state text falls back to the first
            ' row of the full lookup table.
            If Dt_State.Rows.Count = 0 Then
                ddl_State.Text = Dt_CountryStateCity.Rows(0).Item("name").ToString
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub Fill_CityComboBox_DataTable()
        Try
            ' The state row is looked up by name and parent_id with no tag_type term, using the
            ' intCountryId left by the last state fill.
            If ddl_Country.Text.Trim.Length > 0 Then
                Dim drCSC() As DataRow
                drCSC = Dt_CountryStateCity.Select("name='" & ddl_State.Text.Trim.Replace("'", "''") & "' and parent_id=" & intCountryId.ToString & "")
                If drCSC.Length > 0 Then
                    intStateId = Val(drCSC(0).Item("id"))

                    Dt_CountryStateCity.DefaultView.RowFilter = "tag_type = 'CITY' and parent_id=" & intStateId.ToString & " "
                    Dt_City = Dt_CountryStateCity.DefaultView.ToTable

                    ddl_City.SelectedIndex = -1
                    ddl_City.Items.Clear()
                    ddl_City.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
                    ddl_City.SourceDataString = New String(0) {"name"}
                    ddl_City.SourceDataTable = Dt_City
                End If
            End If
            If Dt_City.Rows.Count = 0 Then
                ddl_City.Text = Dt_CountryStateCity.Rows(0).Item("name").ToString
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns 0 when GetMaxMasterID throws, because the function result is then never assigned.
    ''' </summary>
    Public Function LoadMaxEmpID() As Integer

        Using objTORMENEX As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "BRANCH", strDatabaseType, 1)
            Try
                LoadMaxEmpID = objTORMENEX.GetMaxMasterID(strDatabaseType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using

    End Function
    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' An Optional intMst_Id of Nothing arrives as 0. The selected-record table is kept for
    ''' Fill_Data, and strDbtype, which defaults to SQL, is passed to every TORMENEXCommonMaster
    ''' call.
    ''' </summary>
    Public Sub New(ByVal CallType As String, ByVal frmHeaderName As String, Optional ByVal intMst_Id As Integer = Nothing, Optional ByVal Dt_Selected_Record As DataTable = Nothing, Optional ByVal strAddText As String = "", Optional ByVal strDbtype As String = "SQL")
        strCallType = CallType
        strNewText = strAddText
        intBranchId = intMst_Id
        Dt_SelectedMaster = Dt_Selected_Record
        strFormName = frmHeaderName
        strDatabaseType = strDbtype
        InitializeComponent()
    End Sub
    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Returns True only when AddMaster reports success. A False result is turned into an exception
    ''' so the single Catch shows one message, and the function then returns its default False.
    ''' </summary>
    Public Function AddBranchMaster() As Boolean
        Try
            ' Runs first so the three location ids match the combo text at save time rather than
            ' the values left by the last cascade fill.
            Call Get_Master_Id()

            Using objTORMENEX As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "BRANCH", strDatabaseType, 1)

                objDataSet = objTORMENEX.GetNewMasterDS

                Dim objrow As DataRow
                objrow = objDataSet.Tables("Master_info").NewRow

                ' Fetched again here, so this value overrides the one LoadMaxEmpID put in
                ' intBranchId during Load.
                intBranchId = objTORMENEX.GetMaxMasterID(strDatabaseType)
                objrow.Item("id") = intBranchId
                objrow.Item("name") = Trim(txt_Branch.Text.Trim())
                objrow.Item("addressL1") = Trim(txt_Add1.Text.Trim())
                objrow.Item("addressL2") = Trim(txt_Add2.Text.Trim())
                objrow.Item("country_id") = intCountryId
                objrow.Item("state_id") = intStateId
                objrow.Item("city_id") = intCityId
                objrow.Item("pin_code") = Trim(txt_Pincode.Text.Trim())
                objrow.Item("branch_phoneno") = Trim(txt_PhoneNo.Text.Trim())
                objrow.Item("branch_mobileno") = Trim(txt_MobileNo.Text.Trim())
                objrow.Item("branch_email") = Trim(txt_email.Text.Trim())
                objrow.Item("remarks") = Trim(txt_Remarks.Text.Trim())

                objrow.Item("auto_series") = "Yes"
                objrow.Item("prefix") = Trim(txt_Prefix.Text.Trim())
                objrow.Item("suffix") = Trim(txt_Suffix.Text.Trim())
                ' A blank starting number is saved as 1; otherwise the trimmed text is stored as
                ' typed.
                objrow.Item("start_no") = IIf(Trim(txt_StartingNo.Text.Trim = ""), 1, txt_StartingNo.Text.Trim)
                ' Val reads only the leading number, so blank or non-numeric text is saved as 0;
                ' for example, 4x gives 4.
                objrow.Item("numeric_width") = Val(Trim(txt_NumericWidth.Text.Trim))
                objrow.Item("pad_char") = Trim(txt_padChar.Text.Trim())

                objDataSet.Tables("Master_info").Rows.Add(objrow)

                If objTORMENEX.AddMaster(objDataSet, strDatabaseType) = False Then
                    Throw New Exception("Insert Branch Master Failed")
                Else
                    AddBranchMaster = True
                End If

            End Using

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Uses the same row layout as AddBranchMaster, but the id is intBranchId and the dataset goes
    ''' to UpdateMaster. A failure shows the message and returns False.
    ''' </summary>
    Public Function UpdateBranchMaster() As Boolean
        Try
            Call Get_Master_Id()
            Using objTORMENEX As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "BRANCH", strDatabaseType, 1)

                objDataSet = objTORMENEX.GetNewMasterDS

                Dim objrow As DataRow
                objrow = objDataSet.Tables("Master_info").NewRow

                objrow.Item("id") = intBranchId
                objrow.Item("name") = Trim(txt_Branch.Text.Trim())
                objrow.Item("addressL1") = Trim(txt_Add1.Text.Trim())
                objrow.Item("addressL2") = Trim(txt_Add2.Text.Trim())
                objrow.Item("country_id") = intCountryId
                objrow.Item("state_id") = intStateId
                objrow.Item("city_id") = intCityId
                objrow.Item("pin_code") = Trim(txt_Pincode.Text.Trim())
                objrow.Item("branch_phoneno") = Trim(txt_PhoneNo.Text.Trim())
                objrow.Item("branch_mobileno") = Trim(txt_MobileNo.Text.Trim())
                objrow.Item("branch_email") = Trim(txt_email.Text.Trim())
                objrow.Item("remarks") = Trim(txt_Remarks.Text.Trim())

                objrow.Item("auto_series") = "Yes"
                objrow.Item("prefix") = Trim(txt_Prefix.Text.Trim())
                objrow.Item("suffix") = Trim(txt_Suffix.Text.Trim())
                objrow.Item("start_no") = IIf(Trim(txt_StartingNo.Text.Trim = ""), 1, txt_StartingNo.Text.Trim)
                objrow.Item("numeric_width") = Val(Trim(txt_NumericWidth.Text.Trim))
                objrow.Item("pad_char") = Trim(txt_padChar.Text.Trim())

                objDataSet.Tables("Master_info").Rows.Add(objrow)

                If objTORMENEX.UpdateMaster(objDataSet, strDatabaseType) = False Then
                    Throw New Exception("Update Branch Master Failed")
                Else
                    UpdateBranchMaster = True
                End If

            End Using

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Stops at the first failed check and returns the unassigned default False. The checks run in
    ''' order: blank name, then a non-empty but invalid email, then a duplicate name.
    ''' </summary>
    Public Function CheckControl() As Boolean
        ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
        If Not IsFieldFilled(txt_Branch, ep, "Please Enter Branch Name !", "Branch Name Can't be Blank") Then
            Exit Function
        End If
        If txt_email.Text.Trim.Length > 0 Then
            If Not ValidateEmail(txt_email, "") Then
                Exit Function
            End If
        End If

        If IsAlreadyExistEmpCode(txt_Branch.Text.Trim, intBranchId.ToString) = True Then
            MessageBox.Show("Please Check Branch Name....", "Duplicate Branch Name", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txt_Branch.Focus()
        Else
            CheckControl = True
        End If
    End Function
    Public Function IsAlreadyExistEmpCode(ByVal CompanyNm As String, ByVal strcompcode As String) As Boolean

        ' Asks IsAlreadyMasterName under the BRANCH tag, passing the trimmed branch text and
        ' intBranchId, and returns its answer.
        Using objTORMENEX As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "BRANCH", strDatabaseType, 1)
            IsAlreadyExistEmpCode = objTORMENEX.IsAlreadyMasterName(txt_Branch.Text.Trim(), intBranchId.ToString, Nothing, strDatabaseType, Nothing)
        End Using

    End Function

    Private Sub Get_Master_Id()
        Try
            Dim drCSC() As DataRow
            ' Each lookup matches on name, tag type and parent, and the first matching row
            ' wins.
            drCSC = Dt_CountryStateCity.Select("name='" & ddl_Country.Text.Trim.Replace("'", "''") & "' and tag_type='COUNTRY'")
            ' A country name with no match sets all three ids to -1 and returns, so the saved row
            ' carries -1 for country, state and city.
            If drCSC.Length > 0 Then
                ' The id's string is converted implicitly to Integer here, while the state and
                ' city ids go through Val.
                intCountryId = drCSC(0).Item("id").ToString
            Else
                intCountryId = -1
                intStateId = -1
                intCityId = -1
                Exit Sub
            End If

            drCSC = Dt_CountryStateCity.Select("name='" & ddl_State.Text.Trim.Replace("'", "''") & "' and tag_type='STATE' and parent_id=" & intCountryId.ToString & "")
            If drCSC.Length > 0 Then
                intStateId = Val(drCSC(0).Item("id"))
            Else
                intStateId = -1
            End If

            ' After a missing state intStateId is -1, so this search matches only a city whose
            ' parent_id is -1.
            drCSC = Dt_CountryStateCity.Select("name='" & ddl_City.Text.Trim.Replace("'", "''") & "' and tag_type='CITY' and parent_id=" & intStateId.ToString & "")
            If drCSC.Length > 0 Then
                intCityId = Val(drCSC(0).Item("id"))
            Else
                intCityId = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try
            ' CheckControl has already shown its own message or error marker, so this returns
            ' before any confirmation.
            If CheckControl() = False Then Exit Sub

            If blnNew Then
                If MessageBox.Show(ConfirmationMessage(m_Variable.MessageBoxMessage.Save), GetCaption(m_Variable.Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Dim IsAdded As Boolean = AddBranchMaster()
                    If IsAdded = True Then
                        MessageBox.Show(ResultMessage(m_Variable.MessageBoxMessage.Save), GetCaption(m_Variable.Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Close()
                    End If
                End If

            ElseIf blnEdit Then
                ' In wizard mode the update runs without asking. Otherwise, answering anything but
                ' Yes leaves the record unchanged.
                If m_Variable.blnWizardOn = True Then

                ElseIf MessageBox.Show(ConfirmationMessage(m_Variable.MessageBoxMessage.Update), GetCaption(m_Variable.Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
                    Exit Sub
                End If
                Dim isUpdated As Boolean = UpdateBranchMaster()
                If isUpdated = True Then
                    If Not m_Variable.blnWizardOn Then
                        MessageBox.Show(ResultMessage(m_Variable.MessageBoxMessage.Update), GetCaption(m_Variable.Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                    Me.Close()
                Else
                    ' A failed update shows this box after the message from UpdateBranchMaster. A
                    ' failed add shows only its own message and leaves the form open.
                    MessageBox.Show("Error during Update Process !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub ddl_Country_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_Country.SelectedIndexChanged
        Try
            ' Skipped while Load fills the combos, so during loading the cascade runs only in the
            ' order Load calls it.
            If blnLoad = True Then Exit Sub

            Fill_StateComboBox_DataTable()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub ddl_State_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_State.SelectedIndexChanged
        Try
            If blnLoad = True Then Exit Sub

            Fill_CityComboBox_DataTable()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim c As Control = DirectCast(sender, Control)
        ' Draws only when the form itself is the sender. Width-1 and Height-1 keep the right and
        ' bottom edges of the rectangle inside the form.
        If c.Name = Me.Name Then
            Using borderPen As New Pen(Color.Blue)
                e.Graphics.DrawRectangle(borderPen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
        End If
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Resize handler that forwards to the base Invalidate unless chk_AutoEmpCode is changing the
    ''' size.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        If blnSizeChange Then Exit Sub
        MyBase.Invalidate()
    End Sub
    Private Sub lbl_Header_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        If m_Variable.blnWizardOn Then Exit Sub
        ' Mouse capture is released first so the synthetic title-bar press can start a window
        ' move.
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    Private Sub chk_AutoEmpCode_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chk_AutoEmpCode.CheckedChanged
        ' Skipped while the form is still being created, so setting Checked at that point does not
        ' resize the form.
        If Not Me.Created Then Exit Sub
        Dim grbr As Control = CType(sender, Windows.Forms.CheckBox).Parent
        Dim chk As CheckBox = CType(sender, Windows.Forms.CheckBox)
        blnSizeChange = True
        ' When checked, the form grows to 354 pixels high and the group box auto-sizes, with the
        ' glyph shown as -. When unchecked, the form shrinks to 290 and the group box to the
        ' checkbox height, with the glyph shown as +.
        If chk.Checked = True Then
            grbr.AutoSize = True
            chk.Text = "-"
            Me.Size = New Size(496, 354)
        Else
            Me.Size = New Size(496, 290)
            grbr.AutoSize = False
            grbr.Height = chk_AutoEmpCode.Height
            chk.Text = "+"
        End If
        blnSizeChange = False
    End Sub
End Class
