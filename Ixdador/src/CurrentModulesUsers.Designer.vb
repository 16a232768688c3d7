<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CurrentModulesUsers
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.lblDeleteUser = New System.Windows.Forms.Label
        Me.lblEditUser = New System.Windows.Forms.Label
        Me.lblNewUser = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lblDeleteUser
        '
        Me.lblDeleteUser.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDeleteUser.Location = New System.Drawing.Point(3, 77)
        Me.lblDeleteUser.Name = "lblDeleteUser"
        Me.lblDeleteUser.Size = New System.Drawing.Size(97, 18)
        Me.lblDeleteUser.TabIndex = 5
        Me.lblDeleteUser.Text = "Delete User"
        '
        'lblEditUser
        '
        Me.lblEditUser.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblEditUser.Location = New System.Drawing.Point(3, 46)
        Me.lblEditUser.Name = "lblEditUser"
        Me.lblEditUser.Size = New System.Drawing.Size(97, 18)
        Me.lblEditUser.TabIndex = 4
        Me.lblEditUser.Text = "Edit User"
        '
        'lblNewUser
        '
        Me.lblNewUser.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblNewUser.Location = New System.Drawing.Point(3, 18)
        Me.lblNewUser.Name = "lblNewUser"
        Me.lblNewUser.Size = New System.Drawing.Size(97, 18)
        Me.lblNewUser.TabIndex = 3
        Me.lblNewUser.Text = "New User"
        '
        'CurrentModulesUsers
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblDeleteUser)
        Me.Controls.Add(Me.lblEditUser)
        Me.Controls.Add(Me.lblNewUser)
        Me.Name = "CurrentModulesUsers"
        Me.Size = New System.Drawing.Size(147, 241)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblDeleteUser As System.Windows.Forms.Label
    Friend WithEvents lblEditUser As System.Windows.Forms.Label
    Friend WithEvents lblNewUser As System.Windows.Forms.Label

End Class
