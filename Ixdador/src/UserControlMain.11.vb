' Handles the master screen's Delete and Close buttons and its filter dropdowns, using fields
' shared across this partial class such as strFrmTag, intMaster_Id, strDbtype, G_ConString and
' blnLoad. A delete runs tag-specific guards and Validate_Deletion first, then asks for
' confirmation. It then removes intMaster_Id through a TORMENEXCommonMaster (or TORMENEXUser)
' chosen by strFrmTag, logs the result for some tags, and reloads the grid with Fill_MasterGrid
' then Filter_MasterGrid. A location or leave-group change re-resolves the master and reloads the
' grid, while the other dropdowns only reapply filters. blnLoad blocks that reload while True.
Partial Public Class UserControlMain
    Inherits System.Windows.Forms.UserControl

#Region " Variable "

#End Region

#Region " Delete Functionality "

    ''' <summary>
    ''' Deletes the record identified by intMaster_Id for the master named by strFrmTag. The steps
    ''' run in order: an empty-grid exit, tag guards and validation, an extra employee warning, the
    ''' generic confirmation, then the delete, logging and reload. Any exception is shown and logged
    ''' as a Failed DELETE.
    ''' </summary>
    Private Sub btn_Delete_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btn_Delete.Click
        Try
            ' Cleared first, so blnLoad is False even after an early exit, which lets the location
            ' and leave-group handlers reload again.
            blnLoad = False
            ' With no rows there is nothing on screen to delete, so intMaster_Id is not used.
            If DgvMain.RowCount = 0 Then Exit Sub
            If strFrmTag.ToUpper = "USER" Then
                ' Id 1 is refused outright as the system administrator, before any database check.
                If intMaster_Id = 1 Then
                    MessageBox.Show("System Defined Administrator can't be deleted !", "Delete  ", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                    Exit Sub
                End If
                ' The signed-in user, intGlobalUserID, cannot delete their own account.
                If intMaster_Id = intGlobalUserID Then
                    MessageBox.Show("Login User can't be deleted !", "Delete Not Completed  ", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                    Exit Sub
                End If
                ' Validate_Deletion returns a non-empty message when the record may not be deleted
                ' and an empty string to proceed. User checks pass "0" as the second argument.
                strShowMessage = Validate_Deletion(strFrmTag.ToUpper, "0")
                If strShowMessage.Length > 0 Then
                    MessageBox.Show(strShowMessage, "Delete not completed  ", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                    Exit Sub
                End If
            ElseIf strFrmTag.ToUpper = "CATEGORY" Or _
                    strFrmTag.ToUpper = "SHIFTMASTER" Or _
                    strFrmTag.ToUpper = "SHIFTGROUP" Or _
                    strFrmTag.ToUpper = "ROSTERMASTER" Or _
                    strFrmTag.ToUpper = "LEAVEGROUP" Or _
                    strFrmTag.ToUpper = "HOLIDAYGROUP" Or _
                    strFrmTag.ToUpper = "BRANCH" Or _
                        strFrmTag.ToUpper = "COMPMST" Or _
                        strFrmTag.ToUpper = "DEPARTMENT" Or _
                        strFrmTag.ToUpper = "DESIGNATION" Or _
                        strFrmTag.ToUpper = "GRADE" Or _
                        strFrmTag.ToUpper = "QUALIFICATION" Or _
                        strFrmTag.ToUpper = "LEAVETYPE" Or _
                        strFrmTag.ToUpper = "LEAVE_APPROVAL" Or _
                        strFrmTag.ToUpper = "HOLIDAYMST" Or _
                        strFrmTag.ToUpper = "BLOODGROUP" Or _
                         strFrmTag.ToUpper = "RELIGION" Or _
                         strFrmTag.ToUpper = "NATIONALITY" Or _
                         strFrmTag.ToUpper = "SOCIALSTATUS" Or _
                         strFrmTag.ToUpper = "COUNTRY" Or _
                         strFrmTag.ToUpper = "STATE" Or _
                         strFrmTag.ToUpper = "CITY" Or _
                         strFrmTag.ToUpper = "ROLE" Or _
                         strFrmTag.ToUpper = "DEVICE" Or _
                        strFrmTag.ToUpper = "REPORTGROUPMASTER" Or _
                        strFrmTag.ToUpper = "REPORTCONFIGTRA" Or _
                        strFrmTag.ToUpper = "REPORTGROUPEMP" Or _
                        strFrmTag.ToUpper = "EMPMST" Or _
                        strFrmTag.ToUpper = "APPROVER" Or _
                        strFrmTag.ToUpper = "CONTROLLER" Or _
                        strFrmTag.ToUpper = "SCHOOLMST" Or _
                        strFrmTag.ToUpper = "OCCUPATION" Or _
                           strFrmTag.ToUpper = "STUCATEGORY" Or _
                        strFrmTag.ToUpper = "SUBJECTMST" Then

                ' Device and controller validation gets strDevCode, while every other listed tag
                ' passes "0". Tags absent from this list, such as TEMPLATE_MST, skip validation
                ' and go straight to the confirmation.
                If strFrmTag.ToUpper = "DEVICE" Or strFrmTag.ToUpper = "CONTROLLER" Then
                    strShowMessage = Validate_Deletion(strFrmTag.ToUpper, strDevCode)
                Else
                    strShowMessage = Validate_Deletion(strFrmTag.ToUpper, "0")
                End If
                If strShowMessage.Length > 0 Then
                    MessageBox.Show(strShowMessage, "Delete not completed  ", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                    Exit Sub
                End If

                ' Employees get an extra YesNoCancel warning where only Yes continues and No or
                ' Cancel both exit. The generic confirmation still follows, so two prompts appear.
                If strFrmTag.ToUpper = "EMPMST" Then
                    If MessageBox.Show("Warning.. Once employee deleted, All the data related to this employee will be deleted and can't be recovered...Please take database backup..", "Do you wish to proceed", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question) = DialogResult.Yes Then
                    Else
                        Exit Sub
                    End If
                End If

            End If
            ' Nothing is deleted unless this returns Yes. On No the method skips the reload and
            ' only refocuses the grid.
            If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Delete), GetCaption(Caption.Delete), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                ' A category is deleted in two passes: first its WO_II records, then the category
                ' itself. Each pass uses its own TORMENEXCommonMaster and the same date_Applicable.
                If strFrmTag.ToUpper = "CATEGORY" Then
                    Using obj_TORMENEXCommonMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "WO_II", strDbtype, 1)
                        obj_TORMENEXCommonMaster.DeleteMaster(intMaster_Id.ToString, date_Applicable, 0, strDbtype)
                    End Using
                    Using obj_TORMENEXCommonMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "CATEGORY", strDbtype, 1)
                        obj_TORMENEXCommonMaster.DeleteMaster(intMaster_Id.ToString, date_Applicable, 0, strDbtype)
                    End Using
                ElseIf strFrmTag.ToUpper = "COMPMST" Then
                    ' A company is rechecked after confirmation. If it is in use, the method exits
                    ' without deleting, logging or reloading.
                    If IsAlreadyExistCommonMaster("", intMaster_Id.ToString) = True Then
                        MessageBox.Show("Please Check, Company Name is in Use...", "Can not be Deleted", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                        Exit Sub
                    End If
                    Using obj_TORMENEXCommonMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, strFrmTag, strDbtype, 1)
                        obj_TORMENEXCommonMaster.DeleteMaster(intMaster_Id.ToString, Now.Date, 0, strDbtype)
                    End Using
                ElseIf strFrmTag.ToUpper = "EMPMST" Then
                    Using obj_TORMENEXCommonMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, strFrmTag, strDbtype, 1)
                        ' Employees pass the full DateTime.Now and intGlobalUserID, whereas most
                        ' branches pass Now.Date and 0.
                        obj_TORMENEXCommonMaster.DeleteMaster(intMaster_Id.ToString, DateTime.Now, intGlobalUserID, strDbtype)
                    End Using
                ElseIf strFrmTag.ToUpper = "USER" Then
                    Using obj_TORMENEXUser As New BCLEFM.TORMENEXUser(G_ConString, strDbtype)
                        ' User records go through TORMENEXUser.DeleteUser rather than the common
                        ' master object.
                        obj_TORMENEXUser.DeleteUser(intMaster_Id.ToString, strDbtype, "")
                    End Using
                ElseIf strFrmTag.ToUpper = "USERPERMISSION" Then
                    Using obj_TORMENEXCommonMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, strFrmTag, strDbtype, 1)
                        obj_TORMENEXCommonMaster.DeleteMaster(intMaster_Id.ToString, DateTime.Now, 0, strDbtype)
                    End Using
                ElseIf strFrmTag.ToUpper = "TEMPLATE_MST" Then
                    Using obj_TORMENEXCommonMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, strFrmTag, strDbtype, 1)
                        obj_TORMENEXCommonMaster.DeleteMaster(intMaster_Id.ToString, Now.Date, 0, strDbtype)
                    End Using
                ElseIf strFrmTag.ToUpper = "REPORTGROUPMASTER" Then
                    Using obj_TORMENEXCommonMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, strFrmTag, strDbtype, 1)
                        ' The report group master passes Nothing as the date and the literal "SQL"
                        ' in place of strDbtype.
                        obj_TORMENEXCommonMaster.DeleteMaster(intMaster_Id.ToString, Nothing, 0, "SQL")
                    End Using
                ElseIf strFrmTag.ToUpper = "APPROVER" Then
                    Using obj_TORMENEXCommonMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, strFrmTag, strDbtype, 1)
                        obj_TORMENEXCommonMaster.DeleteMaster(intMaster_Id.ToString, Now.Date, 0, strDbtype)
                    End Using
                ElseIf strFrmTag.ToUpper = "EMP_TEMPLATE" Or strFrmTag.ToUpper = "STU_TEMPLATE" Then
                    Using obj_TORMENEXCommonMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, strFrmTag, strDbtype, 1)
                        obj_TORMENEXCommonMaster.DeleteMaster(intMaster_Id.ToString, Now.Date, 0, strDbtype)
                    End Using
                ElseIf strFrmTag.ToUpper = "SMSCONFIQ" Then
                    Using obj_TORMENEXCommonMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, strFrmTag, strDbtype, 1)
                        obj_TORMENEXCommonMaster.DeleteMaster(intMaster_Id.ToString, Now.Date, 0, strDbtype)
                    End Using
                ElseIf strFrmTag.ToUpper = "REPORTTEMPLATE" Then
                    Using obj_TORMENEXCommonMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, strFrmTag, strDbtype, 1)
                        obj_TORMENEXCommonMaster.DeleteMaster(intMaster_Id.ToString, Now.Date, 0, strDbtype)
                    End Using
                ElseIf strFrmTag.ToUpper = "LEAVEGROUP" Then
                    Using obj_TORMENEXCommonMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, strFrmTag, strDbtype, 1)
                        obj_TORMENEXCommonMaster.DeleteMaster(intMaster_Id.ToString, Now.Date, 0, strDbtype)
                    End Using
                ElseIf strFrmTag.ToUpper = "SCHOOLMST" Then
                    Using obj_TORMENEXCommonMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, strFrmTag, strDbtype, 1)
                        obj_TORMENEXCommonMaster.DeleteMaster(intMaster_Id.ToString, Now.Date, 0, strDbtype)
                    End Using
                ElseIf strFrmTag.ToUpper = "CLASS_MST" Then
                    Using obj_TORMENEXCommonMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, strFrmTag, strDbtype, 1)

                        ' CLASS_MST is validated here, after confirmation, inside the Using. A
                        ' non-empty message exits before logging and reload. An empty one falls
                        ' through to the grid reload.
                        strShowMessage = Validate_Deletion(strFrmTag.ToUpper, strDevCode)

                        If strShowMessage.Length > 0 Then
                            MessageBox.Show(strShowMessage, "Delete not completed  ", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                            Exit Sub
                        End If

                    End Using
                ElseIf strFrmTag.ToUpper = "SESSION_MST" Then
                    Using obj_TORMENEXCommonMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, strFrmTag, strDbtype, 1)

                        ' SESSION_MST follows the same after-confirmation validation as CLASS_MST,
                        ' with the same exit on a non-empty message.
                        strShowMessage = Validate_Deletion(strFrmTag.ToUpper, strDevCode)

                        If strShowMessage.Length > 0 Then
                            MessageBox.Show(strShowMessage, "Delete not completed  ", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                            Exit Sub
                        End If

                    End Using
                ElseIf strFrmTag.ToUpper = "EMAILSMS" Then
                    Using obj_TORMENEXCommonMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, strFrmTag, strDbtype, 1)
                        ' EMAILSMS is the one branch that passes intMaster_Filter2_Id as the third
                        ' argument.
                        obj_TORMENEXCommonMaster.DeleteMaster(intMaster_Id.ToString, Now.Date, intMaster_Filter2_Id, strDbtype)
                    End Using
                Else
                    ' Any other tag, including most of those validated above, deletes through a
                    ' common master named by strFrmTag, with today's date and 0.
                    Using obj_TORMENEXCommonMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, strFrmTag, strDbtype, 1)
                        obj_TORMENEXCommonMaster.DeleteMaster(intMaster_Id.ToString, Now.Date, 0, strDbtype)
                    End Using
                End If

                ' Only these seven tags write a Success entry. Other tags reach the transaction
                ' log only when they fail.
                If strFrmTag.ToUpper = "CATEGORY" Or strFrmTag.ToUpper = "SHIFTGROUP" Or
                    strFrmTag.ToUpper = "LEAVEGROUP" Or strFrmTag.ToUpper = "HOLIDAYGROUP" Or strFrmTag.ToUpper = "EMPMST" Or strFrmTag.ToUpper = "USER" Or strFrmTag.ToUpper = "USERPERMISSION" Then
                    Transaction_log(intMaster_Id, "DELETE", strBtnName, Me.Name.ToString, "Success", "", Nothing, Nothing, Nothing, strDbtype)
                End If
                ' The grid is reloaded and then filtered so the deleted row disappears and the
                ' current dropdown filters stay applied. Filter_MasterGrid works on the freshly
                ' filled grid.
                Fill_MasterGrid()
                Filter_MasterGrid()
            End If
            ' Runs whether or not the delete was confirmed, so focus always returns to the grid
            ' after a normal exit through this point.
            Me.DgvMain.Focus()
        Catch ex As Exception
            ShowErrorMessage(ex)
            ' Failures are logged for every tag along with the exception message, unlike success
            ' logging, which covers only seven tags.
            Transaction_log(intMaster_Id, "DELETE", strBtnName, Me.Name.ToString, "Failed", ex.Message.ToString, Nothing, Nothing, Nothing, strDbtype)

        End Try
    End Sub

    ''' <summary>
    ''' Reports whether the company at the current intMaster_Id is still referenced, by asking a
    ''' common master opened for COMPMST_DEL through IsAlreadyMasterName. The id checked comes from
    ''' the intMaster_Id field.
    ''' </summary>
    Public Function IsAlreadyExistCommonMaster(ByVal CompanyNm As String, ByVal strcompcode As String) As Boolean
        Using obj_TORMENEXCommonMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "COMPMST_DEL", strDbtype, 1)
            IsAlreadyExistCommonMaster = obj_TORMENEXCommonMaster.IsAlreadyMasterName("", intMaster_Id.ToString, 0, strDbtype, Nothing)
        End Using
    End Function
#End Region

#Region " Close Functionality "
    ''' <summary>
    ''' Close resets the menu variables, returns the startup form to its home view and hides the
    ''' video help.
    ''' </summary>
    Private Sub btn_Close_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Close.Click
        Reset_MenuVariable(True)
        myStartupForm.MYHOme()
        myStartupForm.VideoHelp_Tag("HIDE")
    End Sub

#End Region


#Region " Master Selection Index Changed "

    ''' <summary>
    ''' Changing the location or the leave group reloads the grid from the newly selected master and
    ''' then applies both filters. A progress window is shown during the reload.
    ''' </summary>
    Private Sub ddl_Master_1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_Location.SelectedIndexChanged, ddl_LeaveGroup.SelectedIndexChanged

        Try

            ' A True blnLoad means the dropdowns are being filled, so the reload is skipped to
            ' avoid a round trip per item.
            If blnLoad = True Then Exit Sub
            ' With no location selected, the reload is skipped, but the record count label below
            ' is still refreshed.
            If ddl_Location.SelectedIndex > -1 Then

                df = New MyProgress
                df.show_data("Please Wait ...Loading")
                'Get Selected Master
                Get_Master_Id()
                Fill_MasterGrid()
                Filter_MasterGrid()
                Filter_Record()
                ' The progress window stays up through the fill and both filters, and is disposed
                ' only after they finish.
                df.Dispose()
            End If


            ' Shows the grid's row count after any reload. Refresh repaints the label immediately.
            lbl_TotalRecord.Text = DgvMain.RowCount
            lbl_TotalRecord.Refresh()
            ' Reset to False here as well, so later selection changes are not suppressed.
            blnLoad = False

        Catch ex As Exception
            df.Close()
            df.Dispose()
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' A department, company, group, status or Show change only reapplies the filters. It does not call Get_Master_Id or
    ''' Fill_MasterGrid.
    ''' </summary>
    Private Sub ddl_Master_2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_Department.SelectedIndexChanged, ddl_Company.SelectedIndexChanged, ddl_EmpGroup.SelectedIndexChanged, ddl_EmpStatus.SelectedIndexChanged, ddl_Show.SelectedIndexChanged
        ' There is no blnLoad check here, so these filters run even while blnLoad is True, and
        ' they work on whatever the grid currently holds.
        Filter_MasterGrid()
        Filter_Record()
    End Sub
#End Region


End Class
