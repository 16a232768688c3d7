' Lists the rows of the APP_RULES master in a grid where each rule's value is picked from a Yes/No
' combo. Save writes those rows back one at a time. Exit re-reads the stored rules and publishes
' the first rule's value through MyEvent and m_Variable.strAutoReportStat. Load must fill the
' Yes/No list before building the grid, because the combo column is bound to it. The form also
' paints its own blue border, lets the header panel drag the window, and blinks the video help
' button on a timer.
Imports BCLEFM

Public Class frmAppSettings

    Dim objDataSet As DataSet
    Dim intMaxCompId As Integer
    ''' <summary>
    ''' Replaced with a fresh query result by both FillData_Grid and btnExit_Click. The grid binds
    ''' to the copy taken at load.
    ''' </summary>
    Dim Dt_Rules As New DataTable
    ''' <summary>
    ''' Combo items for the grid's value column, shared between Fill_ArrayList and FillData_Grid.
    ''' </summary>
    Dim Arr As New ArrayList()
    Dim strDatabaseType As String
    Public Event MyEvent(ByVal strValue As Object)
    Public Declare Auto Function SendMessage Lib "user32.dll" Alias _
   "SendMessage" (ByVal hWnd As IntPtr, ByVal Msg As Integer, _
   ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Public Declare Function ReleaseCapture Lib "user32.dll" () As Boolean
    ''' <summary>
    ''' Sending WM_NCLBUTTONDOWN with HT_CAPTION makes Windows treat a mouse press as a press on the
    ''' title bar, which starts a window move.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = 2

#Region "Events"

    Private Sub FillData_Grid()
        Try
            Using objTormenex As New TORMENEXCommonMaster(G_ConString, "APP_RULES", strDatabaseType, 1)
                Dt_Rules = objTormenex.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            ' Clearing the source first makes the grid drop its previous binding before the new
            ' table is attached.
            dgv_AppRules.DataSource = Nothing
            dgv_AppRules.DataSource = Dt_Rules
            dgv_AppRules.CreateTextBox("disp_pos", "Sr.No.", 60, True, True)
            dgv_AppRules.CreateCheckBox("chk", "Select", 50, False, False, False, False)
            dgv_AppRules.CreateTextBox("id", "id", 0, True, False)
            dgv_AppRules.CreateTextBox("name", "Rule Name", 200, True, True)
            ' Uses Arr, so Fill_ArrayList must already have run, as the Load handler ensures.
            dgv_AppRules.CreateCombo("value", "Value", Arr, 80, False, True)
            dgv_AppRules.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_AppRules.AllowUserToAddRows = False
            dgv_AppRules.MultiSelect = False
            dgv_AppRules.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub Fill_ArrayList()
        Try
            ' Cleared first so a repeated call does not add duplicate Yes/No entries.
            Arr.Clear()
            Arr.Add("Yes")
            Arr.Add("No")
        Catch ex As Exception
           ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Each grid row gets its own master object, a new dataset and a separate UpdateMaster call.
    ''' When an update fails, the thrown exception skips the remaining rows, but rows already
    ''' written stay saved. With zero rows, IsSave stays False and no success message appears.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim IsSave As Boolean
        Dim intApplied As Integer
        Dim row As Integer
        Dim strtmpvalue As String

        Try
            If MessageBox.Show(ConfirmationMessage(m_Variable.MessageBoxMessage.Save), GetCaption(m_Variable.Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                For row = 0 To dgv_AppRules.Rows.Count - 1
                    ' A DBNull value becomes "0", which never equals "YES", so applied is 0. For
                    ' example, "yes " trims and uppercases to "YES" and gives 1.
                    strtmpvalue = IIf(IsDBNull(dgv_AppRules.Item("value", row).Value), "0", dgv_AppRules.Item("value", row).Value.ToString().Trim())
                    If strtmpvalue.ToUpper() = "YES" Then
                        intApplied = 1
                    Else
                        intApplied = 0
                    End If
                    Using objMaster As New TORMENEXCommonMaster(G_ConString, "APP_RULES", strDatabaseType, 1)
                        objDataSet = objMaster.GetNewMasterDS()
                        Dim objDataRow As DataRow
                        objDataRow = objDataSet.Tables("Master_info").NewRow()

                        objDataRow("id") = IIf(IsDBNull(dgv_AppRules.Item("id", row).Value), "0", dgv_AppRules.Item("id", row).Value.ToString().Trim())
                        objDataRow("disp_pos") = IIf(IsDBNull(dgv_AppRules.Item("disp_pos", row).Value), "0", dgv_AppRules.Item("disp_pos", row).Value.ToString().Trim())
                        objDataRow("applied") = intApplied
                        objDataRow("name") = IIf(IsDBNull(dgv_AppRules.Item("name", row).Value), "NA", dgv_AppRules.Item("name", row).Value.ToString().Trim())
                        ' A missing value defaults to "No", matching the applied = 0 already
                        ' chosen for DBNull.
                        objDataRow("value") = IIf(IsDBNull(dgv_AppRules.Item("value", row).Value), "No", dgv_AppRules.Item("value", row).Value.ToString().Trim())
                        objDataSet.Tables("Master_info").Rows.Add(objDataRow)

                        If Not objMaster.UpdateMaster(objDataSet, strDatabaseType) Then
                            Throw New Exception("Error during Save Process !")
                        End If
                        IsSave = True
                    End Using
                Next
                If IsSave = True Then
                    MessageBox.Show(ResultMessage(m_Variable.MessageBoxMessage.Save), GetCaption(m_Variable.Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub frmAppSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Fill_ArrayList()
            FillData_Grid()
            ' Resize invalidates the form so the border is redrawn at the new size instead of
            ' leaving old edges.
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Me.Invalidate
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reads from the database, not the grid, so unsaved edits have no effect here. Only row 0's
    ''' value is considered. An empty table sets "No" and raises "NO".
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Using objMaster As New TORMENEXCommonMaster(G_ConString, "APP_RULES", strDatabaseType, 1)
            Dt_Rules = objMaster.GetMaster(0, strDatabaseType).Tables("Master_info")
        End Using
        If Dt_Rules.Rows.Count > 0 Then
            m_Variable.strAutoReportStat = Dt_Rules.Rows(0).Item("value").ToString()
            If m_Variable.strAutoReportStat.ToUpper() = "YES" Then
                ' Raised before Close so subscribers get the status while the form still exists.
                RaiseEvent MyEvent("YES")
            Else
                RaiseEvent MyEvent("NO")
            End If
        Else
            m_Variable.strAutoReportStat = "No"
            RaiseEvent MyEvent("NO")
        End If
        Me.Close()
    End Sub

    Private Sub BorderPaint(ByVal sender As Object, ByVal e As PaintEventArgs)
        Dim ctrl As Control = CType(sender, Control)
        ' Only draws when the sender is the form itself. Width - 1 and Height - 1 keep the right
        ' and bottom edges inside the drawable area.
        If ctrl.Name = Me.Name Then
            e.Graphics.DrawRectangle(Pens.Blue, New Rectangle(0, 0, Width - 1, Height - 1))
        End If
        System.GC.Collect()
    End Sub

    ''' <summary>
    ''' Has the event-handler signature so it can be attached to Resize, and forwards to the normal
    ''' Invalidate.
    ''' </summary>
    Private Overloads Sub Invalidate(ByVal sender As Object, ByVal e As EventArgs)
        Me.Invalidate()
    End Sub

    Private Sub pnl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        ' Releases the mouse capture the panel took on press, so the caption message can start the
        ' window move.
        ReleaseCapture()
        SendMessage(Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

#End Region

    ''' <summary>
    ''' The database type defaults to "SQL" and is passed to every master object the form creates.
    ''' </summary>
    Sub New(Optional ByVal _strDatabaseType As Object = "SQL")
        strDatabaseType = _strDatabaseType
        InitializeComponent()
    End Sub

    Private Sub btn_VideoHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_VideoHelp.Click
        ' Using disposes the video form once its modal dialog closes.
        Using ObjVideoPlayer As New frmVideo("APPCONFIG")
            ObjVideoPlayer.ShowInTaskbar = True
            ObjVideoPlayer.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' Each tick swaps yellow/black with red/white. Any background other than yellow goes to yellow
    ''' first.
    ''' </summary>
    Private Sub Timer_VidoHelp_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_VidoHelp.Tick
        Try
            If Me.btn_VideoHelp.BackColor = Color.Yellow Then
                Me.btn_VideoHelp.BackColor = Color.Red
                Me.btn_VideoHelp.ForeColor = Color.White
            Else
                Me.btn_VideoHelp.BackColor = Color.Yellow
                Me.btn_VideoHelp.ForeColor = Color.Black
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

End Class
