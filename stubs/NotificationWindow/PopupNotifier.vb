' Stand-in for the NotificationWindow component (PopupNotifier), which can't be had here: Popup
' shows a small window at the bottom right of the screen with a coloured header, the image, the
' title and the text the code sets, and an optional close button; it slides in and out (Scroll)
' or just appears, stays for Delay milliseconds, and a click on it raises Click. Only the members
' the program uses are here.
Imports System.ComponentModel

Public Class PopupNotifier
    Inherits Component

    Private frmPopup As PopupWindow

    Public Event Click As EventHandler

    Public Property TitleText As String
    Public Property ContentText As String
    Public Property Image As Image
    Public Property TitleFont As Font = New Font(Control.DefaultFont, FontStyle.Bold)
    Public Property ContentFont As Font = Control.DefaultFont
    Public Property HeaderColor As Color = SystemColors.ControlDark
    Public Property HeaderHeight As Integer = 9
    Public Property BodyColor As Color = SystemColors.Control
    Public Property ContentColor As Color = SystemColors.ControlText
    ''' <summary>The menu shown on a right click.</summary>
    Public Property OptionsMenu As ContextMenuStrip
    Public Property Size As Size = New Size(400, 100)
    Public Property ShowCloseButton As Boolean = True
    ''' <summary>How long the window stays, in milliseconds.</summary>
    Public Property Delay As Integer = 3000
    Public Property AnimationInterval As Integer = 10
    Public Property AnimationDuration As Integer = 1000
    Public Property TitlePadding As Padding
    Public Property ContentPadding As Padding
    Public Property ImagePadding As Padding
    ''' <summary>Slide in from and out to the bottom of the screen, rather than just appear.</summary>
    Public Property Scroll As Boolean = True

    Public Sub Popup()
        If frmPopup IsNot Nothing AndAlso Not frmPopup.IsDisposed Then frmPopup.Close()
        frmPopup = New PopupWindow(Me)
        frmPopup.Show()
    End Sub

    Friend Sub OnClick()
        RaiseEvent Click(Me, EventArgs.Empty)
    End Sub

    Private Class PopupWindow
        Inherits Form

        Private ReadOnly objNotifier As PopupNotifier
        Private ReadOnly tmrAnimation As New Timer
        Private ReadOnly dtStart As DateTime = DateTime.Now

        Public Sub New(ByVal notifier As PopupNotifier)
            objNotifier = notifier
            FormBorderStyle = FormBorderStyle.None
            ShowInTaskbar = False
            TopMost = True
            StartPosition = FormStartPosition.Manual
            ClientSize = notifier.Size
            BackColor = notifier.BodyColor
            DoubleBuffered = True
            Place(If(notifier.Scroll, 0, 1))
            tmrAnimation.Interval = Math.Max(1, notifier.AnimationInterval)
            AddHandler tmrAnimation.Tick, AddressOf Animate
            tmrAnimation.Start()
        End Sub

        ''' <summary>Shows the given part (0 to 1) of the window above the bottom of the screen.</summary>
        Private Sub Place(ByVal dblShown As Double)
            Dim rectArea As Rectangle = Screen.PrimaryScreen.WorkingArea
            Location = New Point(rectArea.Right - Width - 10, rectArea.Bottom - CInt(Height * dblShown))
        End Sub

        Private Sub Animate(ByVal sender As Object, ByVal e As EventArgs)
            Dim dblElapsed As Double = (DateTime.Now - dtStart).TotalMilliseconds
            Dim dblSlide As Double = If(objNotifier.Scroll, Math.Max(1, objNotifier.AnimationDuration), 0)
            If dblElapsed >= 2 * dblSlide + objNotifier.Delay Then
                Close()
            ElseIf dblSlide > 0 Then
                Place(Math.Min(1, Math.Min(dblElapsed, 2 * dblSlide + objNotifier.Delay - dblElapsed) / dblSlide))
            End If
        End Sub

        Private ReadOnly Property CloseBox As Rectangle
            Get
                Return New Rectangle(ClientSize.Width - 18, objNotifier.HeaderHeight + 2, 16, 16)
            End Get
        End Property

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            Using br As New SolidBrush(objNotifier.HeaderColor)
                g.FillRectangle(br, 0, 0, ClientSize.Width, objNotifier.HeaderHeight)
            End Using
            Dim intLeft As Integer = 0
            If objNotifier.Image IsNot Nothing Then
                Dim pad As Padding = objNotifier.ImagePadding
                g.DrawImage(objNotifier.Image, pad.Left, objNotifier.HeaderHeight + pad.Top)
                intLeft = pad.Left + objNotifier.Image.Width + pad.Right
            End If
            Dim intRight As Integer = ClientSize.Width - If(objNotifier.ShowCloseButton, CloseBox.Width + 4, 0)
            Dim padTitle As Padding = objNotifier.TitlePadding
            Dim intTop As Integer = objNotifier.HeaderHeight + padTitle.Top
            Using br As New SolidBrush(objNotifier.ContentColor)
                Dim szTitle As SizeF = g.MeasureString(If(objNotifier.TitleText, ""), objNotifier.TitleFont, Math.Max(1, intRight - intLeft - padTitle.Horizontal))
                g.DrawString(If(objNotifier.TitleText, ""), objNotifier.TitleFont, br, New RectangleF(intLeft + padTitle.Left, intTop, intRight - intLeft - padTitle.Horizontal, szTitle.Height))
                intTop += CInt(szTitle.Height) + padTitle.Bottom
                Dim padContent As Padding = objNotifier.ContentPadding
                g.DrawString(If(objNotifier.ContentText, ""), objNotifier.ContentFont, br, New RectangleF(intLeft + padContent.Left, intTop + padContent.Top, intRight - intLeft - padContent.Horizontal, ClientSize.Height - intTop - padContent.Vertical))
            End Using
            If objNotifier.ShowCloseButton Then
                Using pen As New Pen(objNotifier.ContentColor, 2)
                    Dim r As Rectangle = CloseBox
                    g.DrawLine(pen, r.Left + 4, r.Top + 4, r.Right - 4, r.Bottom - 4)
                    g.DrawLine(pen, r.Right - 4, r.Top + 4, r.Left + 4, r.Bottom - 4)
                End Using
            End If
        End Sub

        Protected Overrides Sub OnMouseClick(ByVal e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            If e.Button = MouseButtons.Right Then
                If objNotifier.OptionsMenu IsNot Nothing Then objNotifier.OptionsMenu.Show(Me, e.Location)
            ElseIf objNotifier.ShowCloseButton AndAlso CloseBox.Contains(e.Location) Then
                Close()
            Else
                objNotifier.OnClick()
            End If
        End Sub

        Protected Overrides Sub OnFormClosed(ByVal e As FormClosedEventArgs)
            tmrAnimation.Dispose()
            MyBase.OnFormClosed(e)
        End Sub
    End Class
End Class
