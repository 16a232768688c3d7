' Checks a license database for a newer product release and alerts the user through a popup
' notifier and a link label, and routes menu clicks to master and report screens. ShowPopup writes
' the shared fields intMaxRelease_Id, strMaxRelVersion, strTittle and strContentText.
' Display_Popup then reads those fields to show or hide the alert, so ShowPopup must run first.
' The BWLic background worker runs ShowPopup in DoWork and Display_Popup in RunWorkerCompleted,
' which keeps control updates off the worker thread; the link label runs the same pair directly.
Imports NotificationWindow
Imports System.ComponentModel
Partial Public Class Time
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Title and content are cleared first so text from an earlier check cannot carry over; any tag
    ''' other than "RELEASE" in any letter case leaves both empty.
    ''' </summary>
    Private Sub ShowPopup(ByVal strTag As String)
        Try
            strTittle = ""
            strContentText = ""
            If strTag.ToUpper() = "RELEASE" Then
                If Net.NetworkInformation.NetworkInterface.GetIsNetworkAvailable() = False Then
                    MessageBox.Show("You must be connected to the internet for download", "Internet connection not detected", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    MessageBox.Show("Please re-establish connection to the Internet and try again, thank you.")
                    Return
                End If
                Try
                    Dim dtMaxApp As DataTable = New DataTable
                    ' The query picks the row with the highest AppVersionId for the product whose
                    ' Tag matches strAppTag, doubling single quotes, so a tag A'B is sent as
                    ' 'A''B'. If no data set comes back, the method returns and keeps the previous
                    ' release id.
                    If ModSql.GetdataSet("select top 1 a.AppVersionId,a.AppVersion,a.AppLiveDate,A.Remarks from ProductReleaseInfo a inner join Products b on a.ProductId=b.ProductId and b.Tag='" & Replace(m_Variable.strAppTag, "'", "''") & "' order by AppVersionId desc", m_Variable.strLicConString, "SQL") Is Nothing Then
                        Return
                    End If
                    dtMaxApp = ModSql.GetdataSet("select top 1 a.AppVersionId,a.AppVersion,a.AppLiveDate,A.Remarks from ProductReleaseInfo a inner join Products b on a.ProductId=b.ProductId and b.Tag='" & Replace(m_Variable.strAppTag, "'", "''") & "' order by AppVersionId desc", m_Variable.strLicConString, "SQL").Tables(0)
                    If dtMaxApp.Rows.Count > 0 Then
                        intMaxRelease_Id = dtMaxApp.Rows(0)("AppVersionId")
                        strMaxRelVersion = dtMaxApp.Rows(0)("AppVersion")
                    Else
                        ' With no release rows, 0 sends the comparison below to the "not
                        ' available" branch for any current id of 0 or above.
                        intMaxRelease_Id = 0
                    End If
                Catch ex As Exception
                    ' The error is reported, but the comparison below still runs with whatever
                    ' release id was last stored.
                    ShowErrorMessage(ex)
                End Try
                ' Example: a newest id of 12 and a current id of 10 give the update text, while 10
                ' and 10 give "New Release Not Available" with empty content text.
                If intMaxRelease_Id > m_Variable.intCurRelease_Id Then
                    strTittle = "A new update " & strMaxRelVersion & " is available now," & vbCrLf & "It is highly recommended to update," & vbCrLf & "in order to increase your software performance."
                    strContentText = "Click Here to download"
                ElseIf intMaxRelease_Id <= m_Variable.intCurRelease_Id Then
                    strContentText = String.Empty
                    strTittle = "New Release Not Available"
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    Private Sub Display_Popup()
        ' The popup appears only when a newer release was found; otherwise the link is hidden and
        ' its text is cleared.
        If intMaxRelease_Id > m_Variable.intCurRelease_Id Then
            LinkLabel_newRelease.Visible = True
            LinkLabel_newRelease.Text = "Click here to update version " & strMaxRelVersion
            PopupNotifier_release.TitleText = strTittle
            PopupNotifier_release.ContentText = strContentText
            PopupNotifier_release.ShowCloseButton = True
            PopupNotifier_release.Delay = 3000
            PopupNotifier_release.AnimationInterval = 10
            PopupNotifier_release.AnimationDuration = 1000
            PopupNotifier_release.TitlePadding = New Padding(0)
            PopupNotifier_release.ContentPadding = New Padding(35)
            PopupNotifier_release.ImagePadding = New Padding(0)
            PopupNotifier_release.Scroll = True
            PopupNotifier_release.Popup()
        Else
            LinkLabel_newRelease.Visible = False
            LinkLabel_newRelease.Text = ""
        End If
    End Sub
    Private Sub LinkLabel_newRelease_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel_newRelease.LinkClicked
        Try
            ' The label text is upper-cased, but the stored version is only trimmed, so they match
            ' only when the stored version has no lower-case letters.
            If lbl_Version.Text.Trim.ToUpper = strMaxRelVersion.Trim Then
                MessageBox.Show("You are using currently updated version", "Application Attendance Version", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Return
            End If
            ' Runs the same check as the background worker, but on the UI thread and while the
            ' user waits.
            ShowPopup("RELEASE")
            Display_Popup()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub SubjectMaster_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SubjectMaster.Click
        myStartupForm.Common_Master_Call("SUBJECTMST", "Subject Details", "Subject master")
    End Sub

    Private Sub BatchMgmt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BatchMgmt.Click
        myStartupForm.Student_User_Control_Call("BATCHMST", "Batch Master", "Batch Master")
    End Sub
    ''' <summary>
    ''' User id 1 gets the control without restrictions, and every other user has UserAccess rules
    ''' applied first. Clearing pnlMain ensures that only this control is shown.
    ''' </summary>
    Sub Student_User_Control_Call(ByVal strFrmTag As String, ByVal strFrmHeader As String, ByVal strTextShowDisplay As String)
        Test = ""
        Dim frm_UserCntrl As StudentUserControlMain = New StudentUserControlMain(strFrmTag, strFrmHeader)
        If m_Variable.intGlobalUserID <> 1 Then
            Dim objAccess As UserAccess = New UserAccess(34, m_Variable.intGlobalUserID, strDbtype)
            objAccess.ApplyRestriction(frm_UserCntrl)
        End If
        pnlMain.Controls.Clear()
        pnlMain.Controls.Add(frm_UserCntrl)
        pnlMain.Refresh()
    End Sub
    Private Sub PopupNotifier_release_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PopupNotifier_release.Click
        Try
            ' Empty content text means no newer release was found, so the click is ignored.
            If PopupNotifier_release.ContentText.Trim.Length = 0 Then Return
            Process.Start("http://www.vendor-downloads.example/Software/Downloads.html")
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub BWLic_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BWLic.DoWork
        Try
            ' Trial installs skip both the release check and the blocked-license check, and both
            ' are also skipped when offline.
            If m_Variable.strProdSerial <> "Trial" Then
                If System.Net.NetworkInformation.NetworkInterface.GetIsNetworkAvailable() Then
                    ShowPopup("RELEASE")
                    LicRegConfig.CheckBlockedLicenseStatus()
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub BWLic_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWLic.RunWorkerCompleted
        Try
            Display_Popup()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub BatchAttendance_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BatchAttendance.Click
        ' Using disposes the report form once its modal dialog closes.
        Using obj As New Frm_ReportCallerStudentWithBatch("STUDENT", "Student Report", 37, strDbtype)
            obj.ShowDialog()
        End Using
    End Sub
End Class
