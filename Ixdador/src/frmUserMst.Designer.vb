<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUserMst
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
        Me.lbl_LoginName = New System.Windows.Forms.Label()
        Me.txt_LoginName = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_Password = New System.Windows.Forms.Label()
        Me.txt_Password = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_ConfirmPassword = New System.Windows.Forms.Label()
        Me.txt_ConfirmPassword = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_Employee = New System.Windows.Forms.Label()
        Me.ddl_Employee = New CustomComboBox()
        Me.lbl_Role = New System.Windows.Forms.Label()
        Me.ddl_Role = New CustomComboBox()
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
        Me.lbl_Header.Size = New System.Drawing.Size(85, 19)
        Me.lbl_Header.TabIndex = 3
        Me.lbl_Header.Text = "User Info"
        '
        'lbl_LoginName
        '
        Me.lbl_LoginName.AutoSize = True
        Me.lbl_LoginName.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_LoginName.Location = New System.Drawing.Point(15, 53)
        Me.lbl_LoginName.Name = "lbl_LoginName"
        Me.lbl_LoginName.Size = New System.Drawing.Size(74, 14)
        Me.lbl_LoginName.TabIndex = 4
        Me.lbl_LoginName.Text = "Login Name"
        '
        'txt_LoginName
        '
        Me.txt_LoginName.Location = New System.Drawing.Point(150, 50)
        Me.txt_LoginName.MaxLength = 50
        Me.txt_LoginName.Name = "txt_LoginName"
        Me.txt_LoginName.Size = New System.Drawing.Size(255, 21)
        Me.txt_LoginName.TabIndex = 5
        '
        'lbl_Password
        '
        Me.lbl_Password.AutoSize = True
        Me.lbl_Password.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Password.Location = New System.Drawing.Point(15, 80)
        Me.lbl_Password.Name = "lbl_Password"
        Me.lbl_Password.Size = New System.Drawing.Size(60, 14)
        Me.lbl_Password.TabIndex = 6
        Me.lbl_Password.Text = "Password"
        '
        'txt_Password
        '
        Me.txt_Password.Location = New System.Drawing.Point(150, 77)
        Me.txt_Password.MaxLength = 20
        Me.txt_Password.Name = "txt_Password"
        Me.txt_Password.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txt_Password.Size = New System.Drawing.Size(255, 21)
        Me.txt_Password.TabIndex = 7
        '
        'lbl_ConfirmPassword
        '
        Me.lbl_ConfirmPassword.AutoSize = True
        Me.lbl_ConfirmPassword.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ConfirmPassword.Location = New System.Drawing.Point(15, 107)
        Me.lbl_ConfirmPassword.Name = "lbl_ConfirmPassword"
        Me.lbl_ConfirmPassword.Size = New System.Drawing.Size(116, 14)
        Me.lbl_ConfirmPassword.TabIndex = 8
        Me.lbl_ConfirmPassword.Text = "Confirm Password"
        '
        'txt_ConfirmPassword
        '
        Me.txt_ConfirmPassword.Location = New System.Drawing.Point(150, 104)
        Me.txt_ConfirmPassword.MaxLength = 20
        Me.txt_ConfirmPassword.Name = "txt_ConfirmPassword"
        Me.txt_ConfirmPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txt_ConfirmPassword.Size = New System.Drawing.Size(255, 21)
        Me.txt_ConfirmPassword.TabIndex = 9
        '
        'lbl_Employee
        '
        Me.lbl_Employee.AutoSize = True
        Me.lbl_Employee.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Employee.Location = New System.Drawing.Point(15, 134)
        Me.lbl_Employee.Name = "lbl_Employee"
        Me.lbl_Employee.Size = New System.Drawing.Size(60, 14)
        Me.lbl_Employee.TabIndex = 10
        Me.lbl_Employee.Text = "Employee"
        '
        'ddl_Employee
        '
        Me.ddl_Employee.ColumnNum = 1
        Me.ddl_Employee.ColumnWidth = "235"
        Me.ddl_Employee.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_Employee.Location = New System.Drawing.Point(150, 131)
        Me.ddl_Employee.Name = "ddl_Employee"
        Me.ddl_Employee.Size = New System.Drawing.Size(255, 22)
        Me.ddl_Employee.TabIndex = 11
        '
        'lbl_Role
        '
        Me.lbl_Role.AutoSize = True
        Me.lbl_Role.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Role.Location = New System.Drawing.Point(15, 162)
        Me.lbl_Role.Name = "lbl_Role"
        Me.lbl_Role.Size = New System.Drawing.Size(32, 14)
        Me.lbl_Role.TabIndex = 12
        Me.lbl_Role.Text = "Role"
        '
        'ddl_Role
        '
        Me.ddl_Role.ColumnNum = 1
        Me.ddl_Role.ColumnWidth = "235"
        Me.ddl_Role.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_Role.Location = New System.Drawing.Point(150, 159)
        Me.ddl_Role.Name = "ddl_Role"
        Me.ddl_Role.Size = New System.Drawing.Size(255, 22)
        Me.ddl_Role.TabIndex = 13
        '
        'frmUserMst
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(430, 199)
        Me.Controls.Add(Me.ddl_Role)
        Me.Controls.Add(Me.lbl_Role)
        Me.Controls.Add(Me.ddl_Employee)
        Me.Controls.Add(Me.lbl_Employee)
        Me.Controls.Add(Me.txt_ConfirmPassword)
        Me.Controls.Add(Me.lbl_ConfirmPassword)
        Me.Controls.Add(Me.txt_Password)
        Me.Controls.Add(Me.lbl_Password)
        Me.Controls.Add(Me.txt_LoginName)
        Me.Controls.Add(Me.lbl_LoginName)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmUserMst"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "User Info"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents lbl_LoginName As System.Windows.Forms.Label
    Friend WithEvents txt_LoginName As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_Password As System.Windows.Forms.Label
    Friend WithEvents txt_Password As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_ConfirmPassword As System.Windows.Forms.Label
    Friend WithEvents txt_ConfirmPassword As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_Employee As System.Windows.Forms.Label
    Friend WithEvents ddl_Employee As CustomComboBox
    Friend WithEvents lbl_Role As System.Windows.Forms.Label
    Friend WithEvents ddl_Role As CustomComboBox
End Class
