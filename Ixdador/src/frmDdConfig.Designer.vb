<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDdConfig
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
        Me.lbl_ServerType = New System.Windows.Forms.Label()
        Me.ddl_ServerType = New System.Windows.Forms.ComboBox()
        Me.lbl_AuthMode = New System.Windows.Forms.Label()
        Me.ddl_AuthMode = New System.Windows.Forms.ComboBox()
        Me.lbl_Instance = New System.Windows.Forms.Label()
        Me.txt_Instance = New System.Windows.Forms.TextBox()
        Me.lbl_ServerName = New System.Windows.Forms.Label()
        Me.txt_ServerName = New System.Windows.Forms.TextBox()
        Me.lbl_UserName = New System.Windows.Forms.Label()
        Me.txt_UserName = New System.Windows.Forms.TextBox()
        Me.lbl_Password = New System.Windows.Forms.Label()
        Me.txt_Password = New System.Windows.Forms.TextBox()
        Me.lbl_AppMode = New System.Windows.Forms.Label()
        Me.ddl_AppMode = New System.Windows.Forms.ComboBox()
        Me.btn_Test = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lbl_ServerType
        '
        Me.lbl_ServerType.AutoSize = True
        Me.lbl_ServerType.Location = New System.Drawing.Point(12, 18)
        Me.lbl_ServerType.Name = "lbl_ServerType"
        Me.lbl_ServerType.TabIndex = 0
        Me.lbl_ServerType.Text = "Server Type"
        '
        'ddl_ServerType
        '
        Me.ddl_ServerType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddl_ServerType.Items.AddRange(New Object() {"SQL"})
        Me.ddl_ServerType.Location = New System.Drawing.Point(150, 15)
        Me.ddl_ServerType.Name = "ddl_ServerType"
        Me.ddl_ServerType.Size = New System.Drawing.Size(220, 21)
        Me.ddl_ServerType.TabIndex = 1
        '
        'lbl_AuthMode
        '
        Me.lbl_AuthMode.AutoSize = True
        Me.lbl_AuthMode.Location = New System.Drawing.Point(12, 48)
        Me.lbl_AuthMode.Name = "lbl_AuthMode"
        Me.lbl_AuthMode.TabIndex = 2
        Me.lbl_AuthMode.Text = "Authentication"
        '
        'ddl_AuthMode
        '
        Me.ddl_AuthMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddl_AuthMode.Items.AddRange(New Object() {"SQL", "WINDOWS"})
        Me.ddl_AuthMode.Location = New System.Drawing.Point(150, 45)
        Me.ddl_AuthMode.Name = "ddl_AuthMode"
        Me.ddl_AuthMode.Size = New System.Drawing.Size(220, 21)
        Me.ddl_AuthMode.TabIndex = 3
        '
        'lbl_Instance
        '
        Me.lbl_Instance.AutoSize = True
        Me.lbl_Instance.Location = New System.Drawing.Point(12, 78)
        Me.lbl_Instance.Name = "lbl_Instance"
        Me.lbl_Instance.TabIndex = 4
        Me.lbl_Instance.Text = "Instance (NO for none)"
        '
        'txt_Instance
        '
        Me.txt_Instance.Location = New System.Drawing.Point(150, 75)
        Me.txt_Instance.MaxLength = 100
        Me.txt_Instance.Name = "txt_Instance"
        Me.txt_Instance.Size = New System.Drawing.Size(220, 21)
        Me.txt_Instance.TabIndex = 5
        '
        'lbl_ServerName
        '
        Me.lbl_ServerName.AutoSize = True
        Me.lbl_ServerName.Location = New System.Drawing.Point(12, 108)
        Me.lbl_ServerName.Name = "lbl_ServerName"
        Me.lbl_ServerName.TabIndex = 6
        Me.lbl_ServerName.Text = "Server Name"
        '
        'txt_ServerName
        '
        Me.txt_ServerName.Location = New System.Drawing.Point(150, 105)
        Me.txt_ServerName.MaxLength = 100
        Me.txt_ServerName.Name = "txt_ServerName"
        Me.txt_ServerName.Size = New System.Drawing.Size(220, 21)
        Me.txt_ServerName.TabIndex = 7
        '
        'lbl_UserName
        '
        Me.lbl_UserName.AutoSize = True
        Me.lbl_UserName.Location = New System.Drawing.Point(12, 138)
        Me.lbl_UserName.Name = "lbl_UserName"
        Me.lbl_UserName.TabIndex = 8
        Me.lbl_UserName.Text = "User Name"
        '
        'txt_UserName
        '
        Me.txt_UserName.Location = New System.Drawing.Point(150, 135)
        Me.txt_UserName.MaxLength = 100
        Me.txt_UserName.Name = "txt_UserName"
        Me.txt_UserName.Size = New System.Drawing.Size(220, 21)
        Me.txt_UserName.TabIndex = 9
        '
        'lbl_Password
        '
        Me.lbl_Password.AutoSize = True
        Me.lbl_Password.Location = New System.Drawing.Point(12, 168)
        Me.lbl_Password.Name = "lbl_Password"
        Me.lbl_Password.TabIndex = 10
        Me.lbl_Password.Text = "Password"
        '
        'txt_Password
        '
        Me.txt_Password.Location = New System.Drawing.Point(150, 165)
        Me.txt_Password.MaxLength = 100
        Me.txt_Password.Name = "txt_Password"
        Me.txt_Password.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txt_Password.Size = New System.Drawing.Size(220, 21)
        Me.txt_Password.TabIndex = 11
        '
        'lbl_AppMode
        '
        Me.lbl_AppMode.AutoSize = True
        Me.lbl_AppMode.Location = New System.Drawing.Point(12, 198)
        Me.lbl_AppMode.Name = "lbl_AppMode"
        Me.lbl_AppMode.TabIndex = 12
        Me.lbl_AppMode.Text = "Application Mode"
        '
        'ddl_AppMode
        '
        Me.ddl_AppMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddl_AppMode.Items.AddRange(New Object() {"Server", "Client"})
        Me.ddl_AppMode.Location = New System.Drawing.Point(150, 195)
        Me.ddl_AppMode.Name = "ddl_AppMode"
        Me.ddl_AppMode.Size = New System.Drawing.Size(220, 21)
        Me.ddl_AppMode.TabIndex = 13
        '
        'btn_Test
        '
        Me.btn_Test.Location = New System.Drawing.Point(12, 230)
        Me.btn_Test.Name = "btn_Test"
        Me.btn_Test.Size = New System.Drawing.Size(110, 27)
        Me.btn_Test.TabIndex = 14
        Me.btn_Test.Text = "&Test Connection"
        Me.btn_Test.UseVisualStyleBackColor = True
        '
        'btn_Save
        '
        Me.btn_Save.Location = New System.Drawing.Point(194, 230)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(85, 27)
        Me.btn_Save.TabIndex = 15
        Me.btn_Save.Text = "&Save"
        Me.btn_Save.UseVisualStyleBackColor = True
        '
        'btn_Cancel
        '
        Me.btn_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_Cancel.Location = New System.Drawing.Point(285, 230)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(85, 27)
        Me.btn_Cancel.TabIndex = 16
        Me.btn_Cancel.Text = "&Cancel"
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'frmDdConfig
        '
        Me.AcceptButton = Me.btn_Save
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btn_Cancel
        Me.ClientSize = New System.Drawing.Size(384, 270)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.btn_Save)
        Me.Controls.Add(Me.btn_Test)
        Me.Controls.Add(Me.ddl_AppMode)
        Me.Controls.Add(Me.lbl_AppMode)
        Me.Controls.Add(Me.txt_Password)
        Me.Controls.Add(Me.lbl_Password)
        Me.Controls.Add(Me.txt_UserName)
        Me.Controls.Add(Me.lbl_UserName)
        Me.Controls.Add(Me.txt_ServerName)
        Me.Controls.Add(Me.lbl_ServerName)
        Me.Controls.Add(Me.txt_Instance)
        Me.Controls.Add(Me.lbl_Instance)
        Me.Controls.Add(Me.ddl_AuthMode)
        Me.Controls.Add(Me.lbl_AuthMode)
        Me.Controls.Add(Me.ddl_ServerType)
        Me.Controls.Add(Me.lbl_ServerType)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDdConfig"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Database Configuration"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_ServerType As System.Windows.Forms.Label
    Friend WithEvents ddl_ServerType As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_AuthMode As System.Windows.Forms.Label
    Friend WithEvents ddl_AuthMode As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Instance As System.Windows.Forms.Label
    Friend WithEvents txt_Instance As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ServerName As System.Windows.Forms.Label
    Friend WithEvents txt_ServerName As System.Windows.Forms.TextBox
    Friend WithEvents lbl_UserName As System.Windows.Forms.Label
    Friend WithEvents txt_UserName As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Password As System.Windows.Forms.Label
    Friend WithEvents txt_Password As System.Windows.Forms.TextBox
    Friend WithEvents lbl_AppMode As System.Windows.Forms.Label
    Friend WithEvents ddl_AppMode As System.Windows.Forms.ComboBox
    Friend WithEvents btn_Test As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
End Class
