<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_EmailSetup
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
        Me.components = New System.ComponentModel.Container()
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.lbl_SmtpServer = New System.Windows.Forms.Label()
        Me.txt_SmtpServer = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_SmtpPort = New System.Windows.Forms.Label()
        Me.txt_SmtpPort = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_UserName = New System.Windows.Forms.Label()
        Me.txt_UserName = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_Password = New System.Windows.Forms.Label()
        Me.txt_Password = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_FromAddress = New System.Windows.Forms.Label()
        Me.txt_FromAddress = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_Sender = New System.Windows.Forms.Label()
        Me.txt_Sender = New CustomTextBox.CustomTextBox(Me.components)
        Me.chk_IsDefault = New System.Windows.Forms.CheckBox()
        Me.pnl_Header.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Controls.Add(Me.btn_Save)
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(430, 34)
        Me.pnl_Header.TabIndex = 0
        '
        'btn_Exit
        '
        Me.btn_Exit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Exit.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Exit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Exit.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Exit.ForeColor = System.Drawing.Color.White
        Me.btn_Exit.Image = My.Resources.Resources.close
        Me.btn_Exit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Exit.Location = New System.Drawing.Point(347, 1)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.Size = New System.Drawing.Size(80, 30)
        Me.btn_Exit.TabIndex = 1
        Me.btn_Exit.Text = "E&xit"
        Me.btn_Exit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Exit.UseVisualStyleBackColor = False
        '
        'btn_Save
        '
        Me.btn_Save.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Save.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Save.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Save.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Save.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Save.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Save.ForeColor = System.Drawing.Color.White
        Me.btn_Save.Image = My.Resources.Resources.Save_icon
        Me.btn_Save.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Save.Location = New System.Drawing.Point(266, 1)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(80, 30)
        Me.btn_Save.TabIndex = 2
        Me.btn_Save.Text = "&Save"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(1, 5)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(103, 19)
        Me.lbl_Header.TabIndex = 3
        Me.lbl_Header.Text = "Email Setup"
        '
        'lbl_SmtpServer
        '
        Me.lbl_SmtpServer.AutoSize = True
        Me.lbl_SmtpServer.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SmtpServer.Location = New System.Drawing.Point(15, 53)
        Me.lbl_SmtpServer.Name = "lbl_SmtpServer"
        Me.lbl_SmtpServer.Size = New System.Drawing.Size(81, 14)
        Me.lbl_SmtpServer.TabIndex = 4
        Me.lbl_SmtpServer.Text = "SMTP Server"
        '
        'txt_SmtpServer
        '
        Me.txt_SmtpServer.Location = New System.Drawing.Point(150, 50)
        Me.txt_SmtpServer.MaxLength = 100
        Me.txt_SmtpServer.Name = "txt_SmtpServer"
        Me.txt_SmtpServer.Size = New System.Drawing.Size(255, 21)
        Me.txt_SmtpServer.TabIndex = 5
        '
        'lbl_SmtpPort
        '
        Me.lbl_SmtpPort.AutoSize = True
        Me.lbl_SmtpPort.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SmtpPort.Location = New System.Drawing.Point(15, 80)
        Me.lbl_SmtpPort.Name = "lbl_SmtpPort"
        Me.lbl_SmtpPort.Size = New System.Drawing.Size(67, 14)
        Me.lbl_SmtpPort.TabIndex = 6
        Me.lbl_SmtpPort.Text = "SMTP Port"
        '
        'txt_SmtpPort
        '
        Me.txt_SmtpPort.Location = New System.Drawing.Point(150, 77)
        Me.txt_SmtpPort.MaxLength = 5
        Me.txt_SmtpPort.Name = "txt_SmtpPort"
        Me.txt_SmtpPort.Size = New System.Drawing.Size(80, 21)
        Me.txt_SmtpPort.TabIndex = 7
        '
        'lbl_UserName
        '
        Me.lbl_UserName.AutoSize = True
        Me.lbl_UserName.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_UserName.Location = New System.Drawing.Point(15, 107)
        Me.lbl_UserName.Name = "lbl_UserName"
        Me.lbl_UserName.Size = New System.Drawing.Size(67, 14)
        Me.lbl_UserName.TabIndex = 8
        Me.lbl_UserName.Text = "User Name"
        '
        'txt_UserName
        '
        Me.txt_UserName.Location = New System.Drawing.Point(150, 104)
        Me.txt_UserName.MaxLength = 100
        Me.txt_UserName.Name = "txt_UserName"
        Me.txt_UserName.Size = New System.Drawing.Size(255, 21)
        Me.txt_UserName.TabIndex = 9
        '
        'lbl_Password
        '
        Me.lbl_Password.AutoSize = True
        Me.lbl_Password.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Password.Location = New System.Drawing.Point(15, 134)
        Me.lbl_Password.Name = "lbl_Password"
        Me.lbl_Password.Size = New System.Drawing.Size(60, 14)
        Me.lbl_Password.TabIndex = 10
        Me.lbl_Password.Text = "Password"
        '
        'txt_Password
        '
        Me.txt_Password.Location = New System.Drawing.Point(150, 131)
        Me.txt_Password.MaxLength = 50
        Me.txt_Password.Name = "txt_Password"
        Me.txt_Password.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txt_Password.Size = New System.Drawing.Size(255, 21)
        Me.txt_Password.TabIndex = 11
        '
        'lbl_FromAddress
        '
        Me.lbl_FromAddress.AutoSize = True
        Me.lbl_FromAddress.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_FromAddress.Location = New System.Drawing.Point(15, 161)
        Me.lbl_FromAddress.Name = "lbl_FromAddress"
        Me.lbl_FromAddress.Size = New System.Drawing.Size(88, 14)
        Me.lbl_FromAddress.TabIndex = 12
        Me.lbl_FromAddress.Text = "From Address"
        '
        'txt_FromAddress
        '
        Me.txt_FromAddress.Location = New System.Drawing.Point(150, 158)
        Me.txt_FromAddress.MaxLength = 100
        Me.txt_FromAddress.Name = "txt_FromAddress"
        Me.txt_FromAddress.Size = New System.Drawing.Size(255, 21)
        Me.txt_FromAddress.TabIndex = 13
        '
        'lbl_Sender
        '
        Me.lbl_Sender.AutoSize = True
        Me.lbl_Sender.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Sender.Location = New System.Drawing.Point(15, 188)
        Me.lbl_Sender.Name = "lbl_Sender"
        Me.lbl_Sender.Size = New System.Drawing.Size(81, 14)
        Me.lbl_Sender.TabIndex = 14
        Me.lbl_Sender.Text = "Sender Name"
        '
        'txt_Sender
        '
        Me.txt_Sender.Location = New System.Drawing.Point(150, 185)
        Me.txt_Sender.MaxLength = 100
        Me.txt_Sender.Name = "txt_Sender"
        Me.txt_Sender.Size = New System.Drawing.Size(255, 21)
        Me.txt_Sender.TabIndex = 15
        '
        'chk_IsDefault
        '
        Me.chk_IsDefault.AutoSize = True
        Me.chk_IsDefault.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_IsDefault.Location = New System.Drawing.Point(150, 214)
        Me.chk_IsDefault.Name = "chk_IsDefault"
        Me.chk_IsDefault.Size = New System.Drawing.Size(144, 18)
        Me.chk_IsDefault.TabIndex = 16
        Me.chk_IsDefault.Text = "Default mail account"
        Me.chk_IsDefault.UseVisualStyleBackColor = True
        '
        'frm_EmailSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(430, 251)
        Me.Controls.Add(Me.chk_IsDefault)
        Me.Controls.Add(Me.txt_Sender)
        Me.Controls.Add(Me.lbl_Sender)
        Me.Controls.Add(Me.txt_FromAddress)
        Me.Controls.Add(Me.lbl_FromAddress)
        Me.Controls.Add(Me.txt_Password)
        Me.Controls.Add(Me.lbl_Password)
        Me.Controls.Add(Me.txt_UserName)
        Me.Controls.Add(Me.lbl_UserName)
        Me.Controls.Add(Me.txt_SmtpPort)
        Me.Controls.Add(Me.lbl_SmtpPort)
        Me.Controls.Add(Me.txt_SmtpServer)
        Me.Controls.Add(Me.lbl_SmtpServer)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_EmailSetup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Email Setup"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents lbl_SmtpServer As System.Windows.Forms.Label
    Friend WithEvents txt_SmtpServer As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_SmtpPort As System.Windows.Forms.Label
    Friend WithEvents txt_SmtpPort As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_UserName As System.Windows.Forms.Label
    Friend WithEvents txt_UserName As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_Password As System.Windows.Forms.Label
    Friend WithEvents txt_Password As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_FromAddress As System.Windows.Forms.Label
    Friend WithEvents txt_FromAddress As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_Sender As System.Windows.Forms.Label
    Friend WithEvents txt_Sender As CustomTextBox.CustomTextBox
    Friend WithEvents chk_IsDefault As System.Windows.Forms.CheckBox
End Class
