''' <summary>
''' Sets which forms one role may use (user_access_master keeps the role's id in userid): the forms of
''' each module in a ctrMasterForm, ticked where the role holds the right.
''' </summary>
Public Class frmUserAccess
#Region "Variable Declaration"
    ''' <summary>
    ''' The role whose rights are set (id and name); the list panel fills both from the selected row before showing the form.
    ''' </summary>
    Public intUserid As Integer
    Public strLoginName As String
    Private strCallType As String
    Private strFormName As String
    Private intMasterId As Integer
    Private Dt_SelectedMaster As DataTable
    Private strDatabaseType As String
    Private dt_Forms As New DataTable
    ''' <summary>
    ''' WM_NCLBUTTONDOWN with HT_CAPTION makes a press on the header drag the borderless form.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Int32 = &HA1
    Public Const HT_CAPTION As Int32 = &H2
    Declare Auto Function SendMessage Lib "user32.dll" Alias "SendMessage" (ByVal hWnd As IntPtr, ByVal Msg As Int32, ByVal wParam As Int32, ByVal lParam As Int32) As Int32
    Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
#End Region

    Public Sub New(ByVal CallType As String, ByVal frmHeaderName As String, ByVal intMst_Id As Integer, ByVal Dt_Selected_Record As DataTable, Optional ByVal strDbtype As String = "SQL")
        strCallType = CallType
        strFormName = frmHeaderName
        intMasterId = intMst_Id
        Dt_SelectedMaster = Dt_Selected_Record
        strDatabaseType = strDbtype
        InitializeComponent()
    End Sub

    Private Sub frmUserAccess_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If strFormName <> "" Then
                Me.Text = strFormName
                lbl_Header.Text = strFormName
            End If
            lbl_UserName.Text = strLoginName
            Fill_Modules()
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
    ''' One ctrMasterForm per module of form_master, listing its forms with the role's right ticked.
    ''' </summary>
    Private Sub Fill_Modules()
        Using objUser As New BCLEFM.TORMENEXUser(G_ConString, strDatabaseType)
            dt_Forms = objUser.Execute_SP_User("RIGHTS", strDatabaseType, intUserid, 0, "").Tables("User_info")
        End Using
        pnl_Access.Controls.Clear()
        For Each intModule As Integer In dt_Forms.AsEnumerable().Select(Function(r) CInt(r("module_id"))).Distinct()
            Dim dv As New DataView(dt_Forms, "module_id=" & intModule, "", DataViewRowState.CurrentRows)
            Dim dtModule As DataTable = dv.ToTable()
            Dim ctlModule As New ctrMasterForm(intModule, dtModule, dtModule.Rows.Count, dtModule.Rows(0)("moduletype").ToString, dtModule.Rows(0)("type").ToString)
            ctlModule.dgvForm.ReadOnly = (strCallType.ToUpper = "VIEW")
            ctlModule.chkAll.Enabled = (strCallType.ToUpper <> "VIEW")
            AddHandler ctlModule.ExpandCollapse, AddressOf Module_Expanded
            pnl_Access.Controls.Add(ctlModule)
        Next
    End Sub

    ''' <summary>Only one module stays open: opening one closes the others.</summary>
    Private Sub Module_Expanded(ByVal intModule As Integer)
        For Each ctlModule As ctrMasterForm In pnl_Access.Controls
            If ctlModule.ID <> intModule AndAlso ctlModule.cmdExpand.Tag.ToString = "C" Then ctlModule.MyFunction()
        Next
    End Sub

    ''' <summary>The forms ticked in every module become the role's rights, all others are denied.</summary>
    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try
            If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
            Dim dtRights As DataTable = dt_Forms.Clone()
            For Each ctlModule As ctrMasterForm In pnl_Access.Controls
                ctlModule.dgvForm.EndEdit()
                For Each row As DataRow In CType(ctlModule.dgvForm.DataSource, DataTable).Rows
                    dtRights.ImportRow(row)
                Next
            Next
            Using objUser As New BCLEFM.TORMENEXUser(G_ConString, strDatabaseType)
                objUser.SaveRights(intUserid, strLoginName, dtRights, strDatabaseType)
            End Using
            MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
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
