Imports BCLEFM
''' <summary>
''' Creates, modifies or shows one holiday (table holiday_master).
''' </summary>
Public Class frm_HolidayMaster
#Region "Variable Declaration"
    Private strCallType As String
    Private strFormName As String
    Private strNewText As String
    Private intMasterId As Integer
    Private Dt_SelectedMaster As DataTable
    Private strDatabaseType As String
    Private blnNew As Boolean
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

    Private Sub frm_HolidayMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If strFormName <> "" Then
                Me.Text = strFormName
                lbl_Header.Text = strFormName
            End If
            ddl_Category.Items.Clear()
            ddl_Category.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
            For Each strCategory As String In {"National", "Festival", "Optional"}
                ddl_Category.Items.Add(New MTGCComboBoxItem(strCategory, "", "", ""))
            Next
            If strCallType.ToUpper = "NEW" Then
                blnNew = True
                Clear_Control(Me)
                intMasterId = LoadMaxID()
                txt_Name.Text = strNewText
                dtp_Date.Value = Now.Date
                ddl_Category.SelectedIndex = 0
            ElseIf Dt_SelectedMaster IsNot Nothing AndAlso Dt_SelectedMaster.Rows.Count > 0 Then
                ' The list shows the date as dd/MM/yyyy text.
                Dim dr As DataRow = Dt_SelectedMaster.Rows(0)
                txt_Name.Text = dr("name").ToString.Trim
                dtp_Date.Value = Date.ParseExact(dr("holiday_date").ToString, "dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture)
                ddl_Category.SelectedIndex = ddl_Category.FindStringExact(dr("category").ToString.Trim)
                txt_Remarks.Text = dr("remarks").ToString.Trim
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
    ''' If GetMaxMasterID throws, the message is shown and 0 is returned.
    ''' </summary>
    Public Function LoadMaxID() As Integer
        Using objCommon As New TORMENEXCommonMaster(G_ConString, "HOLIDAYMST", strDatabaseType, 1)
            Try
                Return objCommon.GetMaxMasterID(strDatabaseType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Name and category are required; the same name may stand on another date, not on the same one.
    ''' </summary>
    Public Function CheckControl() As Boolean
        ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
        If Not IsFieldFilled(txt_Name, ep, "Please Enter Holiday Name !", "Holiday Name is Required") Then Return False
        If Not IsFieldFilled(ddl_Category, ep, "Please Select Category !", "Category is Required") Then Return False
        Using objCommon As New TORMENEXCommonMaster(G_ConString, "HOLIDAYMST", strDatabaseType, 1)
            If objCommon.IsAlreadyMasterName(txt_Name.Text.Trim, intMasterId, 0, strDatabaseType, dtp_Date.Value.Date) Then
                MessageBox.Show("Please Check Holiday, Already Exist on this Date !", "Duplicate Holiday   ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txt_Name.Focus()
                Return False
            End If
        End Using
        Return True
    End Function

    Private Function SaveHoliday() As Boolean
        Try
            Using objCommon As New TORMENEXCommonMaster(G_ConString, "HOLIDAYMST", strDatabaseType, 1)
                Dim ds As DataSet = objCommon.GetNewMasterDS
                Dim dr As DataRow = ds.Tables("Master_info").NewRow
                If blnNew Then intMasterId = LoadMaxID()
                dr("id") = intMasterId
                dr("name") = txt_Name.Text.Trim
                dr("date") = dtp_Date.Value.Date
                dr("category") = ddl_Category.Text
                dr("remarks") = txt_Remarks.Text.Trim
                ds.Tables("Master_info").Rows.Add(dr)
                If blnNew Then
                    If Not objCommon.AddMaster(ds, strDatabaseType) Then Throw New Exception("Insert Holiday Failed")
                Else
                    If Not objCommon.UpdateMaster(ds, strDatabaseType) Then Throw New Exception("Update Holiday Failed")
                End If
            End Using
            Return True
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
        Return False
    End Function

    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try
            If Not CheckControl() Then Exit Sub
            Dim enmMessage As MessageBoxMessage = If(blnNew, MessageBoxMessage.Save, MessageBoxMessage.Update)
            Dim enmCaption As Caption = If(blnNew, Caption.Save, Caption.Update)
            If MessageBox.Show(ConfirmationMessage(enmMessage), GetCaption(enmCaption), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
            If SaveHoliday() Then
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
