<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_CategoryMaster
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
        Me.lbl_Name = New System.Windows.Forms.Label()
        Me.txt_Name = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_ApplicableDate = New System.Windows.Forms.Label()
        Me.dtp_ApplicableDate = New System.Windows.Forms.DateTimePicker()
        Me.lbl_FirstWeeklyOff = New System.Windows.Forms.Label()
        Me.ddl_FirstWeeklyOff = New CustomComboBox()
        Me.lbl_SecondWeeklyOff = New System.Windows.Forms.Label()
        Me.ddl_SecondWeeklyOff = New CustomComboBox()
        Me.lbl_Remarks = New System.Windows.Forms.Label()
        Me.txt_Remarks = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_Rules = New System.Windows.Forms.Label()
        Me.dgv_Rules = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.lbl_StartDay = New System.Windows.Forms.Label()
        Me.dtp_StartDay = New System.Windows.Forms.DateTimePicker()
        Me.lbl_Weeks = New System.Windows.Forms.Label()
        Me.dgv_WeeklyII_Status = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.pnl_Header.SuspendLayout()
        CType(Me.dgv_Rules, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv_WeeklyII_Status, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.pnl_Header.Size = New System.Drawing.Size(760, 34)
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
        Me.btn_Exit.Location = New System.Drawing.Point(677, 1)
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
        Me.btn_Save.Location = New System.Drawing.Point(596, 1)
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
        Me.lbl_Header.Size = New System.Drawing.Size(130, 19)
        Me.lbl_Header.TabIndex = 3
        Me.lbl_Header.Text = "Employee Group"
        '
        'lbl_Name
        '
        Me.lbl_Name.AutoSize = True
        Me.lbl_Name.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Name.Location = New System.Drawing.Point(15, 53)
        Me.lbl_Name.Name = "lbl_Name"
        Me.lbl_Name.Size = New System.Drawing.Size(74, 14)
        Me.lbl_Name.TabIndex = 4
        Me.lbl_Name.Text = "Group Name"
        '
        'txt_Name
        '
        Me.txt_Name.Location = New System.Drawing.Point(150, 50)
        Me.txt_Name.MaxLength = 50
        Me.txt_Name.Name = "txt_Name"
        Me.txt_Name.Size = New System.Drawing.Size(260, 21)
        Me.txt_Name.TabIndex = 5
        '
        'lbl_ApplicableDate
        '
        Me.lbl_ApplicableDate.AutoSize = True
        Me.lbl_ApplicableDate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ApplicableDate.Location = New System.Drawing.Point(15, 80)
        Me.lbl_ApplicableDate.Name = "lbl_ApplicableDate"
        Me.lbl_ApplicableDate.Size = New System.Drawing.Size(109, 14)
        Me.lbl_ApplicableDate.TabIndex = 6
        Me.lbl_ApplicableDate.Text = "Applicable Date"
        '
        'dtp_ApplicableDate
        '
        Me.dtp_ApplicableDate.CustomFormat = "dd/MM/yyyy"
        Me.dtp_ApplicableDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_ApplicableDate.Location = New System.Drawing.Point(150, 77)
        Me.dtp_ApplicableDate.Name = "dtp_ApplicableDate"
        Me.dtp_ApplicableDate.Size = New System.Drawing.Size(110, 21)
        Me.dtp_ApplicableDate.TabIndex = 7
        '
        'lbl_FirstWeeklyOff
        '
        Me.lbl_FirstWeeklyOff.AutoSize = True
        Me.lbl_FirstWeeklyOff.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_FirstWeeklyOff.Location = New System.Drawing.Point(15, 107)
        Me.lbl_FirstWeeklyOff.Name = "lbl_FirstWeeklyOff"
        Me.lbl_FirstWeeklyOff.Size = New System.Drawing.Size(116, 14)
        Me.lbl_FirstWeeklyOff.TabIndex = 8
        Me.lbl_FirstWeeklyOff.Text = "First Weekly Off"
        '
        'ddl_FirstWeeklyOff
        '
        Me.ddl_FirstWeeklyOff.ColumnNum = 1
        Me.ddl_FirstWeeklyOff.ColumnWidth = "240"
        Me.ddl_FirstWeeklyOff.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_FirstWeeklyOff.Location = New System.Drawing.Point(150, 104)
        Me.ddl_FirstWeeklyOff.Name = "ddl_FirstWeeklyOff"
        Me.ddl_FirstWeeklyOff.Size = New System.Drawing.Size(260, 22)
        Me.ddl_FirstWeeklyOff.TabIndex = 9
        '
        'lbl_SecondWeeklyOff
        '
        Me.lbl_SecondWeeklyOff.AutoSize = True
        Me.lbl_SecondWeeklyOff.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SecondWeeklyOff.Location = New System.Drawing.Point(15, 135)
        Me.lbl_SecondWeeklyOff.Name = "lbl_SecondWeeklyOff"
        Me.lbl_SecondWeeklyOff.Size = New System.Drawing.Size(123, 14)
        Me.lbl_SecondWeeklyOff.TabIndex = 10
        Me.lbl_SecondWeeklyOff.Text = "Second Weekly Off"
        '
        'ddl_SecondWeeklyOff
        '
        Me.ddl_SecondWeeklyOff.ColumnNum = 1
        Me.ddl_SecondWeeklyOff.ColumnWidth = "240"
        Me.ddl_SecondWeeklyOff.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_SecondWeeklyOff.Location = New System.Drawing.Point(150, 132)
        Me.ddl_SecondWeeklyOff.Name = "ddl_SecondWeeklyOff"
        Me.ddl_SecondWeeklyOff.Size = New System.Drawing.Size(260, 22)
        Me.ddl_SecondWeeklyOff.TabIndex = 11
        '
        'lbl_Remarks
        '
        Me.lbl_Remarks.AutoSize = True
        Me.lbl_Remarks.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Remarks.Location = New System.Drawing.Point(15, 163)
        Me.lbl_Remarks.Name = "lbl_Remarks"
        Me.lbl_Remarks.Size = New System.Drawing.Size(53, 14)
        Me.lbl_Remarks.TabIndex = 12
        Me.lbl_Remarks.Text = "Remarks"
        '
        'txt_Remarks
        '
        Me.txt_Remarks.Location = New System.Drawing.Point(150, 160)
        Me.txt_Remarks.MaxLength = 100
        Me.txt_Remarks.Name = "txt_Remarks"
        Me.txt_Remarks.Size = New System.Drawing.Size(260, 21)
        Me.txt_Remarks.TabIndex = 13
        '
        'lbl_Rules
        '
        Me.lbl_Rules.AutoSize = True
        Me.lbl_Rules.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Rules.Location = New System.Drawing.Point(15, 229)
        Me.lbl_Rules.Name = "lbl_Rules"
        Me.lbl_Rules.Size = New System.Drawing.Size(39, 14)
        Me.lbl_Rules.TabIndex = 14
        Me.lbl_Rules.Text = "Rules"
        '
        'dgv_Rules
        '
        Me.dgv_Rules.AllowUserToAddRows = False
        Me.dgv_Rules.AllowUserToDeleteRows = False
        Me.dgv_Rules.AllowUserToResizeRows = False
        Me.dgv_Rules.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Rules.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_Rules.Location = New System.Drawing.Point(15, 247)
        Me.dgv_Rules.Name = "dgv_Rules"
        Me.dgv_Rules.RowHeadersVisible = False
        Me.dgv_Rules.Size = New System.Drawing.Size(730, 200)
        Me.dgv_Rules.TabIndex = 15
        '
        'lbl_StartDay
        '
        Me.lbl_StartDay.AutoSize = True
        Me.lbl_StartDay.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_StartDay.Location = New System.Drawing.Point(275, 80)
        Me.lbl_StartDay.Name = "lbl_StartDay"
        Me.lbl_StartDay.Size = New System.Drawing.Size(95, 14)
        Me.lbl_StartDay.TabIndex = 16
        Me.lbl_StartDay.Text = "Month Start Day"
        '
        'dtp_StartDay
        '
        Me.dtp_StartDay.CustomFormat = "dd"
        Me.dtp_StartDay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_StartDay.Location = New System.Drawing.Point(380, 77)
        Me.dtp_StartDay.Name = "dtp_StartDay"
        Me.dtp_StartDay.ShowUpDown = True
        Me.dtp_StartDay.Size = New System.Drawing.Size(45, 21)
        Me.dtp_StartDay.TabIndex = 17
        '
        'lbl_Weeks
        '
        Me.lbl_Weeks.AutoSize = True
        Me.lbl_Weeks.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Weeks.Location = New System.Drawing.Point(440, 40)
        Me.lbl_Weeks.Name = "lbl_Weeks"
        Me.lbl_Weeks.Size = New System.Drawing.Size(160, 14)
        Me.lbl_Weeks.TabIndex = 18
        Me.lbl_Weeks.Text = "Weeks of Second Weekly Off"
        '
        'dgv_WeeklyII_Status
        '
        Me.dgv_WeeklyII_Status.AllowUserToAddRows = False
        Me.dgv_WeeklyII_Status.AllowUserToDeleteRows = False
        Me.dgv_WeeklyII_Status.AllowUserToResizeRows = False
        Me.dgv_WeeklyII_Status.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_WeeklyII_Status.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_WeeklyII_Status.Location = New System.Drawing.Point(440, 57)
        Me.dgv_WeeklyII_Status.Name = "dgv_WeeklyII_Status"
        Me.dgv_WeeklyII_Status.RowHeadersVisible = False
        Me.dgv_WeeklyII_Status.Size = New System.Drawing.Size(305, 165)
        Me.dgv_WeeklyII_Status.TabIndex = 19
        '
        'frm_CategoryMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 469)
        Me.Controls.Add(Me.dgv_WeeklyII_Status)
        Me.Controls.Add(Me.lbl_Weeks)
        Me.Controls.Add(Me.dtp_StartDay)
        Me.Controls.Add(Me.lbl_StartDay)
        Me.Controls.Add(Me.dgv_Rules)
        Me.Controls.Add(Me.lbl_Rules)
        Me.Controls.Add(Me.txt_Remarks)
        Me.Controls.Add(Me.lbl_Remarks)
        Me.Controls.Add(Me.ddl_SecondWeeklyOff)
        Me.Controls.Add(Me.lbl_SecondWeeklyOff)
        Me.Controls.Add(Me.ddl_FirstWeeklyOff)
        Me.Controls.Add(Me.lbl_FirstWeeklyOff)
        Me.Controls.Add(Me.dtp_ApplicableDate)
        Me.Controls.Add(Me.lbl_ApplicableDate)
        Me.Controls.Add(Me.txt_Name)
        Me.Controls.Add(Me.lbl_Name)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_CategoryMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Employee Group"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.dgv_Rules, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv_WeeklyII_Status, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents lbl_Name As System.Windows.Forms.Label
    Friend WithEvents txt_Name As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_ApplicableDate As System.Windows.Forms.Label
    Friend WithEvents dtp_ApplicableDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_FirstWeeklyOff As System.Windows.Forms.Label
    Friend WithEvents ddl_FirstWeeklyOff As CustomComboBox
    Friend WithEvents lbl_SecondWeeklyOff As System.Windows.Forms.Label
    Friend WithEvents ddl_SecondWeeklyOff As CustomComboBox
    Friend WithEvents lbl_Remarks As System.Windows.Forms.Label
    Friend WithEvents txt_Remarks As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_Rules As System.Windows.Forms.Label
    Friend WithEvents dgv_Rules As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents lbl_StartDay As System.Windows.Forms.Label
    Friend WithEvents dtp_StartDay As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_Weeks As System.Windows.Forms.Label
    Friend WithEvents dgv_WeeklyII_Status As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents ep As System.Windows.Forms.ErrorProvider
End Class
