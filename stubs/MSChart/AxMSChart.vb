' Stand-in for the MS Chart ActiveX control (AxMSChart20Lib.AxMSChart over MSChart20Lib), which
' can't be had here: the code fills a grid of values (RowCount x ColumnCount, addressed through
' Row, Column and Data, with row and column labels) and the control draws it as a bar chart (one
' bar per column in each row, with a legend of the column labels) or as a pie of the first column.
' Only the members the program uses are here.
Imports System.ComponentModel
Imports System.Globalization
Imports MSChart20Lib

Namespace Global.MSChart20Lib

    Public Enum VtChChartType
        VtChChartType2dBar
        VtChChartType3dBar
        VtChChartType2dPie
    End Enum

    Public Enum VtChSeriesType
        VtChSeriesType2dBar
    End Enum

    Public Enum VtChLabelLocationType
        VtChLabelLocationTypeNone
        VtChLabelLocationTypeInside
    End Enum

    ''' <summary>The plot area: one series per data column.</summary>
    Public Class Plot
        Friend ReadOnly dicSeries As New Dictionary(Of Integer, Series)

        Public ReadOnly Property SeriesCollection(ByVal Index As Integer) As Series
            Get
                If Not dicSeries.ContainsKey(Index) Then dicSeries(Index) = New Series
                Return dicSeries(Index)
            End Get
        End Property
    End Class

    Public Class Series
        Friend ReadOnly objAllPoints As New DataPoint

        ''' <summary>The points of the series; -1 stands for all of them, the only use here.</summary>
        Public ReadOnly Property DataPoints(ByVal Index As Integer) As DataPoint
            Get
                Return objAllPoints
            End Get
        End Property
    End Class

    Public Class DataPoint
        Public ReadOnly Property Marker As New Marker
        Public ReadOnly Property DataPointLabel As New DataPointLabel
    End Class

    Public Class Marker
        ''' <summary>Point markers belong to line charts; bars and pies have none.</summary>
        Public Property Visible As Boolean
    End Class

    Public Class DataPointLabel
        ''' <summary>Inside: each bar shows its value inside it.</summary>
        Public Property LocationType As VtChLabelLocationType
    End Class

End Namespace

Namespace Global.AxMSChart20Lib

    Public Class AxMSChart
        Inherits Control
        Implements ISupportInitialize

        Private dblData(,) As Double = New Double(0, 0) {}
        Private arrRowLabels() As String = {}
        Private arrColumnLabels() As String = {}
        Private intRow As Integer = 1, intColumn As Integer = 1
        Private ReadOnly objPlot As New Plot
        Private Shared ReadOnly arrColours() As Color = {Color.SteelBlue, Color.IndianRed, Color.SeaGreen, Color.Goldenrod, Color.MediumPurple, Color.Teal, Color.Chocolate, Color.SlateGray}

        Public Sub New()
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.AllPaintingInWmPaint, True)
            BackColor = Color.White
        End Sub

        ''' <summary>The ActiveX state a designer stores; the stand-in has none to restore.</summary>
        Public Property OcxState As AxHost.State
        ''' <summary>A data source the chart could be bound to; the program fills the grid instead.</summary>
        Public Property DataSource As Object
        Public Property chartType As VtChChartType
        Public Property SeriesType As VtChSeriesType
        Public Property ShowLegend As Boolean

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public ReadOnly Property Plot As Plot
            Get
                Return objPlot
            End Get
        End Property

        ''' <summary>Setting True redraws the chart.</summary>
        Public Property Repaint As Boolean
            Get
                Return True
            End Get
            Set(ByVal value As Boolean)
                If value Then Invalidate()
            End Set
        End Property

        Private Sub SetSize(ByVal intRows As Integer, ByVal intColumns As Integer)
            Dim dblNew(intRows - 1, intColumns - 1) As Double
            For r As Integer = 0 To Math.Min(intRows, dblData.GetLength(0)) - 1
                For c As Integer = 0 To Math.Min(intColumns, dblData.GetLength(1)) - 1
                    dblNew(r, c) = dblData(r, c)
                Next
            Next
            dblData = dblNew
            ReDim Preserve arrRowLabels(intRows - 1)
            ReDim Preserve arrColumnLabels(intColumns - 1)
            intRow = Math.Min(intRow, intRows)
            intColumn = Math.Min(intColumn, intColumns)
            Invalidate()
        End Sub

        Public Property RowCount As Integer
            Get
                Return dblData.GetLength(0)
            End Get
            Set(ByVal value As Integer)
                SetSize(Math.Max(1, value), ColumnCount)
            End Set
        End Property

        Public Property ColumnCount As Integer
            Get
                Return dblData.GetLength(1)
            End Get
            Set(ByVal value As Integer)
                SetSize(RowCount, Math.Max(1, value))
            End Set
        End Property

        ''' <summary>The current row, from 1 to RowCount.</summary>
        Public Property Row As Integer
            Get
                Return intRow
            End Get
            Set(ByVal value As Integer)
                If value < 1 OrElse value > RowCount Then Throw New ArgumentOutOfRangeException("Row", value, "Row must be from 1 to RowCount (" & RowCount & ").")
                intRow = value
            End Set
        End Property

        ''' <summary>The current column, from 1 to ColumnCount.</summary>
        Public Property Column As Integer
            Get
                Return intColumn
            End Get
            Set(ByVal value As Integer)
                If value < 1 OrElse value > ColumnCount Then Throw New ArgumentOutOfRangeException("Column", value, "Column must be from 1 to ColumnCount (" & ColumnCount & ").")
                intColumn = value
            End Set
        End Property

        Public Property RowLabel As String
            Get
                Return arrRowLabels(intRow - 1)
            End Get
            Set(ByVal value As String)
                arrRowLabels(intRow - 1) = value
                Invalidate()
            End Set
        End Property

        Public Property ColumnLabel As String
            Get
                Return arrColumnLabels(intColumn - 1)
            End Get
            Set(ByVal value As String)
                arrColumnLabels(intColumn - 1) = value
                Invalidate()
            End Set
        End Property

        ''' <summary>The value at the current row and column, as text.</summary>
        Public Property Data As String
            Get
                Return dblData(intRow - 1, intColumn - 1).ToString(CultureInfo.CurrentCulture)
            End Get
            Set(ByVal value As String)
                Dim dbl As Double
                Double.TryParse(value, NumberStyles.Float, CultureInfo.CurrentCulture, dbl)
                dblData(intRow - 1, intColumn - 1) = dbl
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            Dim rectPlot As New Rectangle(40, 10, Math.Max(10, Width - 50), Math.Max(10, Height - 40))
            If ShowLegend Then
                Dim intLegend As Integer = 20 + CInt(arrColumnLabels.Max(Function(s) g.MeasureString(If(s, ""), Font).Width))
                rectPlot.Width = Math.Max(10, rectPlot.Width - intLegend)
                For c As Integer = 0 To ColumnCount - 1
                    Using br As New SolidBrush(arrColours(c Mod arrColours.Length))
                        g.FillRectangle(br, rectPlot.Right + 10, rectPlot.Top + c * 18, 10, 10)
                    End Using
                    g.DrawString(arrColumnLabels(c), Font, Brushes.Black, rectPlot.Right + 24, rectPlot.Top + c * 18 - 2)
                Next
            End If
            If chartType = VtChChartType.VtChChartType2dPie Then
                DrawPie(g, rectPlot)
            Else
                DrawBars(g, rectPlot)
            End If
        End Sub

        Private Sub DrawPie(ByVal g As Graphics, ByVal rectPlot As Rectangle)
            Dim dblTotal As Double = Enumerable.Range(0, RowCount).Sum(Function(r) Math.Max(0, dblData(r, 0)))
            If dblTotal <= 0 Then Return
            Dim intSide As Integer = Math.Min(rectPlot.Width, rectPlot.Height)
            Dim rectPie As New Rectangle(rectPlot.X, rectPlot.Y, intSide, intSide)
            Dim sngStart As Single = -90
            For r As Integer = 0 To RowCount - 1
                Dim sngSweep As Single = CSng(360 * Math.Max(0, dblData(r, 0)) / dblTotal)
                Using br As New SolidBrush(arrColours(r Mod arrColours.Length))
                    g.FillPie(br, rectPie, sngStart, sngSweep)
                End Using
                Dim dblMid As Double = (sngStart + sngSweep / 2) * Math.PI / 180
                g.DrawString(arrRowLabels(r), Font, Brushes.Black, CSng(rectPie.X + intSide / 2 + Math.Cos(dblMid) * intSide / 3), CSng(rectPie.Y + intSide / 2 + Math.Sin(dblMid) * intSide / 3))
                sngStart += sngSweep
            Next
        End Sub

        Private Sub DrawBars(ByVal g As Graphics, ByVal rectPlot As Rectangle)
            Dim dblMax As Double = 0
            For Each dbl In dblData
                dblMax = Math.Max(dblMax, dbl)
            Next
            If dblMax <= 0 Then dblMax = 1
            ' Axes, with the scale at the left.
            g.DrawLine(Pens.Black, rectPlot.Left, rectPlot.Top, rectPlot.Left, rectPlot.Bottom)
            g.DrawLine(Pens.Black, rectPlot.Left, rectPlot.Bottom, rectPlot.Right, rectPlot.Bottom)
            For i As Integer = 0 To 4
                Dim y As Single = CSng(rectPlot.Bottom - i * rectPlot.Height / 4)
                g.DrawLine(Pens.Gainsboro, rectPlot.Left + 1, y, rectPlot.Right, y)
                g.DrawString((dblMax * i / 4).ToString("0.##"), Font, Brushes.Black, 2, y - 7)
            Next
            Dim sngGroup As Single = CSng(rectPlot.Width / RowCount)
            Dim sngBar As Single = sngGroup * 0.8F / ColumnCount
            Dim sngDepth As Single = If(chartType = VtChChartType.VtChChartType3dBar, Math.Min(6, sngBar / 3), 0)
            For r As Integer = 0 To RowCount - 1
                For c As Integer = 0 To ColumnCount - 1
                    Dim sngHeight As Single = CSng(Math.Max(0, dblData(r, c)) / dblMax * rectPlot.Height)
                    Dim rectBar As New RectangleF(rectPlot.Left + r * sngGroup + sngGroup * 0.1F + c * sngBar, rectPlot.Bottom - sngHeight, sngBar, sngHeight)
                    Dim clr As Color = arrColours(c Mod arrColours.Length)
                    If sngDepth > 0 Then
                        Using br As New SolidBrush(ControlPaint.Dark(clr))
                            g.FillRectangle(br, rectBar.X + sngDepth, rectBar.Y - sngDepth, rectBar.Width, rectBar.Height)
                        End Using
                    End If
                    Using br As New SolidBrush(clr)
                        g.FillRectangle(br, rectBar)
                    End Using
                    If objPlot.dicSeries.ContainsKey(c + 1) AndAlso objPlot.dicSeries(c + 1).objAllPoints.DataPointLabel.LocationType = VtChLabelLocationType.VtChLabelLocationTypeInside AndAlso sngHeight > Font.Height Then
                        g.DrawString(dblData(r, c).ToString("0.##"), Font, Brushes.White, rectBar.X + 1, rectBar.Y + 1)
                    End If
                Next
                g.DrawString(arrRowLabels(r), Font, Brushes.Black, rectPlot.Left + r * sngGroup + 2, rectPlot.Bottom + 3)
            Next
        End Sub

    End Class

End Namespace
