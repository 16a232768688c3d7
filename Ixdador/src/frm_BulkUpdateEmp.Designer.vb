<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_BulkUpdateEmp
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
        Me.btn_Update = New System.Windows.Forms.Button()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.lbl_Field = New System.Windows.Forms.Label()
        Me.ddl_Field = New CustomComboBox()
        Me.lbl_Value = New System.Windows.Forms.Label()
        Me.ddl_Value = New CustomComboBox()
        Me.lbl_Employee = New System.Windows.Forms.Label()
        Me.dgv_Employee = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.chk_AllEmp = New System.Windows.Forms.CheckBox()
        Me.lbl_Branch = New System.Windows.Forms.Label()
        Me.ddl_Branch = New CustomComboBox()
        Me.lbl_Department = New System.Windows.Forms.Label()
        Me.ddl_Department = New CustomComboBox()
        Me.pnl_Header.SuspendLayout()
        CType(Me.dgv_Employee, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Controls.Add(Me.btn_Update)
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(640, 34)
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
        Me.btn_Exit.Location = New System.Drawing.Point(557, 1)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.Size = New System.Drawing.Size(80, 30)
        Me.btn_Exit.TabIndex = 1
        Me.btn_Exit.Text = "E&xit"
        Me.btn_Exit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Exit.UseVisualStyleBackColor = False
        '
        'btn_Update
        '
        Me.btn_Update.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Update.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Update.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Update.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Update.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Update.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Update.ForeColor = System.Drawing.Color.White
        Me.btn_Update.Image = My.Resources.Resources.Save_icon
        Me.btn_Update.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Update.Location = New System.Drawing.Point(476, 1)
        Me.btn_Update.Name = "btn_Update"
        Me.btn_Update.Size = New System.Drawing.Size(80, 30)
        Me.btn_Update.TabIndex = 2
        Me.btn_Update.Text = "&Update"
        Me.btn_Update.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Update.UseVisualStyleBackColor = False
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(1, 5)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(310, 19)
        Me.lbl_Header.TabIndex = 3
        Me.lbl_Header.Text = "Bulk Update Employee's Information"
        '
        'lbl_Field
        '
        Me.lbl_Field.AutoSize = True
        Me.lbl_Field.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Field.Location = New System.Drawing.Point(15, 53)
        Me.lbl_Field.Name = "lbl_Field"
        Me.lbl_Field.Size = New System.Drawing.Size(39, 14)
        Me.lbl_Field.TabIndex = 4
        Me.lbl_Field.Text = "Field"
        '
        'ddl_Field
        '
        Me.ddl_Field.ColumnNum = 1
        Me.ddl_Field.ColumnWidth = "240"
        Me.ddl_Field.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_Field.Location = New System.Drawing.Point(150, 50)
        Me.ddl_Field.Name = "ddl_Field"
        Me.ddl_Field.Size = New System.Drawing.Size(260, 22)
        Me.ddl_Field.TabIndex = 5
        '
        'lbl_Value
        '
        Me.lbl_Value.AutoSize = True
        Me.lbl_Value.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Value.Location = New System.Drawing.Point(15, 81)
        Me.lbl_Value.Name = "lbl_Value"
        Me.lbl_Value.Size = New System.Drawing.Size(67, 14)
        Me.lbl_Value.TabIndex = 6
        Me.lbl_Value.Text = "New Value"
        '
        'ddl_Value
        '
        Me.ddl_Value.ColumnNum = 1
        Me.ddl_Value.ColumnWidth = "240"
        Me.ddl_Value.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_Value.Location = New System.Drawing.Point(150, 78)
        Me.ddl_Value.Name = "ddl_Value"
        Me.ddl_Value.Size = New System.Drawing.Size(260, 22)
        Me.ddl_Value.TabIndex = 7
        '
        'lbl_Employee
        '
        Me.lbl_Employee.AutoSize = True
        Me.lbl_Employee.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Employee.Location = New System.Drawing.Point(15, 108)
        Me.lbl_Employee.Name = "lbl_Employee"
        Me.lbl_Employee.Size = New System.Drawing.Size(67, 14)
        Me.lbl_Employee.TabIndex = 8
        Me.lbl_Employee.Text = "Employees"
        '
        'dgv_Employee
        '
        Me.dgv_Employee.AllowUserToAddRows = False
        Me.dgv_Employee.AllowUserToDeleteRows = False
        Me.dgv_Employee.AllowUserToResizeRows = False
        Me.dgv_Employee.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Employee.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_Employee.Location = New System.Drawing.Point(15, 126)
        Me.dgv_Employee.Name = "dgv_Employee"
        Me.dgv_Employee.RowHeadersVisible = False
        Me.dgv_Employee.Size = New System.Drawing.Size(610, 300)
        Me.dgv_Employee.TabIndex = 9
        '
        'chk_AllEmp
        '
        Me.chk_AllEmp.AutoSize = True
        Me.chk_AllEmp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_AllEmp.Location = New System.Drawing.Point(150, 438)
        Me.chk_AllEmp.Name = "chk_AllEmp"
        Me.chk_AllEmp.Size = New System.Drawing.Size(144, 18)
        Me.chk_AllEmp.TabIndex = 10
        Me.chk_AllEmp.Text = "Select all employees"
        Me.chk_AllEmp.UseVisualStyleBackColor = True
        '
        'lbl_Branch
        '
        Me.lbl_Branch.AutoSize = True
        Me.lbl_Branch.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Branch.Location = New System.Drawing.Point(420, 53)
        Me.lbl_Branch.Name = "lbl_Branch"
        Me.lbl_Branch.Size = New System.Drawing.Size(46, 14)
        Me.lbl_Branch.TabIndex = 11
        Me.lbl_Branch.Text = "Branch"
        '
        'ddl_Branch
        '
        Me.ddl_Branch.ColumnNum = 1
        Me.ddl_Branch.ColumnWidth = "130"
        Me.ddl_Branch.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_Branch.Location = New System.Drawing.Point(495, 50)
        Me.ddl_Branch.Name = "ddl_Branch"
        Me.ddl_Branch.Size = New System.Drawing.Size(130, 22)
        Me.ddl_Branch.TabIndex = 12
        '
        'lbl_Department
        '
        Me.lbl_Department.AutoSize = True
        Me.lbl_Department.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Department.Location = New System.Drawing.Point(420, 81)
        Me.lbl_Department.Name = "lbl_Department"
        Me.lbl_Department.Size = New System.Drawing.Size(72, 14)
        Me.lbl_Department.TabIndex = 13
        Me.lbl_Department.Text = "Department"
        '
        'ddl_Department
        '
        Me.ddl_Department.ColumnNum = 1
        Me.ddl_Department.ColumnWidth = "130"
        Me.ddl_Department.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_Department.Location = New System.Drawing.Point(495, 78)
        Me.ddl_Department.Name = "ddl_Department"
        Me.ddl_Department.Size = New System.Drawing.Size(130, 22)
        Me.ddl_Department.TabIndex = 14
        '
        'frm_BulkUpdateEmp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 475)
        Me.Controls.Add(Me.ddl_Department)
        Me.Controls.Add(Me.lbl_Department)
        Me.Controls.Add(Me.ddl_Branch)
        Me.Controls.Add(Me.lbl_Branch)
        Me.Controls.Add(Me.chk_AllEmp)
        Me.Controls.Add(Me.dgv_Employee)
        Me.Controls.Add(Me.lbl_Employee)
        Me.Controls.Add(Me.ddl_Value)
        Me.Controls.Add(Me.lbl_Value)
        Me.Controls.Add(Me.ddl_Field)
        Me.Controls.Add(Me.lbl_Field)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_BulkUpdateEmp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bulk Update Employee's Information"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.dgv_Employee, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Update As System.Windows.Forms.Button
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents lbl_Field As System.Windows.Forms.Label
    Friend WithEvents ddl_Field As CustomComboBox
    Friend WithEvents lbl_Value As System.Windows.Forms.Label
    Friend WithEvents ddl_Value As CustomComboBox
    Friend WithEvents lbl_Employee As System.Windows.Forms.Label
    Friend WithEvents dgv_Employee As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents chk_AllEmp As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_Branch As System.Windows.Forms.Label
    Friend WithEvents ddl_Branch As CustomComboBox
    Friend WithEvents lbl_Department As System.Windows.Forms.Label
    Friend WithEvents ddl_Department As CustomComboBox
End Class
