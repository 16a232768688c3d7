<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmApproverMaster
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
        Me.lbl_Approver = New System.Windows.Forms.Label()
        Me.ddl_Approver = New CustomComboBox()
        Me.lbl_UserType = New System.Windows.Forms.Label()
        Me.ddl_UserType = New CustomComboBox()
        Me.lbl_Remarks = New System.Windows.Forms.Label()
        Me.ddl_RoleType = New CustomComboBox()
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
        Me.lbl_Header.Size = New System.Drawing.Size(139, 19)
        Me.lbl_Header.TabIndex = 3
        Me.lbl_Header.Text = "Approver Master"
        '
        'lbl_Approver
        '
        Me.lbl_Approver.AutoSize = True
        Me.lbl_Approver.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Approver.Location = New System.Drawing.Point(15, 53)
        Me.lbl_Approver.Name = "lbl_Approver"
        Me.lbl_Approver.Size = New System.Drawing.Size(60, 14)
        Me.lbl_Approver.TabIndex = 4
        Me.lbl_Approver.Text = "Approver"
        '
        'ddl_Approver
        '
        Me.ddl_Approver.ColumnNum = 1
        Me.ddl_Approver.ColumnWidth = "235"
        Me.ddl_Approver.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_Approver.Location = New System.Drawing.Point(150, 50)
        Me.ddl_Approver.Name = "ddl_Approver"
        Me.ddl_Approver.Size = New System.Drawing.Size(255, 22)
        Me.ddl_Approver.TabIndex = 5
        '
        'lbl_UserType
        '
        Me.lbl_UserType.AutoSize = True
        Me.lbl_UserType.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_UserType.Location = New System.Drawing.Point(15, 81)
        Me.lbl_UserType.Name = "lbl_UserType"
        Me.lbl_UserType.Size = New System.Drawing.Size(95, 14)
        Me.lbl_UserType.TabIndex = 6
        Me.lbl_UserType.Text = "Approver Type"
        '
        'ddl_UserType
        '
        Me.ddl_UserType.ColumnNum = 1
        Me.ddl_UserType.ColumnWidth = "235"
        Me.ddl_UserType.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_UserType.Location = New System.Drawing.Point(150, 78)
        Me.ddl_UserType.Name = "ddl_UserType"
        Me.ddl_UserType.Size = New System.Drawing.Size(255, 22)
        Me.ddl_UserType.TabIndex = 7
        '
        'lbl_Remarks
        '
        Me.lbl_Remarks.AutoSize = True
        Me.lbl_Remarks.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Remarks.Location = New System.Drawing.Point(15, 109)
        Me.lbl_Remarks.Name = "lbl_Remarks"
        Me.lbl_Remarks.Size = New System.Drawing.Size(63, 14)
        Me.lbl_Remarks.TabIndex = 8
        Me.lbl_Remarks.Text = "Role Type"
        '
        'ddl_RoleType
        '
        Me.ddl_RoleType.ColumnNum = 1
        Me.ddl_RoleType.ColumnWidth = "235"
        Me.ddl_RoleType.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_RoleType.Location = New System.Drawing.Point(150, 106)
        Me.ddl_RoleType.Name = "ddl_RoleType"
        Me.ddl_RoleType.Size = New System.Drawing.Size(255, 22)
        Me.ddl_RoleType.TabIndex = 9
        '
        'frmApproverMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(430, 145)
        Me.Controls.Add(Me.ddl_RoleType)
        Me.Controls.Add(Me.lbl_Remarks)
        Me.Controls.Add(Me.ddl_UserType)
        Me.Controls.Add(Me.lbl_UserType)
        Me.Controls.Add(Me.ddl_Approver)
        Me.Controls.Add(Me.lbl_Approver)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmApproverMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Approver Master"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents lbl_Approver As System.Windows.Forms.Label
    Friend WithEvents ddl_Approver As CustomComboBox
    Friend WithEvents lbl_UserType As System.Windows.Forms.Label
    Friend WithEvents ddl_UserType As CustomComboBox
    Friend WithEvents lbl_Remarks As System.Windows.Forms.Label
    Friend WithEvents ddl_RoleType As CustomComboBox
End Class
