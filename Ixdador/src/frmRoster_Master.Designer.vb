<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRoster_Master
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
        Me.lbl_Category = New System.Windows.Forms.Label()
        Me.ddl_Category = New CustomComboBox()
        Me.lbl_ShiftGroup = New System.Windows.Forms.Label()
        Me.ddl_ShiftGroup = New CustomComboBox()
        Me.lbl_Pattern = New System.Windows.Forms.Label()
        Me.ddl_Pattern = New CustomComboBox()
        Me.lbl_StartDate = New System.Windows.Forms.Label()
        Me.dtp_StartDate = New System.Windows.Forms.DateTimePicker()
        Me.lbl_EndDate = New System.Windows.Forms.Label()
        Me.dtp_EndDate = New System.Windows.Forms.DateTimePicker()
        Me.lbl_FirstWeeklyOff = New System.Windows.Forms.Label()
        Me.ddl_FirstWeeklyOff = New CustomComboBox()
        Me.lbl_SecondWeeklyOff = New System.Windows.Forms.Label()
        Me.ddl_SecondWeeklyOff = New CustomComboBox()
        Me.lbl_OnDays = New System.Windows.Forms.Label()
        Me.txt_OnDays = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_DayStatus = New System.Windows.Forms.Label()
        Me.ddl_DayStatus = New CustomComboBox()
        Me.btn_ShowDays = New System.Windows.Forms.Button()
        Me.lbl_Roster = New System.Windows.Forms.Label()
        Me.dgv_Roster = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.pnl_Header.SuspendLayout()
        CType(Me.dgv_Roster, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.pnl_Header.Size = New System.Drawing.Size(560, 34)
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
        Me.btn_Exit.Location = New System.Drawing.Point(477, 1)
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
        Me.btn_Save.Location = New System.Drawing.Point(396, 1)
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
        Me.lbl_Header.Size = New System.Drawing.Size(112, 19)
        Me.lbl_Header.TabIndex = 3
        Me.lbl_Header.Text = "Shift Roster"
        '
        'lbl_Name
        '
        Me.lbl_Name.AutoSize = True
        Me.lbl_Name.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Name.Location = New System.Drawing.Point(15, 53)
        Me.lbl_Name.Name = "lbl_Name"
        Me.lbl_Name.Size = New System.Drawing.Size(81, 14)
        Me.lbl_Name.TabIndex = 4
        Me.lbl_Name.Text = "Roster Name"
        '
        'txt_Name
        '
        Me.txt_Name.Location = New System.Drawing.Point(160, 50)
        Me.txt_Name.MaxLength = 30
        Me.txt_Name.Name = "txt_Name"
        Me.txt_Name.Size = New System.Drawing.Size(260, 21)
        Me.txt_Name.TabIndex = 5
        '
        'lbl_Category
        '
        Me.lbl_Category.AutoSize = True
        Me.lbl_Category.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Category.Location = New System.Drawing.Point(15, 80)
        Me.lbl_Category.Name = "lbl_Category"
        Me.lbl_Category.Size = New System.Drawing.Size(102, 14)
        Me.lbl_Category.TabIndex = 6
        Me.lbl_Category.Text = "Employee Group"
        '
        'ddl_Category
        '
        Me.ddl_Category.ColumnNum = 1
        Me.ddl_Category.ColumnWidth = "240"
        Me.ddl_Category.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_Category.Location = New System.Drawing.Point(160, 77)
        Me.ddl_Category.Name = "ddl_Category"
        Me.ddl_Category.Size = New System.Drawing.Size(260, 22)
        Me.ddl_Category.TabIndex = 7
        '
        'lbl_ShiftGroup
        '
        Me.lbl_ShiftGroup.AutoSize = True
        Me.lbl_ShiftGroup.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ShiftGroup.Location = New System.Drawing.Point(15, 107)
        Me.lbl_ShiftGroup.Name = "lbl_ShiftGroup"
        Me.lbl_ShiftGroup.Size = New System.Drawing.Size(81, 14)
        Me.lbl_ShiftGroup.TabIndex = 8
        Me.lbl_ShiftGroup.Text = "Shift Group"
        '
        'ddl_ShiftGroup
        '
        Me.ddl_ShiftGroup.ColumnNum = 1
        Me.ddl_ShiftGroup.ColumnWidth = "240"
        Me.ddl_ShiftGroup.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_ShiftGroup.Location = New System.Drawing.Point(160, 104)
        Me.ddl_ShiftGroup.Name = "ddl_ShiftGroup"
        Me.ddl_ShiftGroup.Size = New System.Drawing.Size(260, 22)
        Me.ddl_ShiftGroup.TabIndex = 9
        '
        'lbl_Pattern
        '
        Me.lbl_Pattern.AutoSize = True
        Me.lbl_Pattern.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Pattern.Location = New System.Drawing.Point(15, 134)
        Me.lbl_Pattern.Name = "lbl_Pattern"
        Me.lbl_Pattern.Size = New System.Drawing.Size(130, 14)
        Me.lbl_Pattern.TabIndex = 10
        Me.lbl_Pattern.Text = "Shift Pattern Type"
        '
        'ddl_Pattern
        '
        Me.ddl_Pattern.ColumnNum = 1
        Me.ddl_Pattern.ColumnWidth = "240"
        Me.ddl_Pattern.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_Pattern.Location = New System.Drawing.Point(160, 131)
        Me.ddl_Pattern.Name = "ddl_Pattern"
        Me.ddl_Pattern.Size = New System.Drawing.Size(260, 22)
        Me.ddl_Pattern.TabIndex = 11
        '
        'lbl_StartDate
        '
        Me.lbl_StartDate.AutoSize = True
        Me.lbl_StartDate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_StartDate.Location = New System.Drawing.Point(15, 161)
        Me.lbl_StartDate.Name = "lbl_StartDate"
        Me.lbl_StartDate.Size = New System.Drawing.Size(74, 14)
        Me.lbl_StartDate.TabIndex = 12
        Me.lbl_StartDate.Text = "Start Date"
        '
        'dtp_StartDate
        '
        Me.dtp_StartDate.CustomFormat = "dd/MM/yyyy"
        Me.dtp_StartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_StartDate.Location = New System.Drawing.Point(160, 158)
        Me.dtp_StartDate.Name = "dtp_StartDate"
        Me.dtp_StartDate.Size = New System.Drawing.Size(110, 21)
        Me.dtp_StartDate.TabIndex = 13
        '
        'lbl_EndDate
        '
        Me.lbl_EndDate.AutoSize = True
        Me.lbl_EndDate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_EndDate.Location = New System.Drawing.Point(15, 188)
        Me.lbl_EndDate.Name = "lbl_EndDate"
        Me.lbl_EndDate.Size = New System.Drawing.Size(60, 14)
        Me.lbl_EndDate.TabIndex = 14
        Me.lbl_EndDate.Text = "End Date"
        '
        'dtp_EndDate
        '
        Me.dtp_EndDate.CustomFormat = "dd/MM/yyyy"
        Me.dtp_EndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_EndDate.Location = New System.Drawing.Point(160, 185)
        Me.dtp_EndDate.Name = "dtp_EndDate"
        Me.dtp_EndDate.Size = New System.Drawing.Size(110, 21)
        Me.dtp_EndDate.TabIndex = 15
        '
        'lbl_FirstWeeklyOff
        '
        Me.lbl_FirstWeeklyOff.AutoSize = True
        Me.lbl_FirstWeeklyOff.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_FirstWeeklyOff.Location = New System.Drawing.Point(15, 215)
        Me.lbl_FirstWeeklyOff.Name = "lbl_FirstWeeklyOff"
        Me.lbl_FirstWeeklyOff.Size = New System.Drawing.Size(116, 14)
        Me.lbl_FirstWeeklyOff.TabIndex = 16
        Me.lbl_FirstWeeklyOff.Text = "First Weekly Off"
        '
        'ddl_FirstWeeklyOff
        '
        Me.ddl_FirstWeeklyOff.ColumnNum = 1
        Me.ddl_FirstWeeklyOff.ColumnWidth = "240"
        Me.ddl_FirstWeeklyOff.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_FirstWeeklyOff.Location = New System.Drawing.Point(160, 212)
        Me.ddl_FirstWeeklyOff.Name = "ddl_FirstWeeklyOff"
        Me.ddl_FirstWeeklyOff.Size = New System.Drawing.Size(260, 22)
        Me.ddl_FirstWeeklyOff.TabIndex = 17
        '
        'lbl_SecondWeeklyOff
        '
        Me.lbl_SecondWeeklyOff.AutoSize = True
        Me.lbl_SecondWeeklyOff.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SecondWeeklyOff.Location = New System.Drawing.Point(15, 242)
        Me.lbl_SecondWeeklyOff.Name = "lbl_SecondWeeklyOff"
        Me.lbl_SecondWeeklyOff.Size = New System.Drawing.Size(123, 14)
        Me.lbl_SecondWeeklyOff.TabIndex = 18
        Me.lbl_SecondWeeklyOff.Text = "Second Weekly Off"
        '
        'ddl_SecondWeeklyOff
        '
        Me.ddl_SecondWeeklyOff.ColumnNum = 1
        Me.ddl_SecondWeeklyOff.ColumnWidth = "240"
        Me.ddl_SecondWeeklyOff.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_SecondWeeklyOff.Location = New System.Drawing.Point(160, 239)
        Me.ddl_SecondWeeklyOff.Name = "ddl_SecondWeeklyOff"
        Me.ddl_SecondWeeklyOff.Size = New System.Drawing.Size(260, 22)
        Me.ddl_SecondWeeklyOff.TabIndex = 19
        '
        'lbl_OnDays
        '
        Me.lbl_OnDays.AutoSize = True
        Me.lbl_OnDays.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_OnDays.Location = New System.Drawing.Point(15, 269)
        Me.lbl_OnDays.Name = "lbl_OnDays"
        Me.lbl_OnDays.Size = New System.Drawing.Size(116, 14)
        Me.lbl_OnDays.TabIndex = 20
        Me.lbl_OnDays.Text = "Second Weekly No"
        '
        'txt_OnDays
        '
        Me.txt_OnDays.Location = New System.Drawing.Point(160, 266)
        Me.txt_OnDays.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.All
        Me.txt_OnDays.MaxLength = 20
        Me.txt_OnDays.Name = "txt_OnDays"
        Me.txt_OnDays.Size = New System.Drawing.Size(120, 21)
        Me.txt_OnDays.TabIndex = 21
        '
        'lbl_DayStatus
        '
        Me.lbl_DayStatus.AutoSize = True
        Me.lbl_DayStatus.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_DayStatus.Location = New System.Drawing.Point(15, 296)
        Me.lbl_DayStatus.Name = "lbl_DayStatus"
        Me.lbl_DayStatus.Size = New System.Drawing.Size(144, 14)
        Me.lbl_DayStatus.TabIndex = 22
        Me.lbl_DayStatus.Text = "Second Weekly Status"
        '
        'ddl_DayStatus
        '
        Me.ddl_DayStatus.ColumnNum = 1
        Me.ddl_DayStatus.ColumnWidth = "240"
        Me.ddl_DayStatus.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_DayStatus.Location = New System.Drawing.Point(160, 293)
        Me.ddl_DayStatus.Name = "ddl_DayStatus"
        Me.ddl_DayStatus.Size = New System.Drawing.Size(260, 22)
        Me.ddl_DayStatus.TabIndex = 23
        '
        'btn_ShowDays
        '
        Me.btn_ShowDays.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ShowDays.Location = New System.Drawing.Point(440, 290)
        Me.btn_ShowDays.Name = "btn_ShowDays"
        Me.btn_ShowDays.Size = New System.Drawing.Size(105, 25)
        Me.btn_ShowDays.TabIndex = 24
        Me.btn_ShowDays.Text = "Show &Days"
        Me.btn_ShowDays.UseVisualStyleBackColor = True
        '
        'lbl_Roster
        '
        Me.lbl_Roster.AutoSize = True
        Me.lbl_Roster.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Roster.Location = New System.Drawing.Point(15, 322)
        Me.lbl_Roster.Name = "lbl_Roster"
        Me.lbl_Roster.Size = New System.Drawing.Size(81, 14)
        Me.lbl_Roster.TabIndex = 25
        Me.lbl_Roster.Text = "Roster Days"
        '
        'dgv_Roster
        '
        Me.dgv_Roster.AllowUserToAddRows = False
        Me.dgv_Roster.AllowUserToDeleteRows = False
        Me.dgv_Roster.AllowUserToResizeRows = False
        Me.dgv_Roster.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Roster.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_Roster.Location = New System.Drawing.Point(15, 340)
        Me.dgv_Roster.Name = "dgv_Roster"
        Me.dgv_Roster.ReadOnly = True
        Me.dgv_Roster.RowHeadersVisible = False
        Me.dgv_Roster.Size = New System.Drawing.Size(530, 150)
        Me.dgv_Roster.TabIndex = 26
        '
        'ep
        '
        Me.ep.ContainerControl = Me
        '
        'frmRoster_Master
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 505)
        Me.Controls.Add(Me.dgv_Roster)
        Me.Controls.Add(Me.lbl_Roster)
        Me.Controls.Add(Me.btn_ShowDays)
        Me.Controls.Add(Me.ddl_DayStatus)
        Me.Controls.Add(Me.lbl_DayStatus)
        Me.Controls.Add(Me.txt_OnDays)
        Me.Controls.Add(Me.lbl_OnDays)
        Me.Controls.Add(Me.ddl_SecondWeeklyOff)
        Me.Controls.Add(Me.lbl_SecondWeeklyOff)
        Me.Controls.Add(Me.ddl_FirstWeeklyOff)
        Me.Controls.Add(Me.lbl_FirstWeeklyOff)
        Me.Controls.Add(Me.dtp_EndDate)
        Me.Controls.Add(Me.lbl_EndDate)
        Me.Controls.Add(Me.dtp_StartDate)
        Me.Controls.Add(Me.lbl_StartDate)
        Me.Controls.Add(Me.ddl_Pattern)
        Me.Controls.Add(Me.lbl_Pattern)
        Me.Controls.Add(Me.ddl_ShiftGroup)
        Me.Controls.Add(Me.lbl_ShiftGroup)
        Me.Controls.Add(Me.ddl_Category)
        Me.Controls.Add(Me.lbl_Category)
        Me.Controls.Add(Me.txt_Name)
        Me.Controls.Add(Me.lbl_Name)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmRoster_Master"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Shift Roster"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.dgv_Roster, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents lbl_Name As System.Windows.Forms.Label
    Friend WithEvents txt_Name As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_Category As System.Windows.Forms.Label
    Friend WithEvents ddl_Category As CustomComboBox
    Friend WithEvents lbl_ShiftGroup As System.Windows.Forms.Label
    Friend WithEvents ddl_ShiftGroup As CustomComboBox
    Friend WithEvents lbl_Pattern As System.Windows.Forms.Label
    Friend WithEvents ddl_Pattern As CustomComboBox
    Friend WithEvents lbl_StartDate As System.Windows.Forms.Label
    Friend WithEvents dtp_StartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_EndDate As System.Windows.Forms.Label
    Friend WithEvents dtp_EndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_FirstWeeklyOff As System.Windows.Forms.Label
    Friend WithEvents ddl_FirstWeeklyOff As CustomComboBox
    Friend WithEvents lbl_SecondWeeklyOff As System.Windows.Forms.Label
    Friend WithEvents ddl_SecondWeeklyOff As CustomComboBox
    Friend WithEvents lbl_OnDays As System.Windows.Forms.Label
    Friend WithEvents txt_OnDays As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_DayStatus As System.Windows.Forms.Label
    Friend WithEvents ddl_DayStatus As CustomComboBox
    Friend WithEvents btn_ShowDays As System.Windows.Forms.Button
    Friend WithEvents lbl_Roster As System.Windows.Forms.Label
    Friend WithEvents dgv_Roster As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents ep As System.Windows.Forms.ErrorProvider
End Class

