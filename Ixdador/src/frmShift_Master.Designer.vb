<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShift_Master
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
        Me.lbl_DispName = New System.Windows.Forms.Label()
        Me.txt_DispName = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_ShiftStart = New System.Windows.Forms.Label()
        Me.dtp_ShiftStart = New System.Windows.Forms.DateTimePicker()
        Me.lbl_ShiftEnd = New System.Windows.Forms.Label()
        Me.dtp_ShiftEnd = New System.Windows.Forms.DateTimePicker()
        Me.lbl_GraceBefore = New System.Windows.Forms.Label()
        Me.txt_GraceBefore = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_GraceAfter = New System.Windows.Forms.Label()
        Me.txt_GraceAfter = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_HalfDayEnd = New System.Windows.Forms.Label()
        Me.dtp_HalfDayEnd = New System.Windows.Forms.DateTimePicker()
        Me.lbl_HalfDayMinWork = New System.Windows.Forms.Label()
        Me.txt_HalfDayMinWork = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_ApplyMonth = New System.Windows.Forms.Label()
        Me.dtp_ApplyMonth = New System.Windows.Forms.DateTimePicker()
        Me.lbl_Break = New System.Windows.Forms.Label()
        Me.dgv_Break = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.chk_NightShift = New System.Windows.Forms.CheckBox()
        Me.txt_BreakName = New CustomTextBox.CustomTextBox(Me.components)
        Me.dtp_BreakStart = New System.Windows.Forms.DateTimePicker()
        Me.dtp_BreakEnd = New System.Windows.Forms.DateTimePicker()
        Me.btn_AddBreak = New System.Windows.Forms.Button()
        Me.btn_RemoveBreak = New System.Windows.Forms.Button()
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.pnl_Header.SuspendLayout()
        CType(Me.dgv_Break, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.pnl_Header.Size = New System.Drawing.Size(520, 34)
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
        Me.btn_Exit.Location = New System.Drawing.Point(437, 1)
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
        Me.btn_Save.Location = New System.Drawing.Point(356, 1)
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
        Me.lbl_Header.Text = "Shift Master"
        '
        'lbl_Name
        '
        Me.lbl_Name.AutoSize = True
        Me.lbl_Name.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Name.Location = New System.Drawing.Point(15, 53)
        Me.lbl_Name.Name = "lbl_Name"
        Me.lbl_Name.Size = New System.Drawing.Size(74, 14)
        Me.lbl_Name.TabIndex = 4
        Me.lbl_Name.Text = "Shift Name"
        '
        'txt_Name
        '
        Me.txt_Name.Location = New System.Drawing.Point(150, 50)
        Me.txt_Name.MaxLength = 50
        Me.txt_Name.Name = "txt_Name"
        Me.txt_Name.Size = New System.Drawing.Size(260, 21)
        Me.txt_Name.TabIndex = 5
        '
        'lbl_DispName
        '
        Me.lbl_DispName.AutoSize = True
        Me.lbl_DispName.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_DispName.Location = New System.Drawing.Point(15, 80)
        Me.lbl_DispName.Name = "lbl_DispName"
        Me.lbl_DispName.Size = New System.Drawing.Size(88, 14)
        Me.lbl_DispName.TabIndex = 6
        Me.lbl_DispName.Text = "Display Name"
        '
        'txt_DispName
        '
        Me.txt_DispName.Location = New System.Drawing.Point(150, 77)
        Me.txt_DispName.MaxLength = 20
        Me.txt_DispName.Name = "txt_DispName"
        Me.txt_DispName.Size = New System.Drawing.Size(260, 21)
        Me.txt_DispName.TabIndex = 7
        '
        'lbl_ShiftStart
        '
        Me.lbl_ShiftStart.AutoSize = True
        Me.lbl_ShiftStart.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ShiftStart.Location = New System.Drawing.Point(15, 107)
        Me.lbl_ShiftStart.Name = "lbl_ShiftStart"
        Me.lbl_ShiftStart.Size = New System.Drawing.Size(81, 14)
        Me.lbl_ShiftStart.TabIndex = 8
        Me.lbl_ShiftStart.Text = "Shift Start"
        '
        'dtp_ShiftStart
        '
        Me.dtp_ShiftStart.CustomFormat = "HH:mm"
        Me.dtp_ShiftStart.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_ShiftStart.Location = New System.Drawing.Point(150, 104)
        Me.dtp_ShiftStart.Name = "dtp_ShiftStart"
        Me.dtp_ShiftStart.ShowUpDown = True
        Me.dtp_ShiftStart.Size = New System.Drawing.Size(80, 21)
        Me.dtp_ShiftStart.TabIndex = 9
        '
        'lbl_ShiftEnd
        '
        Me.lbl_ShiftEnd.AutoSize = True
        Me.lbl_ShiftEnd.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ShiftEnd.Location = New System.Drawing.Point(15, 134)
        Me.lbl_ShiftEnd.Name = "lbl_ShiftEnd"
        Me.lbl_ShiftEnd.Size = New System.Drawing.Size(67, 14)
        Me.lbl_ShiftEnd.TabIndex = 10
        Me.lbl_ShiftEnd.Text = "Shift End"
        '
        'dtp_ShiftEnd
        '
        Me.dtp_ShiftEnd.CustomFormat = "HH:mm"
        Me.dtp_ShiftEnd.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_ShiftEnd.Location = New System.Drawing.Point(150, 131)
        Me.dtp_ShiftEnd.Name = "dtp_ShiftEnd"
        Me.dtp_ShiftEnd.ShowUpDown = True
        Me.dtp_ShiftEnd.Size = New System.Drawing.Size(80, 21)
        Me.dtp_ShiftEnd.TabIndex = 11
        '
        'lbl_GraceBefore
        '
        Me.lbl_GraceBefore.AutoSize = True
        Me.lbl_GraceBefore.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_GraceBefore.Location = New System.Drawing.Point(15, 161)
        Me.lbl_GraceBefore.Name = "lbl_GraceBefore"
        Me.lbl_GraceBefore.Size = New System.Drawing.Size(137, 14)
        Me.lbl_GraceBefore.TabIndex = 12
        Me.lbl_GraceBefore.Text = "Grace Before (Min.)"
        '
        'txt_GraceBefore
        '
        Me.txt_GraceBefore.Location = New System.Drawing.Point(150, 158)
        Me.txt_GraceBefore.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_WHOLENUMBER
        Me.txt_GraceBefore.MaxLength = 4
        Me.txt_GraceBefore.Name = "txt_GraceBefore"
        Me.txt_GraceBefore.Size = New System.Drawing.Size(80, 21)
        Me.txt_GraceBefore.TabIndex = 13
        '
        'lbl_GraceAfter
        '
        Me.lbl_GraceAfter.AutoSize = True
        Me.lbl_GraceAfter.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_GraceAfter.Location = New System.Drawing.Point(15, 188)
        Me.lbl_GraceAfter.Name = "lbl_GraceAfter"
        Me.lbl_GraceAfter.Size = New System.Drawing.Size(130, 14)
        Me.lbl_GraceAfter.TabIndex = 14
        Me.lbl_GraceAfter.Text = "Grace After (Min.)"
        '
        'txt_GraceAfter
        '
        Me.txt_GraceAfter.Location = New System.Drawing.Point(150, 185)
        Me.txt_GraceAfter.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_WHOLENUMBER
        Me.txt_GraceAfter.MaxLength = 4
        Me.txt_GraceAfter.Name = "txt_GraceAfter"
        Me.txt_GraceAfter.Size = New System.Drawing.Size(80, 21)
        Me.txt_GraceAfter.TabIndex = 15
        '
        'lbl_HalfDayEnd
        '
        Me.lbl_HalfDayEnd.AutoSize = True
        Me.lbl_HalfDayEnd.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_HalfDayEnd.Location = New System.Drawing.Point(15, 215)
        Me.lbl_HalfDayEnd.Name = "lbl_HalfDayEnd"
        Me.lbl_HalfDayEnd.Size = New System.Drawing.Size(88, 14)
        Me.lbl_HalfDayEnd.TabIndex = 16
        Me.lbl_HalfDayEnd.Text = "Half Day End"
        '
        'dtp_HalfDayEnd
        '
        Me.dtp_HalfDayEnd.CustomFormat = "HH:mm"
        Me.dtp_HalfDayEnd.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_HalfDayEnd.Location = New System.Drawing.Point(150, 212)
        Me.dtp_HalfDayEnd.Name = "dtp_HalfDayEnd"
        Me.dtp_HalfDayEnd.ShowUpDown = True
        Me.dtp_HalfDayEnd.Size = New System.Drawing.Size(80, 21)
        Me.dtp_HalfDayEnd.TabIndex = 17
        '
        'lbl_HalfDayMinWork
        '
        Me.lbl_HalfDayMinWork.AutoSize = True
        Me.lbl_HalfDayMinWork.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_HalfDayMinWork.Location = New System.Drawing.Point(15, 242)
        Me.lbl_HalfDayMinWork.Name = "lbl_HalfDayMinWork"
        Me.lbl_HalfDayMinWork.Size = New System.Drawing.Size(144, 14)
        Me.lbl_HalfDayMinWork.TabIndex = 18
        Me.lbl_HalfDayMinWork.Text = "Half Day Work (Min.)"
        '
        'txt_HalfDayMinWork
        '
        Me.txt_HalfDayMinWork.Location = New System.Drawing.Point(150, 239)
        Me.txt_HalfDayMinWork.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_WHOLENUMBER
        Me.txt_HalfDayMinWork.MaxLength = 4
        Me.txt_HalfDayMinWork.Name = "txt_HalfDayMinWork"
        Me.txt_HalfDayMinWork.Size = New System.Drawing.Size(80, 21)
        Me.txt_HalfDayMinWork.TabIndex = 19
        '
        'lbl_ApplyMonth
        '
        Me.lbl_ApplyMonth.AutoSize = True
        Me.lbl_ApplyMonth.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ApplyMonth.Location = New System.Drawing.Point(15, 269)
        Me.lbl_ApplyMonth.Name = "lbl_ApplyMonth"
        Me.lbl_ApplyMonth.Size = New System.Drawing.Size(116, 14)
        Me.lbl_ApplyMonth.TabIndex = 20
        Me.lbl_ApplyMonth.Text = "Applicable Month"
        '
        'dtp_ApplyMonth
        '
        Me.dtp_ApplyMonth.CustomFormat = "MMM/yyyy"
        Me.dtp_ApplyMonth.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_ApplyMonth.Location = New System.Drawing.Point(150, 266)
        Me.dtp_ApplyMonth.Name = "dtp_ApplyMonth"
        Me.dtp_ApplyMonth.Size = New System.Drawing.Size(100, 21)
        Me.dtp_ApplyMonth.TabIndex = 21
        '
        'lbl_Break
        '
        Me.lbl_Break.AutoSize = True
        Me.lbl_Break.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Break.Location = New System.Drawing.Point(15, 295)
        Me.lbl_Break.Name = "lbl_Break"
        Me.lbl_Break.Size = New System.Drawing.Size(46, 14)
        Me.lbl_Break.TabIndex = 22
        Me.lbl_Break.Text = "Breaks"
        '
        'dgv_Break
        '
        Me.dgv_Break.AllowUserToAddRows = False
        Me.dgv_Break.AllowUserToDeleteRows = False
        Me.dgv_Break.AllowUserToResizeRows = False
        Me.dgv_Break.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Break.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_Break.Location = New System.Drawing.Point(15, 342)
        Me.dgv_Break.Name = "dgv_Break"
        Me.dgv_Break.RowHeadersVisible = False
        Me.dgv_Break.Size = New System.Drawing.Size(490, 120)
        Me.dgv_Break.TabIndex = 29
        '
        'chk_NightShift
        '
        Me.chk_NightShift.AutoSize = True
        Me.chk_NightShift.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_NightShift.Location = New System.Drawing.Point(245, 132)
        Me.chk_NightShift.Name = "chk_NightShift"
        Me.chk_NightShift.Size = New System.Drawing.Size(190, 18)
        Me.chk_NightShift.TabIndex = 12
        Me.chk_NightShift.Text = "Night Shift (ends next day)"
        Me.chk_NightShift.UseVisualStyleBackColor = True
        '
        'txt_BreakName
        '
        Me.txt_BreakName.Location = New System.Drawing.Point(15, 314)
        Me.txt_BreakName.MaxLength = 30
        Me.txt_BreakName.Name = "txt_BreakName"
        Me.txt_BreakName.Size = New System.Drawing.Size(130, 21)
        Me.txt_BreakName.TabIndex = 24
        '
        'dtp_BreakStart
        '
        Me.dtp_BreakStart.CustomFormat = "HH:mm"
        Me.dtp_BreakStart.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_BreakStart.Location = New System.Drawing.Point(150, 314)
        Me.dtp_BreakStart.Name = "dtp_BreakStart"
        Me.dtp_BreakStart.ShowUpDown = True
        Me.dtp_BreakStart.Size = New System.Drawing.Size(70, 21)
        Me.dtp_BreakStart.TabIndex = 25
        '
        'dtp_BreakEnd
        '
        Me.dtp_BreakEnd.CustomFormat = "HH:mm"
        Me.dtp_BreakEnd.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_BreakEnd.Location = New System.Drawing.Point(225, 314)
        Me.dtp_BreakEnd.Name = "dtp_BreakEnd"
        Me.dtp_BreakEnd.ShowUpDown = True
        Me.dtp_BreakEnd.Size = New System.Drawing.Size(70, 21)
        Me.dtp_BreakEnd.TabIndex = 26
        '
        'btn_AddBreak
        '
        Me.btn_AddBreak.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_AddBreak.Location = New System.Drawing.Point(300, 312)
        Me.btn_AddBreak.Name = "btn_AddBreak"
        Me.btn_AddBreak.Size = New System.Drawing.Size(90, 25)
        Me.btn_AddBreak.TabIndex = 27
        Me.btn_AddBreak.Text = "&Add Break"
        Me.btn_AddBreak.UseVisualStyleBackColor = True
        '
        'btn_RemoveBreak
        '
        Me.btn_RemoveBreak.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_RemoveBreak.Location = New System.Drawing.Point(395, 312)
        Me.btn_RemoveBreak.Name = "btn_RemoveBreak"
        Me.btn_RemoveBreak.Size = New System.Drawing.Size(110, 25)
        Me.btn_RemoveBreak.TabIndex = 28
        Me.btn_RemoveBreak.Text = "&Remove Break"
        Me.btn_RemoveBreak.UseVisualStyleBackColor = True
        '
        'ep
        '
        Me.ep.ContainerControl = Me
        '
        'frmShift_Master
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 475)
        Me.Controls.Add(Me.btn_RemoveBreak)
        Me.Controls.Add(Me.btn_AddBreak)
        Me.Controls.Add(Me.dtp_BreakEnd)
        Me.Controls.Add(Me.dtp_BreakStart)
        Me.Controls.Add(Me.txt_BreakName)
        Me.Controls.Add(Me.chk_NightShift)
        Me.Controls.Add(Me.dgv_Break)
        Me.Controls.Add(Me.lbl_Break)
        Me.Controls.Add(Me.dtp_ApplyMonth)
        Me.Controls.Add(Me.lbl_ApplyMonth)
        Me.Controls.Add(Me.txt_HalfDayMinWork)
        Me.Controls.Add(Me.lbl_HalfDayMinWork)
        Me.Controls.Add(Me.dtp_HalfDayEnd)
        Me.Controls.Add(Me.lbl_HalfDayEnd)
        Me.Controls.Add(Me.txt_GraceAfter)
        Me.Controls.Add(Me.lbl_GraceAfter)
        Me.Controls.Add(Me.txt_GraceBefore)
        Me.Controls.Add(Me.lbl_GraceBefore)
        Me.Controls.Add(Me.dtp_ShiftEnd)
        Me.Controls.Add(Me.lbl_ShiftEnd)
        Me.Controls.Add(Me.dtp_ShiftStart)
        Me.Controls.Add(Me.lbl_ShiftStart)
        Me.Controls.Add(Me.txt_DispName)
        Me.Controls.Add(Me.lbl_DispName)
        Me.Controls.Add(Me.txt_Name)
        Me.Controls.Add(Me.lbl_Name)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmShift_Master"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Shift Master"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.dgv_Break, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents lbl_DispName As System.Windows.Forms.Label
    Friend WithEvents txt_DispName As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_ShiftStart As System.Windows.Forms.Label
    Friend WithEvents dtp_ShiftStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_ShiftEnd As System.Windows.Forms.Label
    Friend WithEvents dtp_ShiftEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_GraceBefore As System.Windows.Forms.Label
    Friend WithEvents txt_GraceBefore As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_GraceAfter As System.Windows.Forms.Label
    Friend WithEvents txt_GraceAfter As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_HalfDayEnd As System.Windows.Forms.Label
    Friend WithEvents dtp_HalfDayEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_HalfDayMinWork As System.Windows.Forms.Label
    Friend WithEvents txt_HalfDayMinWork As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_ApplyMonth As System.Windows.Forms.Label
    Friend WithEvents dtp_ApplyMonth As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_Break As System.Windows.Forms.Label
    Friend WithEvents dgv_Break As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents chk_NightShift As System.Windows.Forms.CheckBox
    Friend WithEvents txt_BreakName As CustomTextBox.CustomTextBox
    Friend WithEvents dtp_BreakStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtp_BreakEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents btn_AddBreak As System.Windows.Forms.Button
    Friend WithEvents btn_RemoveBreak As System.Windows.Forms.Button
    Friend WithEvents ep As System.Windows.Forms.ErrorProvider
End Class
