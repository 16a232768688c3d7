' Dialog for adding, editing or viewing one record of a shared master table, where strTagType
' picks the kind of record and LEAVETYPE records also carry a display name. The second constructor
' stores the mode, labels, tag type, selected row and database type. The Load handler then lays
' out the form, fills or clears the fields and sets blnNew and blnEdit from the mode. Save runs
' CheckControl, which asks TORMENEXCommonMaster about blank and duplicate entries, then calls
' AddCommonMaster or UpdateCommonMaster according to those flags. Each database step opens its own
' TORMENEXCommonMaster in a Using block, and intMaxMstId carries the record id between them.
Imports BCLEFM
Imports CustomTextBox
Public Class frm_CommonMaster
    Private strCallType As String
    Private strFormName As String
    Private strLabelName As String
    Private strTagType As String
    Private strNewText As String
    ''' <summary>
    ''' Id of the record being edited, or in NEW mode the value from LoadMaxID; it is passed to both
    ''' duplicate checks and written as the row id on save.
    ''' </summary>
    Private intMaxMstId As Integer
    ''' <summary>
    ''' Set only in Load from the mode; VIEW leaves both flags False, so the save handler takes
    ''' neither branch there.
    ''' </summary>
    Private blnNew As Boolean
    Private blnEdit As Boolean
    ''' <summary>
    ''' Only row 0 is read, by Fill_Data, and only in MODIFY and VIEW modes.
    ''' </summary>
    Private Dt_SelectedMaster As New DataTable
    Private objDataSet As DataSet
    ''' <summary>
    ''' Passed to every TORMENEXCommonMaster constructor and call; the constructor defaults it to
    ''' SQL.
    ''' </summary>
    Private strDatabaseType As String

    Private Sub frm_CommonMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            Me.Text = Me.strFormName
            lbl_Header.Text = Me.strFormName
            Me.Lbl_Name.Text = Me.strLabelName

            ' Tag and mode checks in Load upper-case the stored string first, so "leavetype" or
            ' "new" match as well.
            If Me.strTagType.ToUpper = "LEAVETYPE" Then
                lbl_DispName.Visible = True
                txt_DispName.Visible = True
                Label1.Visible = True
            Else
                lbl_DispName.Visible = False
                Label1.Visible = False
                txt_DispName.Visible = False
                ' Without the display-name row, the remarks controls move up into its place and
                ' the form shrinks to 401 by 174 to close the gap.
                txt_Remarks.Location = New Point(101, 72)
                Lbl_Remarks.Location = New Point(8, 75)
                Me.Size = New System.Drawing.Size(401, 174)
            End If

            If Me.strCallType.ToUpper = "NEW" Then
                Me.blnNew = True
                Me.blnEdit = False
                ' Clearing runs before the preset text is written, so strNewText survives;
                ' LoadMaxID gives 0 if its query throws.
                ModGeneral.Clear_Control(Me)
                intMaxMstId = LoadMaxID()
                Me.txt_Name.Text = strNewText

                Me.txt_Name.Focus()
            ElseIf Me.strCallType.ToUpper = "MODIFY" Then
                Call Fill_Data()
                Me.blnNew = False
                Me.blnEdit = True
                Me.txt_Name.Focus()

            ElseIf Me.strCallType.ToUpper = "VIEW" Then
                Call Fill_Data()
                Me.blnNew = False
                Me.blnEdit = False
                ' All controls are disabled, then remarks is re-enabled as read-only so its text
                ' can still be selected and scrolled but not changed.
                ModGeneral.Enable_False(Me)
                txt_Remarks.Enabled = True
                txt_Remarks.ReadOnly = True
                btn_Save.Enabled = False
            End If

            ' In wizard mode the save and exit buttons are hidden, no border is drawn and dragging
            ' by the header is off.
            If blnWizardOn = False Then
                AddHandler Paint, AddressOf BorderPaint
                ' Each resize repaints the whole form so BorderPaint redraws the border at the new
                ' size.
                AddHandler Resize, AddressOf Invalidate
            Else
                btn_Save.Visible = False
                btn_Exit.Visible = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub

    Private Sub Fill_Data()
        Try
            ' An empty table leaves the fields as they are; a null remarks or disp_name becomes an
            ' empty string.
            If Dt_SelectedMaster.Rows.Count > 0 Then
                txt_Name.Text = Dt_SelectedMaster.Rows(0).Item("name").ToString.Trim
                txt_Remarks.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("remarks")), "", Dt_SelectedMaster.Rows(0).Item("remarks").ToString.Trim)
                If Me.strTagType.ToUpper = "LEAVETYPE" Then
                    txt_DispName.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("disp_name")), "", Dt_SelectedMaster.Rows(0).Item("disp_name").ToString.Trim)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' On failure the error is shown and control leaves the Try without a Return, so the Integer
    ''' default 0 comes back.
    ''' </summary>
    Public Function LoadMaxID() As Int32
        Using tormenexMaster As TORMENEXCommonMaster = New TORMENEXCommonMaster(G_ConString, strTagType, strDatabaseType, 1)
            Try
                Return tormenexMaster.GetMaxMasterID(strDatabaseType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Function

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' The fields are stored before InitializeComponent, and Load reads all of them.
    ''' Dt_Selected_Record defaults to Nothing, which replaces the empty table made at the field;
    ''' NEW mode never reads it.
    ''' </summary>
    Public Sub New(ByVal CallType As String, ByVal frmName As String, ByVal strLblName As String, ByVal TagType As String, Optional ByVal intMst_Id As Integer = 0, Optional ByVal Dt_Selected_Record As DataTable = Nothing, Optional ByVal strAddText As String = "", Optional ByVal strDbType As String = "SQL")

        Me.strCallType = CallType
        intMaxMstId = intMst_Id
        Me.Dt_SelectedMaster = Dt_Selected_Record
        Me.strFormName = frmName
        Me.strLabelName = strLblName
        Me.strTagType = TagType
        Me.strNewText = strAddText
        Me.strDatabaseType = strDbType
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Returns True only when every check passes. Each early exit, including the empty first branch
    ''' and a duplicate name, returns the default False. A False result from IsFieldFilled rejects
    ''' the field.
    ''' </summary>
    Public Function CheckControl() As Boolean
        ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink

        If Not IsFieldFilled(txt_Name, ep, "Please Enter Name !", "Name is Required") Then
        Else
            ' The display-name checks run before the name duplicate check. For example, a
            ' LEAVETYPE entry with a blank display name returns False before any name lookup.
            If Me.strTagType.ToUpper = "LEAVETYPE" Then
                If Not IsFieldFilled(txt_DispName, ep, "Please Enter Display Name", "Display Name is Required") Then
                    Return False
                ElseIf IsAlreadyExistCommonDispName(txt_DispName.Text.Trim, intMaxMstId.ToString) Then
                    MessageBox.Show("Please Check Display Name !", "Display Name Already Exist   ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txt_DispName.Focus()
                    Return False
                End If
            End If
            If IsAlreadyExistCommonMaster(txt_Name.Text.Trim, intMaxMstId.ToString) Then
                MessageBox.Show("Please Check Name !", "Name Already Exist   ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txt_Name.Focus()
            Else
                Return True
            End If
        End If
    End Function

    Function IsAlreadyExistCommonMaster(ByVal CompanyNm As String, ByVal strcompcode As String) As Boolean
        Using tormenexMaster As TORMENEXCommonMaster = New TORMENEXCommonMaster(G_ConString, strTagType, strDatabaseType, 1)
            ' Reads txt_Name and intMaxMstId directly rather than its parameters. The third
            ' argument, 0 here and 1 in IsAlreadyExistCommonDispName, and the text box read are
            ' the only differences between the two lookups.
            Return tormenexMaster.IsAlreadyMasterName(txt_Name.Text.Trim, intMaxMstId.ToString, 0, strDatabaseType, Date.MinValue)
        End Using
    End Function

    Function IsAlreadyExistCommonDispName(ByVal CompanyNm As String, ByVal strcompcode As String) As Boolean
        Using tormenexMaster As TORMENEXCommonMaster = New TORMENEXCommonMaster(G_ConString, strTagType, strDatabaseType, 1)
            Return tormenexMaster.IsAlreadyMasterName(txt_DispName.Text.Trim, intMaxMstId.ToString, 1, strDatabaseType, Date.MinValue)
        End Using
    End Function
#Region "Add/Update Master Record"

#Region "Add CompanyMaster Record"
    Public Function AddCommonMaster() As Boolean
        Try
            Using tormenexMaster As TORMENEXCommonMaster = New TORMENEXCommonMaster(G_ConString, strTagType, strDatabaseType, 1)
                objDataSet = tormenexMaster.GetNewMasterDS

                Dim dr As DataRow = objDataSet.Tables("Master_info").NewRow

                ' The id is fetched again just before the insert, replacing the value loaded in
                ' Load, so the row takes what GetMaxMasterID reports at save time.
                intMaxMstId = LoadMaxID()
                dr.Item("id") = intMaxMstId
                dr.Item("name") = Trim(txt_Name.Text.Trim)
                dr.Item("tag_type") = strTagType
                dr.Item("remarks") = Trim(txt_Remarks.Text.Trim)
                If strTagType = "LEAVETYPE" Then
                    dr.Item("disp_name") = Trim(txt_DispName.Text.Trim)
                Else
                    dr.Item("disp_name") = ""
                End If
                objDataSet.Tables("Master_info").Rows.Add(dr)

                ' A False result is turned into an exception, so the catch shows "Insert <tag>
                ' Failed" and the function returns the Boolean default False.
                If Not tormenexMaster.AddMaster(objDataSet, strDatabaseType) Then
                    Throw New Exception("Insert " & strTagType & " Failed")
                End If
                Return True
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
#End Region

#Region "Update CompanyMaster Record"
    Public Function UpdateCommonMaster() As Boolean
        Try
            Using tormenexMaster As TORMENEXCommonMaster = New TORMENEXCommonMaster(G_ConString, strTagType, strDatabaseType, 1)
                objDataSet = tormenexMaster.GetNewMasterDS

                ' A fresh row from GetNewMasterDS is filled rather than the loaded one.
                Dim dr As DataRow = objDataSet.Tables("Master_info").NewRow

                ' The id is the intMst_Id given to the constructor, since MODIFY mode never
                ' reloads intMaxMstId.
                dr.Item("id") = intMaxMstId
                dr.Item("name") = Trim(txt_Name.Text.Trim)
                dr.Item("tag_type") = strTagType
                dr.Item("remarks") = Trim(txt_Remarks.Text.Trim)
                If strTagType = "LEAVETYPE" Then
                    dr.Item("disp_name") = Trim(txt_DispName.Text.Trim)
                Else
                    dr.Item("disp_name") = ""
                End If
                objDataSet.Tables("Master_info").Rows.Add(dr)

                ' As in AddCommonMaster, failure surfaces as a message and a False return.
                If Not tormenexMaster.UpdateMaster(objDataSet, strDatabaseType) Then
                    Throw New Exception("Update " + strTagType + " Failed")
                End If
                Return True
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
#End Region

#Region "Common Master Save Button Click"
    Public Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click

        Try

            ' A failed check has already shown its own message, so the handler just stops.
            If Not CheckControl() Then Exit Sub

            If Me.blnNew = True Then
                ' New records always ask for confirmation, and the form closes only after a
                ' successful insert.
                If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    If AddCommonMaster() Then
                        MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Close()
                    End If
                End If
            ElseIf Me.blnEdit = True Then
                ' In wizard mode the update runs without the confirmation and result messages but
                ' still closes the form on success.
                If Not blnWizardOn Then
                    If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
                        Exit Sub
                    End If
                End If
                If UpdateCommonMaster() Then
                    If Not blnWizardOn Then
                        MessageBox.Show(ResultMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                    Me.Close()
                Else
                    ' On a failed update the form stays open with the entries intact.
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region
#End Region

#Region " Borderpaint "          ' To Draw The Border on Form

    Private Sub BorderPaint(ByVal sender As Object, ByVal e As PaintEventArgs)
        Dim cc As Control = DirectCast(sender, Control)
        ' Only the form's own paint event draws, because the handler is attached to the form's
        ' Paint alone.
        If cc.Name = Me.Name Then
            ' Width - 1 and Height - 1 keep the right and bottom lines of the one-pixel rectangle
            ' inside the form's bounds.
            e.Graphics.DrawRectangle(Pens.Blue, New Rectangle(0, 0, _
            Me.Width - 1, Me.Height - 1))
        End If
        System.GC.Collect()
    End Sub

#End Region

#Region " Invalidate "

    Private Sub Invalidate(ByVal sender As Object, ByVal e As EventArgs)
        ' Calls the base overload with no region, so the whole form is invalidated.
        MyBase.Invalidate()
    End Sub

#End Region

#Region "Lbl_Header Mouse Down"
    Declare Auto Function SendMessage Lib "user32.dll" Alias "SendMessage" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    ''' <summary>
    ''' Message and hit-test codes for a non-client left-button press on a window's title bar.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    Declare Function ReleaseCapture Lib "user32.dll" () As Boolean

    Private Sub lbl_Header_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown

        If blnWizardOn Then Exit Sub

        ' Releasing capture and then sending a caption button-down makes Windows start its own
        ' window-move drag, so dragging the header panel moves the form.
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

#End Region

End Class
