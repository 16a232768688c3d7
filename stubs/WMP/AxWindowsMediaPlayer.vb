' Stand-in for the Windows Media Player ActiveX control (AxWMPLib.AxWindowsMediaPlayer): no media
' player can be had here, so the control shows the file it was given (URL): its name, its folder
' and size, or that it is missing. Only the members the program uses are here.
Imports System.ComponentModel

Public Class AxWindowsMediaPlayer
    Inherits Control
    Implements ISupportInitialize

    Private strURL As String = ""
    Private ReadOnly objSettings As New PlayerSettings

    Public Sub New()
        SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        BackColor = Color.Black
        ForeColor = Color.White
    End Sub

    ''' <summary>The ActiveX state a designer stores; the stand-in has none to restore.</summary>
    Public Property OcxState As AxHost.State

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub

    Public Property URL As String
        Get
            Return strURL
        End Get
        Set(ByVal value As String)
            strURL = If(value, "")
            Invalidate()
        End Set
    End Property

    Public ReadOnly Property settings As PlayerSettings
        Get
            Return objSettings
        End Get
    End Property

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        If strURL = "" Then Return
        ' The program writes Windows paths; shown with this system's separator.
        Dim strPath As String = strURL.Replace("\"c, Path.DirectorySeparatorChar)
        Dim strText As String = Path.GetFileName(strPath) & Environment.NewLine & Path.GetDirectoryName(strPath) & Environment.NewLine
        If File.Exists(strURL) Then
            strText &= (New FileInfo(strURL).Length / 1048576).ToString("0.0") & " MB" & Environment.NewLine & "(no media player on this machine)"
        Else
            strText &= "File not found"
        End If
        Using fmt As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}, br As New SolidBrush(ForeColor)
            e.Graphics.DrawString(strText, Font, br, ClientRectangle, fmt)
        End Using
    End Sub
End Class

Public Class PlayerSettings
    ''' <summary>Whether a file starts playing as soon as it is given.</summary>
    Public Property autoStart As Boolean
End Class
