''' <summary>
''' A panel that shows a proper-cased header, an icon picked by name, and a grid of checkbox rows
''' bound to a DataTable supplied at construction. The expand button's Tag holds "E" or "C" and
''' decides which branch cmdExpand_Click or MyFunction takes; each call flips the Tag so the next
''' call does the opposite. Expanding sizes the grid from the row count given to the constructor,
''' and only the click path raises ExpandCollapse with this panel's id. chkAll copies its state into
''' the "chk" column of every row in the shared table.
''' </summary>
Public Class ctrMasterForm
    Dim DtForm As New DataTable
    ''' <summary>
    ''' Row count used only to size the grid when expanded; it is taken from the caller, not read
    ''' from DtForm.
    ''' </summary>
    Dim _intRowCout As Integer
    Dim _id As Integer
    Dim _strImage As String = String.Empty

    Public Event ExpandCollapse(ByVal id As Integer)

    Private Sub ctrMasterForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub


    Public ReadOnly Property ID() As Integer
        Get
            Return _id
        End Get
    End Property


    Public Sub New(ByVal id As Integer, ByVal _DtForm As DataTable, ByVal intRowCount As Integer, ByVal _strHeader As String, ByVal strImage As String)
        Try
            InitializeComponent()
            DtForm = _DtForm
            _intRowCout = intRowCount
            _id = id
            _strImage = strImage

            ' "E" marks the collapsed state, so the first click expands.
            cmdExpand.Tag = "E"
            SetImage()
            lblMasterName.Text = StrConv(_strHeader, VbStrConv.ProperCase)
            dgvForm.AutoGenerateColumns = False
            ' The panel starts collapsed: the grid has no height, the panel is 18 pixels tall and
            ' chkAll is hidden.
            dgvForm.Height = 0
            chkAll.Location = New Point(21, 6)
            Me.Height = 18
            chkAll.Visible = False
            dgvForm.DataSource = Nothing
            dgvForm.DataSource = DtForm
            dgvForm.CreateCheckBox("chk", "", 40, False, True, False, False)
            dgvForm.CreateTextBox("displayname", "Select All", 400, False, True)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    Private Sub SetImage()
        Try
            ' Any name not listed, including an empty string, falls through to the flag icon.
            Select Case _strImage
                Case "category"
                    picBox.BackgroundImage = My.Resources.category
                Case "fingerprint2"
                    picBox.BackgroundImage = My.Resources.fingerprint
                Case "holiday__1_1"
                    picBox.BackgroundImage = My.Resources.holiday__1_
                Case "mst"
                    picBox.BackgroundImage = My.Resources.mst
                Case "Notice_Support_icon"
                    picBox.BackgroundImage = My.Resources.Notice_Support_icon
                Case "report_icon"
                    picBox.BackgroundImage = My.Resources.report_icon
                Case "sift"
                    picBox.BackgroundImage = My.Resources.sift
                Case "tran"
                    picBox.BackgroundImage = My.Resources.tran
                Case "utility"
                    picBox.BackgroundImage = My.Resources.utility
                Case Else
                    picBox.BackgroundImage = My.Resources.Action_flag_icon
            End Select
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub chkAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAll.CheckedChanged
        Try
            ' Writes into the bound table rather than the grid cells, so the table must have a
            ' "chk" column; otherwise the error is shown in a message box.
            For Each dr As DataRow In DtForm.Rows
                dr("chk") = chkAll.Checked
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub cmdExpand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExpand.Click
        Try

            Select Case cmdExpand.Tag.ToString.ToUpper
                Case "E"
                    ' Each row gets 22 pixels plus a fixed 20; for example, 5 rows give 22 * 5 +
                    ' 20 = 130.
                    dgvForm.Height = (22 * _intRowCout) + 20
                    chkAll.Visible = True
                    chkAll.Location = New Point(19, 41)
                    cmdExpand.Tag = "C"
                    cmdExpand.Text = "( - )"
                    ' Only expanding raises the event; collapsing doesn't.
                    RaiseEvent ExpandCollapse(_id)
                Case "C"
                    dgvForm.Height = 0
                    chkAll.Location = New Point(21, 6)
                    Me.Height = 18
                    chkAll.Visible = False
                    cmdExpand.Tag = "E"
                    cmdExpand.Text = "( + )"
            End Select

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Toggles the same state as a click but never raises ExpandCollapse, and places chkAll at x 21
    ''' instead of 19 when expanding.
    ''' </summary>
    Public Sub MyFunction()
        Select Case cmdExpand.Tag.ToString.ToUpper
            Case "E"
                dgvForm.Height = (22 * _intRowCout) + 20
                chkAll.Visible = True
                chkAll.Location = New Point(21, 41)
                cmdExpand.Tag = "C"
                cmdExpand.Text = "( - )"
            Case "C"
                ' When the panel is already 18 pixels tall, the layout is left alone, but the Tag
                ' and text are still reset to the collapsed state.
                If Not Me.Height = 18 Then
                    dgvForm.Height = 0
                    chkAll.Location = New Point(21, 6)
                    Me.Height = 18
                    chkAll.Visible = False
                End If
                cmdExpand.Tag = "E"
                cmdExpand.Text = "( + )"
        End Select
    End Sub
End Class
