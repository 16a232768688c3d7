''' <summary>
''' List panel of the teams: the employees whose leave each approver approves (tbl_team).
''' </summary>
Public Class UserControl_TeamManageMent
    Private strFrmTag As String
    Private strFrmHdr As String

    Public Sub New(ByVal FormTag As String, ByVal FormHeader As String)
        strFrmTag = FormTag.ToUpper
        strFrmHdr = FormHeader
        InitializeComponent()
        lblFrmHeader.Text = FormHeader
    End Sub

    Private Sub UserControl_TeamManageMent_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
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
