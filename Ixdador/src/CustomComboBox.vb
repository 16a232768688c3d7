''' <summary>
''' The program's combo box: a ComboBox holding MTGCComboBoxItem rows, filled by the caller or from
''' the rows of SourceDataTable, that shows ColumnNum columns of each row (widths in ColumnWidth,
''' "w1;w2…", 0 hides a column) in its drop-down list and Col1 in the box, and draws its own border
''' and arrow box in the colours set for the normal, highlighted (mouse over), dropped-down and
''' disabled states. SelectedValue is the text of the selected row.
''' Several names of a setting stand for the same value, as the forms spell them.
''' </summary>
Public Class CustomComboBox
    Inherits ComboBox

    ''' <summary>Where the items come from: added by the caller, or the rows of SourceDataTable.</summary>
    Public Enum CaricamentoCombo
        Manuale = 0
        Manual = 0
        Manualmente = 0
        DatiPassatiDallUtente = 0
        ComboBoxItem = 0
        ComboBox = 0
        ArrayList = 0
        Stringa = 0
        StringValues = 0
        IntegerNumbers = 0
        None = 0
        Nessuno = 0
        NoLoading = 0
        ComboChiuso = 0
        DataTable = 1
        DatiDaDataTable = 1
        DaTabella = 1
        DatiDaTabella = 1
        DsTable = 1
        DaDatasource = 1
        PropertySourceData = 1
        IDValue = 1
        WindowsFormDataBase = 1
        AutoDal_DB = 1
        DA_DB = 1
        DatiDaReperireTramiteQuery = 1
        PreLoad = 1
        PreLoaded = 1
        PienoAutomatico = 1
        ComboAutomatico = 1
        ComboDinamico = 1
        Ddl_AutoCompleteSuggest = 1
    End Enum

    ''' <summary>How the border is drawn.</summary>
    Public Enum TipiBordi
        ' a single line all round
        FixedSingle = 1
        [Single] = 1
        Solid = 1
        Fisso = 1
        Normal = 1
        Standard = 1
        Stile1 = 1
        StileOsso = 1
        TradizionaleContinuo = 1
        Flat = 1
        FlatXP = 1
        FlatLook = 1
        FlatLikeCustomCombo = 1
        FixedSingle_1px = 1
        PiccoloCircondato = 1
        ' sunken, in three dimensions
        Fisso3D = 2
        FixedSingle3D = 2
        ' a dotted line
        Dotted = 3
        Picchiato = 3
        ' flat, raised while highlighted
        FlatPopup = 4
        ' top and bottom lines only
        Solo_Orizzontale = 5
        ' round the text area only, not the arrow box
        SoloSuAreaDiTesto = 6
    End Enum

    ''' <summary>Whether the text can be edited and how the list shows.</summary>
    Public Enum CustomDropDownStyle
        ' editable text, list dropped down on demand
        DropDown = 0
        Normale = 0
        Standard = 0
        Classic = 0
        All = 0
        TextList = 0
        NoList = 0
        DropDownStyle_Edit = 0
        ' a choice from the list only
        DropDownList = 1
        ForzaSelezione = 1
        [ReadOnly] = 1
        ComboList = 1
        DropDownListExtended = 1
        DropDownStyle_NoEdit = 1
        ' editable text, list always shown
        Simple = 2
        Permanent = 2
        ' editable text completed from the list while typing
        AutoCompleteAppend = 3
        StileAutoComplete = 3
    End Enum

    ''' <summary>A control that receives column Column (1 to 4) of the row selected in the combo.</summary>
    Public Class ControlloAssociato
        Public Control As Control
        Public Column As Integer = 1
    End Class

    Public Property LoadingType As CaricamentoCombo
    ''' <summary>The fields of SourceDataTable that become Col1 to Col4 of each item.</summary>
    Public Property SourceDataString As String()
    Public Property BindedControl As ControlloAssociato
    Public Property BorderStyle As TipiBordi = TipiBordi.FixedSingle
    Public Property CharacterCasing As CharacterCasing
    Public Property ColumnNum As Integer = 1
    Public Property ColumnWidth As String
    Public Property GridLineColor As Color = Color.LightGray
    Public Property GridLineHorizontal As Boolean
    Public Property GridLineVertical As Boolean
    Public Property NormalBorderColor As Color = SystemColors.ControlDark
    Public Property HighlightBorderColor As Color = SystemColors.Highlight
    Public Property HighlightBorderOnMouseEvents As Boolean = True
    Public Property DisabledBorderColor As Color = SystemColors.InactiveBorder
    Public Property ArrowBoxColor As Color = SystemColors.Control
    Public Property ArrowColor As Color = SystemColors.ControlText
    Public Property DisabledArrowBoxColor As Color = SystemColors.Control
    Public Property DisabledArrowColor As Color = SystemColors.GrayText
    Public Property DropDownArrowBackColor As Color = SystemColors.ControlDark
    Public Property DisabledBackColor As Color = SystemColors.Control
    Public Property DisabledForeColor As Color = SystemColors.GrayText
    Public Property DropDownBackColor As Color = SystemColors.Window
    Public Property DropDownForeColor As Color = SystemColors.WindowText
    ''' <summary>Whether a timer checks every ManagingFastMouseMovingInterval ms that the mouse is
    ''' still over the combo, since a fast mouse can leave without a MouseLeave.</summary>
    Public Property ManagingFastMouseMoving As Boolean
    Public Property ManagingFastMouseMovingInterval As Integer = 30

    Private Const WM_PAINT As Integer = &HF
    Private _DropDownStyle As CustomDropDownStyle
    Private _SourceDataTable As DataTable
    Private _Highlighted As Boolean
    Private WithEvents _MouseTimer As New System.Windows.Forms.Timer
    Private _EnterIndex As Integer = -1

    Public Sub New()
        DrawMode = DrawMode.OwnerDrawFixed
    End Sub

    Public Shadows Property DropDownStyle As CustomDropDownStyle
        Get
            Return _DropDownStyle
        End Get
        Set(ByVal value As CustomDropDownStyle)
            _DropDownStyle = value
            Select Case value
                Case CustomDropDownStyle.DropDownList
                    MyBase.DropDownStyle = ComboBoxStyle.DropDownList
                Case CustomDropDownStyle.Simple
                    MyBase.DropDownStyle = ComboBoxStyle.Simple
                Case Else
                    MyBase.DropDownStyle = ComboBoxStyle.DropDown
            End Select
            If value = CustomDropDownStyle.AutoCompleteAppend Then
                AutoCompleteMode = AutoCompleteMode.Append
                AutoCompleteSource = AutoCompleteSource.ListItems
            End If
        End Set
    End Property

    ''' <summary>
    ''' Setting a table fills the list with its rows, whatever LoadingType says (the forms pair
    ''' tables with every setting): the fields named in SourceDataString, or the first field,
    ''' become Col1 to Col4 of each item; a field the table lacks stays empty.
    ''' </summary>
    Public Property SourceDataTable As DataTable
        Get
            Return _SourceDataTable
        End Get
        Set(ByVal value As DataTable)
            _SourceDataTable = value
            BeginUpdate()
            Items.Clear()
            If value IsNot Nothing Then
                Dim strFields As String() = If(SourceDataString, {value.Columns(0).ColumnName})
                For Each row As DataRow In value.Rows
                    Dim strCols As String() = {"", "", "", ""}
                    For intCol As Integer = 0 To Math.Min(strFields.Length, 4) - 1
                        If value.Columns.Contains(strFields(intCol)) Then strCols(intCol) = row(strFields(intCol)).ToString
                    Next
                    Items.Add(New MTGCComboBoxItem(strCols(0), strCols(1), strCols(2), strCols(3)))
                Next
            End If
            EndUpdate()
        End Set
    End Property

    Public Shadows Property SelectedItem As MTGCComboBoxItem
        Get
            Return TryCast(MyBase.SelectedItem, MTGCComboBoxItem)
        End Get
        Set(ByVal value As MTGCComboBoxItem)
            SelectedIndex = If(value Is Nothing, -1, Items.IndexOf(value))
        End Set
    End Property

    ''' <summary>The text of the selected row ("" when none); setting it selects the row of that text.</summary>
    Public Shadows Property SelectedValue As String
        Get
            Return If(SelectedIndex < 0, "", GetItemText(MyBase.SelectedItem))
        End Get
        Set(ByVal value As String)
            SelectedIndex = If(value Is Nothing, -1, FindStringExact(value))
        End Set
    End Property

    Protected Overrides Sub OnSelectedIndexChanged(ByVal e As EventArgs)
        If BindedControl IsNot Nothing AndAlso BindedControl.Control IsNot Nothing Then
            Dim objRow As MTGCComboBoxItem = SelectedItem
            BindedControl.Control.Text = If(objRow Is Nothing, "", {objRow.Col1, objRow.Col2, objRow.Col3, objRow.Col4}(BindedControl.Column - 1))
        End If
        MyBase.OnSelectedIndexChanged(e)
    End Sub

    ''' <summary>Return keeps the row chosen with the arrow keys (Mono's editable combo drops it).</summary>
    Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then _EnterIndex = SelectedIndex
        MyBase.OnKeyDown(e)
    End Sub

    Protected Overrides Sub OnKeyUp(ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Enter AndAlso _EnterIndex >= 0 AndAlso SelectedIndex < 0 AndAlso Text = GetItemText(Items(_EnterIndex)) Then SelectedIndex = _EnterIndex
        MyBase.OnKeyUp(e)
    End Sub

    Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
        If CharacterCasing = System.Windows.Forms.CharacterCasing.Upper Then
            e.KeyChar = Char.ToUpper(e.KeyChar)
        ElseIf CharacterCasing = System.Windows.Forms.CharacterCasing.Lower Then
            e.KeyChar = Char.ToLower(e.KeyChar)
        End If
        MyBase.OnKeyPress(e)
    End Sub

    ''' <summary>Draws Col1 in the box, and the columns of the row in the list.</summary>
    Protected Overrides Sub OnDrawItem(ByVal e As DrawItemEventArgs)
        Dim blnEdit As Boolean = (e.State And DrawItemState.ComboBoxEdit) <> 0
        Dim clrBack As Color = DropDownBackColor
        Dim clrFore As Color = DropDownForeColor
        If Not Enabled Then
            clrBack = DisabledBackColor
            clrFore = DisabledForeColor
        ElseIf (e.State And DrawItemState.Selected) <> 0 Then
            clrBack = SystemColors.Highlight
            clrFore = SystemColors.HighlightText
        ElseIf blnEdit Then
            clrBack = BackColor
            clrFore = ForeColor
        End If
        Using brBack As New SolidBrush(clrBack)
            e.Graphics.FillRectangle(brBack, e.Bounds)
        End Using
        If e.Index >= 0 AndAlso e.Index < Items.Count Then
            Dim objRow As MTGCComboBoxItem = TryCast(Items(e.Index), MTGCComboBoxItem)
            Dim strCols As String() = If(objRow Is Nothing, {GetItemText(Items(e.Index))}, {objRow.Col1, objRow.Col2, objRow.Col3, objRow.Col4})
            Dim intWidths As Integer() = If(String.IsNullOrEmpty(ColumnWidth), New Integer() {}, Array.ConvertAll(ColumnWidth.Split(";"c), Function(s) CInt(Val(s))))
            Dim intCount As Integer = If(blnEdit, 1, Math.Min(Math.Max(ColumnNum, 1), strCols.Length))
            Dim x As Integer = e.Bounds.Left
            Using penGrid As New Pen(GridLineColor)
                For intCol As Integer = 0 To intCount - 1
                    Dim intWidth As Integer = If(blnEdit OrElse intCol >= intWidths.Length, e.Bounds.Right - x, intWidths(intCol))
                    If intWidth > 0 Then
                        TextRenderer.DrawText(e.Graphics, strCols(intCol), e.Font, New Rectangle(x, e.Bounds.Top, intWidth, e.Bounds.Height), clrFore,
                                              TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis Or TextFormatFlags.NoPrefix)
                        x += intWidth
                        If GridLineVertical AndAlso Not blnEdit AndAlso intCol < intCount - 1 Then e.Graphics.DrawLine(penGrid, x - 1, e.Bounds.Top, x - 1, e.Bounds.Bottom)
                    End If
                Next
                If GridLineHorizontal AndAlso Not blnEdit Then e.Graphics.DrawLine(penGrid, e.Bounds.Left, e.Bounds.Bottom - 1, e.Bounds.Right, e.Bounds.Bottom - 1)
            End Using
        End If
        MyBase.OnDrawItem(e)
    End Sub

    Protected Overrides Sub WndProc(ByRef m As Message)
        MyBase.WndProc(m)
        If m.Msg = WM_PAINT Then
            Using g As Graphics = CreateGraphics()
                DrawFrame(g)
            End Using
        End If
    End Sub

    ''' <summary>Draws the arrow box and the border over the ones of the ComboBox.</summary>
    Private Sub DrawFrame(ByVal g As Graphics)
        Dim rect As Rectangle = ClientRectangle
        Dim rectArrow As New Rectangle(rect.Right - SystemInformation.VerticalScrollBarWidth - 1, rect.Top + 1, SystemInformation.VerticalScrollBarWidth, rect.Height - 2)
        If MyBase.DropDownStyle <> ComboBoxStyle.Simple Then
            Using brBox As New SolidBrush(If(Not Enabled, DisabledArrowBoxColor, If(DroppedDown, DropDownArrowBackColor, ArrowBoxColor)))
                g.FillRectangle(brBox, rectArrow)
            End Using
            Dim x As Integer = rectArrow.Left + rectArrow.Width \ 2
            Dim y As Integer = rectArrow.Top + rectArrow.Height \ 2
            Using brArrow As New SolidBrush(If(Enabled, ArrowColor, DisabledArrowColor))
                g.FillPolygon(brArrow, {New Point(x - 4, y - 2), New Point(x + 5, y - 2), New Point(x, y + 3)})
            End Using
        End If
        Using penBorder As New Pen(If(Not Enabled, DisabledBorderColor, If(_Highlighted, HighlightBorderColor, NormalBorderColor)))
            Select Case BorderStyle
                Case TipiBordi.Fisso3D
                    ControlPaint.DrawBorder3D(g, rect, Border3DStyle.Sunken)
                Case TipiBordi.FlatPopup
                    If _Highlighted Then ControlPaint.DrawBorder3D(g, rect, Border3DStyle.RaisedInner) Else g.DrawRectangle(penBorder, 0, 0, rect.Width - 1, rect.Height - 1)
                Case TipiBordi.Solo_Orizzontale
                    g.DrawLine(penBorder, 0, 0, rect.Width, 0)
                    g.DrawLine(penBorder, 0, rect.Height - 1, rect.Width, rect.Height - 1)
                Case TipiBordi.SoloSuAreaDiTesto
                    g.DrawRectangle(penBorder, 0, 0, rectArrow.Left - 1, rect.Height - 1)
                Case Else
                    If BorderStyle = TipiBordi.Dotted Then penBorder.DashStyle = Drawing2D.DashStyle.Dot
                    g.DrawRectangle(penBorder, 0, 0, rect.Width - 1, rect.Height - 1)
            End Select
        End Using
    End Sub

    Protected Overrides Sub OnDropDown(ByVal e As EventArgs)
        Invalidate()
        MyBase.OnDropDown(e)
    End Sub

    Protected Overrides Sub OnDropDownClosed(ByVal e As EventArgs)
        Invalidate()
        MyBase.OnDropDownClosed(e)
    End Sub

    Protected Overrides Sub OnMouseEnter(ByVal e As EventArgs)
        SetHighlight(HighlightBorderOnMouseEvents)
        If ManagingFastMouseMoving Then
            _MouseTimer.Interval = Math.Max(ManagingFastMouseMovingInterval, 1)
            _MouseTimer.Start()
        End If
        MyBase.OnMouseEnter(e)
    End Sub

    Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
        If Not MouseIsOver() Then SetHighlight(False)
        MyBase.OnMouseLeave(e)
    End Sub

    Private Sub _MouseTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles _MouseTimer.Tick
        If MouseIsOver() Then Exit Sub
        _MouseTimer.Stop()
        SetHighlight(False)
    End Sub

    Private Function MouseIsOver() As Boolean
        Return ClientRectangle.Contains(PointToClient(Cursor.Position))
    End Function

    Private Sub SetHighlight(ByVal blnOn As Boolean)
        If _Highlighted = blnOn Then Exit Sub
        _Highlighted = blnOn
        Invalidate()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then _MouseTimer.Dispose()
        MyBase.Dispose(disposing)
    End Sub
End Class
