Partial Class frm_EmployeeMaster
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_EmployeeMaster))
        Me.tb_QualificationNExperience.Controls.Add(Me.Grp_Experience)
        Me.tb_QualificationNExperience.Controls.Add(Me.Grp_Qualification)
        Me.tb_QualificationNExperience.Location = New System.Drawing.Point(4, 22)
        Me.tb_QualificationNExperience.Name = "tb_QualificationNExperience"
        Me.tb_QualificationNExperience.Size = New System.Drawing.Size(739, 475)
        Me.tb_QualificationNExperience.TabIndex = 3
        Me.tb_QualificationNExperience.Text = "Qualification & Experience"
        Me.tb_QualificationNExperience.ToolTipText = "Employee Educational Qualification & Work Experience"
        '
        'Grp_Experience
        '
        Me.Grp_Experience.Controls.Add(Me.btn_RemoveE)
        Me.Grp_Experience.Controls.Add(Me.btn_ModifyE)
        Me.Grp_Experience.Controls.Add(Me.btn_NewE)
        Me.Grp_Experience.Controls.Add(Me.btn_SaveE)
        Me.Grp_Experience.Controls.Add(Me.dgv_Experience)
        Me.Grp_Experience.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grp_Experience.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Grp_Experience.Location = New System.Drawing.Point(0, 216)
        Me.Grp_Experience.Name = "Grp_Experience"
        Me.Grp_Experience.Size = New System.Drawing.Size(733, 253)
        Me.Grp_Experience.TabIndex = 2
        Me.Grp_Experience.TabStop = False
        Me.Grp_Experience.Text = "Employee's Work Experience"
        '
        'btn_RemoveE
        '
        Me.btn_RemoveE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_RemoveE.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_RemoveE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_RemoveE.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_RemoveE.ForeColor = System.Drawing.Color.White
        Me.btn_RemoveE.Image = My.Resources.Resources.cross_script
        Me.btn_RemoveE.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_RemoveE.Location = New System.Drawing.Point(568, 9)
        Me.btn_RemoveE.Name = "btn_RemoveE"
        Me.btn_RemoveE.Size = New System.Drawing.Size(80, 25)
        Me.btn_RemoveE.TabIndex = 3
        Me.btn_RemoveE.Text = "Remov&e"
        Me.btn_RemoveE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_RemoveE.UseVisualStyleBackColor = False
        '
        'btn_ModifyE
        '
        Me.btn_ModifyE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_ModifyE.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_ModifyE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_ModifyE.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ModifyE.ForeColor = System.Drawing.Color.White
        Me.btn_ModifyE.Image = My.Resources.Resources.edit
        Me.btn_ModifyE.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ModifyE.Location = New System.Drawing.Point(488, 9)
        Me.btn_ModifyE.Name = "btn_ModifyE"
        Me.btn_ModifyE.Size = New System.Drawing.Size(80, 25)
        Me.btn_ModifyE.TabIndex = 2
        Me.btn_ModifyE.Text = "M&odify"
        Me.btn_ModifyE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ModifyE.UseVisualStyleBackColor = False
        '
        'btn_NewE
        '
        Me.btn_NewE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_NewE.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_NewE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_NewE.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_NewE.ForeColor = System.Drawing.Color.White
        Me.btn_NewE.Image = CType(resources.GetObject("btn_NewE.Image"), System.Drawing.Image)
        Me.btn_NewE.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_NewE.Location = New System.Drawing.Point(408, 9)
        Me.btn_NewE.Name = "btn_NewE"
        Me.btn_NewE.Size = New System.Drawing.Size(80, 25)
        Me.btn_NewE.TabIndex = 1
        Me.btn_NewE.Text = "Ne&w"
        Me.btn_NewE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_NewE.UseVisualStyleBackColor = False
        '
        'btn_SaveE
        '
        Me.btn_SaveE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_SaveE.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_SaveE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_SaveE.ForeColor = System.Drawing.Color.White
        Me.btn_SaveE.Image = My.Resources.Resources.Save_icon
        Me.btn_SaveE.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_SaveE.Location = New System.Drawing.Point(648, 9)
        Me.btn_SaveE.Name = "btn_SaveE"
        Me.btn_SaveE.Size = New System.Drawing.Size(80, 25)
        Me.btn_SaveE.TabIndex = 4
        Me.btn_SaveE.Text = "Sa&ve"
        Me.btn_SaveE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_SaveE.UseVisualStyleBackColor = False
        '
        'dgv_Experience
        '
        Me.dgv_Experience.BackgroundColor = System.Drawing.Color.White
        Me.dgv_Experience.CellBackgroundColor = System.Drawing.Color.White
        Me.dgv_Experience.CellEditColorAfter = System.Drawing.Color.White
        Me.dgv_Experience.CellEditColorBegin = System.Drawing.Color.White
        Me.dgv_Experience.CellForeColor = System.Drawing.Color.Black
        Me.dgv_Experience.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_Experience.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.dgv_Experience.GridDateFormat = Nothing
        Me.dgv_Experience.Location = New System.Drawing.Point(3, 40)
        Me.dgv_Experience.MultiSelect = False
        Me.dgv_Experience.Name = "dgv_Experience"
        Me.dgv_Experience.RowHeadersVisible = False
        Me.dgv_Experience.Size = New System.Drawing.Size(727, 210)
        Me.dgv_Experience.TabIndex = 0
        '
        'Grp_Qualification
        '
        Me.Grp_Qualification.Controls.Add(Me.btn_RemoveQ)
        Me.Grp_Qualification.Controls.Add(Me.btn_ModifyQ)
        Me.Grp_Qualification.Controls.Add(Me.btn_NewQ)
        Me.Grp_Qualification.Controls.Add(Me.btn_SaveQ)
        Me.Grp_Qualification.Controls.Add(Me.dgv_Qualification)
        Me.Grp_Qualification.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grp_Qualification.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Grp_Qualification.Location = New System.Drawing.Point(0, 7)
        Me.Grp_Qualification.Name = "Grp_Qualification"
        Me.Grp_Qualification.Size = New System.Drawing.Size(734, 209)
        Me.Grp_Qualification.TabIndex = 1
        Me.Grp_Qualification.TabStop = False
        Me.Grp_Qualification.Text = "Employee's Educational Qualifications"
        '
        'btn_RemoveQ
        '
        Me.btn_RemoveQ.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_RemoveQ.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_RemoveQ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_RemoveQ.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_RemoveQ.ForeColor = System.Drawing.Color.White
        Me.btn_RemoveQ.Image = My.Resources.Resources.cross_script
        Me.btn_RemoveQ.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_RemoveQ.Location = New System.Drawing.Point(569, 10)
        Me.btn_RemoveQ.Name = "btn_RemoveQ"
        Me.btn_RemoveQ.Size = New System.Drawing.Size(80, 25)
        Me.btn_RemoveQ.TabIndex = 3
        Me.btn_RemoveQ.Text = "&Remove"
        Me.btn_RemoveQ.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_RemoveQ.UseVisualStyleBackColor = False
        '
        'btn_ModifyQ
        '
        Me.btn_ModifyQ.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_ModifyQ.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_ModifyQ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_ModifyQ.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ModifyQ.ForeColor = System.Drawing.Color.White
        Me.btn_ModifyQ.Image = My.Resources.Resources.edit
        Me.btn_ModifyQ.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ModifyQ.Location = New System.Drawing.Point(489, 10)
        Me.btn_ModifyQ.Name = "btn_ModifyQ"
        Me.btn_ModifyQ.Size = New System.Drawing.Size(80, 25)
        Me.btn_ModifyQ.TabIndex = 2
        Me.btn_ModifyQ.Text = "&Modify"
        Me.btn_ModifyQ.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ModifyQ.UseVisualStyleBackColor = False
        '
        'btn_NewQ
        '
        Me.btn_NewQ.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_NewQ.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_NewQ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_NewQ.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_NewQ.ForeColor = System.Drawing.Color.White
        Me.btn_NewQ.Image = CType(resources.GetObject("btn_NewQ.Image"), System.Drawing.Image)
        Me.btn_NewQ.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_NewQ.Location = New System.Drawing.Point(409, 10)
        Me.btn_NewQ.Name = "btn_NewQ"
        Me.btn_NewQ.Size = New System.Drawing.Size(80, 25)
        Me.btn_NewQ.TabIndex = 1
        Me.btn_NewQ.Text = "&New"
        Me.btn_NewQ.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_NewQ.UseVisualStyleBackColor = False
        '
        'btn_SaveQ
        '
        Me.btn_SaveQ.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_SaveQ.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_SaveQ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_SaveQ.ForeColor = System.Drawing.Color.White
        Me.btn_SaveQ.Image = My.Resources.Resources.Save_icon
        Me.btn_SaveQ.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_SaveQ.Location = New System.Drawing.Point(649, 10)
        Me.btn_SaveQ.Name = "btn_SaveQ"
        Me.btn_SaveQ.Size = New System.Drawing.Size(80, 25)
        Me.btn_SaveQ.TabIndex = 4
        Me.btn_SaveQ.Text = "S&ave"
        Me.btn_SaveQ.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_SaveQ.UseVisualStyleBackColor = False
        '
        'dgv_Qualification
        '
        Me.dgv_Qualification.BackgroundColor = System.Drawing.Color.White
        Me.dgv_Qualification.CellBackgroundColor = System.Drawing.Color.White
        Me.dgv_Qualification.CellEditColorAfter = System.Drawing.Color.White
        Me.dgv_Qualification.CellEditColorBegin = System.Drawing.Color.White
        Me.dgv_Qualification.CellForeColor = System.Drawing.Color.Black
        Me.dgv_Qualification.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_Qualification.GridDateFormat = Nothing
        Me.dgv_Qualification.Location = New System.Drawing.Point(0, 37)
        Me.dgv_Qualification.MultiSelect = False
        Me.dgv_Qualification.Name = "dgv_Qualification"
        Me.dgv_Qualification.RowHeadersVisible = False
        Me.dgv_Qualification.Size = New System.Drawing.Size(728, 167)
        Me.dgv_Qualification.TabIndex = 0
        '
        'ddl_EmploymentType
        '
        Me.ddl_EmploymentType.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_EmploymentType.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_EmploymentType.BindedControl = CType(resources.GetObject("ddl_EmploymentType.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_EmploymentType.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
        Me.ddl_EmploymentType.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_EmploymentType.ColumnNum = CType(1, Short)
        Me.ddl_EmploymentType.ColumnWidth = "121"
        Me.ddl_EmploymentType.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_EmploymentType.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_EmploymentType.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_EmploymentType.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_EmploymentType.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_EmploymentType.DisplayMember = "Text"
        Me.ddl_EmploymentType.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_EmploymentType.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_EmploymentType.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_EmploymentType.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_EmploymentType.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_EmploymentType.DropDownWidth = 141
        Me.ddl_EmploymentType.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_EmploymentType.GridLineHorizontal = False
        Me.ddl_EmploymentType.GridLineVertical = False
        Me.ddl_EmploymentType.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_EmploymentType.HighlightBorderOnMouseEvents = True
        Me.ddl_EmploymentType.LoadingType = CustomComboBox.CaricamentoCombo.Manualmente
        Me.ddl_EmploymentType.Location = New System.Drawing.Point(189, 302)
        Me.ddl_EmploymentType.ManagingFastMouseMoving = True
        Me.ddl_EmploymentType.ManagingFastMouseMovingInterval = 30
        Me.ddl_EmploymentType.Name = "ddl_EmploymentType"
        Me.ddl_EmploymentType.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_EmploymentType.SelectedItem = Nothing
        Me.ddl_EmploymentType.SelectedValue = Nothing
        Me.ddl_EmploymentType.Size = New System.Drawing.Size(102, 23)
        Me.ddl_EmploymentType.TabIndex = 12
        '
        'ddl_ShiftRoster
        '
        Me.ddl_ShiftRoster.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_ShiftRoster.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_ShiftRoster.BindedControl = CType(resources.GetObject("ddl_ShiftRoster.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_ShiftRoster.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
        Me.ddl_ShiftRoster.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_ShiftRoster.ColumnNum = CType(4, Short)
        Me.ddl_ShiftRoster.ColumnWidth = "70;0;70;70"
        Me.ddl_ShiftRoster.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_ShiftRoster.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_ShiftRoster.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_ShiftRoster.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_ShiftRoster.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_ShiftRoster.DisplayMember = "Text"
        Me.ddl_ShiftRoster.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_ShiftRoster.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_ShiftRoster.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_ShiftRoster.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_ShiftRoster.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDown
        Me.ddl_ShiftRoster.DropDownWidth = 230
        Me.ddl_ShiftRoster.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_ShiftRoster.GridLineHorizontal = False
        Me.ddl_ShiftRoster.GridLineVertical = False
        Me.ddl_ShiftRoster.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_ShiftRoster.HighlightBorderOnMouseEvents = True
        Me.ddl_ShiftRoster.LoadingType = CustomComboBox.CaricamentoCombo.Manualmente
        Me.ddl_ShiftRoster.Location = New System.Drawing.Point(212, 15)
        Me.ddl_ShiftRoster.ManagingFastMouseMoving = True
        Me.ddl_ShiftRoster.ManagingFastMouseMovingInterval = 30
        Me.ddl_ShiftRoster.MaxLength = 100
        Me.ddl_ShiftRoster.Name = "ddl_ShiftRoster"
        Me.ddl_ShiftRoster.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_ShiftRoster.SelectedItem = Nothing
        Me.ddl_ShiftRoster.SelectedValue = Nothing
        Me.ddl_ShiftRoster.Size = New System.Drawing.Size(344, 22)
        Me.ddl_ShiftRoster.TabIndex = 0
        '
        'ddl_ShiftGroup
        '
        Me.ddl_ShiftGroup.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_ShiftGroup.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_ShiftGroup.BindedControl = CType(resources.GetObject("ddl_ShiftGroup.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_ShiftGroup.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
        Me.ddl_ShiftGroup.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_ShiftGroup.ColumnNum = CType(1, Short)
        Me.ddl_ShiftGroup.ColumnWidth = "121"
        Me.ddl_ShiftGroup.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_ShiftGroup.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_ShiftGroup.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_ShiftGroup.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_ShiftGroup.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_ShiftGroup.DisplayMember = "Text"
        Me.ddl_ShiftGroup.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_ShiftGroup.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_ShiftGroup.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_ShiftGroup.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_ShiftGroup.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDown
        Me.ddl_ShiftGroup.DropDownWidth = 141
        Me.ddl_ShiftGroup.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_ShiftGroup.GridLineHorizontal = False
        Me.ddl_ShiftGroup.GridLineVertical = False
        Me.ddl_ShiftGroup.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_ShiftGroup.HighlightBorderOnMouseEvents = True
        Me.ddl_ShiftGroup.LoadingType = CustomComboBox.CaricamentoCombo.Manualmente
        Me.ddl_ShiftGroup.Location = New System.Drawing.Point(97, 58)
        Me.ddl_ShiftGroup.ManagingFastMouseMoving = True
        Me.ddl_ShiftGroup.ManagingFastMouseMovingInterval = 30
        Me.ddl_ShiftGroup.MaxLength = 100
        Me.ddl_ShiftGroup.Name = "ddl_ShiftGroup"
        Me.ddl_ShiftGroup.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_ShiftGroup.SelectedItem = Nothing
        Me.ddl_ShiftGroup.SelectedValue = Nothing
        Me.ddl_ShiftGroup.Size = New System.Drawing.Size(139, 23)
        Me.ddl_ShiftGroup.TabIndex = 2
        '
        'ddl_HolidayGroup
        '
        Me.ddl_HolidayGroup.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_HolidayGroup.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_HolidayGroup.BindedControl = CType(resources.GetObject("ddl_HolidayGroup.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_HolidayGroup.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
        Me.ddl_HolidayGroup.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_HolidayGroup.ColumnNum = CType(1, Short)
        Me.ddl_HolidayGroup.ColumnWidth = "121"
        Me.ddl_HolidayGroup.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_HolidayGroup.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_HolidayGroup.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_HolidayGroup.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_HolidayGroup.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_HolidayGroup.DisplayMember = "Text"
        Me.ddl_HolidayGroup.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_HolidayGroup.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_HolidayGroup.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_HolidayGroup.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_HolidayGroup.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDown
        Me.ddl_HolidayGroup.DropDownWidth = 141
        Me.ddl_HolidayGroup.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_HolidayGroup.GridLineHorizontal = False
        Me.ddl_HolidayGroup.GridLineVertical = False
        Me.ddl_HolidayGroup.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_HolidayGroup.HighlightBorderOnMouseEvents = True
        Me.ddl_HolidayGroup.LoadingType = CustomComboBox.CaricamentoCombo.Manualmente
        Me.ddl_HolidayGroup.Location = New System.Drawing.Point(97, 84)
        Me.ddl_HolidayGroup.ManagingFastMouseMoving = True
        Me.ddl_HolidayGroup.ManagingFastMouseMovingInterval = 30
        Me.ddl_HolidayGroup.MaxLength = 100
        Me.ddl_HolidayGroup.Name = "ddl_HolidayGroup"
        Me.ddl_HolidayGroup.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_HolidayGroup.SelectedItem = Nothing
        Me.ddl_HolidayGroup.SelectedValue = Nothing
        Me.ddl_HolidayGroup.Size = New System.Drawing.Size(138, 23)
        Me.ddl_HolidayGroup.TabIndex = 4
        '
        'ddl_Grade
        '
        Me.ddl_Grade.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_Grade.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_Grade.BindedControl = CType(resources.GetObject("ddl_Grade.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_Grade.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
        Me.ddl_Grade.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Grade.ColumnNum = CType(1, Short)
        Me.ddl_Grade.ColumnWidth = "121"
        Me.ddl_Grade.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Grade.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Grade.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_Grade.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_Grade.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_Grade.DisplayMember = "Text"
        Me.ddl_Grade.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Grade.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Grade.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Grade.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Grade.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDown
        Me.ddl_Grade.DropDownWidth = 141
        Me.ddl_Grade.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Grade.GridLineHorizontal = False
        Me.ddl_Grade.GridLineVertical = False
        Me.ddl_Grade.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Grade.HighlightBorderOnMouseEvents = True
        Me.ddl_Grade.LoadingType = CustomComboBox.CaricamentoCombo.Manualmente
        Me.ddl_Grade.Location = New System.Drawing.Point(189, 219)
        Me.ddl_Grade.ManagingFastMouseMoving = True
        Me.ddl_Grade.ManagingFastMouseMovingInterval = 30
        Me.ddl_Grade.MaxLength = 100
        Me.ddl_Grade.Name = "ddl_Grade"
        Me.ddl_Grade.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Grade.SelectedItem = Nothing
        Me.ddl_Grade.SelectedValue = Nothing
        Me.ddl_Grade.Size = New System.Drawing.Size(197, 23)
        Me.ddl_Grade.TabIndex = 8
        '
        'ddl_Designation
        '
        Me.ddl_Designation.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_Designation.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_Designation.BindedControl = CType(resources.GetObject("ddl_Designation.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_Designation.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
        Me.ddl_Designation.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Designation.ColumnNum = CType(1, Short)
        Me.ddl_Designation.ColumnWidth = "121"
        Me.ddl_Designation.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Designation.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Designation.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_Designation.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_Designation.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_Designation.DisplayMember = "Text"
        Me.ddl_Designation.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Designation.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Designation.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Designation.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Designation.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDown
        Me.ddl_Designation.DropDownWidth = 141
        Me.ddl_Designation.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Designation.GridLineHorizontal = False
        Me.ddl_Designation.GridLineVertical = False
        Me.ddl_Designation.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Designation.HighlightBorderOnMouseEvents = True
        Me.ddl_Designation.LoadingType = CustomComboBox.CaricamentoCombo.Manualmente
        Me.ddl_Designation.Location = New System.Drawing.Point(189, 165)
        Me.ddl_Designation.ManagingFastMouseMoving = True
        Me.ddl_Designation.ManagingFastMouseMovingInterval = 30
        Me.ddl_Designation.MaxLength = 100
        Me.ddl_Designation.Name = "ddl_Designation"
        Me.ddl_Designation.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Designation.SelectedItem = Nothing
        Me.ddl_Designation.SelectedValue = Nothing
        Me.ddl_Designation.Size = New System.Drawing.Size(196, 23)
        Me.ddl_Designation.TabIndex = 6
        '
        'ddl_Department
        '
        Me.ddl_Department.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_Department.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_Department.BindedControl = CType(resources.GetObject("ddl_Department.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_Department.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
        Me.ddl_Department.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Department.ColumnNum = CType(1, Short)
        Me.ddl_Department.ColumnWidth = "121"
        Me.ddl_Department.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Department.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Department.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_Department.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_Department.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_Department.DisplayMember = "Text"
        Me.ddl_Department.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Department.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Department.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Department.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Department.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDown
        Me.ddl_Department.DropDownWidth = 141
        Me.ddl_Department.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Department.GridLineHorizontal = False
        Me.ddl_Department.GridLineVertical = False
        Me.ddl_Department.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Department.HighlightBorderOnMouseEvents = True
        Me.ddl_Department.LoadingType = CustomComboBox.CaricamentoCombo.Manualmente
        Me.ddl_Department.Location = New System.Drawing.Point(189, 192)
        Me.ddl_Department.ManagingFastMouseMoving = True
        Me.ddl_Department.ManagingFastMouseMovingInterval = 30
        Me.ddl_Department.MaxLength = 100
        Me.ddl_Department.Name = "ddl_Department"
        Me.ddl_Department.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Department.SelectedItem = Nothing
        Me.ddl_Department.SelectedValue = Nothing
        Me.ddl_Department.Size = New System.Drawing.Size(197, 23)
        Me.ddl_Department.TabIndex = 7
        '
        'ddl_Branch
        '
        Me.ddl_Branch.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_Branch.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_Branch.BindedControl = CType(resources.GetObject("ddl_Branch.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_Branch.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
        Me.ddl_Branch.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Branch.ColumnNum = CType(2, Short)
        Me.ddl_Branch.ColumnWidth = "121;0"
        Me.ddl_Branch.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Branch.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Branch.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_Branch.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_Branch.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_Branch.DisplayMember = "Text"
        Me.ddl_Branch.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Branch.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Branch.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Branch.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Branch.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDown
        Me.ddl_Branch.DropDownWidth = 141
        Me.ddl_Branch.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Branch.GridLineHorizontal = False
        Me.ddl_Branch.GridLineVertical = False
        Me.ddl_Branch.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Branch.HighlightBorderOnMouseEvents = True
        Me.ddl_Branch.LoadingType = CustomComboBox.CaricamentoCombo.Manualmente
        Me.ddl_Branch.Location = New System.Drawing.Point(189, 34)
        Me.ddl_Branch.ManagingFastMouseMoving = True
        Me.ddl_Branch.ManagingFastMouseMovingInterval = 30
        Me.ddl_Branch.MaxLength = 100
        Me.ddl_Branch.Name = "ddl_Branch"
        Me.ddl_Branch.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Branch.SelectedItem = Nothing
        Me.ddl_Branch.SelectedValue = Nothing
        Me.ddl_Branch.Size = New System.Drawing.Size(197, 23)
        Me.ddl_Branch.TabIndex = 1
        '
        'txt_CardNo
        '
        Me.txt_CardNo.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.Nessuno
        Me.txt_CardNo.CustomInputTypeString = Nothing
        Me.txt_CardNo.DisabledBackColor = System.Drawing.Color.White
        Me.txt_CardNo.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_CardNo.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_CardNo.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Customizzato
        Me.txt_CardNo.IsValidated = False
        Me.txt_CardNo.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_CardNo.Location = New System.Drawing.Point(189, 87)
        Me.txt_CardNo.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_CardNo.MandatoryField = False
        Me.txt_CardNo.MaxLength = 25
        Me.txt_CardNo.Name = "txt_CardNo"
        Me.txt_CardNo.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.Nenhum
        Me.txt_CardNo.RegularExpression = Nothing
        Me.txt_CardNo.RegularExpressionErrorMessage = Nothing
        Me.txt_CardNo.ShowMessage = True
        Me.txt_CardNo.Size = New System.Drawing.Size(197, 22)
        Me.txt_CardNo.TabIndex = 3
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(68, 90)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(107, 14)
        Me.Label54.TabIndex = 43
        Me.Label54.Text = "Employee Card No"
        '
        'dtp_Left
        '
        Me.dtp_Left.CustomFormat = "dd/MM/yyyy"
        Me.dtp_Left.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_Left.Location = New System.Drawing.Point(96, 135)
        Me.dtp_Left.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_Left.Name = "dtp_Left"
        Me.dtp_Left.Size = New System.Drawing.Size(103, 22)
        Me.dtp_Left.TabIndex = 5
        Me.dtp_Left.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(2, 142)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(59, 14)
        Me.Label52.TabIndex = 39
        Me.Label52.Text = "Left Date"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(142, 20)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(64, 13)
        Me.Label22.TabIndex = 35
        Me.Label22.Text = "Shift Roster"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(-1, 63)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(69, 14)
        Me.Label21.TabIndex = 33
        Me.Label21.Text = "Shift Group"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(-1, 90)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(82, 14)
        Me.Label20.TabIndex = 31
        Me.Label20.Text = "Holiday Group"
        '
        'dtp_ResignDate
        '
        Me.dtp_ResignDate.CustomFormat = "dd/MM/yyyy"
        Me.dtp_ResignDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_ResignDate.Location = New System.Drawing.Point(96, 110)
        Me.dtp_ResignDate.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_ResignDate.Name = "dtp_ResignDate"
        Me.dtp_ResignDate.Size = New System.Drawing.Size(103, 22)
        Me.dtp_ResignDate.TabIndex = 4
        Me.dtp_ResignDate.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
        '
        'txt_ReasonResign
        '
        Me.txt_ReasonResign.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.Nessuno
        Me.txt_ReasonResign.CustomInputTypeString = Nothing
        Me.txt_ReasonResign.DisabledBackColor = System.Drawing.Color.White
        Me.txt_ReasonResign.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_ReasonResign.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_ReasonResign.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Customizzato
        Me.txt_ReasonResign.IsValidated = False
        Me.txt_ReasonResign.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_ReasonResign.Location = New System.Drawing.Point(96, 210)
        Me.txt_ReasonResign.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_ReasonResign.MandatoryField = False
        Me.txt_ReasonResign.MaxLength = 100
        Me.txt_ReasonResign.Multiline = True
        Me.txt_ReasonResign.Name = "txt_ReasonResign"
        Me.txt_ReasonResign.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.Nenhum
        Me.txt_ReasonResign.RegularExpression = Nothing
        Me.txt_ReasonResign.RegularExpressionErrorMessage = Nothing
        Me.txt_ReasonResign.ShowMessage = True
        Me.txt_ReasonResign.Size = New System.Drawing.Size(138, 25)
        Me.txt_ReasonResign.TabIndex = 8
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(2, 216)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(85, 14)
        Me.Label15.TabIndex = 27
        Me.Label15.Text = "Resign Reason"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(2, 115)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(86, 14)
        Me.Label14.TabIndex = 26
        Me.Label14.Text = "Resigned Date"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(-1, 36)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(97, 14)
        Me.Label13.TabIndex = 25
        Me.Label13.Text = "Employee Group"
        '
        'dtp_DOC
        '
        Me.dtp_DOC.CustomFormat = "dd/MM/yyyy"
        Me.dtp_DOC.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_DOC.Location = New System.Drawing.Point(96, 85)
        Me.dtp_DOC.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_DOC.Name = "dtp_DOC"
        Me.dtp_DOC.Size = New System.Drawing.Size(103, 22)
        Me.dtp_DOC.TabIndex = 3
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(2, 91)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(78, 14)
        Me.Label12.TabIndex = 22
        Me.Label12.Text = "Confirm Date"
        '
        'dtp_DOJ
        '
        Me.dtp_DOJ.CustomFormat = "dd/MM/yyyy"
        Me.dtp_DOJ.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_DOJ.Location = New System.Drawing.Point(96, 60)
        Me.dtp_DOJ.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_DOJ.Name = "dtp_DOJ"
        Me.dtp_DOJ.Size = New System.Drawing.Size(103, 22)
        Me.dtp_DOJ.TabIndex = 2
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(2, 65)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(74, 14)
        Me.Label11.TabIndex = 19
        Me.Label11.Text = "Joining Date"
        '
        'dtp_DOB
        '
        Me.dtp_DOB.CustomFormat = "dd/MM/yyyy"
        Me.dtp_DOB.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_DOB.Location = New System.Drawing.Point(96, 35)
        Me.dtp_DOB.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_DOB.Name = "dtp_DOB"
        Me.dtp_DOB.Size = New System.Drawing.Size(103, 22)
        Me.dtp_DOB.TabIndex = 1
        '
        'txt_EmpLName
        '
        Me.txt_EmpLName.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.Nessuno
        Me.txt_EmpLName.CustomInputTypeString = Nothing
        Me.txt_EmpLName.DisabledBackColor = System.Drawing.Color.White
        Me.txt_EmpLName.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_EmpLName.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_EmpLName.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Customizzato
        Me.txt_EmpLName.IsValidated = False
        Me.txt_EmpLName.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_EmpLName.Location = New System.Drawing.Point(189, 139)
        Me.txt_EmpLName.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_EmpLName.MandatoryField = False
        Me.txt_EmpLName.MaxLength = 50
        Me.txt_EmpLName.Name = "txt_EmpLName"
        Me.txt_EmpLName.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.Nenhum
        Me.txt_EmpLName.RegularExpression = Nothing
        Me.txt_EmpLName.RegularExpressionErrorMessage = Nothing
        Me.txt_EmpLName.ShowMessage = True
        Me.txt_EmpLName.Size = New System.Drawing.Size(196, 22)
        Me.txt_EmpLName.TabIndex = 5
        '
        'txt_EmpFName
        '
        Me.txt_EmpFName.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.Nessuno
        Me.txt_EmpFName.CustomInputTypeString = Nothing
        Me.txt_EmpFName.DisabledBackColor = System.Drawing.Color.White
        Me.txt_EmpFName.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_EmpFName.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_EmpFName.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Customizzato
        Me.txt_EmpFName.IsValidated = False
        Me.txt_EmpFName.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_EmpFName.Location = New System.Drawing.Point(189, 113)
        Me.txt_EmpFName.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_EmpFName.MandatoryField = False
        Me.txt_EmpFName.MaxLength = 50
        Me.txt_EmpFName.Name = "txt_EmpFName"
        Me.txt_EmpFName.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.Nenhum
        Me.txt_EmpFName.RegularExpression = Nothing
        Me.txt_EmpFName.RegularExpressionErrorMessage = Nothing
        Me.txt_EmpFName.ShowMessage = True
        Me.txt_EmpFName.Size = New System.Drawing.Size(197, 22)
        Me.txt_EmpFName.TabIndex = 4
        '
        'txt_EmpId
        '
        Me.txt_EmpId.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.Nessuno
        Me.txt_EmpId.CustomInputTypeString = Nothing
        Me.txt_EmpId.DisabledBackColor = System.Drawing.Color.White
        Me.txt_EmpId.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_EmpId.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_EmpId.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Customizzato
        Me.txt_EmpId.IsValidated = False
        Me.txt_EmpId.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_EmpId.Location = New System.Drawing.Point(189, 61)
        Me.txt_EmpId.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_EmpId.MandatoryField = False
        Me.txt_EmpId.MaxLength = 50
        Me.txt_EmpId.Name = "txt_EmpId"
        Me.txt_EmpId.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.Nenhum
        Me.txt_EmpId.RegularExpression = Nothing
        Me.txt_EmpId.RegularExpressionErrorMessage = Nothing
        Me.txt_EmpId.ShowMessage = True
        Me.txt_EmpId.Size = New System.Drawing.Size(196, 22)
        Me.txt_EmpId.TabIndex = 2
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(68, 220)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(39, 14)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "Grade"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(68, 311)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(75, 14)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Employment"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(2, 38)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(77, 14)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Date of Birth"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(68, 168)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 14)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Designation"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(68, 193)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(73, 14)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Department"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(68, 117)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 14)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "First Name"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(68, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(92, 14)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Employee Code"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(68, 144)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 14)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Last Name"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(68, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Branch/Location"
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Controls.Add(Me.lbl_SelectedEmpLbl)
        Me.pnl_Header.Controls.Add(Me.lbl_SelectesEmp)
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Controls.Add(Me.btn_Save)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(751, 32)
        Me.pnl_Header.TabIndex = 2
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(3, 5)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(129, 19)
        Me.lbl_Header.TabIndex = 92
        Me.lbl_Header.Text = "Employee Master"
        '
        'lbl_SelectedEmpLbl
        '
        Me.lbl_SelectedEmpLbl.AutoSize = True
        Me.lbl_SelectedEmpLbl.BackColor = System.Drawing.Color.Transparent
        Me.lbl_SelectedEmpLbl.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SelectedEmpLbl.ForeColor = System.Drawing.Color.White
        Me.lbl_SelectedEmpLbl.Location = New System.Drawing.Point(175, 8)
        Me.lbl_SelectedEmpLbl.Name = "lbl_SelectedEmpLbl"
        Me.lbl_SelectedEmpLbl.Size = New System.Drawing.Size(125, 16)
        Me.lbl_SelectedEmpLbl.TabIndex = 91
        Me.lbl_SelectedEmpLbl.Text = "Selected Employee :"
        Me.lbl_SelectedEmpLbl.Visible = False
        '
        'lbl_SelectesEmp
        '
        Me.lbl_SelectesEmp.AutoSize = True
        Me.lbl_SelectesEmp.BackColor = System.Drawing.Color.Transparent
        Me.lbl_SelectesEmp.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SelectesEmp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_SelectesEmp.Location = New System.Drawing.Point(298, 8)
        Me.lbl_SelectesEmp.Name = "lbl_SelectesEmp"
        Me.lbl_SelectesEmp.Size = New System.Drawing.Size(66, 16)
        Me.lbl_SelectesEmp.TabIndex = 90
        Me.lbl_SelectesEmp.Text = "EmpName"
        Me.lbl_SelectesEmp.Visible = False
        '
        'btn_Exit
        '
        Me.btn_Exit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Exit.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Exit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Exit.ForeColor = System.Drawing.Color.White
        Me.btn_Exit.Image = My.Resources.Resources.close
        Me.btn_Exit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Exit.Location = New System.Drawing.Point(669, 0)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.Size = New System.Drawing.Size(80, 30)
        Me.btn_Exit.TabIndex = 1
        Me.btn_Exit.Text = "E&xit"
        Me.btn_Exit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    End Sub
End Class
