Imports BCLEFM

''' <summary>
''' What a user may do on the screens, from the rights of the user's role (user_access_master: a
''' value per form_master form and form_control_master control, 0 denied; a control with no row is
''' allowed). ApplyRestriction disables the denied controls of the form given to the constructor,
''' UserVsForm_Restriction the buttons of the forms the user may not view (control 3, View), and
''' Check_Master_Restriction sets blnMasterCreationDisable when the user may not create (control 1,
''' New) on a form.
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
    End Sub

    Public Sub Check_Master_Restriction(ByVal intForm As Integer, ByVal intUserId As Integer)
        blnMasterCreationDisable = dtRights.Select("formID=" & intForm & " and controlID=1 and value=0").Length > 0
    End Sub
End Class
