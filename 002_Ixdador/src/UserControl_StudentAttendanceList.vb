''' <summary>
''' List panel of the students' punches: a student's punches over a range (PUNCH), all students' punches
''' of a day (PUNCH_DAILY) or their present/absent status of a day (STU_ATTENDANCE).
''' </summary>
Public Class UserControl_StudentAttendanceList
    Private strFrmTag As String
    Private strFrmHdr As String

    Public Sub New(ByVal FormTag As String, ByVal FormHeader As String)
        strFrmTag = FormTag.ToUpper
        strFrmHdr = FormHeader
        InitializeComponent()
        lblFrmHeader.Text = FormHeader
    End Sub

    Private Sub UserControl_StudentAttendanceList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Dock = DockStyle.Fill
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Close.Click
        Reset_MenuVariable(True)
        myStartupForm.MYHOme()
    End Sub
End Class
