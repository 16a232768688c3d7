Imports BCLEFM
''' <summary>
''' Creates, modifies or shows one country, state or city (table country_state_city, tag_type COUNTRY, STATE
''' or CITY). A state belongs to a country and a city to a state, picked in ddl_Parent.
''' </summary>
Public Class frm_CountryStateCity
#Region "Variable Declaration"
    Private strCallType As String
    Private strTagType As String
    Private strFormName As String
    Private Dt_SelectedMaster As DataTable
    Private intMasterId As Integer
    Private strLabelName As String
    Private strNewText As String
    Private strParent As String
    Private strDatabaseType As String
    Private blnNew, blnEdit As Boolean
    Private Dt_Parent As New DataTable
    Private objDataSet As DataSet
    ''' <summary>
    ''' WM_NCLBUTTONDOWN with HT_CAPTION makes a press on the header drag the borderless form.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Int32 = &HA1
    Public Const HT_CAPTION As Int32 = &H2
    Declare Auto Function SendMessage Lib "user32.dll" Alias "SendMessage" (ByVal hWnd As IntPtr, ByVal Msg As Int32, ByVal wParam As Int32, ByVal lParam As Int32) As Int32
    Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
#End Region

    Public Sub New(ByVal CallType As String, ByVal TagType As String, ByVal frmHeaderName As String, ByVal Dt_Selected_Record As DataTable, ByVal intMst_Id As Integer, ByVal strLblName As String, Optional ByVal strAddText As String = "", Optional ByVal strParentName As String = "", Optional ByVal strDbtype As String = "SQL")
        strCallType = CallType
        strTagType = TagType
        strFormName = frmHeaderName
        Dt_SelectedMaster = Dt_Selected_Record
        intMasterId = intMst_Id
        strLabelName = strLblName
        strNewText = strAddText
        strParent = strParentName
        strDatabaseType = strDbtype
        InitializeComponent()
    End Sub

    Private Sub frm_CountryStateCity_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If strFormName <> "" Then
                Me.Text = strFormName
                lbl_Header.Text = strFormName
            End If
            lbl_Name.Text = strLabelName
            ' A country has no parent; a state is picked under a country and a city under a state.
            lbl_Parent.Visible = (strTagType.ToUpper <> "COUNTRY")
            ddl_Parent.Visible = lbl_Parent.Visible
            If strTagType.ToUpper = "CITY" Then lbl_Parent.Text = "State"
            ' STD and pin codes belong to a city only.
            lbl_StdCode.Visible = (strTagType.ToUpper = "CITY")
            txt_StdCode.Visible = lbl_StdCode.Visible
            lbl_PinCode.Visible = lbl_StdCode.Visible
            txt_PinCode.Visible = lbl_StdCode.Visible
            Fill_Parent()
            If strCallType.ToUpper = "NEW" Then
                blnNew = True
                Clear_Control(Me)
                intMasterId = LoadMaxID()
                txt_Name.Text = strNewText
                Select_Parent(strParent, "")
            ElseIf strCallType.ToUpper = "MODIFY" Then
                blnEdit = True
                Fill_Data()
            ElseIf strCallType.ToUpper = "VIEW" Then
                Fill_Data()
                ModGeneral.Enable_False(Me)
                btn_Save.Enabled = False
            End If
            AddHandler Me.Paint, AddressOf BorderPaint
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The countries for a state, or the states (with their country) for a city, from the CSC list.
    ''' </summary>
    Private Sub Fill_Parent()
        If strTagType.ToUpper = "COUNTRY" Then Exit Sub
        Dim Dt_CountryStateCity As DataTable
        Using objCommon As New TORMENEXCommonMaster(G_ConString, "CSC", strDatabaseType, 1)
            Dt_CountryStateCity = objCommon.GetMaster(0, strDatabaseType).Tables("Master_info")
        End Using
        Dt_Parent = New DataTable
        Dt_Parent.Columns.Add("id", GetType(Integer))
        Dt_Parent.Columns.Add("name")
        Dt_Parent.Columns.Add("country")
        Dim strParentTag As String = If(strTagType.ToUpper = "CITY", "STATE", "COUNTRY")
        For Each dr As DataRow In Dt_CountryStateCity.Select("tag_type='" & strParentTag & "'", "name")
            Dim drCountry() As DataRow = Dt_CountryStateCity.Select("tag_type='COUNTRY' and id=" & Val(dr("parent_id").ToString))
            Dt_Parent.Rows.Add(dr("id"), dr("name"), If(drCountry.Length > 0, drCountry(0)("name"), ""))
        Next
        ddl_Parent.SelectedIndex = -1
        ddl_Parent.Items.Clear()
        ddl_Parent.LoadingType = CustomComboBox.CaricamentoCombo.DatiDaDataTable
        ddl_Parent.SourceDataString = New String() {"name", "country"}
        ddl_Parent.SourceDataTable = Dt_Parent
    End Sub

    ''' <summary>Selects the parent named strName (for a city, the state of that name in country strCountry).</summary>
    Private Sub Select_Parent(ByVal strName As String, ByVal strCountry As String)
        For intRow As Integer = 0 To Dt_Parent.Rows.Count - 1
            If Dt_Parent.Rows(intRow)("name").ToString = strName And (strCountry = "" Or Dt_Parent.Rows(intRow)("country").ToString = strCountry) Then
                ddl_Parent.SelectedIndex = intRow
                Exit Sub
            End If
        Next
    End Sub

    Private Function Get_ParentId() As Integer
        If ddl_Parent.SelectedIndex < 0 Then Return 0
        Return CInt(Dt_Parent.Rows(ddl_Parent.SelectedIndex)("id"))
    End Function

    Private Sub Fill_Data()
        If Dt_SelectedMaster Is Nothing OrElse Dt_SelectedMaster.Rows.Count = 0 Then Exit Sub
        Dim dr As DataRow = Dt_SelectedMaster.Rows(0)
        txt_Name.Text = dr("name").ToString.Trim
        txt_Remarks.Text = dr("remarks").ToString.Trim
        If strTagType.ToUpper = "STATE" Then
            Select_Parent(dr("country").ToString, "")
        ElseIf strTagType.ToUpper = "CITY" Then
            Select_Parent(dr("state").ToString, dr("country").ToString)
            txt_PinCode.Text = dr("pin_code").ToString.Trim
            txt_StdCode.Text = dr("std_code").ToString.Trim
        End If
    End Sub

    ''' <summary>
    ''' If GetMaxMasterID throws, the message is shown and 0 is returned.
    ''' </summary>
    Public Function LoadMaxID() As Integer
        Using objCommon As New TORMENEXCommonMaster(G_ConString, strTagType, strDatabaseType, 1)
            Try
                Return objCommon.GetMaxMasterID(strDatabaseType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Function

    ''' <summary>
    ''' The name is required, a state needs its country and a city its state, and the name must be
    ''' new among its kind (a city among the cities of its state).
    ''' </summary>
    Public Function CheckControl() As Boolean
        ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
        If ddl_Parent.Visible AndAlso Not IsFieldFilled(ddl_Parent, ep, "Please Select " & lbl_Parent.Text & " !", lbl_Parent.Text & " is Required") Then Return False
        If Not IsFieldFilled(txt_Name, ep, "Please Enter Name !", "Name is Required") Then Return False
        Using objCommon As New TORMENEXCommonMaster(G_ConString, strTagType, strDatabaseType, 1)
            If objCommon.IsAlreadyMasterName(txt_Name.Text.Trim, intMasterId, Get_ParentId(), strDatabaseType) Then
                MessageBox.Show("Please Check Name !", "Name Already Exist   ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txt_Name.Focus()
                Return False
            End If
        End Using
        Return True
    End Function

    ''' <summary>Adds the record (blnNew) or updates it, from the fields of the form.</summary>
    Private Function SaveMaster() As Boolean
        Try
            Using objCommon As New TORMENEXCommonMaster(G_ConString, strTagType, strDatabaseType, 1)
                objDataSet = objCommon.GetNewMasterDS
                Dim dr As DataRow = objDataSet.Tables("Master_info").NewRow
                ' A new record takes the id current at save time.
                If blnNew Then intMasterId = LoadMaxID()
                dr("id") = intMasterId
                dr("name") = txt_Name.Text.Trim
                dr("parent_id") = Get_ParentId()
                dr("tag_type") = strTagType.ToUpper
                dr("pin_code") = txt_PinCode.Text.Trim
                dr("std_code") = txt_StdCode.Text.Trim
                dr("remarks") = txt_Remarks.Text.Trim
                objDataSet.Tables("Master_info").Rows.Add(dr)
                If blnNew Then
                    If Not objCommon.AddMaster(objDataSet, strDatabaseType) Then Throw New Exception("Insert " & strTagType & " Failed")
                Else
                    If Not objCommon.UpdateMaster(objDataSet, strDatabaseType) Then Throw New Exception("Update " & strTagType & " Failed")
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
            If SaveMaster() Then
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
