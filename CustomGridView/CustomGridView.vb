Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Globalization

Namespace CustomGridView

    ''' <summary>
    ''' A DataGridView whose columns the forms build one by one, in the order of the Create… calls
    ''' (text, check box, date picker, combo, link), each bound to the field of its name in the
    ''' DataSource; a column created again under the same name takes the place of the old one at
    ''' the end. Dates are shown in GridDateFormat and edited cells take the edit colours.
    ''' </summary>
    Public Class CustomGridView
        Inherits DataGridView

        ''' <summary>The format of dates in columns that have no format of their own.</summary>
        Public Property GridDateFormat As String
        ''' <summary>The back colour of a cell while it is being edited.</summary>
        Public Property CellEditColorBegin As Color
        ''' <summary>The back colour of a cell once it has been edited.</summary>
        Public Property CellEditColorAfter As Color

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
            AutoGenerateColumns = False
            RowTemplate = New TemplateRow
            ' Mono brings the current cell into view counting hidden columns' widths, so a cell of the last
            ' column seemed cut off where all columns fit, and the grid scrolled over its hidden horizontal
            ' bar's unused range past its first column (Assign Subjects' day grid lost Select once another
            ' day's Subject cell was clicked). As on Windows, nothing scrolls while the bar is hidden.
            HorizontalScrollBar.Maximum = 0
            AddHandler HorizontalScrollBar.VisibleChanged, Sub() If Visible AndAlso Not HorizontalScrollBar.Visible Then HorizontalScrollBar.Maximum = 0
        End Sub

        ''' <summary>The columns, found by name without regard to case as the forms look them up.</summary>
        Public Shadows ReadOnly Property Columns As ColumnCollection
            Get
                Return CType(MyBase.Columns, ColumnCollection)
            End Get
        End Property

        Protected Overrides Function CreateColumnsInstance() As DataGridViewColumnCollection
            Return New ColumnCollection(Me)
        End Function

        ''' <summary>The cell of the named column (any case) in the given row.</summary>
        Default Public Overloads Property Item(ByVal columnName As String, ByVal rowIndex As Integer) As DataGridViewCell
            Get
                Return MyBase.Item(Columns(columnName).Index, rowIndex)
            End Get
            Set(ByVal value As DataGridViewCell)
                MyBase.Item(Columns(columnName).Index, rowIndex) = value
            End Set
        End Property

        Public Property CellBackgroundColor As Color
            Get
                Return DefaultCellStyle.BackColor
            End Get
            Set(ByVal value As Color)
                DefaultCellStyle.BackColor = value
            End Set
        End Property

        Public Property CellForeColor As Color
            Get
                Return DefaultCellStyle.ForeColor
            End Get
            Set(ByVal value As Color)
                DefaultCellStyle.ForeColor = value
            End Set
        End Property

        Private blnCommitting As Boolean

        Friend Sub RaiseCurrentCellDirtyStateChanged()
            OnCurrentCellDirtyStateChanged(EventArgs.Empty)
        End Sub

        ''' <summary>
        ''' Commits the current cell once: Mono raises CellValueChanged again from inside the commit,
        ''' and a handler that commits from there (as the forms' check box handlers do) would recurse.
        ''' </summary>
        Public Shadows Function CommitEdit(ByVal context As DataGridViewDataErrorContexts) As Boolean
            If blnCommitting Then Return True
            blnCommitting = True
            Try
                Return MyBase.CommitEdit(context)
            Finally
                blnCommitting = False
            End Try
        End Function

        Public Sub CreateTextBox(ByVal strName As String, ByVal strHeader As String, ByVal intWidth As Integer, ByVal blnReadOnly As Boolean, ByVal blnVisible As Boolean)
            AddColumn(New DataGridViewTextBoxColumn, strName, strHeader, intWidth, blnReadOnly, blnVisible)
        End Sub

        Public Sub CreateCheckBox(ByVal strName As String, ByVal strHeader As String, ByVal intWidth As Integer, ByVal blnReadOnly As Boolean, ByVal blnVisible As Boolean,
                                  Optional ByVal blnThreeState As Boolean = False, Optional ByVal blnFrozen As Boolean = False)
            Dim col As New DataGridViewCheckBoxColumn With {.CellTemplate = New NumberCheckBoxCell, .Frozen = blnFrozen}
            col.ThreeState = blnThreeState
            AddColumn(col, strName, strHeader, intWidth, blnReadOnly, blnVisible)
        End Sub

        ''' <summary>A date column shown in strFormat and edited with a DateTimePicker.</summary>
        Public Sub CreateDatePicker(ByVal strName As String, ByVal strHeader As String, ByVal intWidth As Integer, ByVal blnReadOnly As Boolean, ByVal blnVisible As Boolean, ByVal strFormat As String)
            Dim col As New DataGridViewColumn(New DatePickerCell)
            col.DefaultCellStyle.Format = strFormat
            AddColumn(col, strName, strHeader, intWidth, blnReadOnly, blnVisible)
        End Sub

        ''' <summary>A combo column offering the values of arrItems.</summary>
        Public Sub CreateCombo(ByVal strName As String, ByVal strHeader As String, ByVal arrItems As ArrayList, ByVal intWidth As Integer, ByVal blnReadOnly As Boolean, ByVal blnVisible As Boolean)
            Dim col As New DataGridViewComboBoxColumn
            col.Items.AddRange(arrItems.ToArray)
            AddColumn(col, strName, strHeader, intWidth, blnReadOnly, blnVisible)
        End Sub

        ''' <summary>
        ''' A combo column offering the rows of strTable (filtered by strWhere, e.g. " where …
        ''' order by …"): it shows strDisplayField and stores strValueField. strDbType is the
        ''' first letter of the database type: "A" reads an Access database, others SQL Server.
        ''' </summary>
        Public Sub CreateCombo(ByVal strName As String, ByVal strHeader As String, ByVal strTable As String, ByVal strDisplayField As String, ByVal strValueField As String,
                               ByVal strConnection As String, ByVal strWhere As String, ByVal intWidth As Integer, ByVal blnReadOnly As Boolean, ByVal blnVisible As Boolean, ByVal strDbType As String)
            Dim strSql As String = "select " & strValueField & " as value_field, " & strDisplayField & " as display_field from " & strTable & " " & strWhere
            Dim dtItems As New DataTable
            If strDbType.ToUpper = "A" Then
                Using da As New OleDbDataAdapter(strSql, strConnection)
                    da.Fill(dtItems)
                End Using
            Else
                Using da As New SqlDataAdapter(strSql, strConnection)
                    da.Fill(dtItems)
                End Using
            End If
            Dim col As New DataGridViewComboBoxColumn With {.CellTemplate = New ListComboBoxCell, .DataSource = dtItems, .DisplayMember = "display_field", .ValueMember = "value_field"}
            AddColumn(col, strName, strHeader, intWidth, blnReadOnly, blnVisible)
        End Sub

        ''' <summary>A column of links reading strText; intLinkBehavior is a LinkBehavior value.</summary>
        Public Sub CreateLinkButton(ByVal strName As String, ByVal strText As String, ByVal strHeader As String, ByVal intWidth As Integer, ByVal blnReadOnly As Boolean, ByVal blnVisible As Boolean, ByVal intLinkBehavior As Integer)
            Dim col As New DataGridViewLinkColumn
            ' Mono's column setters need the grid, so these go to the template the rows are copied from
            CType(col.CellTemplate, DataGridViewLinkCell).LinkBehavior = CType(intLinkBehavior, LinkBehavior)
            AddColumn(col, strName, strHeader, intWidth, blnReadOnly, blnVisible)
            col.Text = strText
        End Sub

        Private Sub AddColumn(ByVal col As DataGridViewColumn, ByVal strName As String, ByVal strHeader As String, ByVal intWidth As Integer, ByVal blnReadOnly As Boolean, ByVal blnVisible As Boolean)
            If Columns.Contains(strName) Then Columns.Remove(strName)
            col.Name = strName
            If Not TypeOf col Is DataGridViewLinkColumn Then col.DataPropertyName = strName
            col.HeaderText = strHeader
            If intWidth > 0 Then col.Width = intWidth
            col.ReadOnly = blnReadOnly
            col.Visible = blnVisible
            Columns.Add(col)
        End Sub

        Protected Overrides Sub OnCellFormatting(ByVal e As DataGridViewCellFormattingEventArgs)
            MyBase.OnCellFormatting(e)
            Dim colLink As DataGridViewLinkColumn = TryCast(Columns(e.ColumnIndex), DataGridViewLinkColumn)
            If colLink IsNot Nothing Then
                ' the link text of a CreateLinkButton column (UseColumnTextForLinkValue is not copied
                ' into Mono's rows)
                e.Value = colLink.Text
                e.FormattingApplied = True
            ElseIf Not e.FormattingApplied AndAlso Not String.IsNullOrEmpty(GridDateFormat) AndAlso TypeOf e.Value Is Date AndAlso String.IsNullOrEmpty(e.CellStyle.Format) Then
                e.Value = CDate(e.Value).ToString(GridDateFormat)
                e.FormattingApplied = True
            End If
        End Sub

        Protected Overrides Sub OnCellBeginEdit(ByVal e As DataGridViewCellCancelEventArgs)
            If Not CellEditColorBegin.IsEmpty Then Me(e.ColumnIndex, e.RowIndex).Style.BackColor = CellEditColorBegin
            MyBase.OnCellBeginEdit(e)
        End Sub

        Protected Overrides Sub OnCellEndEdit(ByVal e As DataGridViewCellEventArgs)
            If Not CellEditColorAfter.IsEmpty Then Me(e.ColumnIndex, e.RowIndex).Style.BackColor = CellEditColorAfter
            MyBase.OnCellEndEdit(e)
        End Sub

        ''' <summary>
        ''' No cell of a hidden column is current, as on Windows: when the current cell's column goes,
        ''' Mono leaves it on the column that comes to its place, and where that one is hidden (the
        ''' lists' id, once their columns are made again, which they then searched on) the row's
        ''' first shown cell becomes current.
        ''' </summary>
        Protected Overrides Sub OnColumnRemoved(ByVal e As DataGridViewColumnEventArgs)
            MyBase.OnColumnRemoved(e)
            If CurrentCell Is Nothing OrElse CurrentCell.ColumnIndex >= Columns.Count OrElse Columns(CurrentCell.ColumnIndex).Visible Then Exit Sub
            Dim colShown As DataGridViewColumn = Columns.Cast(Of DataGridViewColumn).FirstOrDefault(Function(col) col.Visible)
            If colShown Is Nothing Then
                SetCurrentCellAddressCore(-1, -1, True, False, False)
            Else
                SetCurrentCellAddressCore(colShown.Index, CurrentCell.RowIndex, True, False, False)
            End If
        End Sub

        ''' <summary>
        ''' Raises CellEnter for the current cell when the grid takes the focus, as Windows does (Mono
        ''' raises it only when the current cell changes): the lists take the record picked from it.
        ''' </summary>
        Protected Overrides Sub OnEnter(ByVal e As EventArgs)
            MyBase.OnEnter(e)
            If CurrentCell IsNot Nothing Then OnCellEnter(New DataGridViewCellEventArgs(CurrentCell.ColumnIndex, CurrentCell.RowIndex))
        End Sub
    End Class

    ''' <summary>
    ''' A cell of a date-picker column: shown in the column's format, edited with a DateTimePicker
    ''' that keeps the parts of the date the format does not show.
    ''' </summary>
    ''' <summary>The grid's columns; a name finds its column without regard to case.</summary>
    Public Class ColumnCollection
        Inherits DataGridViewColumnCollection

        Friend Sub New(ByVal grid As DataGridView)
            MyBase.New(grid)
        End Sub

        Default Public Overloads ReadOnly Property Item(ByVal columnName As String) As DataGridViewColumn
            Get
                For Each col As DataGridViewColumn In Me
                    If String.Equals(col.Name, columnName, StringComparison.OrdinalIgnoreCase) Then Return col
                Next
                Return Nothing
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The grid's row template: a row made from it gets its own copy of the template's cell style,
    ''' as on Windows (Mono's copy shares it, so colouring one row, a device that did not answer,
    ''' coloured them all).
    ''' </summary>
    Friend Class TemplateRow
        Inherits DataGridViewRow

        Public Overrides Function Clone() As Object
            Dim dgvRow As DataGridViewRow = CType(MyBase.Clone(), DataGridViewRow)
            If HasDefaultCellStyle AndAlso dgvRow.DefaultCellStyle Is DefaultCellStyle Then dgvRow.DefaultCellStyle = New DataGridViewCellStyle(DefaultCellStyle)
            Return dgvRow
        End Function
    End Class

    ''' <summary>
    ''' A check box cell as Windows has it, for the 0/1 numbers and "True"/"False" texts the forms'
    ''' tables hold (chk, applied) as for Booleans: Mono's cell reads only Boolean and CheckState
    ''' values, and a click neither makes the cell dirty nor commits as it does there. Here a click
    ''' sets the cell's value at once and in the bound row, then raises CurrentCellDirtyStateChanged,
    ''' and the value is what a commit of the cell hands back.
    ''' </summary>
    Friend Class NumberCheckBoxCell
        Inherits DataGridViewCheckBoxCell

        Private Shared Function IsChecked(ByVal value As Object) As Boolean
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return False
            If TypeOf value Is CheckState Then Return CType(value, CheckState) = CheckState.Checked
            If TypeOf value Is Boolean Then Return CBool(value)
            Dim blnText As Boolean
            If TypeOf value Is String AndAlso Boolean.TryParse(CStr(value), blnText) Then Return blnText
            Return IsNumeric(value) AndAlso CDbl(value) <> 0
        End Function

        Protected Overrides Sub Paint(ByVal graphics As Graphics, ByVal clipBounds As Rectangle, ByVal cellBounds As Rectangle, ByVal rowIndex As Integer, ByVal cellState As DataGridViewElementStates,
                                      ByVal value As Object, ByVal formattedValue As Object, ByVal errorText As String, ByVal cellStyle As DataGridViewCellStyle,
                                      ByVal advancedBorderStyle As DataGridViewAdvancedBorderStyle, ByVal paintParts As DataGridViewPaintParts)
            MyBase.Paint(graphics, clipBounds, cellBounds, rowIndex, cellState, value, formattedValue, errorText, cellStyle, advancedBorderStyle, paintParts And Not DataGridViewPaintParts.ContentForeground)
            If (paintParts And DataGridViewPaintParts.ContentForeground) <> 0 Then
                CheckBoxRenderer.DrawCheckBox(graphics, New Point(cellBounds.X + (cellBounds.Width - 13) \ 2, cellBounds.Y + (cellBounds.Height - 13) \ 2),
                                              If(IsChecked(value), VisualStyles.CheckBoxState.CheckedNormal, VisualStyles.CheckBoxState.UncheckedNormal))
            End If
        End Sub

        Protected Overrides Sub OnContentClick(ByVal e As DataGridViewCellEventArgs)
            If Me.ReadOnly OrElse DataGridView Is Nothing Then Return
            Dim blnChecked As Boolean = Not IsChecked(Value)
            If TypeOf Value Is Boolean OrElse ValueType Is GetType(Boolean) Then
                Value = blnChecked
            ElseIf TypeOf Value Is String AndAlso Not IsNumeric(Value) Then
                Value = blnChecked.ToString()
            Else
                Value = If(blnChecked, 1, 0)
            End If
            ' A click on the current cell begins the bound row's edit, which keeps the tick from the
            ' table (Select("chk=1")) until another row is entered: the tick ends it.
            Dim rowEdit As IEditableObject = TryCast(OwningRow.DataBoundItem, IEditableObject)
            If rowEdit IsNot Nothing Then rowEdit.EndEdit()
            Dim grid As CustomGridView = TryCast(DataGridView, CustomGridView)
            If grid IsNot Nothing Then grid.RaiseCurrentCellDirtyStateChanged()
        End Sub

        ''' <summary>A commit of the cell keeps the value the click set.</summary>
        Public Overrides Function GetEditingCellFormattedValue(ByVal context As DataGridViewDataErrorContexts) As Object
            If ThreeState Then Return If(IsChecked(Value), CheckState.Checked, CheckState.Unchecked)
            Return IsChecked(Value)
        End Function
    End Class

    ''' <summary>
    ''' A combo cell of a CreateCombo list read from a table, as Windows has it: it shows the display
    ''' member of the row whose value member it holds, and a name picked stores that row's value
    ''' member (Mono's cell shows and stores the text as it stands).
    ''' </summary>
    Friend Class ListComboBoxCell
        Inherits DataGridViewComboBoxCell

        ' The strTo field of the list's first row whose strFrom field reads as value does.
        Private Function Lookup(ByVal value As Object, ByVal strFrom As String, ByVal strTo As String) As Object
            Dim dtItems As DataTable = TryCast(DataSource, DataTable)
            If dtItems Is Nothing OrElse value Is Nothing Then Return Nothing
            For Each dr As DataRow In dtItems.Rows
                If dr(strFrom).ToString() = value.ToString() Then Return dr(strTo)
            Next
            Return Nothing
        End Function

        Protected Overrides Function GetFormattedValue(ByVal value As Object, ByVal rowIndex As Integer, ByRef cellStyle As DataGridViewCellStyle, ByVal valueTypeConverter As TypeConverter,
                                                       ByVal formattedValueTypeConverter As TypeConverter, ByVal context As DataGridViewDataErrorContexts) As Object
            Dim display As Object = Lookup(value, ValueMember, DisplayMember)
            If display IsNot Nothing Then Return display.ToString()
            Return MyBase.GetFormattedValue(value, rowIndex, cellStyle, valueTypeConverter, formattedValueTypeConverter, context)
        End Function

        Public Overrides Function ParseFormattedValue(ByVal formattedValue As Object, ByVal cellStyle As DataGridViewCellStyle, ByVal formattedValueTypeConverter As TypeConverter, ByVal valueTypeConverter As TypeConverter) As Object
            Dim value As Object = Lookup(formattedValue, DisplayMember, ValueMember)
            If value IsNot Nothing Then Return value
            Return MyBase.ParseFormattedValue(formattedValue, cellStyle, formattedValueTypeConverter, valueTypeConverter)
        End Function

        ''' <summary>The list opens on the name the cell shows (Mono's stays where it was, and the edit's end stores it).</summary>
        Public Overrides Sub InitializeEditingControl(ByVal rowIndex As Integer, ByVal initialFormattedValue As Object, ByVal style As DataGridViewCellStyle)
            MyBase.InitializeEditingControl(rowIndex, initialFormattedValue, style)
            Dim combo As ComboBox = CType(DataGridView.EditingControl, ComboBox)
            combo.SelectedIndex = combo.FindStringExact(CStr(initialFormattedValue))
        End Sub
    End Class

    Friend Class DatePickerCell
        Inherits DataGridViewCell

        Public Overrides ReadOnly Property EditType As Type
            Get
                Return GetType(DatePickerEditor)
            End Get
        End Property

        Public Overrides ReadOnly Property FormattedValueType As Type
            Get
                Return GetType(String)
            End Get
        End Property

        ''' <summary>Typing a digit starts editing, as in a text cell.</summary>
        Public Overrides Function KeyEntersEditMode(ByVal e As KeyEventArgs) As Boolean
            Return (e.KeyCode >= Keys.D0 AndAlso e.KeyCode <= Keys.D9) OrElse (e.KeyCode >= Keys.NumPad0 AndAlso e.KeyCode <= Keys.NumPad9)
        End Function

        Protected Overrides Sub Paint(ByVal graphics As Graphics, ByVal clipBounds As Rectangle, ByVal cellBounds As Rectangle, ByVal rowIndex As Integer, ByVal cellState As DataGridViewElementStates,
                                      ByVal value As Object, ByVal formattedValue As Object, ByVal errorText As String, ByVal cellStyle As DataGridViewCellStyle,
                                      ByVal advancedBorderStyle As DataGridViewAdvancedBorderStyle, ByVal paintParts As DataGridViewPaintParts)
            Dim blnSelected As Boolean = (cellState And DataGridViewElementStates.Selected) <> 0
            Using brBack As New SolidBrush(If(blnSelected, cellStyle.SelectionBackColor, cellStyle.BackColor))
                graphics.FillRectangle(brBack, cellBounds)
            End Using
            If Not IsInEditMode Then
                TextRenderer.DrawText(graphics, CStr(formattedValue), cellStyle.Font, cellBounds, If(blnSelected, cellStyle.SelectionForeColor, cellStyle.ForeColor),
                                      TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis Or TextFormatFlags.NoPrefix)
            End If
            PaintBorder(graphics, clipBounds, cellBounds, cellStyle, advancedBorderStyle)
        End Sub

        Public Overrides Sub InitializeEditingControl(ByVal rowIndex As Integer, ByVal initialFormattedValue As Object, ByVal style As DataGridViewCellStyle)
            MyBase.InitializeEditingControl(rowIndex, initialFormattedValue, style)
            Dim picker As DatePickerEditor = CType(DataGridView.EditingControl, DatePickerEditor)
            picker.Format = DateTimePickerFormat.Custom
            picker.CustomFormat = style.Format
            ' a format without day, month or year edits a time
            picker.ShowUpDown = style.Format IsNot Nothing AndAlso style.Format.IndexOfAny("dMy".ToCharArray) < 0
            Dim value As Object = GetValue(rowIndex)
            Dim dtValue As Date
            If TypeOf value Is Date Then
                picker.Value = CDate(value)
            ElseIf value IsNot Nothing AndAlso Date.TryParse(value.ToString, dtValue) Then
                picker.Value = dtValue
            Else
                picker.Value = Date.Now
            End If
            picker.EditingControlValueChanged = False
        End Sub

        ''' <summary>
        ''' Takes the editor away once the edit ends, as Mono's own cells do through its grid's
        ''' EditingControlInternal: left in place, it stayed over the cell, took the clicks and was
        ''' handed the keys typed into the grid, and what it showed was never saved.
        ''' </summary>
        Public Overrides Sub DetachEditingControl()
            MyBase.DetachEditingControl()
            Dim prop As Reflection.PropertyInfo = GetType(DataGridView).GetProperty("EditingControlInternal", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            If prop IsNot Nothing AndAlso DataGridView IsNot Nothing Then prop.SetValue(DataGridView, Nothing)
        End Sub

        ''' <summary>The editor hands over its whole value (ISO form); text fields get it in the column's format.</summary>
        Public Overrides Function ParseFormattedValue(ByVal formattedValue As Object, ByVal style As DataGridViewCellStyle, ByVal formattedValueTypeConverter As TypeConverter, ByVal valueTypeConverter As TypeConverter) As Object
            Dim dtValue As Date
            If Date.TryParseExact(CStr(formattedValue), "s", CultureInfo.InvariantCulture, DateTimeStyles.None, dtValue) Then
                If ValueType Is GetType(String) Then Return dtValue.ToString(style.Format)
                Return dtValue
            End If
            Return MyBase.ParseFormattedValue(formattedValue, style, formattedValueTypeConverter, valueTypeConverter)
        End Function
    End Class

    ''' <summary>The DateTimePicker that edits a DatePickerCell.</summary>
    Friend Class DatePickerEditor
        Inherits DateTimePicker
        Implements IDataGridViewEditingControl

        Public Property EditingControlDataGridView As DataGridView Implements IDataGridViewEditingControl.EditingControlDataGridView
        Public Property EditingControlRowIndex As Integer Implements IDataGridViewEditingControl.EditingControlRowIndex
        Public Property EditingControlValueChanged As Boolean Implements IDataGridViewEditingControl.EditingControlValueChanged

        Public Property EditingControlFormattedValue As Object Implements IDataGridViewEditingControl.EditingControlFormattedValue
            Get
                Return Value.ToString("s", CultureInfo.InvariantCulture)
            End Get
            Set(ByVal value As Object)
                Dim dtValue As Date
                If Date.TryParseExact(CStr(value), "s", CultureInfo.InvariantCulture, DateTimeStyles.None, dtValue) Then Me.Value = dtValue
            End Set
        End Property

        Public ReadOnly Property EditingPanelCursor As Cursor Implements IDataGridViewEditingControl.EditingPanelCursor
            Get
                Return Cursor
            End Get
        End Property

        Public ReadOnly Property RepositionEditingControlOnValueChange As Boolean Implements IDataGridViewEditingControl.RepositionEditingControlOnValueChange
            Get
                Return False
            End Get
        End Property

        Public Function GetEditingControlFormattedValue(ByVal context As DataGridViewDataErrorContexts) As Object Implements IDataGridViewEditingControl.GetEditingControlFormattedValue
            Return EditingControlFormattedValue
        End Function

        Public Sub ApplyCellStyleToEditingControl(ByVal style As DataGridViewCellStyle) Implements IDataGridViewEditingControl.ApplyCellStyleToEditingControl
            Font = style.Font
        End Sub

        Public Function EditingControlWantsInputKey(ByVal keyData As Keys, ByVal dataGridViewWantsInputKey As Boolean) As Boolean Implements IDataGridViewEditingControl.EditingControlWantsInputKey
            Select Case keyData And Keys.KeyCode
                Case Keys.Left, Keys.Up, Keys.Down, Keys.Right, Keys.Home, Keys.End, Keys.PageDown, Keys.PageUp
                    Return True
            End Select
            Return Not dataGridViewWantsInputKey
        End Function

        ''' <summary>
        ''' Takes the focus with the first part of the date selected, as on Windows: Mono's grid leaves
        ''' the focus to the editing control, and its picker changes only a selected part, which else
        ''' only a click on the picker selects.
        ''' </summary>
        Public Sub PrepareEditingControlForEdit(ByVal selectAll As Boolean) Implements IDataGridViewEditingControl.PrepareEditingControlForEdit
            Focus()
            OnKeyDown(New KeyEventArgs(Keys.Right))
        End Sub

        Protected Overrides Sub OnValueChanged(ByVal e As EventArgs)
            EditingControlValueChanged = True
            If EditingControlDataGridView IsNot Nothing Then EditingControlDataGridView.NotifyCurrentCellDirty(True)
            MyBase.OnValueChanged(e)
        End Sub
    End Class
End Namespace
