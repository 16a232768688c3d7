Partial Class frm_EmployeeMaster
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_EmployeeMaster))
        '
        'Grp_LeaveAssign
        '
        Grp_LeaveAssign.Controls.Add(Me.dtp_CalenderMonth)
        Grp_LeaveAssign.Controls.Add(Me.Label61)
        Grp_LeaveAssign.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Grp_LeaveAssign.ForeColor = System.Drawing.SystemColors.HotTrack
        Grp_LeaveAssign.Location = New System.Drawing.Point(3, 157)
        Grp_LeaveAssign.Name = "Grp_LeaveAssign"
        Grp_LeaveAssign.Size = New System.Drawing.Size(733, 313)
        Grp_LeaveAssign.TabIndex = 1
        Grp_LeaveAssign.TabStop = False
        Grp_LeaveAssign.Text = "Leave Assignment"
        '
        'btn_PreMonth
        '
        Me.btn_PreMonth.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_PreMonth.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_PreMonth.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_PreMonth.Image = My.Resources.Resources.Button_Previous_icon__1_
        Me.btn_PreMonth.Location = New System.Drawing.Point(675, 11)
        Me.btn_PreMonth.Name = "btn_PreMonth"
        Me.btn_PreMonth.Size = New System.Drawing.Size(24, 21)
        Me.btn_PreMonth.TabIndex = 40
        Me.btn_PreMonth.UseVisualStyleBackColor = True
        '
        'btn_NextMonth
        '
        Me.btn_NextMonth.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_NextMonth.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_NextMonth.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_NextMonth.Image = My.Resources.Resources.Button_Next_icon
        Me.btn_NextMonth.Location = New System.Drawing.Point(699, 11)
        Me.btn_NextMonth.Name = "btn_NextMonth"
        Me.btn_NextMonth.Size = New System.Drawing.Size(24, 21)
        Me.btn_NextMonth.TabIndex = 39
        Me.btn_NextMonth.UseVisualStyleBackColor = True
        '
        'dgv_LeaveCalender
        '
        Me.dgv_LeaveCalender.AllowUserToAddRows = False
        Me.dgv_LeaveCalender.AllowUserToDeleteRows = False
        Me.dgv_LeaveCalender.BackgroundColor = System.Drawing.Color.White
        Me.dgv_LeaveCalender.CellBackgroundColor = System.Drawing.Color.White
        Me.dgv_LeaveCalender.CellEditColorAfter = System.Drawing.Color.LightGray
        Me.dgv_LeaveCalender.CellEditColorBegin = System.Drawing.Color.White
        Me.dgv_LeaveCalender.CellForeColor = System.Drawing.Color.Black
        Me.dgv_LeaveCalender.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_LeaveCalender.ContextMenuStrip = Me.ContextMenuStripLeave
        Me.dgv_LeaveCalender.GridDateFormat = Nothing
        Me.dgv_LeaveCalender.Location = New System.Drawing.Point(3, 37)
        Me.dgv_LeaveCalender.MultiSelect = False
        Me.dgv_LeaveCalender.Name = "dgv_LeaveCalender"
        Me.dgv_LeaveCalender.RowHeadersVisible = False
        Me.dgv_LeaveCalender.RowHeadersWidth = 56
        Me.dgv_LeaveCalender.RowTemplate.Height = 38
        Me.dgv_LeaveCalender.Size = New System.Drawing.Size(730, 271)
        Me.dgv_LeaveCalender.TabIndex = 38
        '
        'ContextMenuStripLeave
        '
        Me.ContextMenuStripLeave.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AssignShiftToolStripMenuItem, Me.AssignOnDutyToolStripMenuItem, Me.DeleteShiftToolStripMenuItem, Me.DeleteODToolStripMenuItem})
        Me.ContextMenuStripLeave.Name = "ContextMenuStrip1"
        Me.ContextMenuStripLeave.Size = New System.Drawing.Size(157, 92)
        '
        'AssignShiftToolStripMenuItem
        '
        Me.AssignShiftToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AssignShiftToolStripMenuItem.Image = My.Resources.Resources.leventry
        Me.AssignShiftToolStripMenuItem.Name = "AssignShiftToolStripMenuItem"
        Me.AssignShiftToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.AssignShiftToolStripMenuItem.Text = "Assign Leave"
        '
        'AssignOnDutyToolStripMenuItem
        '
        Me.AssignOnDutyToolStripMenuItem.Image = My.Resources.Resources.atten
        Me.AssignOnDutyToolStripMenuItem.Name = "AssignOnDutyToolStripMenuItem"
        Me.AssignOnDutyToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.AssignOnDutyToolStripMenuItem.Text = "Assign On Duty"
        '
        'DeleteShiftToolStripMenuItem
        '
        Me.DeleteShiftToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteShiftToolStripMenuItem.Image = My.Resources.Resources.delete
        Me.DeleteShiftToolStripMenuItem.Name = "DeleteShiftToolStripMenuItem"
        Me.DeleteShiftToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.DeleteShiftToolStripMenuItem.Text = "Delete Leave"
        '
        'DeleteODToolStripMenuItem
        '
        Me.DeleteODToolStripMenuItem.Image = My.Resources.Resources.delete
        Me.DeleteODToolStripMenuItem.Name = "DeleteODToolStripMenuItem"
        Me.DeleteODToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.DeleteODToolStripMenuItem.Text = "Delete On Duty"
        '
        'dtp_CalenderMonth
        '
        Me.dtp_CalenderMonth.CustomFormat = "MMM/yyyy"
        Me.dtp_CalenderMonth.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_CalenderMonth.Location = New System.Drawing.Point(593, 11)
        Me.dtp_CalenderMonth.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_CalenderMonth.Name = "dtp_CalenderMonth"
        Me.dtp_CalenderMonth.Size = New System.Drawing.Size(79, 22)
        Me.dtp_CalenderMonth.TabIndex = 37
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.ForeColor = System.Drawing.Color.Black
        Me.Label61.Location = New System.Drawing.Point(552, 15)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(42, 14)
        Me.Label61.TabIndex = 36
        Me.Label61.Text = "Month"
        '
        'Grp_LeaveDetails
        '
        Grp_LeaveDetails.Controls.Add(Me.Label60)
        Grp_LeaveDetails.Controls.Add(Me.btn_ModifyLeave)
        Grp_LeaveDetails.Controls.Add(Me.btn_SaveLeave)
        Grp_LeaveDetails.Controls.Add(Me.dgv_LeaveDetail)
        Grp_LeaveDetails.Controls.Add(Me.dtp_ForYear)
        Grp_LeaveDetails.Controls.Add(Me.ddl_LeaveGroup)
        Grp_LeaveDetails.Controls.Add(Me.Label59)
        Grp_LeaveDetails.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Grp_LeaveDetails.ForeColor = System.Drawing.SystemColors.HotTrack
        Grp_LeaveDetails.Location = New System.Drawing.Point(3, 3)
        Grp_LeaveDetails.Name = "Grp_LeaveDetails"
        Grp_LeaveDetails.Size = New System.Drawing.Size(736, 155)
        Grp_LeaveDetails.TabIndex = 0
        Grp_LeaveDetails.TabStop = False
        Grp_LeaveDetails.Text = "Leave Details"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.Black
        Me.Label60.Location = New System.Drawing.Point(16, 19)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(90, 14)
        Me.Label60.TabIndex = 39
        Me.Label60.Text = "Applicable from"
        '
        'btn_ModifyLeave
        '
        Me.btn_ModifyLeave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_ModifyLeave.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_ModifyLeave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_ModifyLeave.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ModifyLeave.ForeColor = System.Drawing.Color.White
        Me.btn_ModifyLeave.Image = My.Resources.Resources.edit
        Me.btn_ModifyLeave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ModifyLeave.Location = New System.Drawing.Point(574, 9)
        Me.btn_ModifyLeave.Name = "btn_ModifyLeave"
        Me.btn_ModifyLeave.Size = New System.Drawing.Size(80, 25)
        Me.btn_ModifyLeave.TabIndex = 37
        Me.btn_ModifyLeave.Text = "&Modify"
        Me.btn_ModifyLeave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ModifyLeave.UseVisualStyleBackColor = False
        '
        'btn_SaveLeave
        '
        Me.btn_SaveLeave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_SaveLeave.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_SaveLeave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_SaveLeave.ForeColor = System.Drawing.Color.White
        Me.btn_SaveLeave.Image = My.Resources.Resources.Save_icon
        Me.btn_SaveLeave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_SaveLeave.Location = New System.Drawing.Point(654, 9)
        Me.btn_SaveLeave.Name = "btn_SaveLeave"
        Me.btn_SaveLeave.Size = New System.Drawing.Size(80, 25)
        Me.btn_SaveLeave.TabIndex = 38
        Me.btn_SaveLeave.Text = "S&ave"
        Me.btn_SaveLeave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_SaveLeave.UseVisualStyleBackColor = False
        '
        'dgv_LeaveDetail
        '
        Me.dgv_LeaveDetail.BackgroundColor = System.Drawing.Color.White
        Me.dgv_LeaveDetail.CellBackgroundColor = System.Drawing.Color.White
        Me.dgv_LeaveDetail.CellEditColorAfter = System.Drawing.Color.White
        Me.dgv_LeaveDetail.CellEditColorBegin = System.Drawing.Color.White
        Me.dgv_LeaveDetail.CellForeColor = System.Drawing.Color.Black
        Me.dgv_LeaveDetail.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_LeaveDetail.GridDateFormat = Nothing
        Me.dgv_LeaveDetail.Location = New System.Drawing.Point(2, 40)
        Me.dgv_LeaveDetail.MultiSelect = False
        Me.dgv_LeaveDetail.Name = "dgv_LeaveDetail"
        Me.dgv_LeaveDetail.RowHeadersVisible = False
        Me.dgv_LeaveDetail.Size = New System.Drawing.Size(732, 113)
        Me.dgv_LeaveDetail.TabIndex = 36
        '
        'dtp_ForYear
        '
        Me.dtp_ForYear.CustomFormat = "MMM/yyyy"
        Me.dtp_ForYear.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_ForYear.Location = New System.Drawing.Point(112, 15)
        Me.dtp_ForYear.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_ForYear.Name = "dtp_ForYear"
        Me.dtp_ForYear.Size = New System.Drawing.Size(104, 22)
        Me.dtp_ForYear.TabIndex = 35
        '
        'ddl_LeaveGroup
        '
        Me.ddl_LeaveGroup.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_LeaveGroup.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_LeaveGroup.BindedControl = CType(resources.GetObject("ddl_LeaveGroup.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_LeaveGroup.BorderStyle = CustomComboBox.TipiBordi.TradizionaleContinuo
        Me.ddl_LeaveGroup.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_LeaveGroup.ColumnNum = 1
        Me.ddl_LeaveGroup.ColumnWidth = "121"
        Me.ddl_LeaveGroup.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_LeaveGroup.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_LeaveGroup.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_LeaveGroup.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_LeaveGroup.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_LeaveGroup.DisplayMember = "Text"
        Me.ddl_LeaveGroup.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_LeaveGroup.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_LeaveGroup.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_LeaveGroup.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_LeaveGroup.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_LeaveGroup.DropDownWidth = 141
        Me.ddl_LeaveGroup.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_LeaveGroup.GridLineHorizontal = False
        Me.ddl_LeaveGroup.GridLineVertical = False
        Me.ddl_LeaveGroup.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_LeaveGroup.HighlightBorderOnMouseEvents = True
        Me.ddl_LeaveGroup.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_LeaveGroup.Location = New System.Drawing.Point(298, 15)
        Me.ddl_LeaveGroup.ManagingFastMouseMoving = True
        Me.ddl_LeaveGroup.ManagingFastMouseMovingInterval = 30
        Me.ddl_LeaveGroup.MaxLength = 100
        Me.ddl_LeaveGroup.Name = "ddl_LeaveGroup"
        Me.ddl_LeaveGroup.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_LeaveGroup.SelectedItem = Nothing
        Me.ddl_LeaveGroup.SelectedValue = Nothing
        Me.ddl_LeaveGroup.Size = New System.Drawing.Size(164, 23)
        Me.ddl_LeaveGroup.TabIndex = 32
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.ForeColor = System.Drawing.Color.Black
        Me.Label59.Location = New System.Drawing.Point(222, 18)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(76, 14)
        Me.Label59.TabIndex = 33
        Me.Label59.Text = "Leave Group"
        '
        'tb_Shift
        '
        Me.tb_Shift.Controls.Add(Me.btn_Roster)
        Me.tb_Shift.Controls.Add(Me.Grp_ShiftDtl)
        Me.tb_Shift.Controls.Add(Me.ddl_ShiftRoster)
        Me.tb_Shift.Controls.Add(Me.Label22)
        Me.tb_Shift.Location = New System.Drawing.Point(4, 22)
        Me.tb_Shift.Name = "tb_Shift"
        Me.tb_Shift.Padding = New System.Windows.Forms.Padding(3)
        Me.tb_Shift.Size = New System.Drawing.Size(739, 475)
        Me.tb_Shift.TabIndex = 6
        Me.tb_Shift.Text = "Shift Detail"
        Me.tb_Shift.ToolTipText = "Employee Shift Assignment"
        Me.tb_Shift.UseVisualStyleBackColor = True
        '
        'btn_Roster
        '
        Me.btn_Roster.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Roster.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Roster.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Roster.ForeColor = System.Drawing.Color.White
        Me.btn_Roster.Image = My.Resources.Resources.Ok_icon
        Me.btn_Roster.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Roster.Location = New System.Drawing.Point(562, 12)
        Me.btn_Roster.Name = "btn_Roster"
        Me.btn_Roster.Size = New System.Drawing.Size(116, 30)
        Me.btn_Roster.TabIndex = 1
        Me.btn_Roster.Text = "&Apply Roster"
        Me.btn_Roster.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Roster.UseVisualStyleBackColor = False
        '
        'Grp_ShiftDtl
        '
        Me.Grp_ShiftDtl.Controls.Add(Me.Label79)
        Me.Grp_ShiftDtl.Controls.Add(Me.ddl_ShiftScheduler)
        Me.Grp_ShiftDtl.Controls.Add(Me.btn_ShiftMonthPre)
        Me.Grp_ShiftDtl.Controls.Add(Me.btn_ShiftMonthNext)
        Me.Grp_ShiftDtl.Controls.Add(Me.dtp_ShiftMonth)
        Me.Grp_ShiftDtl.Controls.Add(Me.Label76)
        Me.Grp_ShiftDtl.Controls.Add(Me.dgv_ShiftCalender)
        Me.Grp_ShiftDtl.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grp_ShiftDtl.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Grp_ShiftDtl.Location = New System.Drawing.Point(3, 41)
        Me.Grp_ShiftDtl.Name = "Grp_ShiftDtl"
        Me.Grp_ShiftDtl.Size = New System.Drawing.Size(734, 432)
        Me.Grp_ShiftDtl.TabIndex = 2
        Me.Grp_ShiftDtl.TabStop = False
        Me.Grp_ShiftDtl.Text = " Shift Roster Detail"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.ForeColor = System.Drawing.Color.Black
        Me.Label79.Location = New System.Drawing.Point(6, 28)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(125, 14)
        Me.Label79.TabIndex = 48
        Me.Label79.Text = "Shift Roster Schedule"
        Me.Label79.Visible = False
        '
        'ddl_ShiftScheduler
        '
        Me.ddl_ShiftScheduler.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_ShiftScheduler.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_ShiftScheduler.BindedControl = CType(resources.GetObject("ddl_ShiftScheduler.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_ShiftScheduler.BorderStyle = CustomComboBox.TipiBordi.TradizionaleContinuo
        Me.ddl_ShiftScheduler.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_ShiftScheduler.ColumnNum = 4
        Me.ddl_ShiftScheduler.ColumnWidth = "120;0;70;70"
        Me.ddl_ShiftScheduler.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_ShiftScheduler.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_ShiftScheduler.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_ShiftScheduler.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_ShiftScheduler.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_ShiftScheduler.DisplayMember = "Text"
        Me.ddl_ShiftScheduler.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_ShiftScheduler.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_ShiftScheduler.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_ShiftScheduler.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_ShiftScheduler.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_ShiftScheduler.DropDownWidth = 340
        Me.ddl_ShiftScheduler.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_ShiftScheduler.GridLineHorizontal = False
        Me.ddl_ShiftScheduler.GridLineVertical = False
        Me.ddl_ShiftScheduler.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_ShiftScheduler.HighlightBorderOnMouseEvents = True
        Me.ddl_ShiftScheduler.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_ShiftScheduler.Location = New System.Drawing.Point(137, 23)
        Me.ddl_ShiftScheduler.ManagingFastMouseMoving = True
        Me.ddl_ShiftScheduler.ManagingFastMouseMovingInterval = 30
        Me.ddl_ShiftScheduler.MaxLength = 100
        Me.ddl_ShiftScheduler.Name = "ddl_ShiftScheduler"
        Me.ddl_ShiftScheduler.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_ShiftScheduler.SelectedItem = Nothing
        Me.ddl_ShiftScheduler.SelectedValue = Nothing
        Me.ddl_ShiftScheduler.Size = New System.Drawing.Size(53, 23)
        Me.ddl_ShiftScheduler.TabIndex = 46
        Me.ddl_ShiftScheduler.Visible = False
        '
        'btn_ShiftMonthPre
        '
        Me.btn_ShiftMonthPre.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_ShiftMonthPre.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_ShiftMonthPre.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_ShiftMonthPre.Image = My.Resources.Resources.Button_Previous_icon__1_
        Me.btn_ShiftMonthPre.Location = New System.Drawing.Point(679, 24)
        Me.btn_ShiftMonthPre.Name = "btn_ShiftMonthPre"
        Me.btn_ShiftMonthPre.Size = New System.Drawing.Size(24, 21)
        Me.btn_ShiftMonthPre.TabIndex = 44
        Me.btn_ShiftMonthPre.UseVisualStyleBackColor = True
        '
        'btn_ShiftMonthNext
        '
        Me.btn_ShiftMonthNext.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_ShiftMonthNext.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_ShiftMonthNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_ShiftMonthNext.Image = My.Resources.Resources.Button_Next_icon
        Me.btn_ShiftMonthNext.Location = New System.Drawing.Point(704, 24)
        Me.btn_ShiftMonthNext.Name = "btn_ShiftMonthNext"
        Me.btn_ShiftMonthNext.Size = New System.Drawing.Size(24, 21)
        Me.btn_ShiftMonthNext.TabIndex = 43
        Me.btn_ShiftMonthNext.UseVisualStyleBackColor = True
        '
        'dtp_ShiftMonth
        '
        Me.dtp_ShiftMonth.CustomFormat = "MMM/yyyy"
        Me.dtp_ShiftMonth.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_ShiftMonth.Location = New System.Drawing.Point(579, 24)
        Me.dtp_ShiftMonth.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_ShiftMonth.Name = "dtp_ShiftMonth"
        Me.dtp_ShiftMonth.Size = New System.Drawing.Size(97, 22)
        Me.dtp_ShiftMonth.TabIndex = 42
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.ForeColor = System.Drawing.Color.Black
        Me.Label76.Location = New System.Drawing.Point(531, 28)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(42, 14)
        Me.Label76.TabIndex = 41
        Me.Label76.Text = "Month"
        '
        'dgv_ShiftCalender
        '
        Me.dgv_ShiftCalender.AllowUserToAddRows = False
        Me.dgv_ShiftCalender.AllowUserToDeleteRows = False
        Me.dgv_ShiftCalender.BackgroundColor = System.Drawing.Color.White
        Me.dgv_ShiftCalender.CellBackgroundColor = System.Drawing.Color.White
        Me.dgv_ShiftCalender.CellEditColorAfter = System.Drawing.Color.LightGray
        Me.dgv_ShiftCalender.CellEditColorBegin = System.Drawing.Color.White
        Me.dgv_ShiftCalender.CellForeColor = System.Drawing.Color.Black
        Me.dgv_ShiftCalender.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_ShiftCalender.ContextMenuStrip = Me.ContextMenuStripShift
        Me.dgv_ShiftCalender.GridDateFormat = Nothing
        Me.dgv_ShiftCalender.Location = New System.Drawing.Point(0, 53)
        Me.dgv_ShiftCalender.MultiSelect = False
        Me.dgv_ShiftCalender.Name = "dgv_ShiftCalender"
        Me.dgv_ShiftCalender.RowHeadersVisible = False
        Me.dgv_ShiftCalender.RowHeadersWidth = 56
        Me.dgv_ShiftCalender.RowTemplate.Height = 55
        Me.dgv_ShiftCalender.Size = New System.Drawing.Size(733, 406)
        Me.dgv_ShiftCalender.TabIndex = 39
        '
        'ContextMenuStripShift
        '
        Me.ContextMenuStripShift.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1})
        Me.ContextMenuStripShift.Name = "ContextMenuStrip1"
        Me.ContextMenuStripShift.Size = New System.Drawing.Size(145, 26)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem1.Image = My.Resources.Resources.shift
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(144, 22)
        Me.ToolStripMenuItem1.Text = "Change Shift"
        '
        'tb_Communication
        '
        Me.tb_Communication.Controls.Add(Me.Pnl_AddressInfo)
        Me.tb_Communication.Location = New System.Drawing.Point(4, 22)
        Me.tb_Communication.Name = "tb_Communication"
        Me.tb_Communication.Padding = New System.Windows.Forms.Padding(3)
        Me.tb_Communication.Size = New System.Drawing.Size(739, 475)
        Me.tb_Communication.TabIndex = 8
        Me.tb_Communication.Text = "Communication Details"
        Me.tb_Communication.UseVisualStyleBackColor = True
        '
        'MyReport_New1
        '
        Me.MyReport_New1.DataSetName = "MyReport_New"
        Me.MyReport_New1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'frm_EmployeeMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(751, 535)
        Me.Controls.Add(Me.pnl_Header)
        Me.Controls.Add(Me.tc_EmpDetails)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.Name = "frm_EmployeeMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Employee Master"
        Me.tb_EmpDtl.ResumeLayout(False)
        Me.Pnl_BasicInfo.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Pnl_AddressInfo.ResumeLayout(False)
        Me.Pnl_AddressInfo.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.tb_QualificationNExperience.ResumeLayout(False)
        Me.Grp_Experience.ResumeLayout(False)
        CType(Me.dgv_Experience, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Grp_Qualification.ResumeLayout(False)
        CType(Me.dgv_Qualification, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tb_Personal_Info.ResumeLayout(False)
        Me.Tb_Personal_Info.PerformLayout()
        Me.FlowLayoutPanelMenu4.ResumeLayout(False)
        Me.pnl_GroupDtl.ResumeLayout(False)
        Me.pnl_GroupDtl.PerformLayout()
        Me.pnl_Date.ResumeLayout(False)
        Me.pnl_Date.PerformLayout()
        CType(Me.pic_EmpImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tc_EmpDetails.ResumeLayout(False)
        Me.tb_AlwDed.ResumeLayout(False)
        Me.Grp_Deduction.ResumeLayout(False)
        CType(Me.dgv_Deduction, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Grp_Earning.ResumeLayout(False)
        CType(Me.dgv_Earning, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tb_Leave.ResumeLayout(False)
        Me.Grp_LeaveAssign.ResumeLayout(False)
        Me.Grp_LeaveAssign.PerformLayout()
        CType(Me.dgv_LeaveCalender, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStripLeave.ResumeLayout(False)
        Me.Grp_LeaveDetails.ResumeLayout(False)
        Me.Grp_LeaveDetails.PerformLayout()
        CType(Me.dgv_LeaveDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tb_Shift.ResumeLayout(False)
        Me.tb_Shift.PerformLayout()
        Me.Grp_ShiftDtl.ResumeLayout(False)
        Me.Grp_ShiftDtl.PerformLayout()
        CType(Me.dgv_ShiftCalender, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStripShift.ResumeLayout(False)
        Me.tb_Communication.ResumeLayout(False)
        CType(Me.MyReport_New1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
