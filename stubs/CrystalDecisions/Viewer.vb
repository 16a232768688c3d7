' Stand-in for Crystal Reports' CrystalDecisions.Windows.Forms.CrystalReportViewer: shows the
' report given as ReportSource as its title, its parameter values and one grid per table of its
' data (a "page" each), and prints or exports the same as plain text. Only the members the program
' uses are here.
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Namespace Windows.Forms

    Public Class CrystalReportViewer
        Inherits UserControl

        Private ReadOnly lblTitle As New Label
        Private ReadOnly lblParameters As New Label
        Private ReadOnly tabTables As New TabControl
        Private objReportSource As Object
        Private sngZoom As Single = 1

        Public Sub New()
            lblTitle.Dock = DockStyle.Top
            lblTitle.Height = 30
            lblTitle.TextAlign = ContentAlignment.MiddleCenter
            lblTitle.Font = New System.Drawing.Font(Font.FontFamily, 12, FontStyle.Bold)
            lblParameters.Dock = DockStyle.Top
            lblParameters.Height = 22
            lblParameters.TextAlign = ContentAlignment.MiddleCenter
            tabTables.Dock = DockStyle.Fill
            Controls.Add(tabTables)
            Controls.Add(lblParameters)
            Controls.Add(lblTitle)
        End Sub

        ' Settings of the Crystal viewer's own toolbar, group tree, drill-down and record selection,
        ' which this plain viewer does not have; they are kept as set.
        Public Property ActiveViewIndex As Integer
        Public Property DisplayGroupTree As Boolean
        Public Property DisplayToolbar As Boolean
        Public Property EnableDrillDown As Boolean
        Public Property SelectionFormula As String
        Public Property ViewTimeSelectionFormula As String

        Public Property ReportSource As Object
            Get
                Return objReportSource
            End Get
            Set(ByVal value As Object)
                objReportSource = value
                ShowReport()
            End Set
        End Property

        Private ReadOnly Property Report As ReportDocument
            Get
                Return TryCast(objReportSource, ReportDocument)
            End Get
        End Property

        Private Sub ShowReport()
            tabTables.TabPages.Clear()
            Dim rd As ReportDocument = Report
            lblTitle.Text = If(rd Is Nothing, "", rd.Title)
            lblParameters.Text = If(rd Is Nothing, "", String.Join("   |   ", rd.ParameterValues.FindAll(Function(s) s <> "").ToArray()))
            If rd Is Nothing Then Return
            For Each kv In rd.AllTables()
                Dim dgv As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False,
                    .BackgroundColor = Color.White, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.DisplayedCells, .DataSource = kv.Value}
                ZoomGrid(dgv)
                ' A picture column whose bytes are not an image shows empty instead of raising.
                AddHandler dgv.DataError, Sub(s As Object, e As DataGridViewDataErrorEventArgs) e.ThrowException = False
                Dim tp As New TabPage(kv.Key)
                tp.Controls.Add(dgv)
                tabTables.TabPages.Add(tp)
            Next
        End Sub

        Private Iterator Function Grids() As IEnumerable(Of DataGridView)
            For Each tp As TabPage In tabTables.TabPages
                Yield DirectCast(tp.Controls(0), DataGridView)
            Next
        End Function

        Public Sub ShowFirstPage()
            ShowPage(0)
        End Sub

        Public Sub ShowPreviousPage()
            ShowPage(tabTables.SelectedIndex - 1)
        End Sub

        Public Sub ShowNextPage()
            ShowPage(tabTables.SelectedIndex + 1)
        End Sub

        Public Sub ShowLastPage()
            ShowPage(tabTables.TabCount - 1)
        End Sub

        Private Sub ShowPage(ByVal intPage As Integer)
            If intPage >= 0 AndAlso intPage < tabTables.TabCount Then tabTables.SelectedIndex = intPage
        End Sub

        ''' <summary>Zoom in percent of the normal size.</summary>
        Public Sub Zoom(ByVal zoomLevel As Integer)
            sngZoom = Math.Max(10, zoomLevel) / 100.0F
            For Each dgv In Grids()
                ZoomGrid(dgv)
            Next
        End Sub

        Private Sub ZoomGrid(ByVal dgv As DataGridView)
            dgv.Font = New System.Drawing.Font(Font.FontFamily, Font.Size * sngZoom)
            dgv.DefaultCellStyle.Font = dgv.Font
            dgv.ColumnHeadersDefaultCellStyle.Font = dgv.Font
            dgv.RowTemplate.Height = dgv.Font.Height + 6
            For Each row As DataGridViewRow In dgv.Rows
                row.Height = dgv.RowTemplate.Height
            Next
        End Sub

        ''' <summary>
        ''' Selects the next cell, after the current one and on through the following pages, whose
        ''' text holds strText (ignoring case).
        ''' </summary>
        Public Function SearchForText(ByVal strText As String) As Boolean
            Dim lstGrids As List(Of DataGridView) = Grids().ToList()
            If lstGrids.Count > 0 Then
                Dim intPage As Integer = Math.Max(0, tabTables.SelectedIndex)
                Dim cur As DataGridViewCell = lstGrids(intPage).CurrentCell
                Dim intStart As Integer = If(cur Is Nothing, 0, cur.RowIndex * lstGrids(intPage).ColumnCount + cur.ColumnIndex + 1)
                For p As Integer = intPage To lstGrids.Count - 1
                    Dim dgv As DataGridView = lstGrids(p)
                    For i As Integer = If(p = intPage, intStart, 0) To dgv.RowCount * dgv.ColumnCount - 1
                        Dim cell As DataGridViewCell = dgv.Rows(i \ dgv.ColumnCount).Cells(i Mod dgv.ColumnCount)
                        If ReportDocument.CellText(cell.Value).IndexOf(strText, StringComparison.CurrentCultureIgnoreCase) >= 0 Then
                            tabTables.SelectedIndex = p
                            dgv.CurrentCell = cell
                            Return True
                        End If
                    Next
                Next
            End If
            MessageBox.Show("The search text was not found: " & strText, "Search", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End Function

        ''' <summary>Prints the report's text, landscape, after the print dialog.</summary>
        Public Sub PrintReport()
            If Report Is Nothing Then Return
            Dim lstLines As List(Of String) = Report.TextLines(True)
            Dim intLine As Integer = 0
            Using doc As New PrintDocument, dlg As New PrintDialog, fnt As New System.Drawing.Font("Courier New", 7)
                doc.DocumentName = Report.Title
                doc.DefaultPageSettings.Landscape = True
                AddHandler doc.PrintPage, Sub(s As Object, e As PrintPageEventArgs)
                                              Dim y As Single = e.MarginBounds.Top
                                              Do While intLine < lstLines.Count AndAlso y + fnt.GetHeight(e.Graphics) <= e.MarginBounds.Bottom
                                                  e.Graphics.DrawString(lstLines(intLine), fnt, Brushes.Black, e.MarginBounds.Left, y)
                                                  y += fnt.GetHeight(e.Graphics)
                                                  intLine += 1
                                              Loop
                                              e.HasMorePages = intLine < lstLines.Count
                                          End Sub
                dlg.Document = doc
                If dlg.ShowDialog(Me) = DialogResult.OK Then doc.Print()
            End Using
        End Sub

        ''' <summary>Asks for a file and a format, then exports the report there.</summary>
        Public Sub ExportReport()
            If Report Is Nothing Then Return
            Using dlg As New SaveFileDialog
                dlg.Title = "Export Report"
                dlg.Filter = "Adobe Acrobat (*.pdf)|*.pdf|Microsoft Excel (*.xls)|*.xls|Microsoft Word (*.rtf)|*.rtf"
                If dlg.ShowDialog(Me) <> DialogResult.OK Then Return
                Dim arrFormats() As ExportFormatType = {ExportFormatType.PortableDocFormat, ExportFormatType.Excel, ExportFormatType.WordForWindows}
                Report.ExportOptions.ExportFormatType = arrFormats(dlg.FilterIndex - 1)
                Report.ExportOptions.ExportDestinationType = ExportDestinationType.DiskFile
                Report.ExportOptions.DestinationOptions = New DiskFileDestinationOptions With {.DiskFileName = dlg.FileName}
                Report.Export()
            End Using
        End Sub

    End Class

End Namespace
