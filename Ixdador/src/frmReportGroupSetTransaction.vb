''' <summary>
''' Creates, modifies or shows one report group (ReportGroupMain) and the reports in it.
''' </summary>
Public Class frmReportGroupSetTransaction
#Region "Variable Declaration"
    Private strCallType As String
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

    Public Sub New(ByVal CallType As String, ByVal intMst_Id As Integer, ByVal Dt_Selected_Record As DataTable, Optional ByVal strDbtype As String = "SQL")
        strCallType = CallType
        intMasterId = intMst_Id
        Dt_SelectedMaster = Dt_Selected_Record
        strDatabaseType = strDbtype
        InitializeComponent()
    End Sub

    Private Sub frmReportGroupSetTransaction_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            lbl_Report.Visible = False
            dgv_Report.Visible = False
            If strCallType.ToUpper = "NEW" Then
                Using objMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "REPORTGROUPMAIN", strDatabaseType, 1)
                    intMasterId = objMaster.GetMaxMasterID(strDatabaseType)
                End Using
            ElseIf Dt_SelectedMaster IsNot Nothing AndAlso Dt_SelectedMaster.Rows.Count > 0 Then
                txt_Name.Text = Dt_SelectedMaster.Rows(0)("name").ToString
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
    ''' Saves the report group; its reports (Report Sch. Config.) and employees (Emp. Sch. Config.) are kept
    ''' under its own id.
    ''' </summary>
    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try
            If txt_Name.Text.Trim = "" Then
                MessageBox.Show("Please Enter Group Name !", "Group Name is Required", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txt_Name.Focus()
                Exit Sub
            End If
            Using objMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "REPORTGROUPMAIN", strDatabaseType, 1)
                If objMaster.IsAlreadyMasterName(txt_Name.Text.Trim, intMasterId, 0, strDatabaseType) Then
                    MessageBox.Show("Please Check Group Name !", "Name Already Exist   ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txt_Name.Focus()
                    Exit Sub
                End If
            End Using
            Dim enmMessage As MessageBoxMessage = If(strCallType.ToUpper = "NEW", MessageBoxMessage.Save, MessageBoxMessage.Update)
            Dim enmCaption As Caption = If(strCallType.ToUpper = "NEW", Caption.Save, Caption.Update)
            If MessageBox.Show(ConfirmationMessage(enmMessage), GetCaption(enmCaption), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
            Dim objDataSet As New DataSet
            Dim dt As DataTable = objDataSet.Tables.Add("Master_info")
            dt.Columns.Add("id", GetType(Integer))
            dt.Columns.Add("name")
            dt.Columns.Add("shortname")
            dt.Columns.Add("reportconfig_id", GetType(Integer))
            dt.Columns.Add("empconfig_id", GetType(Integer))
            dt.Columns.Add("withdate", GetType(Date))
            dt.Columns.Add("tag_type")
            dt.Rows.Add(intMasterId, txt_Name.Text.Trim, txt_Name.Text.Trim, intMasterId, intMasterId, Date.Today, "REPORT")
            Dim blnSaved As Boolean
            Using objMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "REPORTGROUPCONFIG", strDatabaseType, 1)
                blnSaved = If(strCallType.ToUpper = "NEW", objMaster.AddMaster(objDataSet, strDatabaseType), objMaster.UpdateMaster(objDataSet, strDatabaseType))
            End Using
            If blnSaved Then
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
