' Sets up and saves a student record form whose layout depends on the call mode in strCallType.
' Load handles three modes. VIEW fills the lists and record read-only. NEW clears the controls and
' fetches a fresh id into intMaxEmpId. MODIFY fills the lists and record for editing. Load sets
' blnNew and blnEdit for NEW and MODIFY, and the save handler uses them to choose between adding a
' student and updating one. The photo paths strFile, strFFile, strMFile and strGFile are reset on
' load, and save only uploads a photo when its path is not empty.
Partial Public Class frmStudentMaster
    Inherits System.Windows.Forms.Form

    Private Sub frmStudentMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' blnFormLoad is True only while this setup runs and is reset just before the end of
            ' the Try block.
            blnFormLoad = True

            ' Only the personal info tab is left on the tab control, so the other tabs stay hidden
            ' unless something else adds them back.
            tc_EmpDetails.TabPages.Clear()
            tc_EmpDetails.TabPages.Add(Tb_Personal_Info)

            ' Empty paths mean no new photo has been picked yet, so the save handler skips
            ' uploading it.
            strFile = ""
            strFFile = ""
            strMFile = ""
            strGFile = ""

            ' The mode string is compared in upper case, so "view" and "View" behave the same. Any
            ' other value skips all three branches and only gets the tooltip, label and paint
            ' setup below.
            If strCallType.ToUpper = "VIEW" Then
                Call Fill_All_Combo()
                Enable_False(Me)
                fill_Department()
                Fill_statePer_Combo()
                fill_QUALIFICATION()
                fill_Occupation()
                Fill_Degination()
                Fill_Data()
                btn_Save.Enabled = False
                LinkLbl_EMPImage.Enabled = False
                LinkLbl_EMPImage.Visible = False



                lbl_SelectedEmpLbl.Visible = True
                lbl_SelectesEmp.Visible = True
                lbl_SelectesEmp.Text = strEmployeeName
                lbl_SelectesEmp.Refresh()
                lblstruckoff.Visible = True
                lblRemarks.Visible = True
                txtRemarks.Visible = True
                DDLSTRUCKOFF.Visible = True
                btn_ClearLogo.Visible = False

            ElseIf strCallType.ToUpper() = "NEW" Then
                ' These flags decide which branch btn_Save_Click takes.
                blnNew = True
                blnEdit = False
                Clear_Control(Me)
                lblstruckoff.Visible = False
                lblRemarks.Visible = False
                txtRemarks.Visible = False
                DDLSTRUCKOFF.Visible = False
                Fill_All_Combo()
                fill_Department()
                Fill_statePer_Combo()
                fill_QUALIFICATION()
                fill_Occupation()
                Fill_Degination()
                ' The id loaded here stays in intMaxEmpId, the form field that the save handler
                ' later passes to the photo calls.
                intMaxEmpId = LoadMaxStuID()
                Get_Master_Id()
                ' The birth date starts at a fixed default instead of today.
                dtp_DOB.Text = "01/01/1900"
                LinkLbl_EMPImage.Enabled = False
                LinkLbl_EMPImage.Visible = False
                pic_EmpImage.Visible = False
                dtp_Left.Enabled = False
                chk_AllTabs.Visible = False
                btn_ClearLogo.Visible = False
            
            ElseIf strCallType.ToUpper() = "MODIFY" Then
                blnNew = False
                blnEdit = True
                blnPgrp = False

                DDLSTRUCKOFF.Visible = True
                Get_CountryStateCity()
                Fill_statePer_Combo()
                fill_QUALIFICATION()
                fill_Department()
                fill_Occupation()
                Fill_Country_DataTable()
                Fill_Degination()
                Fill_All_Combo()
                Fill_Data()
                ddl_Branch.Focus()
                LinkLbl_EMPImage.Enabled = True
                LinkLbl_EMPImage.Visible = True
                lbl_SelectedEmpLbl.Visible = True
                lbl_SelectesEmp.Visible = True
                lbl_SelectesEmp.Text = strEmployeeName
                lblstruckoff.Visible = True
                lblRemarks.Visible = True
                txtRemarks.Visible = True
                DDLSTRUCKOFF.Visible = True
                chk_AllTabs.Visible = True
                ' This check runs after Fill_Data, so it reflects the loaded record. A student
                ' whose struck-off value reads "NO" cannot have remarks edited.
                If DDLSTRUCKOFF.Text.ToUpper = "NO" Then
                    txtRemarks.Enabled = False
                End If
            End If

            ' A new ToolTip is created on each load and attached only to btn_ClearLogo.
            Dim toolTip As New System.Windows.Forms.ToolTip()
            'tooltip will show for 1000 milliseconds 
            toolTip.AutoPopDelay = 1000
            'wait time of 1000 milliseconds before tooltip appears 
            toolTip.InitialDelay = 1000
            'time to wait before it's shown another tooltip when you move to anotheer control. 
            toolTip.ReshowDelay = 500
            'show the tooltip even when the form is not active 
            toolTip.ShowAlways = True
            'set up the tooltip text for the object  
            toolTip.SetToolTip(btn_ClearLogo, "Remove photo")

            ' Values other than 1, 2 or 3 leave the label text unchanged.
            If intGlobalAppType = 1 Then
                lblSchoolName.Text = "School"
            ElseIf intGlobalAppType = 2 Then
                lblSchoolName.Text = "College"
            ElseIf intGlobalAppType = 3 Then
                lblSchoolName.Text = "Institute"
            End If

            AddHandler Paint, AddressOf BorderPaint
            ' Resizing invalidates the whole form, which raises Paint, so BorderPaint redraws the
            ' border at the new size.
            AddHandler Resize, AddressOf Invalidate

            blnFormLoad = False
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click

        Try
            ' If validation fails, the handler returns before any confirmation prompt.
            If CheckControl() = False Then Exit Sub
            If blnNew = True Then

                ' Answering No returns without saving. If AddStudent fails, no message is shown
                ' here and the form stays open.
                If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    If AddStudent() Then
                        MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)

                        Me.Close()
                    End If
                    Exit Sub
                Else
                    Exit Sub
                End If

            ElseIf blnEdit = True Then
                If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                    ' Photos are handled only after both the student and the parent updates
                    ' succeed. Either failure shows the same error and keeps the form open.
                    If UpdateStudent() Then
                        If updateParent_detail() Then
                            ' For each of the four photos, a stored photo is deleted when its
                            ' picture box is empty, and a newly picked file is then saved. For
                            ' example, a cleared student picture with an empty strFile only
                            ' deletes. A picked file with a picture shown only saves.
                            If pic_EmpImage.Image Is Nothing Then
                                DeleteStudentPhoto(intMaxEmpId, "Student_Photo", strDatabaseType)
                            End If
                            If strFile.Length > 0 Then
                                Save_Image(strFile, intMaxEmpId, "Student_Photo", "image for Student_Photo", strDatabaseType)
                            End If

                            If picFather.Image Is Nothing Then
                                DeleteStudentPhoto(intMaxEmpId, "Father_Photo", strDatabaseType)
                            End If
                            If strFFile.Length > 0 Then
                                Save_Image(strFFile, intMaxEmpId, "Father_Photo", "image for Student_Photo", strDatabaseType)
                            End If

                            If picGuardians.Image Is Nothing Then
                                DeleteStudentPhoto(intMaxEmpId, "Guardians_Photo", strDatabaseType)
                            End If
                            If strGFile.Length > 0 Then
                                Save_Image(strGFile, intMaxEmpId, "Guardians_Photo", "image for Student_Photo", strDatabaseType)
                            End If

                            If picMother.Image Is Nothing Then
                                DeleteStudentPhoto(intMaxEmpId, "Mother_Photo", strDatabaseType)
                            End If
                            If strMFile.Length > 0 Then
                                Save_Image(strMFile, intMaxEmpId, "Mother_Photo", "image for Student_Photo", strDatabaseType)
                            End If

                            ' The update path reuses the Save result wording.
                            MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Me.Close()

                        Else
                            MessageBox.Show("Error Updating !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                    Else
                        MessageBox.Show("Error Updating !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If


                End If
            End If
            Exit Sub

        Catch ex As Exception
            ' On any exception, df is closed and disposed before the message is shown.
            df.Close()
            df.Dispose()
            MsgBox(ex.Message)
            Exit Sub
        Finally

        End Try
    End Sub

End Class
