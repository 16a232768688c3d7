Imports BCLEFM

''' <summary>
''' What a user may do on the screens, from the rights of the user's role (user_access_master: a
''' value per form_master form and form_control_master control, 1 allowed). A control the role was
''' given no right to is denied, so a user with no role may do nothing. ApplyRestriction disables
''' the denied controls of the form given to the constructor, UserVsForm_Restriction those of the
''' list screen named by its tag and the buttons of the forms the user may not view (control 3,
''' View), and Check_Master_Restriction sets blnMasterCreationDisable when the user may not create
''' (control 1, New) on a form.
''' </summary>
Public Class UserAccess
    Private ReadOnly intFormId As Integer
    Private ReadOnly dtRights As DataTable

    Public Sub New(ByVal intUserId As Integer, ByVal strDbType As String)
        Me.New(0, intUserId, strDbType)
    End Sub

    Public Sub New(ByVal intFormId As Integer, ByVal intUserId As Integer, ByVal strDbType As String)
        Me.intFormId = intFormId
        Using objUser As New TORMENEXUser(G_ConString, strDbType)
            dtRights = objUser.Execute_SP_User("ACCESS", strDbType, intFormId, intUserId, "").Tables("User_info")
        End Using
    End Sub

    ''' <summary>Disables, inside ctlScreen, every control named by a denied right whose name column is strColumn.</summary>
    Private Sub DisableNamed(ByVal ctlScreen As Control, ByVal strFilter As String, ByVal strColumn As String)
        For Each row As DataRow In dtRights.Select(strFilter & " and value=0")
            If row(strColumn).ToString <> "" Then
                For Each ctl As Control In ctlScreen.Controls.Find(row(strColumn).ToString, True)
                    ctl.Enabled = False
                Next
            End If
        Next
    End Sub

    Public Sub ApplyRestriction(ByVal ctlScreen As Control)
        DisableNamed(ctlScreen, "formID=" & intFormId, "ctrName")
    End Sub

    Public Sub UserVsForm_Restriction(ByVal ctlScreen As Control, ByVal strFrmTag As String, ByVal intUserId As Integer, ByVal strDbType As String)
        DisableNamed(ctlScreen, "controlID=3", "childctrname")
        DisableNamed(ctlScreen, "formID=" & FormOfTag(strFrmTag), "ctrName")
    End Sub

    Public Sub Check_Master_Restriction(ByVal intForm As Integer, ByVal intUserId As Integer)
        ' User id 1 (admin) skips it, as the screens skip the other restrictions for that user.
        blnMasterCreationDisable = intUserId <> 1 AndAlso dtRights.Select("formID=" & intForm & " and controlID=1 and value=0").Length > 0
    End Sub

    ''' <summary>The form_master form whose rights a list screen opened with strFrmTag takes (0: none).</summary>
    Private Shared Function FormOfTag(ByVal strFrmTag As String) As Integer
        Select Case strFrmTag.ToUpper
            Case "BRANCH" : Return 1
            Case "CATEGORY" : Return 2
            Case "BLOODGROUP" : Return 3
            Case "RELIGION" : Return 4
            Case "NATIONALITY" : Return 5
            Case "SOCIALSTATUS" : Return 6
            Case "LEAVE_APPROVAL" : Return 7
            Case "DEPARTMENT" : Return 8
            Case "DESIGNATION" : Return 9
            Case "GRADE" : Return 10
            Case "LEAVETYPE" : Return 11
            Case "QUALIFICATION" : Return 12
            Case "COMPMST", "SCHOOLMST" : Return 13
            Case "COUNTRY" : Return 14
            Case "STATE" : Return 15
            Case "CITY" : Return 16
            Case "EMPMST" : Return 17
            Case "HOLIDAYGROUP" : Return 18
            Case "HOLIDAYMST" : Return 19
            Case "LEAVEGROUP" : Return 20
            Case "DEVADMIN" : Return 27
            Case "DEVICE" : Return 28
            Case "SHIFTGROUP" : Return 31
            Case "LEAVE_ENTRY" : Return 34
            Case "ONDUTY_ENTRY" : Return 35
            Case "ROSTERMASTER" : Return 43
            Case "SHIFTMASTER" : Return 44
            Case "USER" : Return 47
            Case "ROLE" : Return 59
            Case "USERPERMISSION" : Return 78
            Case "TEMPLATE_MST" : Return 84
            Case "REPORTGROUPMASTER" : Return 85
            Case "REPORTCONFIGTRA" : Return 86
            Case "REPORTGROUPEMP" : Return 87
            Case "SCHEDULER" : Return 89
            Case "APPROVER" : Return 90
            Case "EMP_TEMPLATE", "STU_TEMPLATE" : Return 93
            Case "EMAILCONFIQ" : Return 94
            Case "SMSAPI" : Return 95
            Case "REPORTTEMPLATE" : Return 97
        End Select
        Return 0
    End Function
End Class
