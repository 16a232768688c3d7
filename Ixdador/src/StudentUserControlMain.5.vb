' Deletes the selected master record for whichever master type the control is showing, closes the
' control, and responds to filter combo box changes. The delete handler branches on the shared
' form tag strFrmTag: it runs guards and Validate_Deletion checks, asks for confirmation, and then
' sends the delete for the record keyed by intMaster_Id to a TORMENEXCommonMaster or TORMENEXUser
' object. After a confirmed delete it logs some tags and reloads and refilters the grid. A
' location change reloads data through Get_Master_Id, Fill_MasterGrid, Filter_MasterGrid and
' Filter_Record in that order, while the other combos only refilter. The blnLoad flag is shared
' with the location handler, which does nothing while the flag is True.
Imports System.Data.OleDb
Imports BCLEFM
Imports System.Drawing.Printing
Imports CustomGridView
Partial Public Class StudentUserControlMain
    Inherits System.Windows.Forms.UserControl

#Region "Delete"


    ''' <summary>
    ''' Every early Exit Sub leaves the grid untouched, so the grid is refreshed only after a
    ''' confirmed delete completes.
    ''' </summary>
    Private Sub btn_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Delete.Click
        Try
            ' Clearing blnLoad lets later location combo changes reload the grid, because that
            ' handler exits while the flag is True.
            blnLoad = False
            ' An empty grid has no selected record, so there is nothing to delete.
            If DgvMain.RowCount = 0 Then
                Exit Sub
            End If
            ' Users get two fixed guards before any database validation: record id 1 is refused,
            ' and so is the currently logged-in user.
            If strFrmTag.ToUpper = "USER" Then
                If intMaster_Id = 1 Then
                    MessageBox.Show("System Defined Administrator can't be deleted !", "Delete  ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                ElseIf intMaster_Id = intGlobalUserID Then
                    MessageBox.Show("Login User can't be deleted !", "Delete Not Completed  ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                ' Validate_Deletion returns an empty string when deletion is allowed; any other
                ' text is the reason shown to the user.
                strShowMessage = Validate_Deletion(strFrmTag.ToUpper, "0")

                If strShowMessage.Length > 0 Then
                    MessageBox.Show(strShowMessage, "Delete not completed  ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            ElseIf strFrmTag.ToUpper = "CATEGORY" Or strFrmTag.ToUpper = "SHIFTMASTER" Or strFrmTag.ToUpper = "SHIFTGROUP" Or strFrmTag.ToUpper = "ROSTERMASTER" Or strFrmTag.ToUpper = "LEAVEGROUP" Or strFrmTag.ToUpper = "HOLIDAYGROUP" Or strFrmTag.ToUpper = "BRANCH" Or strFrmTag.ToUpper = "COMPMST" Or strFrmTag.ToUpper = "DEPARTMENT" Or strFrmTag.ToUpper = "DESIGNATION" Or strFrmTag.ToUpper = "GRADE" Or strFrmTag.ToUpper = "QUALIFICATION" Or strFrmTag.ToUpper = "LEAVETYPE" Or strFrmTag.ToUpper = "LEAVE_APPROVAL" Or strFrmTag.ToUpper = "HOLIDAYMST" Or strFrmTag.ToUpper = "BLOODGROUP" Or strFrmTag.ToUpper = "RELIGION" Or strFrmTag.ToUpper = "NATIONALITY" Or strFrmTag.ToUpper = "SOCIALSTATUS" Or strFrmTag.ToUpper = "COUNTRY" Or strFrmTag.ToUpper = "STATE" Or strFrmTag.ToUpper = "CITY" Or strFrmTag.ToUpper = "ROLE" Or strFrmTag.ToUpper = "DEVICE" Or strFrmTag.ToUpper = "REPORTGROUPMASTER" Or strFrmTag.ToUpper = "REPORTCONFIGTRA" Or strFrmTag.ToUpper = "REPORTGROUPEMP" Or strFrmTag.ToUpper = "EMPMST" Or strFrmTag.ToUpper = "APPROVER" Or strFrmTag.ToUpper = "BATCHMST" Then
                ' Only DEVICE passes strDevCode to the validator; every other listed tag passes
                ' "0". Tags outside this list and other than USER skip validation at this stage.
                If strFrmTag.ToUpper = "DEVICE" Then
                    strShowMessage = Validate_Deletion(strFrmTag.ToUpper, strDevCode)
                Else
                    strShowMessage = Validate_Deletion(strFrmTag.ToUpper, "0")
                End If
                If strShowMessage.Length > 0 Then
                    MessageBox.Show(strShowMessage, "Delete not completed  ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                ' Employees get a second, stronger warning before the common confirmation, so an
                ' employee delete needs two Yes answers. Cancel or No on this warning aborts.
                If strFrmTag.ToUpper = "EMPMST" Then
                    If (MessageBox.Show("Warning.. Once employee deleted, All the data related to this employee will be deleted and can't be recovered...Please take database backup..", "Do you wish to proceed", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes) Then
                        Exit Sub
                    End If
                End If
            End If
            ' Nothing is deleted unless this common confirmation returns Yes.
            If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Delete), GetCaption(Caption.Delete), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' A category delete removes two masters in order: first through the "WO_II" tag,
                ' then the category itself. Both use date_Applicable rather than today's date.
                If strFrmTag.ToUpper = "CATEGORY" Then
                    Using objDelete As New TORMENEXCommonMaster(G_ConString, "WO_II", strDbtype, 1)
                        objDelete.DeleteMaster(intMaster_Id.ToString, date_Applicable, 0, strDbtype)
                    End Using
                    Using objDeleteOT As New TORMENEXCommonMaster(G_ConString, "CATEGORY", strDbtype, 1)
                        objDeleteOT.DeleteMaster(intMaster_Id.ToString, date_Applicable, 0, strDbtype)
                    End Using
                ElseIf strFrmTag.ToUpper = "COMPMST" Then
                    ' The company in-use check runs only after the user has confirmed. If the
                    ' company is in use, the handler exits without refreshing the grid.
                    If IsAlreadyExistCommonMaster("", intMaster_Id.ToString) Then
                        MessageBox.Show("Please Check, Company Name is in Use...", "Can not be Deleted", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    Else
                        Using objDeleteOT As New TORMENEXCommonMaster(G_ConString, strFrmTag, strDbtype, 1)
                            objDeleteOT.DeleteMaster(intMaster_Id.ToString, Now.Date, 0, strDbtype)

                        End Using
                    End If
                Else
                    ' Each branch below creates its own master object in a Using block, so it is
                    ' disposed after its single delete call.
                    If strFrmTag.ToUpper = "EMPMST" Then
                        Using objDelete As New TORMENEXCommonMaster(G_ConString, strFrmTag, strDbtype, 1)
                            ' Only the employee delete passes the logged-in user id as the third
                            ' argument; the other branches pass 0.
                            objDelete.DeleteMaster(intMaster_Id.ToString, Date.Now, intGlobalUserID, strDbtype)
                        End Using
                    ElseIf strFrmTag.ToUpper = "USER" Then
                        ' Users are deleted through TORMENEXUser.DeleteUser rather than the common
                        ' master object.
                        Using objUser As New TORMENEXUser(G_ConString, strDbtype)
                            objUser.DeleteUser(intMaster_Id.ToString, strDbtype, "")
                        End Using
                    ElseIf strFrmTag.ToUpper = "USERPERMISSION" Then
                        Using objDeletepermission As New TORMENEXCommonMaster(G_ConString, strFrmTag, strDbtype, 1)
                            objDeletepermission.DeleteMaster(intMaster_Id.ToString, Date.Now, 0, strDbtype)
                        End Using
                    ElseIf strFrmTag.ToUpper = "TEMPLATE_MST" Then
                        Using objDeleteTemplate As New TORMENEXCommonMaster(G_ConString, strFrmTag, strDbtype, 1)
                            objDeleteTemplate.DeleteMaster(intMaster_Id.ToString, System.DateTime.Now.Date, 0, strDbtype)
                        End Using
                    ElseIf strFrmTag.ToUpper = "REPORTGROUPMASTER" Then
                        Using objDeleteTemplate As New TORMENEXCommonMaster(G_ConString, strFrmTag, strDbtype, 1)
                            ' This branch passes Nothing as the date and the literal "SQL" as the
                            ' database type instead of strDbtype.
                            objDeleteTemplate.DeleteMaster(intMaster_Id.ToString, Nothing, 0, "SQL")
                        End Using
                    ElseIf strFrmTag.ToUpper = "APPROVER" Then
                        Using objapprover As New TORMENEXCommonMaster(G_ConString, strFrmTag, strDbtype, 1)
                            objapprover.DeleteMaster(intMaster_Id.ToString, System.DateTime.Now.Date, 0, strDbtype)
                        End Using
                    ElseIf strFrmTag.ToUpper = "TEMPLATE" Then
                        Using objDeleteTemplate As New TORMENEXCommonMaster(G_ConString, strFrmTag, strDbtype, 1)
                            objDeleteTemplate.DeleteMaster(intMaster_Id.ToString, System.DateTime.Now.Date, 0, strDbtype)
                        End Using
                    ElseIf strFrmTag.ToUpper = "SMSCONFIQ" Then
                        Using objDeleteTemplate As New TORMENEXCommonMaster(G_ConString, strFrmTag, strDbtype, 1)
                            objDeleteTemplate.DeleteMaster(intMaster_Id.ToString, System.DateTime.Now.Date, 0, strDbtype)
                        End Using
                    ElseIf strFrmTag.ToUpper = "REPORTTEMPLATE" Then
                        Using objDeleteTemplate As New TORMENEXCommonMaster(G_ConString, strFrmTag, strDbtype, 1)
                            objDeleteTemplate.DeleteMaster(intMaster_Id.ToString, System.DateTime.Now.Date, 0, strDbtype)
                        End Using
                    ElseIf strFrmTag.ToUpper = "LEAVEGROUP" Then
                        Using objLeaveGroup As New TORMENEXCommonMaster(G_ConString, strFrmTag, strDbtype, 1)
                            objLeaveGroup.DeleteMaster(intMaster_Id.ToString, System.DateTime.Now.Date, 0, strDbtype)
                        End Using
                    ElseIf strFrmTag.ToUpper = "CLASS_MST" Or strFrmTag.ToUpper = "SESSION_MST" Then
                        Using objSchool As New TORMENEXCommonMaster(G_ConString, strFrmTag, strDbtype, 1)
                            ' Class and session masters are validated here, after confirmation.
                            ' When the validator returns a message, the delete is skipped, but the
                            ' grid still refreshes below.
                            strShowMessage = Validate_Deletion(strFrmTag.ToUpper, "0")

                            If strShowMessage.Length > 0 Then
                                MessageBox.Show(strShowMessage, "Delete not completed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Else
                                objSchool.DeleteMaster(intMaster_Id.ToString, System.DateTime.Now.Date, 0, strDbtype)
                            End If
                        End Using
                    Else
                        ' Any tag not matched above, including all remaining validated tags, uses
                        ' the generic delete with today's date.
                        Using objDelete As New TORMENEXCommonMaster(G_ConString, strFrmTag, strDbtype, 1)
                            objDelete.DeleteMaster(intMaster_Id.ToString, System.DateTime.Now.Date, 0, strDbtype)
                        End Using
                    End If
                End If
                ' A success entry is written to the transaction log only for these seven tags.
                If strFrmTag.ToUpper = "CATEGORY" Or strFrmTag.ToUpper = "SHIFTGROUP" Or strFrmTag.ToUpper = "LEAVEGROUP" Or strFrmTag.ToUpper = "HOLIDAYGROUP" Or strFrmTag.ToUpper = "EMPMST" Or strFrmTag.ToUpper = "USER" Or strFrmTag.ToUpper = "USERPERMISSION" Then
                    Transaction_log(intMaster_Id, "DELETE", strBtnName, Me.Name.ToString, "Success", "", Nothing, Nothing, Nothing, strDbtype)
                End If
                ' The grid is reloaded from the database and then refiltered, so the deleted row
                ' disappears and the current filters still apply.
                Fill_MasterGrid()
                Filter_MasterGrid()
            End If
            ' Focus returns to the grid after a completed delete or a No answer, but not after an
            ' early exit.
            DgvMain.Focus()
        Catch ex As Exception
            ' A failure entry is logged for any tag, even for tags that never log success.
            ShowErrorMessage(ex)
            Transaction_log(intMaster_Id, "DELETE", strBtnName, Me.Name.ToString, "Failed", ex.Message.ToString, Nothing, Nothing, Nothing, strDbtype)
        End Try
    End Sub
    ''' <summary>
    ''' The check reads the shared intMaster_Id through a "COMPMST_DEL" master object, not the
    ''' CompanyNm or strcompcode arguments. It returns True when that id is still referenced.
    ''' </summary>
    Public Function IsAlreadyExistCommonMaster(ByVal CompanyNm As String, ByVal strcompcode As String) As Boolean
        Using objCompany As New TORMENEXCommonMaster(G_ConString, "COMPMST_DEL", strDbtype, 1)
            IsAlreadyExistCommonMaster = objCompany.IsAlreadyMasterName("", intMaster_Id.ToString, 0, strDbtype, Date.MinValue)
        End Using
    End Function
#End Region

#Region "Close"
    ''' <summary>
    ''' Closing resets the menu variables, returns the startup form to its home view and hides the
    ''' video help.
    ''' </summary>
    Private Sub btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Close.Click

        Reset_MenuVariable(True)
        myStartupForm.MYHOme()
        myStartupForm.VideoHelp_Tag("HIDE")
    End Sub
#End Region

#Region "ComboBox Events"
    ''' <summary>
    ''' A location change reloads rows from the database and does not just refilter them, unlike the
    ''' other combos. The blnLoad guard suppresses it while the control itself is setting values.
    ''' </summary>
    Private Sub ddl_Master_1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_Location.SelectedIndexChanged
        Try
            If blnLoad Then Exit Sub
            If ddl_Location.SelectedIndex > -1 Then
                ' A progress dialog stays up for the duration of the reload and is disposed once
                ' the four steps finish.
                df = New MyProgress
                df.show_data("Please Wait ...Loading")
                Get_Master_Id()
                Fill_MasterGrid()
                Filter_MasterGrid()
                Filter_Record()
                df.Dispose()
            End If
            ' The record count is refreshed even when no location is selected, so it always
            ' matches the grid's current row count.
            lbl_TotalRecord.Text = CStr(DgvMain.RowCount)
            lbl_TotalRecord.Refresh()
            ' The flag is cleared here so later location changes are processed normally.
            blnLoad = False
        Catch ex As Exception
            ' On failure the progress dialog is closed and disposed before the error is shown, so
            ' it does not stay on screen.
            df.Close()
            df.Dispose()
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A session, school, group or status change only refilters the rows already loaded. It does not reload them from the
    ''' database.
    ''' </summary>
    Private Sub ddl_Master_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_Session.SelectedIndexChanged, ddl_School.SelectedIndexChanged, ddl_StudentGroup.SelectedIndexChanged, ddl_StuStatus.SelectedIndexChanged
        ' The grid filter runs before Filter_Record, the same order the location handler uses
        ' after its reload.
        Filter_MasterGrid()
        Filter_Record()
    End Sub

#End Region
End Class
