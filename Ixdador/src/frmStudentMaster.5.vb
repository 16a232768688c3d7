' Validates and saves a student's master record from this form's controls, and toggles the
' group-details panel. CheckControl works through the required fields, the optional e-mails,
' duplicate checks against the database, the date rules and the default lookup rows. It returns
' True only when every step passes, and otherwise stops at the first failure. UpdateStudent copies
' control values and form-level ids (class, session, branch, shift, lookups) into one new
' Master_info row and writes it through two TORMENEXCommonMaster instances in turn. Both methods
' call Get_Master_Id and then use intMaxEmpId: the duplicate checks pass it as the record to
' compare against, and the save stores it as student_id.
Imports BCLEFM


Partial Public Class frmStudentMaster
    Inherits Form

#Region "Variables Declaration"

    '   To hold Student Master data
    'To Hold New Student ID

    '   To hold Company Code


    '   To hold Branch Information

    '   To hold Class Information


    '   To hold Category Information



    '   To hold Religion_Id Information


    '   To hold SocStatus_Id Information

    '   To hold BloodGrp_Id Information

    '   To hold School_Id Information


    '   To hold Nationality_Id Information


    '   To hold Holiday Group Information
    '  To hold ShiftGroup Id Information
    '  To hold Shift Id Information


    '******  DEFAULT VALUES FOR STUDENT MASTER ********'

    '   To hold Default ShiftGroup Information

    '   To hold Default Blood Group Information


    '   To hold Default Nationality Information


    '   To hold Default Religion Information


    '   To hold Default Social Status Information


    '   To hold Default Holiday Group Information


#End Region

#Region "Function"
#Region "Update Student "


    ''' <summary>
    ''' Builds one new student row and saves it, returning True once the first write succeeds. Any
    ''' exception, including a failed first write, is shown through ShowErrorMessage. The function
    ''' then ends without a Return, so it yields the Boolean default False.
    ''' </summary>
    Public Function UpdateStudent() As Boolean
        Try
            '   Initiate Classfile

            Using clsMaster As New TORMENEXCommonMaster(G_ConString, "STUDENTMST", strDatabaseType, 1)

                ' The id stored as student_id is read from intMaxEmpId after this call, so keep
                ' the call ahead of the row being filled.
                Get_Master_Id()

                intCompId = intCompId

                '   To get Default values

                If ddl_ShiftEmp.SelectedItem IsNot Nothing Then
                    ' With no shift selected (an empty list, or a student saved without a shift)
                    ' the student falls back to shift 1.
                    intShiftID = ddl_ShiftEmp.SelectedItem.Col2
                Else
                    intShiftID = 1
                End If

                objDataSet = clsMaster.GetNewMasterDS()

                Dim objRow As DataRow

                ' NewRow gives a detached row with the Master_info columns from GetNewMasterDS; it
                ' joins the table only at Rows.Add below.
                objRow = objDataSet.Tables("Master_info").NewRow


                objRow.Item("student_id") = intMaxEmpId

                objRow.Item("admin_no") = txt_Admission.Text
                objRow.Item("Card_no") = txt_att_card.Text
                objRow.Item("enroll_no") = txt_RollNo.Text
                ' The current class and session are written twice, once as the current values and
                ' once as the admission-time values (Admin_class_id, Admin_session_id).
                objRow.Item("class_id") = intClassId
                objRow.Item("Admin_class_id") = intClassId
                objRow.Item("stu_fname") = txt_stuFName.Text
                objRow.Item("stu_lname") = txt_StuLName_2.Text
                objRow.Item("father_name") = txt_Fathers.Text
                objRow.Item("mother_name") = txt_mother.Text
                objRow.Item("guardian_name") = txt_Guardian.Text
                objRow.Item("gender") = ddl_Gender.SelectedValue.ToString()
                objRow.Item("birth_date") = dtp_DOB.Value.Date
                objRow.Item("admin_date") = dtp_DOA.Value.Date
                ' Only the date part of each picker is stored. A left date of 01/01/1900, which
                ' CheckControl treats as not set, is written unchanged.
                objRow.Item("left_date") = dtp_Left.Value.Date


                ' branch_id is written as text, while the other ids go in as integers.
                objRow.Item("branch_id") = intBranchId.ToString()
                objRow.Item("session_id") = intsessionId
                objRow.Item("Admin_session_id") = intsessionId
                objRow.Item("stu_group_id") = intCategoryId
                objRow.Item("shift_groupid") = intShiftGroup
                objRow.Item("shift_id") = intShiftID
                ' An empty holiday-group selection stores 0. Otherwise the form-level
                ' intHolidayGroup is stored, not the selected value itself.
                If ddl_HolidayGroup.SelectedValue = "" Then
                    objRow.Item("holiday_groupid") = 0
                Else
                    objRow.Item("holiday_groupid") = intHolidayGroup
                End If
                objRow.Item("social_status") = intSocStatus_Id
                objRow.Item("blood_group") = intBloodGrp_Id
                objRow.Item("physical_status") = ddlPhysical.SelectedValue.ToString()
                objRow.Item("nationality") = intNationality_Id
                objRow.Item("religion") = intReligion_Id

                objRow.Item("Stu_aadhar") = txt_Aadhaar.Text
                objRow.Item("Live_with") = ddl_Living.SelectedValue.ToString()
                objRow.Item("Emergency_contactName") = txt_Contactname.Text
                objRow.Item("Emergency_ph") = txt_phone.Text
                objRow.Item("Emergency_mobile") = txt_Mobile.Text
                objRow.Item("birht_place") = txt_Birth.Text
                objRow.Item("family_name") = txt_Family.Text
                objRow.Item("nickname") = txt_nickName.Text
                objRow.Item("Registration") = txt_tegistration.Text
                objRow.Item("Remarks") = txtRemarks.Text
                ' Stores only the first character of the trimmed selection text, so Yes becomes Y.
                ' If the text is blank after trimming, Substring throws and the save ends in the
                ' Catch with False.
                objRow.Item("struckoff") = DDLSTRUCKOFF.Text.Trim().Substring(0, 1)
                ' The current user id goes into both Struckby and Rejoinby, whatever the
                ' struck-off choice is.
                objRow.Item("Struckby") = intGlobalUserID
                objRow.Item("Rejoinby") = intGlobalUserID
                objRow.Item("School_id") = intSchoolId
                ' Each alert check box maps to a Y or N flag.
                If chksmsAlert.Checked = True Then
                    objRow.Item("SMSAlert") = "Y"
                Else
                    objRow.Item("SMSAlert") = "N"
                End If
                If ChkEmailAlert.Checked = True Then
                    objRow.Item("EmailAlert") = "Y"
                Else
                    objRow.Item("EmailAlert") = "N"
                End If
                objDataSet.Tables("Master_info").Rows.Add(objRow)

                ' A False result becomes an exception, so the Catch reports it, the second write
                ' below is skipped and the function returns False.
                If clsMaster.UpdateMaster(objDataSet, strDatabaseType) = False Then
                    Throw New Exception("Update Student Failed")
                End If

                ' The same dataset, row included, goes to a second master opened with the
                ' STUDENTMST_UPDATE tag. Its result is not checked, so True is returned whenever
                ' the first write succeeded and this call does not throw.
                Using clsTrans As New TORMENEXCommonMaster(G_ConString, "STUDENTMST_UPDATE", strDatabaseType, 1)

                    clsTrans.UpdateMaster(objDataSet, strDatabaseType)

                End Using

                Return True

            End Using

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Function

    ''' <summary>
    ''' Expands or collapses the group-details panel through AutoSize. The (+) or (-) suffix in each
    ''' check box's text shows whether its section is collapsed or expanded.
    ''' </summary>
    Private Sub chk_GroupDtl_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Events raised before the form exists (Created is False) are ignored, so the layout is
        ' not changed during setup.
        If Me.Created = False Then
            Exit Sub
        End If
        If chk_GroupDtl.Checked = True Then

            pnl_GroupDtl.AutoSize = True


            chk_GroupDtl.Text = "Group Details(-)"
            ' Opening group details collapses the date and emergency panels and unchecks the
            ' date-details box, so those sections do not stay expanded alongside it.
            pnl_Date.AutoSize = False
            PanelEmergency.AutoSize = False
            chk_DateDetails.Text = "Date Details(+)"
            chk_DateDetails.Checked = False
        Else
            pnl_GroupDtl.AutoSize = False
            chk_GroupDtl.Text = "Group Details(+)"
        End If
    End Sub


    ''' <summary>
    ''' Asks the STU_MST master whether the value already exists, passing parent id 0 and
    ''' Date.MinValue. The second argument is passed through unchanged.
    ''' </summary>
    Function IsAlreadyExistEmpCode(ByVal CompanyNm As String, ByVal strcompcode As String) As Boolean
        Using clscompany As New TORMENEXCommonMaster(G_ConString, "STU_MST", strDatabaseType, 1)
            Return clscompany.IsAlreadyMasterName(CompanyNm, strcompcode, 0, strDatabaseType, Date.MinValue)
        End Using
    End Function

    ''' <summary>
    ''' Same lookup, but with the tag chosen by the caller. CheckControl passes the current
    ''' intMaxEmpId as the second argument and, for roll numbers only, the class id as parent id.
    ''' </summary>
    Function IsAlreadyExistEmpCardNo(ByVal CompanyNm As String, ByVal strcompcode As String, ByVal strTag As String, Optional ByVal intParentId As Integer = 0) As Boolean
        Using clscompany As New TORMENEXCommonMaster(G_ConString, strTag, strDatabaseType, 1)
            Return clscompany.IsAlreadyMasterName(CompanyNm, strcompcode, intParentId, strDatabaseType, Date.MinValue)
        End Using
    End Function

#End Region
    ''' <summary>
    ''' Validates the form in order and returns True only if every check passes. The first failure
    ''' shows its message, focuses or flags the control, and leaves the function without a Return,
    ''' so it yields False.
    ''' </summary>
    Public Function CheckControl() As Boolean
        Dim intAge As Integer
        Dim intdays As Integer

        Try
            ' ep is handed to each IsFieldFilled call below, and its error icons are set to blink
            ' continuously.
            ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink


            ' Required fields are checked top to bottom, and only the first missing one is
            ' reported.
            If IsFieldFilled(ddl_School, ep, "Please Select " + lblSchoolName.Text + " !", lblSchoolName.Text + " is Required") = False Then
                Exit Function
            End If
            If IsFieldFilled(ddl_Branch, ep, "Please select Branch !", "Branch is Required") = False Then
                Exit Function
            End If
            If IsFieldFilled(txt_Admission, ep, "Please Enter Admission number !", "Admission number  is Required") = False Then
                Exit Function
            End If
            If IsFieldFilled(ddl_Class, ep, "Please Select Class !", "Class is Required") = False Then
                Exit Function
            End If

            If IsFieldFilled(txt_RollNo, ep, "Please Enter Roll No. !", "Roll No. is Required") = False Then
                Exit Function
            End If
            If IsFieldFilled(txt_att_card, ep, "Please Enter Student card !", "Card Number is Required") = False Then
                Exit Function
            End If

            If IsFieldFilled(txt_stuFName, ep, "Please Enter  First Name !", "Student Name is Required") = False Then
                Exit Function
            End If

            If IsFieldFilled(txt_Fathers, ep, "Please Enter Father Name !", "Father Name is Required") = False Then
                Exit Function
            End If
            If IsFieldFilled(txt_mother, ep, "Please Enter Mother Name !", "Mother Name is Required") = False Then
                Exit Function
            End If

            ' E-mail addresses are optional; each one is validated only when something has been
            ' typed.
            If txtFEmail.Text.Length > 0 Then
                If ModGeneral.ValidateEmail(txtFEmail, "") = False Then
                    Exit Function
                End If
            End If
            If txtMemail.Text.Length > 0 Then
                If ModGeneral.ValidateEmail(txtMemail, "") = False Then
                    Exit Function
                End If
            End If
            If txtGEmail.Text.Length > 0 Then
                If ModGeneral.ValidateEmail(txtGEmail, "") = False Then
                    Exit Function
                End If
            End If

            ' intMaxEmpId is read right after this call and passed to every duplicate check as the
            ' record to compare against.
            Call Get_Master_Id()
            ' Val turns the admission text into a number before it is passed on as a string, so
            ' 0042 is checked as 42 and 12A as 12. The card number below is compared as trimmed
            ' text instead.
            If IsAlreadyExistEmpCardNo(Val(txt_Admission.Text.Trim()), intMaxEmpId.ToString(), "STU_ADMIN_NO") Then
                MessageBox.Show("Please Check Student Admission Number....", "Duplicate Admission  Number", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txt_Admission.Focus()
                Exit Function
            End If

            If IsAlreadyExistEmpCardNo(txt_att_card.Text.Trim(), intMaxEmpId.ToString(), "STU_CARDNO") Then
                MessageBox.Show("Please Check Student Card Number....", "Duplicate Student Card Number", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txt_att_card.Focus()
                Exit Function
            End If
            ' The roll number also goes through Val. This is the only check that passes intClassId
            ' as the parent id.
            If IsAlreadyExistEmpCardNo(Val(txt_RollNo.Text.Trim()), intMaxEmpId.ToString(), "STU_ROLL_NO", intClassId) Then
                MessageBox.Show("Please Check Student Roll Number....", "Duplicate Roll Number", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txt_RollNo.Focus()
                Exit Function
            End If

            ' Registration and Aadhaar numbers are optional and are checked for duplicates only
            ' when non-blank.
            If txt_tegistration.Text.Trim().Length > 0 Then
                If IsAlreadyExistEmpCardNo(txt_tegistration.Text.Trim(), intMaxEmpId.ToString(), "STU_REGIS_NO") Then
                    MessageBox.Show("Please Check Student Registration Number....", "Duplicate Registration  Number", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txt_tegistration.Focus()
                    Exit Function
                End If
            End If

            If txt_Aadhaar.Text.Trim().Length > 0 Then
                If IsAlreadyExistEmpCardNo(txt_Aadhaar.Text.Trim(), intMaxEmpId.ToString(), "STU_AADHAR_NO") Then
                    MessageBox.Show("Please Check Student Aadhar Number....", "Duplicate Aadhar  Number", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txt_Aadhaar.Focus()
                    Exit Function
                End If
            End If


            ' A birth date of 01/01/1900 skips the age check. DateDiff by Year counts
            ' calendar-year boundaries between the dates, not full years. Birth in December with
            ' admission in January two calendar years later gives 2 and passes; any result of 1 or
            ' less is rejected.
            If dtp_DOB.Value.Date <> "01/01/1900" Then
                intAge = DateDiff(DateInterval.Year, dtp_DOB.Value, dtp_DOA.Value)
                If intAge <= 1 Then
                    MessageBox.Show("Please check...Birth Date/Admission date", "Invalid Birth/Admission Date", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    dtp_DOA.Focus()
                    Exit Function
                End If
            End If

            ' A left date of 01/01/1900 skips this check. Otherwise the left date must be at least
            ' one day after admission, so leaving on the admission day gives 0 and is rejected.
            If dtp_Left.Value.Date <> "01/01/1900" Then
                intdays = DateDiff(DateInterval.Day, dtp_DOA.Value, dtp_Left.Value)
                If intdays <= 0 Then
                    MessageBox.Show("Please check...Left Date should be greater than Date of Joining", "Invalid Confirm Date", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    dtp_Left.Focus()
                    Exit Function
                End If
            End If



            Using clsMaster As New TORMENEXCommonMaster(G_ConString, "DEF_SHIFTGROUP", strDatabaseType, 1)

                ' Each default lookup is read as GetMaxMasterID minus one and kept in its intDef_
                ' field. A result of 0 is treated as no rows and stops validation with a warning;
                ' the same pattern repeats for blood group, nationality, religion and social
                ' status.
                intDef_ShiftGrp = clsMaster.GetMaxMasterID(strDatabaseType) - 1

                If intDef_ShiftGrp = 0 Then
                    MessageBox.Show("Sorry... No Shift Group Found", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
            End Using


            'To check the Default values present or not (Default BloodGroup)
            Using clsMaster As New TORMENEXCommonMaster(G_ConString, "DEF_BLOODGROUP", strDatabaseType, 1)

                intDef_BloodGrp = clsMaster.GetMaxMasterID(strDatabaseType) - 1

                If intDef_BloodGrp = 0 Then
                    MessageBox.Show("Sorry... No Blood Group Found", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
            End Using


            'To check the Default values present or not (Default Nationality)
            Using clsMaster As New TORMENEXCommonMaster(G_ConString, "DEF_NATIONALITY", strDatabaseType, 1)

                intDef_Nationality = clsMaster.GetMaxMasterID(strDatabaseType) - 1

                If intDef_Nationality = 0 Then
                    MessageBox.Show("Sorry... No Nationality Found", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
            End Using


            'To check the Default values present or not (Default Religion)
            Using clsMaster As New TORMENEXCommonMaster(G_ConString, "DEF_RELIGION", strDatabaseType, 1)

                intDef_Religion = clsMaster.GetMaxMasterID(strDatabaseType) - 1

                If intDef_Religion = 0 Then
                    MessageBox.Show("Sorry... No Religion Found", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
            End Using


            'To check the Default values present or not (Default Social Status)
            Using clsMaster As New TORMENEXCommonMaster(G_ConString, "DEF_SOCIALSTATUS", strDatabaseType, 1)

                intDef_SocialStatus = clsMaster.GetMaxMasterID(strDatabaseType) - 1

                If intDef_SocialStatus = 0 Then
                    MessageBox.Show("Sorry... No Social Status Found", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
            End Using

            'To check the Default values present or not (Default Holiday Group)
            Using clsMaster As New TORMENEXCommonMaster(G_ConString, "DEF_HOLIDAY", strDatabaseType, 1)

                ' The holiday default is read the same way but has no zero check, so an empty
                ' result still lets validation pass.
                intDef_Holiday = clsMaster.GetMaxMasterID(strDatabaseType) - 1

            End Using


            Return True

        Catch ex As Exception
            ' An exception from any check is shown only as its message, and the function then
            ' returns False.
            MsgBox(ex.Message)

        End Try

    End Function
#End Region
End Class
