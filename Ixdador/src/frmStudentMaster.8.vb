' Backs the student master form: it adds a new student record, offers to create a branch that does
' not exist yet, lets the user pick or clear photos for the student, father, mother and guardian,
' and deletes a stored photo record. All master reads and saves go through TORMENEXCommonMaster
' with G_ConString and the strDatabaseType set by the constructor. AddStudent takes a new id from
' LoadMaxStuID, then calls Get_Master_Id, and only then copies the form-level ids such as
' intClassId and intBranchId into the new row. The parents' country and state handlers set the
' flag strddlState or strddlcity before calling the fill routine they share.
Imports System.IO
Imports System.Data
Imports System.Data.OleDb
Imports BCLEFM
Imports System.Drawing.Printing
Imports Ixdador.ModPayroll
Imports Oracle.DataAccess.Client
Imports Oracle.DataAccess.Types

Partial Public Class frmStudentMaster
    Inherits System.Windows.Forms.Form

    Dim Dt_Qualification As New DataTable                                               'To Hold Employee's Qualification Details
    Dim Dt_Experience As New DataTable                                                  'To Hold Employee's Experience Details
    Dim Dt_QualNew As New DataTable
    Dim Dt_ExpNew As New DataTable
    ''' <summary>
    ''' Set by the constructor from the caller's Dt_Selected_Record.
    ''' </summary>
    Dim Dt_SelectedStudent As New DataTable                                             'To Hold The Selected Record's Data
    Dim dt_session As New DataTable
    Dim dt_session1 As New DataTable
    ''' <summary>
    ''' Friend so other code can reach it, and replaced by ddl_Branch_Leave after a new branch is
    ''' created so the combo can offer it.
    ''' </summary>
    Friend Dt_Branch As New DataTable
    Friend Dt_Class As New DataTable
    Dim Dt_Desig As New DataTable
    Dim Dt_Grade As New DataTable                                                'To Fill Grade Combo
    Dim Dt_BloodGrp As New DataTable                                                'To Fill Blood Group Combo
    Dim Dt_Nationality As New DataTable                                             'To Fill Nationality Combo
    Dim Dt_Religion As New DataTable                                                'To Fill Religion Combo
    Dim Dt_Social_Status As New DataTable                                           'To Fill Social Status Combo
    Dim Dt_Country_Res As New DataTable                                             'To Fill Country Of Residence Address Combo
    Dim Dt_Country_Per As New DataTable                                             'To Fill Country Of Permanent Address Combo
    Dim Dt_State_Res As New DataTable                                               'To Fill State Of Residence Address Combo
    Dim Dt_State_Per As New DataTable                                               'To Fill State Of Permanent Address Combo
    Dim Dt_City_Res As New DataTable                                                'To Fill City Of Residence Address Combo
    Dim Dt_City_Per As New DataTable                                                'To Fill City Of Permanent Address Combo
    ''' <summary>
    ''' Filled by FillCombo_Qualification, which copies each row's name into Arr.
    ''' </summary>
    Dim Dt_FillQualification As New DataTable
    Dim Dt_CountryStateCity As New DataTable
    Dim Dt_RosterScheduleCombo As New DataTable
    Dim Dt_ShiftGroup As New DataTable
    Dim Dt_PayGroup As New DataTable
    Dim Dt_ShiftRosterFill As New DataTable
    Dim Dt_ShiftRoster As New DataTable
    Dim Dt_LeaveGroup As New DataTable
    Dim Dt_HolidayGroup As New DataTable
    Dim Dt_ShiftMst As New DataTable
    Dim Dt_EmpGroup As New DataTable
    Dim Dt_WeeklyOff As New DataTable
    Dim Dt_PTSetup As New DataTable
    Dim Dt_LoadEmpLeave As New DataTable
    Dim Dt_FCountry_Per As New DataTable
    Dim Dt_MCountry_Per As New DataTable
    Dim Dt_GCountry_Per As New DataTable
    '*********************************************************************************
    Dim Dt_EmpLeave As New DataTable
    Dim Dt_Calender_Leave As New DataTable
    Dim Dt_Calender_Shift As New DataTable
    Dim Dt_Bank As New DataTable
    Dim Dt_SchoolName As New DataTable
    Dim Dt_ParentDetail As New DataTable
    Dim df As New MyProgress
    ''' <summary>
    ''' Collects qualification names; FillCombo_Qualification appends to it without clearing it
    ''' first.
    ''' </summary>
    Dim Arr As New ArrayList
    Dim myext As String = ".gif|.jpg|.jpeg|.bmp|.wmf|.png"
    ''' <summary>
    ''' Each picture has its own dialog (student, father, mother, guardian), so each dialog keeps
    ''' its own FileName between uses.
    ''' </summary>
    Dim OpenFileDialog1 As New OpenFileDialog()
    Dim OpenFileDialog2 As New OpenFileDialog()
    Dim OpenFileDialog3 As New OpenFileDialog()
    Dim OpenFileDialog4 As New OpenFileDialog()
    Dim Dt_Department As New DataTable
    Dim dt_designation As New DataTable
    Dim Dt_occupation As New DataTable
    Dim Dt_FCity_Per As New DataTable
    Dim Dt_MCity_Per As New DataTable
    Dim Dt_GCity_Per As New DataTable
    '******************************************************************************
    Dim Dt_GState_Per As New DataTable                                               'To Fill State Of Permanent Address Combo
    Dim Dt_MState_Per As New DataTable
    Dim Dt_FState_Per As New DataTable

    '*****************************************************************************************
    Dim Dt_Esic As New DataTable
    Dim Dt_GetEsic As New DataTable
    Dim Dt_Emp_Bonus As New DataTable
    Dim Dt_Emp_Ot As New DataTable
    Dim Dt_EmpKyc As New DataTable
    '*****************************************************************************************
    Dim dts As New DataTable
    Dim strCardNo_prev As String = ""      ' value will store at laod time and on load_up btn to decide whether card no. has been changed
    '******************************************************************************************
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Replaces Dt_FillQualification with the Master_info table of the QUALIFICATION master, then
    ''' appends every row's name to Arr in row order. A failure is only shown in a message box, so
    ''' the caller goes on with whatever was loaded before the error.
    ''' </summary>
    Private Sub FillCombo_Qualification()
        Try
            Dt_FillQualification = New DataTable
            Using Tormenex_Comm As New TORMENEXCommonMaster(G_ConString, "QUALIFICATION", strDatabaseType, 1)
                Dt_FillQualification = Tormenex_Comm.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            For i = 0 To Dt_FillQualification.Rows.Count - 1
                Arr.Add(Dt_FillQualification.Rows(i).Item("name"))
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Turns Enter (character 13) into a Tab, so Enter moves focus on and also raises the Leave
    ''' handler below.
    ''' </summary>
    Private Sub ddl_Branch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ddl_Branch.KeyPress
        If e.KeyChar = Chr(13) Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
    End Sub
    ''' <summary>
    ''' On leaving the branch combo with a name that matches no row in Dt_Branch, it checks
    ''' master-creation rights and then offers to open the branch master with the typed name filled
    ''' in. Afterwards it reloads Dt_Branch and rebinds the combo so the new branch can be picked.
    ''' If creation is denied or declined, the text is cleared.
    ''' </summary>
    Private Sub ddl_Branch_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_Branch.Leave
        Try
            Dim Dr_Branch() As DataRow
            'Select this Query from the DataTable to find out whether the name is being used or it's a new record
            Dr_Branch = Dt_Branch.Select("name='" & ddl_Branch.Text.Trim.Replace("'", "''") & "'")
            ' Blank text is never treated as a new branch, because both conditions must hold.
            If Dr_Branch.Length = 0 And ddl_Branch.Text.Trim <> "" Then
                Dim Obj_Access As New UserAccess(intFormID, intGlobalUserID, strDatabaseType)
                ' blnMasterCreationDisable is tested only after this check runs, so keep the two
                ' lines in this order.
                Obj_Access.Check_Master_Restriction(intFormID, intGlobalUserID)
                If blnMasterCreationDisable Then
                    MessageBox.Show("Sorry Branch Creation is Denied...", "Access Denied", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ddl_Branch.Text = ""
                    ddl_Branch.Focus()
                    Exit Sub
                End If
                If MessageBox.Show("Do You Wish To Create New Branch ?", "Branch Name Not Found", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Dim frm As New frm_BranchMaster("NEW", "Branch Master(New)", 0, Nothing, ddl_Branch.Text.Trim, strDatabaseType)
                    frm.ShowInTaskbar = False
                    ' ShowDialog blocks until the branch form closes, so the reload below sees
                    ' whatever that form saved.
                    frm.ShowDialog()
                    Dt_Branch = New DataTable
                    Using Tormenex_Comm As New TORMENEXCommonMaster(G_ConString, "BRANCH", strDatabaseType, intGlobalUserID)
                        Dt_Branch = Tormenex_Comm.GetMaster(0, strDatabaseType).Tables("Master_info")
                    End Using
                    ' The selection and the old items are cleared before the combo gets the fresh
                    ' table, with the columns name and id, as its new source.
                    ddl_Branch.SelectedIndex = -1
                    ddl_Branch.Items.Clear()
                    With ddl_Branch
                        .LoadingType = CustomComboBox.CaricamentoCombo.DataTable
                        .SourceDataString = New String(1) {"name", "id"}
                        .SourceDataTable = Dt_Branch
                        .Focus()
                    End With
                Else
                    ddl_Branch.Text = ""
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' strDbtype defaults to "SQL". Every master read and save in this form passes strDatabaseType
    ''' on to TORMENEXCommonMaster.
    ''' </summary>
    Public Sub New(ByVal CallType As String, ByVal Dt_Selected_Record As DataTable, Optional ByVal intEmp_Id As Integer = 0, Optional ByVal strEmpName As String = "", Optional ByVal strDbtype As String = "SQL")
        Me.strCallType = CallType
        ' Kept in intMaxEmpId, which DeleteStudentPhoto later passes as the id of the record to
        ' delete.
        Me.intMaxEmpId = intEmp_Id
        Me.Dt_SelectedStudent = Dt_Selected_Record
        Me.strEmployeeName = strEmpName
        Me.strDatabaseType = strDbtype
        ' Set before InitializeComponent, so it is already True while the designer code runs and
        ' during any handlers that code raises.
        Me.blnFormLoad = True
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Gets an empty dataset shaped like the STUDENTMST master, adds one new row filled from the
    ''' form's controls and form-level ids, and returns what AddMaster returns. Any failure is
    ''' rethrown as a new Exception with the same message and inner exception, so the caller decides
    ''' how to show it.
    ''' </summary>
    Protected Function AddStudent() As Boolean
        Try
            ' Declared As Object, so GetNewMasterDS and AddMaster on StuCls are late-bound calls.
            Using StuCls As Object = New TORMENEXCommonMaster(m_Variable.G_ConString, "STUDENTMST", strDatabaseType, 1)
                Dim dsStudentMst As DataSet
                dsStudentMst = StuCls.GetNewMasterDS
                ' A new student id is taken first, then Get_Master_Id runs; the row fields below
                ' read the form-level ids only after both calls.
                intStudentID = LoadMaxStuID()
                Get_Master_Id()
                Dim drStudentMst As DataRow = dsStudentMst.Tables("Master_info").NewRow
                drStudentMst("student_id") = intStudentID
                drStudentMst("admin_no") = txt_Admission.Text
                drStudentMst("Card_no") = txt_att_card.Text
                drStudentMst("enroll_no") = txt_RollNo.Text
                drStudentMst("class_id") = intClassId
                ' For a new student, the current and the admission class get the same id; the
                ' session columns below follow the same rule.
                drStudentMst("Admin_class_id") = intClassId
                drStudentMst("stu_fname") = txt_stuFName.Text
                drStudentMst("stu_lname") = txt_StuLName_2.Text
                drStudentMst("father_name") = txt_Fathers.Text
                drStudentMst("mother_name") = txt_mother.Text
                drStudentMst("guardian_name") = txt_Guardian.Text
                ' If no gender is selected, SelectedValue is Nothing and ToString throws, which
                ' ends the add through the Catch below.
                drStudentMst("gender") = ddl_Gender.SelectedValue.ToString
                drStudentMst("birth_date") = dtp_DOB.Value.Date
                drStudentMst("admin_date") = dtp_DOA.Value.Date
                ' Every new student gets left_date 01/01/1900, written as a string literal.
                drStudentMst("left_date") = "01/01/1900"
                drStudentMst("branch_id") = intBranchId.ToString
                drStudentMst("session_id") = intsessionId
                drStudentMst("Admin_session_id") = intsessionId
                drStudentMst("stu_group_id") = intCategoryId
                drStudentMst("shift_groupid") = intShiftGroup
                drStudentMst("shift_id") = intShiftID
                ' In Visual Basic, Nothing compares equal to an empty string, so both "no
                ' selection" and an empty value store holiday group 0.
                If ddl_HolidayGroup.SelectedValue = "" Then
                    drStudentMst("holiday_groupid") = 0
                Else
                    drStudentMst("holiday_groupid") = intHolidayGroup
                End If
                drStudentMst("social_status") = intSocStatus_Id
                drStudentMst("blood_group") = intBloodGrp_Id
                drStudentMst("physical_status") = ddlPhysical.SelectedValue.ToString
                drStudentMst("nationality") = intNationality_Id
                drStudentMst("religion") = intReligion_Id
                drStudentMst("Stu_aadhar") = txt_Aadhaar.Text
                drStudentMst("Live_with") = ddl_Living.SelectedValue.ToString
                drStudentMst("Emergency_contactName") = txt_Contactname.Text
                drStudentMst("Emergency_ph") = txt_phone.Text
                drStudentMst("Emergency_mobile") = txt_Mobile.Text
                drStudentMst("birht_place") = txt_Birth.Text
                drStudentMst("family_name") = txt_Family.Text
                drStudentMst("nickname") = txt_nickName.Text
                drStudentMst("School_id") = intSchoolId
                drStudentMst("Registration") = txt_tegistration.Text
                ' Both alert flags are stored as Y or N, following the check boxes.
                If chksmsAlert.Checked = True Then
                    drStudentMst("SMSAlert") = "Y"
                Else
                    drStudentMst("SMSAlert") = "N"
                End If
                If ChkEmailAlert.Checked = True Then
                    drStudentMst("EmailAlert") = "Y"
                Else
                    drStudentMst("EmailAlert") = "N"
                End If
                dsStudentMst.Tables("Master_info").Rows.Add(drStudentMst)
                ' The Using block disposes StuCls after AddMaster's result has been taken as the
                ' return value.
                Return StuCls.AddMaster(dsStudentMst, strDatabaseType)
            End Using
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function
    ''' <summary>
    ''' Returns the value from GetMaxMasterID. If that call throws, the message is shown and the
    ''' exception is raised again to the caller.
    ''' </summary>
    Public Function LoadMaxStuID() As Integer
        ' Uses the master tag STU_MST, while AddStudent saves through STUDENTMST.
        Using TORMENEX_Mast As New TORMENEXCommonMaster(G_ConString, "STU_MST", strDatabaseType, 1)
            Try
                Return TORMENEX_Mast.GetMaxMasterID(strDatabaseType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
                Throw
            End Try
        End Using
    End Function
    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        ' The form closes without any save.
        Me.Close()
    End Sub
    ''' <summary>
    ''' Loads a student photo chosen from the image filter, which allows 10 KB at most. The size in
    ''' KB is a floating division rounded into a Long by banker's rounding. So 10,752 bytes gives
    ''' 10.5, which rounds to 10 and is accepted, while 10,753 bytes rounds to 11 and is refused.
    ''' </summary>
    Private Sub LinkLbl_EMPImage_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLbl_EMPImage.LinkClicked
        Try

            OpenFileDialog1.Filter = "Image Files|*.gif;*.jpg;*.jpeg;*.bmp;*.wmf;*.png"
            If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Disposing the old image releases the file that Image.FromFile keeps locked.
                If pic_EmpImage.Image IsNot Nothing Then pic_EmpImage.Image.Dispose()
                ' The old photo is already gone at this point, so a refused file leaves the box
                ' empty.
                pic_EmpImage.Image = Nothing
                Dim fs As New System.IO.FileInfo(OpenFileDialog1.FileName)
                Dim fileSize As Long
                fileSize = fs.Length / 1024
                If fileSize > 10 Then
                    MessageBox.Show("Image size should be less than 10 KB", "Size Is Too Large", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                Else
                    ' The new file stays locked while this image is alive. Its path is kept in
                    ' strFile, which the clear button resets to an empty string.
                    pic_EmpImage.Image = Image.FromFile(OpenFileDialog1.FileName)
                    strFile = OpenFileDialog1.FileName
                    pic_EmpImage.BorderStyle = BorderStyle.Fixed3D
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Does nothing when no photo is shown. After the user confirms, it disposes the image to
    ''' release its file and clears strFile.
    ''' </summary>
    Private Sub btn_ClearLogo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ClearLogo.Click
        Try
            If pic_EmpImage.Image Is Nothing Then Exit Sub

            If MessageBox.Show("Do you want to remove Student's photo ?", "Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                pic_EmpImage.Image.Dispose()
                pic_EmpImage.Image = Nothing
                strFile = ""
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub chk_AllTabs_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllTabs.CheckedChanged
        Try
            ' Personal Info, which holds this check box, stays the first tab; only the parents' tab
            ' comes and goes (under Mono, clearing the pages while the focus is in one of them fails).
            If chk_AllTabs.Checked = True Then
                ' The Contains check means the parents' page is added only once, however often the
                ' box is checked.
                If Not tc_EmpDetails.TabPages.Contains(tb_Parent_Detail) Then tc_EmpDetails.TabPages.Add(tb_Parent_Detail)
            Else
                tc_EmpDetails.TabPages.Remove(tb_Parent_Detail)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    '*************************New Combos For Parent Details***********************************
    Private Sub ddlFstate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlFstate.SelectedIndexChanged
        ' Fill_CityPer_Combo serves the father, mother and guardian combos alike; the flag set
        ' first tells it which one to fill. The other state handlers follow the same pattern.
        strddlcity = "FCITY"
        Fill_CityPer_Combo()
    End Sub
    Private Sub ddlFCountry_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlFCountry.SelectedIndexChanged
        ' Fill_statePer_Combo is likewise shared, and strddlState names the country combo that
        ' changed.
        strddlState = "FCOUNTRY"
        Fill_statePer_Combo()
    End Sub
    Private Sub ddlMcountry_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlMcountry.SelectedIndexChanged
        strddlState = "MCOUNTRY"
        Fill_statePer_Combo()
    End Sub
    Private Sub DDlMstate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DDlMstate.SelectedIndexChanged
        strddlcity = "MCITY"
        Fill_CityPer_Combo()
    End Sub
    Private Sub ddlGstate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlGstate.SelectedIndexChanged
        strddlcity = "GCITY"
        Fill_CityPer_Combo()
    End Sub
    Private Sub ddlGCountry_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlGCountry.SelectedIndexChanged
        strddlState = "GCOUNTRY"
        Fill_statePer_Combo()
    End Sub
    Private Sub Get_PMaster_ID()
        Try

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub ddlFOccupation_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlFOccupation.SelectedIndexChanged
        Try
            Get_PMaster_ID()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Father's photo follows the student photo's 10 KB rule and rounding, and keeps the chosen
    ''' path in strFFile.
    ''' </summary>
    Private Sub inkpicfather_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles inkpicfather.LinkClicked
        Try

            OpenFileDialog2.Filter = "Image Files|*.gif;*.jpg;*.jpeg;*.bmp;*.wmf;*.png"
            If OpenFileDialog2.ShowDialog = Windows.Forms.DialogResult.OK Then
                picFather.Image = Nothing
                Dim fs As New System.IO.FileInfo(OpenFileDialog2.FileName)
                Dim fileSize As Long
                fileSize = fs.Length / 1024
                If fileSize > 10 Then
                    MessageBox.Show("Image size should be less than 10 KB", "Size Is Too Large", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                Else
                    picFather.Image = Image.FromFile(OpenFileDialog2.FileName)
                    strFFile = OpenFileDialog2.FileName
                    picFather.BorderStyle = BorderStyle.Fixed3D
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Mother's photo follows the same size rule and keeps the chosen path in strMFile.
    ''' </summary>
    Private Sub linkMphoto_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkMphoto.LinkClicked
        Try

            OpenFileDialog3.Filter = "Image Files|*.gif;*.jpg;*.jpeg;*.bmp;*.wmf;*.png"
            If OpenFileDialog3.ShowDialog = Windows.Forms.DialogResult.OK Then
                picMother.Image = Nothing
                Dim fs As New System.IO.FileInfo(OpenFileDialog3.FileName)
                Dim fileSize As Long
                fileSize = fs.Length / 1024
                If fileSize > 10 Then
                    MessageBox.Show("Image size should be less than 10 KB", "Size Is Too Large", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                Else
                    picMother.Image = Image.FromFile(OpenFileDialog3.FileName)
                    strMFile = OpenFileDialog3.FileName
                    picMother.BorderStyle = BorderStyle.Fixed3D
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Guardian's photo follows the same size rule and keeps the chosen path in strGFile.
    ''' </summary>
    Private Sub linkGuardians_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkGuardians.LinkClicked
        Try

            OpenFileDialog4.Filter = "Image Files|*.gif;*.jpg;*.jpeg;*.bmp;*.wmf;*.png"
            If OpenFileDialog4.ShowDialog = Windows.Forms.DialogResult.OK Then
                picGuardians.Image = Nothing
                Dim fs As New System.IO.FileInfo(OpenFileDialog4.FileName)
                Dim fileSize As Long
                fileSize = fs.Length / 1024
                If fileSize > 10 Then
                    MessageBox.Show("Image size should be less than 10 KB", "Size Is Too Large", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                Else
                    picGuardians.Image = Image.FromFile(OpenFileDialog4.FileName)
                    strGFile = OpenFileDialog4.FileName
                    picGuardians.BorderStyle = BorderStyle.Fixed3D
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Does nothing when no father photo is shown. After the user confirms, it empties the box and
    ''' strFFile; the mother and guardian buttons below work the same way with their own fields.
    ''' </summary>
    Private Sub btnclearFather_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclearFather.Click
        Try
            If picFather.Image Is Nothing Then Exit Sub

            If MessageBox.Show("Do you want to remove Father's photo ?", "Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                picFather.Image = Nothing
                strFFile = ""
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub btnClearMother_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearMother.Click
        Try
            If picMother.Image Is Nothing Then Exit Sub

            If MessageBox.Show("Do you want to remove Mother's photo ?", "Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                picMother.Image = Nothing
                strMFile = ""
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub btnGarundClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGarundClear.Click
        Try
            If picGuardians.Image Is Nothing Then Exit Sub

            If MessageBox.Show("Do you want to remove Guardian's photo ?", "Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                picGuardians.Image = Nothing
                strGFile = ""
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Deletes through the master class for strFrmTag, passing intMaxEmpId from the constructor as
    ''' the id, with Date.MinValue and 0 as the other arguments. Errors are shown here and not
    ''' raised again, so the caller cannot tell whether the delete failed.
    ''' </summary>
    Public Sub DeleteStudentPhoto(ByVal intCompId As Integer, ByVal strFrmTag As String, ByVal strDbType As String)
        Try
            Using Tormenex_Comm As New TORMENEXCommonMaster(G_ConString, strFrmTag, strDbType, 1)
                Tormenex_Comm.DeleteMaster(intMaxEmpId, Date.MinValue, 0, strDbType)
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
End Class
