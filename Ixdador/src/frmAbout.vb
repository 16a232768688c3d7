' Shows the days left until a validity date, plus the serial number and version held in outside
' variables, and lets the user drag the window by its header. Each paint rebuilds the window's
' region: rounded corners when cirOrec is 0, otherwise an ellipse sized from intval and intval2.
' Either shape falls back to a default size on the first paint and keeps it.
Imports System.Drawing.Drawing2D

Public Class frmAbout
    Public Declare Auto Function SendMessage Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Public Declare Function ReleaseCapture Lib "user32.dll" () As Boolean
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2


    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Both ends are reduced to dates, so the time of day has no effect. For example, today
            ' the 10th and validity the 15th gives 5, and the count goes negative once the date
            ' has passed.
            intDaysLeft = DateDiff(DateInterval.Day, System.DateTime.Now.Date, dtValidity.Date)

            lblDaysLeft.Text = intDaysLeft.ToString & " Days Remaining"
            lbl_SerialNo.Text = strProdSerial
            lbl_SerialNo.Refresh()
            lbl_Version.Text = strVersion
            lbl_Version.Refresh()

        Catch ex As Exception
            ' Any failure here is reported in a message box and the form still opens.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Dispose()
        Me.Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start("www.fabrikam.example")
    End Sub

    Private Sub btn_close_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_close.Click
        Me.Close()
    End Sub

    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim ctrl As Control = DirectCast(sender, Control)

        If ctrl.Name = Me.Name Then
            ' Only the form itself gets a border, and subtracting 1 keeps the right and bottom
            ' edges inside the drawable area.
            e.Graphics.DrawRectangle(New Pen(Color.Blue), New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        End If

        GC.Collect()
    End Sub

    Private Sub Invalidate(sender As Object, e As EventArgs)
        Invalidate(sender, e)
    End Sub

    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown, lbl_Header.MouseDown, rectHeder.MouseDown
        ReleaseCapture()
        ' Releasing capture first lets this caption-hit message start the system's own move loop,
        ' so the header controls drag the form.
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    Private Sub frmAbout_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim graphicpath As New Drawing2D.GraphicsPath
        If cirOrec = 0 Then
            If intval = 0 Then
                intval = 35

            End If
            Dim borderradius As Integer = intval
            If borderradius Mod 10 <> 0 Then 'round the radius down to a multiple of 10.
                ' For example, 35 becomes 30.
                borderradius -= borderradius Mod 10
            End If
            Dim Pie_Bottom_Left As New Rectangle(0, Me.Height - borderradius, borderradius, borderradius)
            Dim Pie_Bottom_Right As New Rectangle(Me.Width - borderradius + 1, Me.Height - borderradius, borderradius, borderradius)
            graphicpath.AddArc(0, 0, borderradius, borderradius, 180, 90) 'Top Left corner
            graphicpath.AddArc(Me.Width - borderradius + 1, 0, borderradius, borderradius, 270, 90) 'Top Right corner
            ' This fills the band between the corner arcs. With radius 30 and height 300 it starts
            ' at 15 and is 270 high.
            graphicpath.AddRectangle(New Rectangle(0, borderradius / 2, Me.Width, Me.Height - borderradius))
            graphicpath.AddArc(Pie_Bottom_Left, -270, 90) 'Bottom Left corner
            graphicpath.AddArc(Pie_Bottom_Right, 360, 90) 'Bottom right corner
            Me.BackColor = Color.Black
        Else
            If intval = 0 Then
                ' Storing the size means later paints keep this ellipse even if the form is
                ' resized.
                intval = Me.Width
            End If
            If intval2 = 0 Then
                intval2 = Me.Height
            End If
            graphicpath.AddEllipse(New Rectangle(0, 0, intval, intval2))
            Me.BackColor = Color.IndianRed
        End If

        ' The previous region is held so it can be disposed once the new one is assigned.
        Dim oldRegion As Region = Me.Region
        Me.Region = New Region(graphicpath)
        If oldRegion IsNot Nothing Then oldRegion.Dispose()
        graphicpath.Dispose()
    End Sub
End Class
