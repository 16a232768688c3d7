' Stand-in for Microsoft.VisualBasic.PowerPacks (the Visual Basic Power Packs shapes, not to be
' had here): a ShapeContainer control draws the lines and rectangles added to it, with the colours,
' widths, rounded corners and fills the designers set, and passes clicks on a shape to that shape.
' Only the members the program uses are here.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Public Enum BackStyle
    Transparent
    Opaque
End Enum

Public Enum FillStyle
    Transparent
    Solid
End Enum

Public Enum FillGradientStyle
    None
    Horizontal
End Enum

''' <summary>A shape drawn by the ShapeContainer it is added to.</summary>
Public MustInherit Class Shape
    Inherits Component

    Private blnVisible As Boolean = True
    Friend objContainer As ShapeContainer

    Public Event Click As EventHandler
    Public Event MouseDown As MouseEventHandler

    Public Property Name As String
    Public Property BorderColor As Color = SystemColors.WindowText
    Public Property BorderWidth As Integer = 1
    ''' <summary>The colour of the focus mark, which this stand-in does not draw.</summary>
    Public Property SelectionColor As Color

    Public Property Visible As Boolean
        Get
            Return blnVisible
        End Get
        Set(ByVal value As Boolean)
            blnVisible = value
            If objContainer IsNot Nothing Then objContainer.Invalidate()
        End Set
    End Property

    Friend MustOverride Sub Draw(ByVal g As Graphics)
    Friend MustOverride Function HitTest(ByVal pt As Point) As Boolean

    Friend Sub OnClick(ByVal e As EventArgs)
        RaiseEvent Click(Me, e)
    End Sub

    Friend Sub OnMouseDown(ByVal e As MouseEventArgs)
        RaiseEvent MouseDown(Me, e)
    End Sub
End Class

Public Class LineShape
    Inherits Shape

    Public Property X1 As Integer
    Public Property Y1 As Integer
    Public Property X2 As Integer
    Public Property Y2 As Integer

    Friend Overrides Sub Draw(ByVal g As Graphics)
        Using pen As New Pen(BorderColor, BorderWidth)
            g.DrawLine(pen, X1, Y1, X2, Y2)
        End Using
    End Sub

    ''' <summary>Within a few pixels of the line.</summary>
    Friend Overrides Function HitTest(ByVal pt As Point) As Boolean
        Dim dx As Double = X2 - X1, dy As Double = Y2 - Y1
        Dim t As Double = If(dx = 0 AndAlso dy = 0, 0, Math.Max(0, Math.Min(1, ((pt.X - X1) * dx + (pt.Y - Y1) * dy) / (dx * dx + dy * dy))))
        Dim ex As Double = X1 + t * dx - pt.X, ey As Double = Y1 + t * dy - pt.Y
        Return Math.Sqrt(ex * ex + ey * ey) <= Math.Max(3, BorderWidth)
    End Function
End Class

Public Class RectangleShape
    Inherits Shape

    Public Property Location As Point
    Public Property Size As Size
    Public Property BackColor As Color = SystemColors.Control
    Public Property BackStyle As BackStyle
    Public Property CornerRadius As Integer
    Public Property FillColor As Color = Color.Black
    Public Property FillGradientColor As Color = Color.White
    Public Property FillGradientStyle As FillGradientStyle
    Public Property FillStyle As FillStyle

    Private ReadOnly Property Bounds As Rectangle
        Get
            Return New Rectangle(Location, New Size(Math.Max(1, Size.Width - 1), Math.Max(1, Size.Height - 1)))
        End Get
    End Property

    Friend Overrides Sub Draw(ByVal g As Graphics)
        Dim rect As Rectangle = Bounds
        Using path As New GraphicsPath
            Dim d As Integer = Math.Min(2 * CornerRadius, Math.Min(rect.Width, rect.Height))
            If d > 0 Then
                path.AddArc(rect.X, rect.Y, d, d, 180, 90)
                path.AddArc(rect.Right - d, rect.Y, d, d, 270, 90)
                path.AddArc(rect.Right - d, rect.Bottom - d, d, d, 0, 90)
                path.AddArc(rect.X, rect.Bottom - d, d, d, 90, 90)
                path.CloseFigure()
            Else
                path.AddRectangle(rect)
            End If
            If BackStyle = BackStyle.Opaque Then
                Using br As New SolidBrush(BackColor)
                    g.FillPath(br, path)
                End Using
            End If
            If FillStyle = FillStyle.Solid Then
                Using br As Brush = If(FillGradientStyle = FillGradientStyle.Horizontal, DirectCast(New LinearGradientBrush(rect, FillColor, FillGradientColor, LinearGradientMode.Horizontal), Brush), New SolidBrush(FillColor))
                    g.FillPath(br, path)
                End Using
            End If
            Using pen As New Pen(BorderColor, BorderWidth)
                g.DrawPath(pen, path)
            End Using
        End Using
    End Sub

    Friend Overrides Function HitTest(ByVal pt As Point) As Boolean
        Return New Rectangle(Location, Size).Contains(pt)
    End Function
End Class

''' <summary>The control the shapes are drawn on; clicks land on the topmost shape under the mouse.</summary>
Public Class ShapeContainer
    Inherits UserControl

    Private ReadOnly objShapes As New ShapeCollection(Me)

    Public Sub New()
        SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        BackColor = Color.Transparent
    End Sub

    Public ReadOnly Property Shapes As ShapeCollection
        Get
            Return objShapes
        End Get
    End Property

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
        For Each objShape In objShapes.lstShapes
            If objShape.Visible Then objShape.Draw(e.Graphics)
        Next
    End Sub

    Private Function ShapeAt(ByVal pt As Point) As Shape
        Return objShapes.lstShapes.FindLast(Function(s) s.Visible AndAlso s.HitTest(pt))
    End Function

    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        Dim objShape As Shape = ShapeAt(e.Location)
        If objShape IsNot Nothing Then objShape.OnMouseDown(e)
    End Sub

    Protected Overrides Sub OnMouseClick(ByVal e As MouseEventArgs)
        MyBase.OnMouseClick(e)
        Dim objShape As Shape = ShapeAt(e.Location)
        If objShape IsNot Nothing Then objShape.OnClick(e)
    End Sub
End Class

Public Class ShapeCollection
    Private ReadOnly objContainer As ShapeContainer
    Friend ReadOnly lstShapes As New List(Of Shape)

    Friend Sub New(ByVal container As ShapeContainer)
        objContainer = container
    End Sub

    Public Sub AddRange(ByVal shapes() As Shape)
        For Each objShape In shapes
            objShape.objContainer = objContainer
            lstShapes.Add(objShape)
        Next
        objContainer.Invalidate()
    End Sub
End Class
