''' <summary>
''' Creates, modifies or shows one custom report template (tbl_ReportTemplate) and its columns
''' (tbl_ReportTemplateTransaction).
''' </summary>
Public Class frmReportTemplate
#Region "Variable Declaration"
    Private strCallType As String
    Private strFrmName As String
    Private strFormName As String
    Private strNewText As String
    Private intMasterId As Integer
    Private Dt_SelectedMaster As DataTable
    Private strDatabaseType As String
    Private dt_Fields As New DataTable
    ''' <summary>
    ''' WM_NCLBUTTONDOWN with HT_CAPTION makes a press on the header drag the borderless form.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Int32 = &HA1
    Public Const HT_CAPTION As Int32 = &H2
    Declare Auto Function SendMessage Lib "user32.dll" Alias "SendMessage" (ByVal hWnd As IntPtr, ByVal Msg As Int32, ByVal wParam As Int32, ByVal lParam As Int32) As Int32
    Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
#End Region

    Public Sub New(ByVal CallType As String, ByVal strname As String, ByVal frmHeaderName As String, Optional ByVal intMst_Id As Integer = 0, Optional ByVal Dt_Selected_Record As DataTable = Nothing, Optional ByVal strAddText As String = "", Optional ByVal strDbtype As String = "SQL")
        strCallType = CallType
        strFrmName = strname
        strFormName = frmHeaderName
        intMasterId = intMst_Id
        Dt_SelectedMaster = Dt_Selected_Record
        strNewText = strAddText
        strDatabaseType = strDbtype
        InitializeComponent()
    End Sub

    Private Sub frmReportTemplate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If strFormName <> "" Then
                Me.Text = strFormName
                lbl_Header.Text = strFormName
            End If
            ' A custom report lists employees: its columns are those of View_Employees (PRINT_OPTION).
            ddl_ReportType.Items.AddRange(New Object() {"Employee"})
            ddl_ReportType.SelectedIndex = 0
            Using objMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "PRINT_OPTION", strDatabaseType, intGlobalUserID)
                dt_Fields = objMaster.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            dt_Fields.Columns.Add("display_name")
            For Each row As DataRow In dt_Fields.Rows
                row("display_name") = row("field_name")
            Next
            If strCallType.ToUpper = "NEW" Then
                Using objMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "REPORTTEMPLATE", strDatabaseType, intGlobalUserID)
                    intMasterId = objMaster.GetMaxMasterID(strDatabaseType)
                End Using
            ElseIf Dt_SelectedMaster IsNot Nothing AndAlso Dt_SelectedMaster.Rows.Count > 0 Then
                With Dt_SelectedMaster.Rows(0)
                    txt_Name.Text = .Item("Name").ToString
                    txt_SortName.Text = .Item("SortName").ToString
                    ddl_ReportType.Text = .Item("Report_type").ToString
                    txt_Header.Text = .Item("Header").ToString
                    txt_SubHeader.Text = .Item("Subheader").ToString
                    txt_Remarks.Text = .Item("Remarks").ToString
                End With
                Using objMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "REPORT_TEMPLATE_TRA", strDatabaseType, intGlobalUserID)
                    For Each rowTran As DataRow In objMaster.GetMasterById(intMasterId, Nothing, strDatabaseType).Tables("Master_info").Rows
                        For Each row As DataRow In dt_Fields.Select("field_name='" & rowTran("FieldName").ToString.Replace("'", "''") & "'")
                            row("chk") = 1
                            row("display_name") = rowTran("display_name")
                        Next
                    Next
                End Using
            End If
            dgv_Fields.DataSource = Nothing
            dgv_Fields.AutoGenerateColumns = False
            dgv_Fields.DataSource = dt_Fields
            dgv_Fields.CreateCheckBox("chk", "", 40, False, True, False, False)
            dgv_Fields.CreateTextBox("field_name", "Column", 180, True, True)
            dgv_Fields.CreateTextBox("display_name", "Display Name", 200, False, True)
            dgv_Fields.Columns("display_name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            If strCallType.ToUpper = "VIEW" Then
                ModGeneral.Enable_False(Me)
                dgv_Fields.ReadOnly = True
                btn_Save.Enabled = False
            End If
            AddHandler Me.Paint, AddressOf BorderPaint
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>A template needs a name and a short name no other template has, and one column at least.</summary>
    Private Function CheckControl() As Boolean
        If txt_Name.Text.Trim = "" Or txt_SortName.Text.Trim = "" Then
            MessageBox.Show("Please Enter Template Name and Short Name !", "Name is Required", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txt_Name.Focus()
            Return False
        End If
        For Each strTag As String In {"REPORTTEMPLATENAME", "REPORTTEMPLATESHORT"}
            Using objMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, strTag, strDatabaseType, intGlobalUserID)
                If objMaster.GetMasterByName(If(strTag = "REPORTTEMPLATENAME", txt_Name.Text.Trim, txt_SortName.Text.Trim), intMasterId, 0, strDatabaseType).Tables("Master_info").Rows.Count > 0 Then
                    MessageBox.Show("Please Check Template Name and Short Name !", "Name Already Exist   ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txt_Name.Focus()
                    Return False
                End If
            End Using
        Next
        dgv_Fields.EndEdit()
        If dt_Fields.Select("chk=1").Length = 0 Then
            MessageBox.Show("Please Select at least one Column !", "Column is Required", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Saves the template and its ticked columns in the order shown; a changed template is written
    ''' anew under its own id.
    ''' </summary>
    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try
            If Not CheckControl() Then Exit Sub
            Dim enmMessage As MessageBoxMessage = If(strCallType.ToUpper = "NEW", MessageBoxMessage.Save, MessageBoxMessage.Update)
            Dim enmCaption As Caption = If(strCallType.ToUpper = "NEW", Caption.Save, Caption.Update)
            If MessageBox.Show(ConfirmationMessage(enmMessage), GetCaption(enmCaption), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
            Using objMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "REPORTTEMPLATE", strDatabaseType, intGlobalUserID)
                Dim objDataSet As DataSet = objMaster.GetNewMasterDS()
                Dim dr As DataRow = objDataSet.Tables("Master_info").NewRow()
                dr("template_id") = intMasterId
                dr("Name") = txt_Name.Text.Trim
                dr("SortName") = txt_SortName.Text.Trim
                dr("Report_type") = ddl_ReportType.Text.Trim
                dr("Remarks") = txt_Remarks.Text.Trim
                dr("Header") = txt_Header.Text.Trim
                dr("Subheader") = txt_SubHeader.Text.Trim
                objDataSet.Tables("Master_info").Rows.Add(dr)
                If strCallType.ToUpper <> "NEW" Then objMaster.DeleteMaster(intMasterId, Nothing, 0, strDatabaseType)
                If Not objMaster.AddMaster(objDataSet, strDatabaseType) Then Throw New Exception("Error during Save Process !")
            End Using
            Dim dtTran As New DataTable
            For Each strCol As String In {"sno", "template_id", "FieldName", "display_name"}
                dtTran.Columns.Add(strCol)
            Next
            Using objSno As New BCLEFM.TORMENEXCommonMaster(G_ConString, "TEMPLATE_SNO", strDatabaseType, intGlobalUserID)
                Dim intSno As Integer = objSno.GetMaxMasterID(strDatabaseType)
                For Each row As DataRow In dt_Fields.Select("chk=1")
                    dtTran.Rows.Add(intSno, intMasterId, row("field_name"), If(row("display_name").ToString.Trim = "", row("field_name"), row("display_name").ToString.Trim))
                    intSno += 1
                Next
            End Using
            Using objDevice As New BCLEFM.TORMENEXDevice(G_ConString, 0, strDatabaseType)
                If Not objDevice.BulkInsert_tran(dtTran, "tbl_ReportTemplateTransaction", "", strDatabaseType) Then Throw New Exception("Error during Save Process !")
            End Using
            MessageBox.Show(ResultMessage(enmMessage), GetCaption(enmCaption), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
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
