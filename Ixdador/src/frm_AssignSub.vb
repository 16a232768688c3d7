Imports BCLEFM

Public Class frm_AssignSub
    Inherits System.Windows.Forms.Form
    Private intsub_Id, intbatchID, isno As Integer
    ''' <summary>
    ''' Represents the table of Manage subject
    ''' </summary>
    Dim Dt_Sub As New DataTable
    Dim dt_Start As Date
    Dim objDataSet As DataSet
    Private strDatabaseType As String
#Region "Form Enhancement"
    Public Declare Auto Function SendMessage Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Public Declare Function ReleaseCapture Lib "user32.dll" () As Boolean
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2
#End Region
#Region "Form Events"
    Private Sub frm_AssignSub_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ''::Call fill_Combo sub function
            Call Fill_Combo()

            ''::Add paint event handler
            AddHandler Me.Paint, New System.Windows.Forms.PaintEventHandler(AddressOf BorderPaint)
            ''::Add size change event handler
            AddHandler Me.Resize, New System.EventHandler(AddressOf Invalidate)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region
#Region "Fill Combo"
    Private Sub Fill_Combo()
        Try
            '' Invoke function to fill Combobox for subjects List
            Dt_Sub = New DataTable
            Using objSubject As New TORMENEXCommonMaster(G_ConString, "Subjects_Combo", strDatabaseType, 1)
                Dt_Sub = objSubject.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using

            ddl_sub.SelectedIndex = -1
            ddl_sub.Items.Clear()
            ' Items are cleared first so the data table is the only source.
            ddl_sub.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            With ddl_sub
                .SourceDataString = New String(1) {"sub_name", "id"}
                .SourceDataTable = Dt_Sub
                ' An empty table leaves no selection.
                If ddl_sub.Items.Count > 0 Then
                    ddl_sub.SelectedIndex = 0
                End If
            End With

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region
#Region "Get Master ID to save individual combo data"
    ''' <summary>
    ''' Represents to get ID of combo
    ''' </summary>
    Public Sub GetMasterId()
        Try
            ' With empty text intsub_Id keeps its earlier value, which is 0 on a new form.
            If ddl_sub.Text.Length > 0 Then
                ' Quotes are doubled so the text cannot end the filter's string literal; the
                ' first matching row supplies the ID, and no match gives 0.
                Dim Dr As DataRow() = Dt_Sub.Select("sub_name='" & ddl_sub.Text.Trim().Replace("'", "''") & "'")
                If Dr.Length > 0 Then
                    intsub_Id = CInt(Dr(0)("id"))
                Else
                    intsub_Id = 0
                End If
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
#End Region
    Public Sub New(Optional ByVal strDbType As String = "SQL")
        strDatabaseType = strDbType
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub
    ''' <summary>
    ''' Represnts the event handler of save button
    ''' </summary>
    Private Sub btn_Save_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try
            ''::Call Get master id function
            Call GetMasterId()
            G_SubIdint = intsub_Id

            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Represnts the event handler of exit button
    ''' </summary>
    Private Sub btn_Exit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Try
            ' G_SubIdint is left unchanged on cancel.
            blnGlobalIsCancel = True
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

#Region "Enhance Form paint and move event"
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim c As Control = sender
        ' Width - 1 and Height - 1 keep the right and bottom edges inside the form, e.g. 371 wide
        ' draws to x = 370.
        If c.Name = Me.Name Then e.Graphics.DrawRectangle(Pens.Blue, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        GC.Collect()
    End Sub
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub

    Private Sub lbl_Header_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        ' While blnWizardOn is set the header does not drag the window.
        If blnWizardOn Then Exit Sub
        ReleaseCapture()
        ' Windows treats this press as one on a title bar and starts a window drag; capture is
        ' released first so the message is taken.
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub
#End Region
End Class
