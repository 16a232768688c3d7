''' <summary>
''' Creates, modifies or shows the report scheduler (scheduler_master): when scheduled reports go out.
''' </summary>
Public Class frmSchdeuler
#Region "Variable Declaration"
    Private strCallType As String
    Private strFormName As String
    Private strNewText As String
    Private intMasterId As Integer
    Private Dt_SelectedMaster As DataTable
    Private strDatabaseType As String
    ''' <summary>
    ''' WM_NCLBUTTONDOWN with HT_CAPTION makes a press on the header drag the borderless form.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Int32 = &HA1
    Public Const HT_CAPTION As Int32 = &H2
    Declare Auto Function SendMessage Lib "user32.dll" Alias "SendMessage" (ByVal hWnd As IntPtr, ByVal Msg As Int32, ByVal wParam As Int32, ByVal lParam As Int32) As Int32
    Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
#End Region

    Public Sub New(ByVal CallType As String, ByVal frmHeaderName As String, Optional ByVal intMst_Id As Integer = 0, Optional ByVal Dt_Selected_Record As DataTable = Nothing, Optional ByVal strAddText As String = "", Optional ByVal strDbtype As String = "SQL")
        strCallType = CallType
        strFormName = frmHeaderName
        intMasterId = intMst_Id
        Dt_SelectedMaster = Dt_Selected_Record
        strNewText = strAddText
        strDatabaseType = strDbtype
        InitializeComponent()
    End Sub

    Private Sub frmSchdeuler_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If strFormName <> "" Then
                Me.Text = strFormName
                lbl_Header.Text = strFormName
            End If
            ddl_Type.Items.AddRange(New Object() {"Report", "SMS & Email"})
            dtp_Time.Format = DateTimePickerFormat.Custom
            dtp_Time.CustomFormat = "HH:mm"
            dtp_Time.ShowUpDown = True
            If strCallType.ToUpper = "NEW" Then
                Using objMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "SCHEDULER", strDatabaseType, 1)
                    intMasterId = objMaster.GetMaxMasterID(strDatabaseType)
                End Using
                ddl_Type.SelectedIndex = 0
            ElseIf Dt_SelectedMaster IsNot Nothing AndAlso Dt_SelectedMaster.Rows.Count > 0 Then
                Dim strType As String = If(Dt_SelectedMaster.Rows(0)("type").ToString = "SMS & Email", "SMSEMAIL", Dt_SelectedMaster.Rows(0)("type").ToString)
                Using objMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "SCHEDULER", strDatabaseType, 1)
                    With objMaster.GetMasterByName(strType, intMasterId, 0, strDatabaseType).Tables("Master_info").Rows(0)
                        txt_Name.Text = .Item("name").ToString
                        txt_ShortName.Text = .Item("short_name").ToString
                        ddl_Type.Text = If(strType = "SMSEMAIL", "SMS & Email", strType)
                        dtp_Time.Value = CDate(.Item("time_"))
                    End With
                End Using
            End If
            If strCallType.ToUpper = "VIEW" Then
                ModGeneral.Enable_False(Me)
                btn_Save.Enabled = False
            End If
            AddHandler Me.Paint, AddressOf BorderPaint
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A scheduler needs a name and a short name that no other scheduler has.
    ''' </summary>
    Private Function CheckControl() As Boolean
        If txt_Name.Text.Trim = "" Or txt_ShortName.Text.Trim = "" Then
            MessageBox.Show("Please Enter Scheduler Name and Short Name !", "Name is Required", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txt_Name.Focus()
            Return False
        End If
        For Each strTag As String In {"SCHEDULERCHECKNAME", "SCHEDULERCHECKCODE"}
            Using objMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, strTag, strDatabaseType, 1)
                If objMaster.IsAlreadyMasterName(If(strTag = "SCHEDULERCHECKNAME", txt_Name.Text.Trim, txt_ShortName.Text.Trim), intMasterId, 0, strDatabaseType) Then
                    MessageBox.Show("Please Check Scheduler Name and Short Name !", "Name Already Exist   ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If
            End Using
        Next
        Return True
    End Function

    ''' <summary>
    ''' Saves the scheduler: its type (Report, or SMSEMAIL for SMS and e-mail) and the time of day it runs.
    ''' </summary>
    Private Function SaveScheduler() As Boolean
        Dim objDataSet As New DataSet
        Dim dt As DataTable = objDataSet.Tables.Add("Master_info")
        dt.Columns.Add("id", GetType(Integer))
        dt.Columns.Add("short_name")
        dt.Columns.Add("name")
        dt.Columns.Add("type")
        dt.Columns.Add("time_", GetType(Date))
        dt.Rows.Add(intMasterId, txt_ShortName.Text.Trim, txt_Name.Text.Trim, If(ddl_Type.Text = "SMS & Email", "SMSEMAIL", "Report"),
                    New Date(1900, 1, 1, dtp_Time.Value.Hour, dtp_Time.Value.Minute, 0))
        Using objMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "SCHEDULER", strDatabaseType, 1)
            If strCallType.ToUpper = "NEW" Then Return objMaster.AddMaster(objDataSet, strDatabaseType)
            Return objMaster.UpdateMaster(objDataSet, strDatabaseType)
        End Using
    End Function

    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try
            If Not CheckControl() Then Exit Sub
            Dim enmMessage As MessageBoxMessage = If(strCallType.ToUpper = "NEW", MessageBoxMessage.Save, MessageBoxMessage.Update)
            Dim enmCaption As Caption = If(strCallType.ToUpper = "NEW", Caption.Save, Caption.Update)
            If MessageBox.Show(ConfirmationMessage(enmMessage), GetCaption(enmCaption), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
            If SaveScheduler() Then
                MessageBox.Show(ResultMessage(enmMessage), GetCaption(enmCaption), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The form has no border of its own, so a one-pixel blue frame is drawn inside its edges.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Using borderPen As New Pen(Color.Blue)
            e.Graphics.DrawRectangle(borderPen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        End Using
    End Sub

    Private Sub pnl_Header_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown, lbl_Header.MouseDown
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub
End Class
