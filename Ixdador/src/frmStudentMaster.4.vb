' Loads one selected student's record, with the father, mother and guardian details stored under
' that student, into the form's controls, and writes the parent detail back. Fill_Data reads row 0
' of Dt_SelectedStudent and stores its student_id in intMaxEmpId. It then uses that id to fetch
' the PARENT_DETAIL master through TORMENEXCommonMaster and to load the four photos through
' Fill_Image. updateParent_detail builds one new row from the int lookup fields and the text boxes
' and hands it to UpdateMaster. intMaxEmpId must hold the intended student before
' updateParent_detail runs, because the row's StudentId comes from it.
Imports BCLEFM
Partial Public Class frmStudentMaster
    Inherits System.Windows.Forms.Form
#Region "user defined function"
    ''' <summary>
    ''' Only row 0 of Dt_SelectedStudent is used. If the table is empty, intMaxEmpId keeps whatever
    ''' value it already had, and the parent lookup and photo loads below still run with it. Any
    ''' exception stops the remaining assignments, and controls already filled keep their new
    ''' values.
    ''' </summary>
    Private Sub Fill_Data()
        Try

            If Dt_SelectedStudent.Rows.Count > 0 Then
                ' This id keys the PARENT_DETAIL lookup and every Fill_Image call later in the
                ' method.
                intMaxEmpId = Dt_SelectedStudent.Rows(0)("student_id")

                txt_Admission.Text = Dt_SelectedStudent.Rows(0)("admin_no")
                txt_att_card.Text = Dt_SelectedStudent.Rows(0)("card_no")
                txt_RollNo.Text = Dt_SelectedStudent.Rows(0)("enroll_no")
                ' Columns passed straight to Trim, with no IsDBNull guard or ToString, cannot hold
                ' NULL. Converting DBNull to String throws InvalidCastException, which the outer
                ' Catch reports.
                ddl_Branch.Text = Trim(Dt_SelectedStudent.Rows(0)("Branch"))
                ddl_session.Text = Trim(Dt_SelectedStudent.Rows(0)("session_name"))
                ddl_Class.Text = Trim(Dt_SelectedStudent.Rows(0)("class_name"))
                txt_stuFName.Text = Trim(Dt_SelectedStudent.Rows(0)("stu_Fname"))
                txt_StuLName_2.Text = Trim(Dt_SelectedStudent.Rows(0)("stu_Lname"))
                txt_Fathers.Text = Trim(Dt_SelectedStudent.Rows(0)("Father_Name"))
                txt_mother.Text = Trim(Dt_SelectedStudent.Rows(0)("Mother_Name"))
                txt_Guardian.Text = Trim(Dt_SelectedStudent.Rows(0)("Guardian_name"))

                ' IIf evaluates both branches, but the DBNull test picks the branch before Trim
                ' sees the value. A NULL Religion therefore becomes "" rather than an exception.
                ddl_Reglion.Text = Trim(IIf(IsDBNull(Dt_SelectedStudent.Rows(0)("Religion")) = True, "", Dt_SelectedStudent.Rows(0)("Religion")))
                ddlSocial.Text = Trim(IIf(IsDBNull(Dt_SelectedStudent.Rows(0)("Socialstatus")) = True, "", Dt_SelectedStudent.Rows(0)("Socialstatus")))
                ddlNationality.Text = Trim(IIf(IsDBNull(Dt_SelectedStudent.Rows(0)("nationality")) = True, "", Dt_SelectedStudent.Rows(0)("nationality")))
                ddl_BloodGroup.Text = Trim(IIf(IsDBNull(Dt_SelectedStudent.Rows(0)("BloodGroup")) = True, "", Dt_SelectedStudent.Rows(0)("BloodGroup")))

                ddl_Gender.Text = Trim(Dt_SelectedStudent.Rows(0)("gender"))

                ' Trim returns a String, which VB implicitly converts to the DateTimePicker's Date
                ' using the current culture. A NULL or unparsable birth, admission or left date
                ' throws here.
                dtp_DOB.Value = Trim(Dt_SelectedStudent.Rows(0)("birth_date"))

                ddl_School.Text = Trim(Dt_SelectedStudent.Rows(0)("school"))
                dtp_DOA.Value = Trim(Dt_SelectedStudent.Rows(0)("Admin_date"))
                dtp_Left.Value = Trim(Dt_SelectedStudent.Rows(0)("Left_date"))
                ' ToString turns DBNull into "", so the columns read this way tolerate NULL.
                ddlPhysical.Text = Trim(Dt_SelectedStudent.Rows(0)("Physical_status").ToString)
                txt_Aadhaar.Text = Trim(Dt_SelectedStudent.Rows(0)("Stu_aadhar_no"))
                txt_Contactname.Text = Trim(Dt_SelectedStudent.Rows(0)("emergency_contact_name").ToString)
                txt_phone.Text = Trim(Dt_SelectedStudent.Rows(0)("emergency_ph").ToString)
                txt_Mobile.Text = Trim(Dt_SelectedStudent.Rows(0)("emergency_mobile").ToString)
                txt_phone.Text = Trim(Dt_SelectedStudent.Rows(0)("emergency_ph").ToString)
                ddl_StuGroup.Text = Trim(Dt_SelectedStudent.Rows(0)("studentGroup").ToString)
                ddl_ShiftEmp.Text = Trim(Dt_SelectedStudent.Rows(0)("shift").ToString)
                ddl_HolidayGroup.Text = IIf(IsDBNull(Dt_SelectedStudent.Rows(0)("holidays")) = True, "", Dt_SelectedStudent.Rows(0)("holidays"))
                ddl_ShiftGroup.Text = Trim(Dt_SelectedStudent.Rows(0)("shiftgroup").ToString)
                ddl_Living.Text = Trim(Dt_SelectedStudent.Rows(0)("live_with").ToString)
                txt_Birth.Text = Trim(Dt_SelectedStudent.Rows(0)("Birth_place").ToString)
                txt_Family.Text = Trim(Dt_SelectedStudent.Rows(0)("Family_name").ToString)
                txt_nickName.Text = Trim(Dt_SelectedStudent.Rows(0)("nickname").ToString)
                ' Only a value exactly equal to "Y" ticks the box. "N", "y" or any other text
                ' leaves it unticked.
                chksmsAlert.Checked = IIf(Dt_SelectedStudent.Rows(0)("sms_alert") = "Y", True, False)
                ChkEmailAlert.Checked = IIf(Dt_SelectedStudent.Rows(0)("email_alert") = "Y", True, False)
                txtRemarks.Text = Trim(Dt_SelectedStudent.Rows(0)("struck_remarks").ToString)
                ' The photo is looked up by the column name "Student_Photo" and the student id,
                ' and the same helper is reused for the parent photos below.
                pic_EmpImage.Image = Fill_Image("Student_Photo", intMaxEmpId, strDatabaseType)

                ' A NULL struck_off counts as "N". Only a trimmed "Y" shows "YES"; for example, "
                ' Y " shows "YES", while "N" or NULL shows "NO".
                Dim temp As String = Trim(IIf(IsDBNull(Dt_SelectedStudent.Rows(0)("struck_off")) = True, "N", Dt_SelectedStudent.Rows(0)("struck_off")))

                If temp = "Y" Then
                    DDLSTRUCKOFF.Text = "YES"
                Else
                    DDLSTRUCKOFF.Text = "NO"
                End If
                txt_tegistration.Text = Trim(IIf(IsDBNull(Dt_SelectedStudent.Rows(0)("Registration_no")) = True, "", Dt_SelectedStudent.Rows(0)("Registration_no")))

            End If
            ' This runs outside the student-row check, so the parent lookup happens even when
            ' Dt_SelectedStudent has no rows.
            Dt_ParentDetail = New DataTable
            ' The Using block disposes the master object right after the fetch. Only the
            ' "Master_Info" table of the returned DataSet is kept.
            Using ObjTormenex As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "PARENT_DETAIL", strDatabaseType, m_Variable.intGlobalUserID)
                Dt_ParentDetail = ObjTormenex.GetMaster(intMaxEmpId, strDatabaseType).Tables("Master_Info")
            End Using
            ' Most parent columns here are trimmed without a DBNull guard, so a NULL in any of
            ' them raises the exception that the outer Catch shows.
            If Dt_ParentDetail.Rows.Count > 0 Then
                ddlFQualification.Text = Trim(Dt_ParentDetail.Rows(0)("f_qualification"))
                ddlFDepartment.Text = Trim(Dt_ParentDetail.Rows(0)("f_department"))
                ddlFDesignatin.Text = Trim(Dt_ParentDetail.Rows(0)("f_desigination"))
                ddlFOccupation.Text = Trim(Dt_ParentDetail.Rows(0)("f_occupation"))
                txtFPhone.Text = Trim(Dt_ParentDetail.Rows(0)("f_phone"))
                txtfMobile.Text = Trim(Dt_ParentDetail.Rows(0)("f_mobile"))
                ddlFCountry.Text = Trim(Dt_ParentDetail.Rows(0)("f_country"))
                ddlFstate.Text = Trim(Dt_ParentDetail.Rows(0)("f_state"))
                ddlFcity.Text = Trim(Dt_ParentDetail.Rows(0)("f_city"))
                txtFAddress.Text = Trim(Dt_ParentDetail.Rows(0)("f_address").ToString)
                txtFEmail.Text = Trim(Dt_ParentDetail.Rows(0)("f_email"))
                txtFpinCode.Text = Trim(Dt_ParentDetail.Rows(0)("f_pincode"))
                txtFannualIcome.Text = Trim(Dt_ParentDetail.Rows(0)("f_income"))

                ' The father's marital status column fills ddlG_Father_MStatus, next to the
                ' guardian fields that follow.
                ddlG_Father_MStatus.Text = Trim(Dt_ParentDetail.Rows(0)("f_marital_status"))
                ddlGQualifiction.Text = Trim(Dt_ParentDetail.Rows(0)("g_qualification"))
                ddlGdepartment.Text = Trim(Dt_ParentDetail.Rows(0)("g_department"))
                ddlGDesignation.Text = Trim(Dt_ParentDetail.Rows(0)("g_desigination"))
                ddlGoccuption.Text = Trim(Dt_ParentDetail.Rows(0)("g_occupation"))
                txtGphone.Text = Trim(Dt_ParentDetail.Rows(0)("g_phone"))
                txtGmobile.Text = Trim(Dt_ParentDetail.Rows(0)("g_mobile"))
                ddlGCountry.Text = Trim(Dt_ParentDetail.Rows(0)("g_country"))
                ddlGstate.Text = Trim(Dt_ParentDetail.Rows(0)("g_state"))
                ddlGcity.Text = Trim(Dt_ParentDetail.Rows(0)("g_city"))
                txtGaddress.Text = Trim(Dt_ParentDetail.Rows(0)("g_address"))
                txtGEmail.Text = Trim(Dt_ParentDetail.Rows(0)("g_email"))
                txtGpin.Text = Trim(Dt_ParentDetail.Rows(0)("g_pincode"))
                txtGannualIncome.Text = Trim(Dt_ParentDetail.Rows(0)("g_income"))
                ddlGuardian_marital_status.Text = Trim(Dt_ParentDetail.Rows(0)("g_marital_status"))

                ddlMqualification.Text = Trim(Dt_ParentDetail.Rows(0)("m_qualification"))
                ddlMdepartment.Text = Trim(Dt_ParentDetail.Rows(0)("m_department"))
                ddlMdesignation.Text = Trim(Dt_ParentDetail.Rows(0)("m_desigination"))
                ddlMOccupation.Text = Trim(Dt_ParentDetail.Rows(0)("m_occupation"))
                txtMPhone.Text = Trim(Dt_ParentDetail.Rows(0)("m_phone"))
                txtMMobile.Text = Trim(Dt_ParentDetail.Rows(0)("m_mobile"))
                ddlMcountry.Text = Trim(Dt_ParentDetail.Rows(0)("m_country"))
                DDlMstate.Text = Trim(Dt_ParentDetail.Rows(0)("m_state"))
                ddlMcity.Text = Trim(Dt_ParentDetail.Rows(0)("m_city"))
                txtMaddress.Text = Trim(Dt_ParentDetail.Rows(0)("m_address"))
                txtMemail.Text = Trim(Dt_ParentDetail.Rows(0)("m_email"))
                txtMpin.Text = Trim(Dt_ParentDetail.Rows(0)("m_pincode"))
                txtMannual.Text = Trim(Dt_ParentDetail.Rows(0)("m_income"))
                ddlMother_Marital_Status.Text = Trim(Dt_ParentDetail.Rows(0)("m_marital_status"))
            End If
            ' The photos load after the parent-row check and regardless of its result, each keyed
            ' by intMaxEmpId.
            picFather.Image = Fill_Image("Father_Photo", intMaxEmpId, strDatabaseType)
            picMother.Image = Fill_Image("Mother_Photo", intMaxEmpId, strDatabaseType)
            picGuardians.Image = Fill_Image("Guardians_Photo", intMaxEmpId, strDatabaseType)
        Catch ex As Exception
            ' The error is shown as a message box, and the method then returns normally to its
            ' caller.
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Returns True only when UpdateMaster reports success. Every exception, including the one
    ''' thrown on failure, is caught below, so the caller then gets the Boolean default of False.
    ''' </summary>
    Public Function updateParent_detail() As Boolean
        Try
            Using ObjTormenex As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "PARENT_DETAIL", strDatabaseType, 1)
                ' Get_Master_Id runs before the row is built, so the int lookup fields read below
                ' are taken after it returns.
                Call Get_Master_Id()
                intCompId = intCompId

                ' With no shift selected the shift falls back to 1, as in UpdateStudent.
                If ddl_ShiftEmp.SelectedItem IsNot Nothing Then
                    intShiftID = ddl_ShiftEmp.SelectedItem.Col2
                Else
                    intShiftID = 1
                End If
                ' The row is created from the schema of the "Master_info" table that
                ' GetNewMasterDS returns. Each column name used below must exist in that schema,
                ' or the assignment throws and the method returns False.
                objDataSet = ObjTormenex.GetNewMasterDS
                Dim objDataRow As DataRow = objDataSet.Tables("Master_info").NewRow
                ' StudentId comes from intMaxEmpId, the same id Fill_Data used to load these
                ' details.
                objDataRow("StudentId") = intMaxEmpId
                objDataRow("FQualification") = intFQualification
                objDataRow("FDesignation") = intFDesignation
                objDataRow("Fcountry") = intFCountry
                objDataRow("FOccuption") = intFOccuption
                objDataRow("FState") = intFstate
                objDataRow("FDepartment") = intFDeparment
                objDataRow("FCity") = intFcity
                ' An empty income box stores 0, and any other text is stored as typed. For
                ' example, "" stores 0 and "25000" stores "25000". The mother's and guardian's
                ' incomes below follow the same rule.
                objDataRow("FAnnulaIncome") = IIf(txtFannualIcome.Text = "", 0, txtFannualIcome.Text)
                objDataRow("Faddress") = txtFAddress.Text
                objDataRow("FPinCode") = txtFpinCode.Text
                objDataRow("FMobileNO") = txtfMobile.Text
                objDataRow("FPhoneNo") = txtFPhone.Text
                objDataRow("FEmail") = txtFEmail.Text

                objDataRow("MQualification") = intMQualification
                objDataRow("MDesignation") = intMDesignation
                objDataRow("Mcountry") = intMCountry
                objDataRow("MOccuption") = intMOccuption
                objDataRow("MState") = intMstate
                objDataRow("MDepartment") = intMDeparment
                objDataRow("MCity") = intMcity
                objDataRow("MAnnulaIncome") = IIf(txtMannual.Text = "", 0, txtMannual.Text)
                objDataRow("Maddress") = txtMaddress.Text
                objDataRow("MPinCode") = txtMpin.Text
                objDataRow("MMobileNO") = txtMMobile.Text
                objDataRow("MPhoneNo") = txtMPhone.Text
                objDataRow("MEmail") = txtMemail.Text

                objDataRow("GQualification") = intGQualification
                objDataRow("GDesignation") = intGDesignation
                objDataRow("Gcountry") = intGCountry
                objDataRow("GOccuption") = intGOccuption
                objDataRow("GState") = intGstate
                objDataRow("GDepartment") = intGDeparment
                objDataRow("GCity") = intGcity
                objDataRow("GAnnulaIncome") = IIf(txtGannualIncome.Text = "", 0, txtGannualIncome.Text)
                objDataRow("Gaddress") = txtGaddress.Text
                objDataRow("GPinCode") = txtGpin.Text
                objDataRow("GMobileNO") = txtGmobile.Text
                objDataRow("GPhoneNo") = txtGphone.Text
                objDataRow("GEmail") = txtGEmail.Text

                ' Marital statuses are stored as the dropdown text, unlike qualification,
                ' designation and location, which are stored as int fields.
                objDataRow("Fmarital") = ddlG_Father_MStatus.Text
                objDataRow("Mmarital") = ddlMother_Marital_Status.Text
                objDataRow("Gmarital") = ddlGuardian_marital_status.Text

                ' Exactly one row is added, and UpdateMaster receives the whole DataSet containing
                ' it.
                objDataSet.Tables("Master_info").Rows.Add(objDataRow)
                If Not ObjTormenex.UpdateMaster(objDataSet, strDatabaseType) Then
                    ' This exception is caught by the empty Catch below, so a failed update shows
                    ' no message and the function returns False.
                    Throw New Exception("Update Student Failed")
                End If

                ' This line is reached only after UpdateMaster returns True.
                updateParent_detail = True
            End Using
        Catch ex As Exception
        End Try
    End Function
#End Region

End Class
