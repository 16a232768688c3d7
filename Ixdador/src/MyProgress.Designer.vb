<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MyProgress
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lbl_Message = New System.Windows.Forms.Label()
        Me.pro_Wait = New System.Windows.Forms.ProgressBar()
        Me.SuspendLayout()
        '
        'lbl_Message
        '
        Me.lbl_Message.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Message.ForeColor = System.Drawing.Color.White
        Me.lbl_Message.Location = New System.Drawing.Point(12, 12)
        Me.lbl_Message.Name = "lbl_Message"
        Me.lbl_Message.Size = New System.Drawing.Size(296, 23)
        Me.lbl_Message.TabIndex = 0
        Me.lbl_Message.Text = "Please Wait ..."
        Me.lbl_Message.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pro_Wait
        '
        Me.pro_Wait.Location = New System.Drawing.Point(12, 41)
        Me.pro_Wait.MarqueeAnimationSpeed = 30
        Me.pro_Wait.Name = "pro_Wait"
        Me.pro_Wait.Size = New System.Drawing.Size(296, 18)
        Me.pro_Wait.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.pro_Wait.TabIndex = 1
        '
        'MyProgress
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(320, 72)
        Me.ControlBox = False
        Me.Controls.Add(Me.pro_Wait)
        Me.Controls.Add(Me.lbl_Message)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "MyProgress"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MyProgress"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_Message As System.Windows.Forms.Label
    Friend WithEvents pro_Wait As System.Windows.Forms.ProgressBar
End Class
