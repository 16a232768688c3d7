''' <summary>
''' The "Please wait" box shown while a long job runs on the screen's own thread. The caller creates
''' it, calls show_data and disposes it when the job ends.
''' </summary>
Public Class MyProgress

    ''' <summary>
    ''' Shows the box with the message and paints it at once, since the caller keeps the thread
    ''' busy until it disposes the box.
    ''' </summary>
    Public Sub show_data(ByVal strMessage As String)
        lbl_Message.Text = strMessage
        Me.Show()
        Me.Refresh()
    End Sub

End Class
