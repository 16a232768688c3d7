<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLeaveProcess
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
        Me.btn_Process = New System.Windows.Forms.Button()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.lbl_LeaveGroup = New System.Windows.Forms.Label()
        Me.lbl_GroupName = New System.Windows.Forms.Label()
        Me.lbl_ApplyFrom = New System.Windows.Forms.Label()
        Me.dtp_ApplyFrom = New System.Windows.Forms.DateTimePicker()
        Me.lbl_Employee = New System.Windows.Forms.Label()
        Me.dgv_Employee = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.chk_AllEmp = New System.Windows.Forms.CheckBox()
        Me.pnl_Header.SuspendLayout()
        CType(Me.dgv_Employee, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Controls.Add(Me.btn_Process)
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(600, 34)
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
        Me.btn_Exit.Location = New System.Drawing.Point(517, 1)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.Size = New System.Drawing.Size(80, 30)
        Me.btn_Exit.TabIndex = 1
        Me.btn_Exit.Text = "E&xit"
        Me.btn_Exit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Exit.UseVisualStyleBackColor = False
        '
        'btn_Process
        '
        Me.btn_Process.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Process.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Process.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Process.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Process.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Process.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Process.ForeColor = System.Drawing.Color.White
        Me.btn_Process.Image = My.Resources.Resources.Save_icon
        Me.btn_Process.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Process.Location = New System.Drawing.Point(430, 1)
        Me.btn_Process.Name = "btn_Process"
        Me.btn_Process.Size = New System.Drawing.Size(86, 30)
        Me.btn_Process.TabIndex = 2
        Me.btn_Process.Text = "&Process"
        Me.btn_Process.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Process.UseVisualStyleBackColor = False
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(1, 5)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(121, 19)
        Me.lbl_Header.TabIndex = 3
        Me.lbl_Header.Text = "Leave Process"
        '
        'lbl_LeaveGroup
        '
        Me.lbl_LeaveGroup.AutoSize = True
        Me.lbl_LeaveGroup.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_LeaveGroup.Location = New System.Drawing.Point(15, 53)
        Me.lbl_LeaveGroup.Name = "lbl_LeaveGroup"
        Me.lbl_LeaveGroup.Size = New System.Drawing.Size(81, 14)
        Me.lbl_LeaveGroup.TabIndex = 4
        Me.lbl_LeaveGroup.Text = "Leave Group"
        '
        'lbl_GroupName
        '
        Me.lbl_GroupName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_GroupName.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_GroupName.Location = New System.Drawing.Point(150, 50)
        Me.lbl_GroupName.Name = "lbl_GroupName"
        Me.lbl_GroupName.Size = New System.Drawing.Size(260, 21)
        Me.lbl_GroupName.TabIndex = 5
        Me.lbl_GroupName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ApplyFrom
        '
        Me.lbl_ApplyFrom.AutoSize = True
        Me.lbl_ApplyFrom.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ApplyFrom.Location = New System.Drawing.Point(15, 80)
        Me.lbl_ApplyFrom.Name = "lbl_ApplyFrom"
        Me.lbl_ApplyFrom.Size = New System.Drawing.Size(74, 14)
        Me.lbl_ApplyFrom.TabIndex = 6
        Me.lbl_ApplyFrom.Text = "Apply From"
        '
        'dtp_ApplyFrom
        '
        Me.dtp_ApplyFrom.CustomFormat = "dd/MM/yyyy"
        Me.dtp_ApplyFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_ApplyFrom.Location = New System.Drawing.Point(150, 77)
        Me.dtp_ApplyFrom.Name = "dtp_ApplyFrom"
        Me.dtp_ApplyFrom.Size = New System.Drawing.Size(110, 21)
        Me.dtp_ApplyFrom.TabIndex = 7
        '
        'lbl_Employee
        '
        Me.lbl_Employee.AutoSize = True
        Me.lbl_Employee.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Employee.Location = New System.Drawing.Point(15, 106)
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
        Me.dgv_Employee.Location = New System.Drawing.Point(15, 124)
        Me.dgv_Employee.Name = "dgv_Employee"
        Me.dgv_Employee.RowHeadersVisible = False
        Me.dgv_Employee.Size = New System.Drawing.Size(570, 240)
        Me.dgv_Employee.TabIndex = 9
        '
        'chk_AllEmp
        '
        Me.chk_AllEmp.AutoSize = True
        Me.chk_AllEmp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_AllEmp.Location = New System.Drawing.Point(150, 376)
        Me.chk_AllEmp.Name = "chk_AllEmp"
        Me.chk_AllEmp.Size = New System.Drawing.Size(144, 18)
        Me.chk_AllEmp.TabIndex = 10
        Me.chk_AllEmp.Text = "Select all employees"
        Me.chk_AllEmp.UseVisualStyleBackColor = True
        '
        'frmLeaveProcess
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(600, 413)
        Me.Controls.Add(Me.chk_AllEmp)
        Me.Controls.Add(Me.dgv_Employee)
        Me.Controls.Add(Me.lbl_Employee)
        Me.Controls.Add(Me.dtp_ApplyFrom)
        Me.Controls.Add(Me.lbl_ApplyFrom)
        Me.Controls.Add(Me.lbl_GroupName)
        Me.Controls.Add(Me.lbl_LeaveGroup)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmLeaveProcess"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Leave Process"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.dgv_Employee, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Process As System.Windows.Forms.Button
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents lbl_LeaveGroup As System.Windows.Forms.Label
    Friend WithEvents lbl_GroupName As System.Windows.Forms.Label
    Friend WithEvents lbl_ApplyFrom As System.Windows.Forms.Label
    Friend WithEvents dtp_ApplyFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_Employee As System.Windows.Forms.Label
    Friend WithEvents dgv_Employee As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents chk_AllEmp As System.Windows.Forms.CheckBox
End Class
