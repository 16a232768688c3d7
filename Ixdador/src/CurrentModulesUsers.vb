''' <summary>
''' Screen whose new, edit and delete labels are wired to click handlers; only the delete handler
''' reacts, showing an exclamation message box, and it deletes nothing.
''' </summary>
Public Class CurrentModulesUsers

    Private Sub lblNewUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblNewUser.Click

    End Sub

    Private Sub lblEditUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblEditUser.Click

    End Sub

    Private Sub lblDeleteUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDeleteUser.Click
        MsgBox("Are you sure want to delete ?", MsgBoxStyle.Exclamation)
    End Sub
End Class
