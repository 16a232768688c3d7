Partial Class frmStudentMaster
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStudentMaster))
        '
        'txtGaddress
        '
        Me.txtGaddress.RegularExpressionErrorMessage = Nothing
        Me.txtGaddress.ShowMessage = True
        Me.txtGaddress.Size = New System.Drawing.Size(663, 22)
        Me.txtGaddress.TabIndex = 10
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.ForeColor = System.Drawing.Color.Black
        Me.Label77.Location = New System.Drawing.Point(512, 22)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(73, 14)
        Me.Label77.TabIndex = 14
        Me.Label77.Text = "Department"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.ForeColor = System.Drawing.Color.Black
        Me.Label78.Location = New System.Drawing.Point(16, 74)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(50, 14)
        Me.Label78.TabIndex = 30
        Me.Label78.Text = "Country"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.ForeColor = System.Drawing.Color.Black
        Me.Label79.Location = New System.Drawing.Point(512, 50)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(60, 14)
        Me.Label79.TabIndex = 18
        Me.Label79.Text = "Mobile No"
        '
        'ddlGCountry
        '
        Me.ddlGCountry.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddlGCountry.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddlGCountry.BindedControl = CType(resources.GetObject("ddlGCountry.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddlGCountry.BorderStyle = CustomComboBox.TipiBordi.Picchiato
        Me.ddlGCountry.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddlGCountry.ColumnNum = 1
        Me.ddlGCountry.ColumnWidth = "121"
        Me.ddlGCountry.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddlGCountry.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddlGCountry.DisabledBackColor = System.Drawing.Color.White
        Me.ddlGCountry.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddlGCountry.DisabledForeColor = System.Drawing.Color.Black
        Me.ddlGCountry.DisplayMember = "Text"
        Me.ddlGCountry.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddlGCountry.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddlGCountry.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddlGCountry.DropDownForeColor = System.Drawing.Color.Black
        Me.ddlGCountry.DropDownStyle = CustomComboBox.CustomDropDownStyle.Normale
        Me.ddlGCountry.DropDownWidth = 141
        Me.ddlGCountry.GridLineColor = System.Drawing.Color.LightGray
        Me.ddlGCountry.GridLineHorizontal = False
        Me.ddlGCountry.GridLineVertical = False
        Me.ddlGCountry.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddlGCountry.HighlightBorderOnMouseEvents = True
        Me.ddlGCountry.LoadingType = CustomComboBox.CaricamentoCombo.None
        Me.ddlGCountry.Location = New System.Drawing.Point(94, 72)
        Me.ddlGCountry.ManagingFastMouseMoving = True
        Me.ddlGCountry.ManagingFastMouseMovingInterval = 30
        Me.ddlGCountry.Name = "ddlGCountry"
        Me.ddlGCountry.NormalBorderColor = System.Drawing.Color.Black
        Me.ddlGCountry.SelectedItem = Nothing
        Me.ddlGCountry.SelectedValue = Nothing
        Me.ddlGCountry.Size = New System.Drawing.Size(150, 23)
        Me.ddlGCountry.TabIndex = 7
        '
        'txtGmobile
        '
        Me.txtGmobile.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NO_AUTOFORMATTING
        Me.txtGmobile.CustomInputTypeString = Nothing
        Me.txtGmobile.DisabledBackColor = System.Drawing.Color.White
        Me.txtGmobile.DisabledForeColor = System.Drawing.Color.Black
        Me.txtGmobile.EnterFocusColor = System.Drawing.Color.Empty
        Me.txtGmobile.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KEI_GENERIC_NUMBER
        Me.txtGmobile.IsValidated = False
        Me.txtGmobile.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtGmobile.Location = New System.Drawing.Point(607, 42)
        Me.txtGmobile.MandatoryColor = System.Drawing.Color.Empty
        Me.txtGmobile.MandatoryField = False
        Me.txtGmobile.MaxLength = 50
        Me.txtGmobile.Name = "txtGmobile"
        Me.txtGmobile.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.PRECISION_SETTING_0
        Me.txtGmobile.RegularExpression = Nothing
        Me.txtGmobile.RegularExpressionErrorMessage = Nothing
        Me.txtGmobile.ShowMessage = True
        Me.txtGmobile.Size = New System.Drawing.Size(150, 22)
        Me.txtGmobile.TabIndex = 6
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.ForeColor = System.Drawing.Color.Black
        Me.Label80.Location = New System.Drawing.Point(16, 49)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(70, 14)
        Me.Label80.TabIndex = 19
        Me.Label80.Text = "Designation"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ddlMdepartment)
        Me.GroupBox2.Controls.Add(Me.ddlMcity)
        Me.GroupBox2.Controls.Add(Me.btnClearMother)
        Me.GroupBox2.Controls.Add(Me.linkMphoto)
        Me.GroupBox2.Controls.Add(Me.picMother)
        Me.GroupBox2.Controls.Add(Me.Label47)
        Me.GroupBox2.Controls.Add(Me.txtMannual)
        Me.GroupBox2.Controls.Add(Me.Label48)
        Me.GroupBox2.Controls.Add(Me.txtMemail)
        Me.GroupBox2.Controls.Add(Me.txtMPhone)
        Me.GroupBox2.Controls.Add(Me.ddlMOccupation)
        Me.GroupBox2.Controls.Add(Me.Occupation)
        Me.GroupBox2.Controls.Add(Me.Label50)
        Me.GroupBox2.Controls.Add(Me.DDlMstate)
        Me.GroupBox2.Controls.Add(Me.Label59)
        Me.GroupBox2.Controls.Add(Me.txtMpin)
        Me.GroupBox2.Controls.Add(Me.Label60)
        Me.GroupBox2.Controls.Add(Me.ddlMdesignation)
        Me.GroupBox2.Controls.Add(Me.ddlMqualification)
        Me.GroupBox2.Controls.Add(Me.Label61)
        Me.GroupBox2.Controls.Add(Me.Label63)
        Me.GroupBox2.Controls.Add(Me.Label64)
        Me.GroupBox2.Controls.Add(Me.txtMaddress)
        Me.GroupBox2.Controls.Add(Me.Label66)
        Me.GroupBox2.Controls.Add(Me.Label69)
        Me.GroupBox2.Controls.Add(Me.Label71)
        Me.GroupBox2.Controls.Add(Me.ddlMcountry)
        Me.GroupBox2.Controls.Add(Me.txtMMobile)
        Me.GroupBox2.Controls.Add(Me.Label72)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox2.Location = New System.Drawing.Point(7, 183)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(921, 165)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Mother's Detail"
        '
        'ddlMdepartment
        '
        Me.ddlMdepartment.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddlMdepartment.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddlMdepartment.BindedControl = CType(resources.GetObject("ddlMdepartment.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddlMdepartment.BorderStyle = CustomComboBox.TipiBordi.Picchiato
        Me.ddlMdepartment.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddlMdepartment.ColumnNum = 1
        Me.ddlMdepartment.ColumnWidth = "121"
        Me.ddlMdepartment.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddlMdepartment.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddlMdepartment.DisabledBackColor = System.Drawing.Color.White
        Me.ddlMdepartment.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddlMdepartment.DisabledForeColor = System.Drawing.Color.Black
        Me.ddlMdepartment.DisplayMember = "Text"
        Me.ddlMdepartment.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddlMdepartment.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddlMdepartment.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddlMdepartment.DropDownForeColor = System.Drawing.Color.Black
        Me.ddlMdepartment.DropDownStyle = CustomComboBox.CustomDropDownStyle.Normale
        Me.ddlMdepartment.DropDownWidth = 141
        Me.ddlMdepartment.GridLineColor = System.Drawing.Color.LightGray
        Me.ddlMdepartment.GridLineHorizontal = False
        Me.ddlMdepartment.GridLineVertical = False
        Me.ddlMdepartment.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddlMdepartment.HighlightBorderOnMouseEvents = True
        Me.ddlMdepartment.LoadingType = CustomComboBox.CaricamentoCombo.None
        Me.ddlMdepartment.Location = New System.Drawing.Point(607, 18)
        Me.ddlMdepartment.ManagingFastMouseMoving = True
        Me.ddlMdepartment.ManagingFastMouseMovingInterval = 30
        Me.ddlMdepartment.Name = "ddlMdepartment"
        Me.ddlMdepartment.NormalBorderColor = System.Drawing.Color.Black
        Me.ddlMdepartment.SelectedItem = Nothing
        Me.ddlMdepartment.SelectedValue = Nothing
        Me.ddlMdepartment.Size = New System.Drawing.Size(150, 23)
        Me.ddlMdepartment.TabIndex = 3
        '
        'ddlMcity
        '
        Me.ddlMcity.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddlMcity.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddlMcity.BindedControl = CType(resources.GetObject("ddlMcity.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddlMcity.BorderStyle = CustomComboBox.TipiBordi.Picchiato
        Me.ddlMcity.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddlMcity.ColumnNum = 1
        Me.ddlMcity.ColumnWidth = "121"
        Me.ddlMcity.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddlMcity.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddlMcity.DisabledBackColor = System.Drawing.Color.White
        Me.ddlMcity.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddlMcity.DisabledForeColor = System.Drawing.Color.Black
        Me.ddlMcity.DisplayMember = "Text"
        Me.ddlMcity.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddlMcity.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddlMcity.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddlMcity.DropDownForeColor = System.Drawing.Color.Black
        Me.ddlMcity.DropDownStyle = CustomComboBox.CustomDropDownStyle.Normale
        Me.ddlMcity.DropDownWidth = 141
        Me.ddlMcity.GridLineColor = System.Drawing.Color.LightGray
        Me.ddlMcity.GridLineHorizontal = False
        Me.ddlMcity.GridLineVertical = False
        Me.ddlMcity.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddlMcity.HighlightBorderOnMouseEvents = True
        Me.ddlMcity.LoadingType = CustomComboBox.CaricamentoCombo.None
        Me.ddlMcity.Location = New System.Drawing.Point(607, 68)
        Me.ddlMcity.ManagingFastMouseMoving = True
        Me.ddlMcity.ManagingFastMouseMovingInterval = 30
        Me.ddlMcity.Name = "ddlMcity"
        Me.ddlMcity.NormalBorderColor = System.Drawing.Color.Black
        Me.ddlMcity.SelectedItem = Nothing
        Me.ddlMcity.SelectedValue = Nothing
        Me.ddlMcity.Size = New System.Drawing.Size(150, 23)
        Me.ddlMcity.TabIndex = 9
        '
        'btnClearMother
        '
        Me.btnClearMother.BackColor = System.Drawing.Color.Transparent
        Me.btnClearMother.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnClearMother.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearMother.ForeColor = System.Drawing.Color.White
        Me.btnClearMother.Image = My.Resources.Resources.cross_script
        Me.btnClearMother.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClearMother.Location = New System.Drawing.Point(882, 112)
        Me.btnClearMother.Name = "btnClearMother"
        Me.btnClearMother.Size = New System.Drawing.Size(23, 17)
        Me.btnClearMother.TabIndex = 97
        Me.btnClearMother.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClearMother.UseVisualStyleBackColor = False
        '
        'linkMphoto
        '
        Me.linkMphoto.AutoSize = True
        Me.linkMphoto.Location = New System.Drawing.Point(800, 115)
        Me.linkMphoto.Name = "linkMphoto"
        Me.linkMphoto.Size = New System.Drawing.Size(85, 14)
        Me.linkMphoto.TabIndex = 96
        Me.linkMphoto.TabStop = True
        Me.linkMphoto.Text = "&Change Photo"
        '
        'picMother
        '
        Me.picMother.BackColor = System.Drawing.Color.White
        Me.picMother.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picMother.Location = New System.Drawing.Point(803, 16)
        Me.picMother.Name = "picMother"
        Me.picMother.Size = New System.Drawing.Size(102, 94)
        Me.picMother.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picMother.TabIndex = 95
        Me.picMother.TabStop = False
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.ForeColor = System.Drawing.Color.Black
        Me.Label47.Location = New System.Drawing.Point(512, 135)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(89, 14)
        Me.Label47.TabIndex = 52
        Me.Label47.Text = "Annual Income"
        '
        'txtMannual
        '
        Me.txtMannual.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NO_AUTOFORMATTING
        Me.txtMannual.CustomInputTypeString = Nothing
        Me.txtMannual.DisabledBackColor = System.Drawing.Color.White
        Me.txtMannual.DisabledForeColor = System.Drawing.Color.Black
        Me.txtMannual.EnterFocusColor = System.Drawing.Color.Empty
        Me.txtMannual.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KEI_AMOUNT
        Me.txtMannual.IsValidated = False
        Me.txtMannual.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtMannual.Location = New System.Drawing.Point(607, 127)
        Me.txtMannual.MandatoryColor = System.Drawing.Color.Empty
        Me.txtMannual.MandatoryField = False
        Me.txtMannual.MaxLength = 8
        Me.txtMannual.Name = "txtMannual"
        Me.txtMannual.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.PRECISION_SETTING_0
        Me.txtMannual.RegularExpression = Nothing
        Me.txtMannual.RegularExpressionErrorMessage = Nothing
        Me.txtMannual.ShowMessage = True
        Me.txtMannual.Size = New System.Drawing.Size(150, 22)
        Me.txtMannual.TabIndex = 13
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.ForeColor = System.Drawing.Color.Black
        Me.Label48.Location = New System.Drawing.Point(269, 130)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(34, 14)
        Me.Label48.TabIndex = 51
        Me.Label48.Text = "Email"
        '
        'txtMemail
        '
        Me.txtMemail.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NO_AUTOFORMATTING
        Me.txtMemail.CustomInputTypeString = Nothing
        Me.txtMemail.DisabledBackColor = System.Drawing.Color.White
        Me.txtMemail.DisabledForeColor = System.Drawing.Color.Black
        Me.txtMemail.EnterFocusColor = System.Drawing.Color.Empty
        Me.txtMemail.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.ADDRESS
        Me.txtMemail.IsValidated = False
        Me.txtMemail.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtMemail.Location = New System.Drawing.Point(342, 127)
        Me.txtMemail.MandatoryColor = System.Drawing.Color.Empty
        Me.txtMemail.MandatoryField = False
        Me.txtMemail.MaxLength = 50
        Me.txtMemail.Name = "txtMemail"
        Me.txtMemail.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.PRECISION_SETTING_0
        Me.txtMemail.RegularExpression = Nothing
        Me.txtMemail.RegularExpressionErrorMessage = Nothing
        Me.txtMemail.ShowMessage = True
        Me.txtMemail.Size = New System.Drawing.Size(150, 22)
        Me.txtMemail.TabIndex = 12
        '
        'txtMPhone
        '
        Me.txtMPhone.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NO_AUTOFORMATTING
        Me.txtMPhone.CustomInputTypeString = Nothing
        Me.txtMPhone.DisabledBackColor = System.Drawing.Color.White
        Me.txtMPhone.DisabledForeColor = System.Drawing.Color.Black
        Me.txtMPhone.EnterFocusColor = System.Drawing.Color.Empty
        Me.txtMPhone.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KEI_GENERIC_NUMBER
        Me.txtMPhone.IsValidated = False
        Me.txtMPhone.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtMPhone.Location = New System.Drawing.Point(342, 45)
        Me.txtMPhone.MandatoryColor = System.Drawing.Color.Empty
        Me.txtMPhone.MandatoryField = False
        Me.txtMPhone.MaxLength = 50
        Me.txtMPhone.Name = "txtMPhone"
        Me.txtMPhone.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.PRECISION_SETTING_0
        Me.txtMPhone.RegularExpression = Nothing
        Me.txtMPhone.RegularExpressionErrorMessage = Nothing
        Me.txtMPhone.ShowMessage = True
        Me.txtMPhone.Size = New System.Drawing.Size(150, 22)
        Me.txtMPhone.TabIndex = 5
        '
        'ddlMOccupation
        '
        Me.ddlMOccupation.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddlMOccupation.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddlMOccupation.BindedControl = CType(resources.GetObject("ddlMOccupation.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddlMOccupation.BorderStyle = CustomComboBox.TipiBordi.Picchiato
        Me.ddlMOccupation.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddlMOccupation.ColumnNum = 1
        Me.ddlMOccupation.ColumnWidth = "121"
        Me.ddlMOccupation.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddlMOccupation.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddlMOccupation.DisabledBackColor = System.Drawing.Color.White
        Me.ddlMOccupation.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddlMOccupation.DisabledForeColor = System.Drawing.Color.Black
        Me.ddlMOccupation.DisplayMember = "Text"
        Me.ddlMOccupation.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddlMOccupation.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddlMOccupation.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddlMOccupation.DropDownForeColor = System.Drawing.Color.Black
        Me.ddlMOccupation.DropDownStyle = CustomComboBox.CustomDropDownStyle.Normale
        Me.ddlMOccupation.DropDownWidth = 141
        Me.ddlMOccupation.GridLineColor = System.Drawing.Color.LightGray
        Me.ddlMOccupation.GridLineHorizontal = False
        Me.ddlMOccupation.GridLineVertical = False
        Me.ddlMOccupation.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddlMOccupation.HighlightBorderOnMouseEvents = True
        Me.ddlMOccupation.LoadingType = CustomComboBox.CaricamentoCombo.None
        Me.ddlMOccupation.Location = New System.Drawing.Point(342, 19)
        Me.ddlMOccupation.ManagingFastMouseMoving = True
        Me.ddlMOccupation.ManagingFastMouseMovingInterval = 30
        Me.ddlMOccupation.Name = "ddlMOccupation"
        Me.ddlMOccupation.NormalBorderColor = System.Drawing.Color.Black
        Me.ddlMOccupation.SelectedItem = Nothing
        Me.ddlMOccupation.SelectedValue = Nothing
        Me.ddlMOccupation.Size = New System.Drawing.Size(150, 23)
        Me.ddlMOccupation.TabIndex = 2
        '
        'Occupation
        '
        Me.Occupation.AutoSize = True
        Me.Occupation.ForeColor = System.Drawing.Color.Black
        Me.Occupation.Location = New System.Drawing.Point(269, 23)
        Me.Occupation.Name = "Occupation"
        Me.Occupation.Size = New System.Drawing.Size(69, 14)
        Me.Occupation.TabIndex = 42
        Me.Occupation.Text = "Occupation"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.ForeColor = System.Drawing.Color.Black
        Me.Label50.Location = New System.Drawing.Point(269, 73)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(37, 14)
        Me.Label50.TabIndex = 44
        Me.Label50.Text = "State"
        '
        'DDlMstate
        '
        Me.DDlMstate.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.DDlMstate.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DDlMstate.BindedControl = CType(resources.GetObject("DDlMstate.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.DDlMstate.BorderStyle = CustomComboBox.TipiBordi.Picchiato
        Me.DDlMstate.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.DDlMstate.ColumnNum = 1
        Me.DDlMstate.ColumnWidth = "121"
        Me.DDlMstate.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.DDlMstate.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.DDlMstate.DisabledBackColor = System.Drawing.Color.White
        Me.DDlMstate.DisabledBorderColor = System.Drawing.Color.Black
        Me.DDlMstate.DisabledForeColor = System.Drawing.Color.Black
        Me.DDlMstate.DisplayMember = "Text"
        Me.DDlMstate.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.DDlMstate.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.DDlMstate.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.DDlMstate.DropDownForeColor = System.Drawing.Color.Black
        Me.DDlMstate.DropDownStyle = CustomComboBox.CustomDropDownStyle.Normale
        Me.DDlMstate.DropDownWidth = 141
        Me.DDlMstate.GridLineColor = System.Drawing.Color.LightGray
        Me.DDlMstate.GridLineHorizontal = False
        Me.DDlMstate.GridLineVertical = False
        Me.DDlMstate.HighlightBorderColor = System.Drawing.Color.Blue
        Me.DDlMstate.HighlightBorderOnMouseEvents = True
        Me.DDlMstate.LoadingType = CustomComboBox.CaricamentoCombo.None
        Me.DDlMstate.Location = New System.Drawing.Point(342, 71)
        Me.DDlMstate.ManagingFastMouseMoving = True
        Me.DDlMstate.ManagingFastMouseMovingInterval = 30
        Me.DDlMstate.Name = "DDlMstate"
        Me.DDlMstate.NormalBorderColor = System.Drawing.Color.Black
        Me.DDlMstate.SelectedItem = Nothing
        Me.DDlMstate.SelectedValue = Nothing
        Me.DDlMstate.Size = New System.Drawing.Size(150, 23)
        Me.DDlMstate.TabIndex = 8
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.ForeColor = System.Drawing.Color.Black
        Me.Label59.Location = New System.Drawing.Point(269, 46)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(42, 14)
        Me.Label59.TabIndex = 43
        Me.Label59.Text = "Phone"
        '
        'txtMpin
        '
        Me.txtMpin.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NO_AUTOFORMATTING
        Me.txtMpin.CustomInputTypeString = Nothing
        Me.txtMpin.DisabledBackColor = System.Drawing.Color.White
        Me.txtMpin.DisabledForeColor = System.Drawing.Color.Black
        Me.txtMpin.EnterFocusColor = System.Drawing.Color.Empty
        Me.txtMpin.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KEI_GENERIC_NUMBER
        Me.txtMpin.IsValidated = False
        Me.txtMpin.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtMpin.Location = New System.Drawing.Point(94, 125)
        Me.txtMpin.MandatoryColor = System.Drawing.Color.Empty
        Me.txtMpin.MandatoryField = False
        Me.txtMpin.MaxLength = 10
        Me.txtMpin.Name = "txtMpin"
        Me.txtMpin.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.PRECISION_SETTING_0
        Me.txtMpin.RegularExpression = Nothing
        Me.txtMpin.RegularExpressionErrorMessage = Nothing
        Me.txtMpin.ShowMessage = True
        Me.txtMpin.Size = New System.Drawing.Size(150, 22)
        Me.txtMpin.TabIndex = 11
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.ForeColor = System.Drawing.Color.Black
        Me.Label60.Location = New System.Drawing.Point(16, 128)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(55, 14)
        Me.Label60.TabIndex = 39
        Me.Label60.Text = "Pin Code"
        '
        'ddlMdesignation
        '
        Me.ddlMdesignation.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddlMdesignation.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddlMdesignation.BindedControl = CType(resources.GetObject("ddlMdesignation.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddlMdesignation.BorderStyle = CustomComboBox.TipiBordi.Picchiato
        Me.ddlMdesignation.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddlMdesignation.ColumnNum = 1
        Me.ddlMdesignation.ColumnWidth = "121"
        Me.ddlMdesignation.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddlMdesignation.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddlMdesignation.DisabledBackColor = System.Drawing.Color.White
        Me.ddlMdesignation.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddlMdesignation.DisabledForeColor = System.Drawing.Color.Black
        Me.ddlMdesignation.DisplayMember = "Text"
        Me.ddlMdesignation.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddlMdesignation.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddlMdesignation.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddlMdesignation.DropDownForeColor = System.Drawing.Color.Black
        Me.ddlMdesignation.DropDownStyle = CustomComboBox.CustomDropDownStyle.Normale
        Me.ddlMdesignation.DropDownWidth = 141
        Me.ddlMdesignation.GridLineColor = System.Drawing.Color.LightGray
        Me.ddlMdesignation.GridLineHorizontal = False
        Me.ddlMdesignation.GridLineVertical = False
        Me.ddlMdesignation.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddlMdesignation.HighlightBorderOnMouseEvents = True
        Me.ddlMdesignation.LoadingType = CustomComboBox.CaricamentoCombo.None
        Me.ddlMdesignation.Location = New System.Drawing.Point(94, 45)
        Me.ddlMdesignation.ManagingFastMouseMoving = True
        Me.ddlMdesignation.ManagingFastMouseMovingInterval = 30
        Me.ddlMdesignation.Name = "ddlMdesignation"
        Me.ddlMdesignation.NormalBorderColor = System.Drawing.Color.Black
        Me.ddlMdesignation.SelectedItem = Nothing
        Me.ddlMdesignation.SelectedValue = Nothing
        Me.ddlMdesignation.Size = New System.Drawing.Size(150, 23)
        Me.ddlMdesignation.TabIndex = 4
        '
        'ddlMqualification
        '
        Me.ddlMqualification.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddlMqualification.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddlMqualification.BindedControl = CType(resources.GetObject("ddlMqualification.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddlMqualification.BorderStyle = CustomComboBox.TipiBordi.Picchiato
        Me.ddlMqualification.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddlMqualification.ColumnNum = 1
        Me.ddlMqualification.ColumnWidth = "121"
        Me.ddlMqualification.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddlMqualification.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddlMqualification.DisabledBackColor = System.Drawing.Color.White
        Me.ddlMqualification.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddlMqualification.DisabledForeColor = System.Drawing.Color.Black
        Me.ddlMqualification.DisplayMember = "Text"
        Me.ddlMqualification.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddlMqualification.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddlMqualification.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddlMqualification.DropDownForeColor = System.Drawing.Color.Black
        Me.ddlMqualification.DropDownStyle = CustomComboBox.CustomDropDownStyle.Normale
        Me.ddlMqualification.DropDownWidth = 141
        Me.ddlMqualification.GridLineColor = System.Drawing.Color.LightGray
        Me.ddlMqualification.GridLineHorizontal = False
        Me.ddlMqualification.GridLineVertical = False
        Me.ddlMqualification.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddlMqualification.HighlightBorderOnMouseEvents = True
        Me.ddlMqualification.LoadingType = CustomComboBox.CaricamentoCombo.None
        Me.ddlMqualification.Location = New System.Drawing.Point(94, 18)
        Me.ddlMqualification.ManagingFastMouseMoving = True
        Me.ddlMqualification.ManagingFastMouseMovingInterval = 30
        Me.ddlMqualification.Name = "ddlMqualification"
        Me.ddlMqualification.NormalBorderColor = System.Drawing.Color.Black
        Me.ddlMqualification.SelectedItem = Nothing
        Me.ddlMqualification.SelectedValue = Nothing
        Me.ddlMqualification.Size = New System.Drawing.Size(150, 23)
        Me.ddlMqualification.TabIndex = 1
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.ForeColor = System.Drawing.Color.Black
        Me.Label61.Location = New System.Drawing.Point(16, 21)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(72, 14)
        Me.Label61.TabIndex = 15
        Me.Label61.Text = "Qualification"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.ForeColor = System.Drawing.Color.Black
        Me.Label63.Location = New System.Drawing.Point(516, 75)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(27, 14)
        Me.Label63.TabIndex = 34
        Me.Label63.Text = "City"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.ForeColor = System.Drawing.Color.Black
        Me.Label64.Location = New System.Drawing.Point(16, 101)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(50, 14)
        Me.Label64.TabIndex = 35
        Me.Label64.Text = "Address"
        '
        'txtMaddress
        '
        Me.txtMaddress.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NO_AUTOFORMATTING
        Me.txtMaddress.CustomInputTypeString = Nothing
        Me.txtMaddress.DisabledBackColor = System.Drawing.Color.White
        Me.txtMaddress.DisabledForeColor = System.Drawing.Color.Black
        Me.txtMaddress.EnterFocusColor = System.Drawing.Color.Empty
        Me.txtMaddress.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.ADDRESS
        Me.txtMaddress.IsValidated = False
        Me.txtMaddress.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtMaddress.Location = New System.Drawing.Point(94, 99)
        Me.txtMaddress.MandatoryColor = System.Drawing.Color.Empty
        Me.txtMaddress.MandatoryField = False
        Me.txtMaddress.MaxLength = 200
        Me.txtMaddress.Name = "txtMaddress"
        Me.txtMaddress.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.PRECISION_SETTING_0
        Me.txtMaddress.RegularExpression = Nothing
        Me.txtMaddress.RegularExpressionErrorMessage = Nothing
        Me.txtMaddress.ShowMessage = True
        Me.txtMaddress.Size = New System.Drawing.Size(663, 22)
        Me.txtMaddress.TabIndex = 10
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.ForeColor = System.Drawing.Color.Black
        Me.Label66.Location = New System.Drawing.Point(516, 21)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(73, 14)
        Me.Label66.TabIndex = 14
        Me.Label66.Text = "Department"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.ForeColor = System.Drawing.Color.Black
        Me.Label69.Location = New System.Drawing.Point(16, 74)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(50, 14)
        Me.Label69.TabIndex = 30
        Me.Label69.Text = "Country"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.ForeColor = System.Drawing.Color.Black
        Me.Label71.Location = New System.Drawing.Point(516, 49)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(60, 14)
        Me.Label71.TabIndex = 18
        Me.Label71.Text = "Mobile No"
        '
        'ddlMcountry
        '
        Me.ddlMcountry.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddlMcountry.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddlMcountry.BindedControl = CType(resources.GetObject("ddlMcountry.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddlMcountry.BorderStyle = CustomComboBox.TipiBordi.Picchiato
        Me.ddlMcountry.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddlMcountry.ColumnNum = 1
        Me.ddlMcountry.ColumnWidth = "121"
        Me.ddlMcountry.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddlMcountry.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddlMcountry.DisabledBackColor = System.Drawing.Color.White
        Me.ddlMcountry.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddlMcountry.DisabledForeColor = System.Drawing.Color.Black
        Me.ddlMcountry.DisplayMember = "Text"
        Me.ddlMcountry.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddlMcountry.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddlMcountry.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddlMcountry.DropDownForeColor = System.Drawing.Color.Black
        Me.ddlMcountry.DropDownStyle = CustomComboBox.CustomDropDownStyle.Normale
        Me.ddlMcountry.DropDownWidth = 141
        Me.ddlMcountry.GridLineColor = System.Drawing.Color.LightGray
        Me.ddlMcountry.GridLineHorizontal = False
        Me.ddlMcountry.GridLineVertical = False
        Me.ddlMcountry.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddlMcountry.HighlightBorderOnMouseEvents = True
        Me.ddlMcountry.LoadingType = CustomComboBox.CaricamentoCombo.None
        Me.ddlMcountry.Location = New System.Drawing.Point(94, 72)
        Me.ddlMcountry.ManagingFastMouseMoving = True
        Me.ddlMcountry.ManagingFastMouseMovingInterval = 30
        Me.ddlMcountry.Name = "ddlMcountry"
        Me.ddlMcountry.NormalBorderColor = System.Drawing.Color.Black
        Me.ddlMcountry.SelectedItem = Nothing
        Me.ddlMcountry.SelectedValue = Nothing
        Me.ddlMcountry.Size = New System.Drawing.Size(150, 23)
        Me.ddlMcountry.TabIndex = 7
        '
        'txtMMobile
        '
        Me.txtMMobile.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NO_AUTOFORMATTING
        Me.txtMMobile.CustomInputTypeString = Nothing
        Me.txtMMobile.DisabledBackColor = System.Drawing.Color.White
        Me.txtMMobile.DisabledForeColor = System.Drawing.Color.Black
        Me.txtMMobile.EnterFocusColor = System.Drawing.Color.Empty
        Me.txtMMobile.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KEI_GENERIC_NUMBER
        Me.txtMMobile.IsValidated = False
        Me.txtMMobile.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtMMobile.Location = New System.Drawing.Point(607, 43)
        Me.txtMMobile.MandatoryColor = System.Drawing.Color.Empty
        Me.txtMMobile.MandatoryField = False
        Me.txtMMobile.MaxLength = 50
        Me.txtMMobile.Name = "txtMMobile"
        Me.txtMMobile.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.PRECISION_SETTING_0
        Me.txtMMobile.RegularExpression = Nothing
        Me.txtMMobile.RegularExpressionErrorMessage = Nothing
        Me.txtMMobile.ShowMessage = True
        Me.txtMMobile.Size = New System.Drawing.Size(150, 22)
        Me.txtMMobile.TabIndex = 6
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.ForeColor = System.Drawing.Color.Black
        Me.Label72.Location = New System.Drawing.Point(16, 47)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(70, 14)
        Me.Label72.TabIndex = 19
        Me.Label72.Text = "Designation"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ddlFDepartment)
        Me.GroupBox1.Controls.Add(Me.ddlFcity)
        Me.GroupBox1.Controls.Add(Me.btnclearFather)
        Me.GroupBox1.Controls.Add(Me.inkpicfather)
        Me.GroupBox1.Controls.Add(Me.picFather)
        Me.GroupBox1.Controls.Add(Me.Label46)
        Me.GroupBox1.Controls.Add(Me.txtFannualIcome)
        Me.GroupBox1.Controls.Add(Me.Label58)
        Me.GroupBox1.Controls.Add(Me.txtFEmail)
        Me.GroupBox1.Controls.Add(Me.txtFPhone)
        Me.GroupBox1.Controls.Add(Me.ddlFOccupation)
        Me.GroupBox1.Controls.Add(Me.Label44)
        Me.GroupBox1.Controls.Add(Me.Label53)
        Me.GroupBox1.Controls.Add(Me.ddlFstate)
        Me.GroupBox1.Controls.Add(Me.Label55)
        Me.GroupBox1.Controls.Add(Me.txtFpinCode)
        Me.GroupBox1.Controls.Add(Me.Label39)
        Me.GroupBox1.Controls.Add(Me.ddlFDesignatin)
        Me.GroupBox1.Controls.Add(Me.ddlFQualification)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.Label32)
        Me.GroupBox1.Controls.Add(Me.txtFAddress)
        Me.GroupBox1.Controls.Add(Me.Label34)
        Me.GroupBox1.Controls.Add(Me.Label36)
        Me.GroupBox1.Controls.Add(Me.Label37)
        Me.GroupBox1.Controls.Add(Me.ddlFCountry)
        Me.GroupBox1.Controls.Add(Me.txtfMobile)
        Me.GroupBox1.Controls.Add(Me.Label38)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox1.Location = New System.Drawing.Point(7, 17)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(921, 160)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Father's Detail"
        '
        'ddlFDepartment
        '
        Me.ddlFDepartment.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddlFDepartment.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddlFDepartment.BindedControl = CType(resources.GetObject("ddlFDepartment.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddlFDepartment.BorderStyle = CustomComboBox.TipiBordi.Picchiato
        Me.ddlFDepartment.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddlFDepartment.ColumnNum = 1
        Me.ddlFDepartment.ColumnWidth = "121"
        Me.ddlFDepartment.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddlFDepartment.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddlFDepartment.DisabledBackColor = System.Drawing.Color.White
        Me.ddlFDepartment.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddlFDepartment.DisabledForeColor = System.Drawing.Color.Black
        Me.ddlFDepartment.DisplayMember = "Text"
        Me.ddlFDepartment.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddlFDepartment.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddlFDepartment.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddlFDepartment.DropDownForeColor = System.Drawing.Color.Black
        Me.ddlFDepartment.DropDownStyle = CustomComboBox.CustomDropDownStyle.Normale
        Me.ddlFDepartment.DropDownWidth = 141
        Me.ddlFDepartment.GridLineColor = System.Drawing.Color.LightGray
        Me.ddlFDepartment.GridLineHorizontal = False
        Me.ddlFDepartment.GridLineVertical = False
        Me.ddlFDepartment.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddlFDepartment.HighlightBorderOnMouseEvents = True
        Me.ddlFDepartment.LoadingType = CustomComboBox.CaricamentoCombo.None
        Me.ddlFDepartment.Location = New System.Drawing.Point(605, 12)
        Me.ddlFDepartment.ManagingFastMouseMoving = True
        Me.ddlFDepartment.ManagingFastMouseMovingInterval = 30
        Me.ddlFDepartment.Name = "ddlFDepartment"
        Me.ddlFDepartment.NormalBorderColor = System.Drawing.Color.Black
        Me.ddlFDepartment.SelectedItem = Nothing
        Me.ddlFDepartment.SelectedValue = Nothing
        Me.ddlFDepartment.Size = New System.Drawing.Size(150, 23)
        Me.ddlFDepartment.TabIndex = 3
        '
        'ddlFcity
        '
        Me.ddlFcity.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddlFcity.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddlFcity.BindedControl = CType(resources.GetObject("ddlFcity.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddlFcity.BorderStyle = CustomComboBox.TipiBordi.Picchiato
        Me.ddlFcity.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddlFcity.ColumnNum = 1
        Me.ddlFcity.ColumnWidth = "121"
        Me.ddlFcity.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddlFcity.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddlFcity.DisabledBackColor = System.Drawing.Color.White
        Me.ddlFcity.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddlFcity.DisabledForeColor = System.Drawing.Color.Black
        Me.ddlFcity.DisplayMember = "Text"
        Me.ddlFcity.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddlFcity.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddlFcity.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddlFcity.DropDownForeColor = System.Drawing.Color.Black
        Me.ddlFcity.DropDownStyle = CustomComboBox.CustomDropDownStyle.Normale
        Me.ddlFcity.DropDownWidth = 141
        Me.ddlFcity.GridLineColor = System.Drawing.Color.LightGray
        Me.ddlFcity.GridLineHorizontal = False
        Me.ddlFcity.GridLineVertical = False
        Me.ddlFcity.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddlFcity.HighlightBorderOnMouseEvents = True
        Me.ddlFcity.LoadingType = CustomComboBox.CaricamentoCombo.None
        Me.ddlFcity.Location = New System.Drawing.Point(605, 67)
        Me.ddlFcity.ManagingFastMouseMoving = True
        Me.ddlFcity.ManagingFastMouseMovingInterval = 30
        Me.ddlFcity.Name = "ddlFcity"
        Me.ddlFcity.NormalBorderColor = System.Drawing.Color.Black
        Me.ddlFcity.SelectedItem = Nothing
        Me.ddlFcity.SelectedValue = Nothing
        Me.ddlFcity.Size = New System.Drawing.Size(150, 23)
        Me.ddlFcity.TabIndex = 9
        '
        'btnclearFather
        '
        Me.btnclearFather.BackColor = System.Drawing.Color.Transparent
        Me.btnclearFather.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnclearFather.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnclearFather.ForeColor = System.Drawing.Color.White
        Me.btnclearFather.Image = My.Resources.Resources.cross_script
        Me.btnclearFather.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnclearFather.Location = New System.Drawing.Point(880, 110)
        Me.btnclearFather.Name = "btnclearFather"
        Me.btnclearFather.Size = New System.Drawing.Size(23, 19)
        Me.btnclearFather.TabIndex = 97
        Me.btnclearFather.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnclearFather.UseVisualStyleBackColor = False
        '
        'inkpicfather
        '
        Me.inkpicfather.AutoSize = True
        Me.inkpicfather.Location = New System.Drawing.Point(798, 115)
        Me.inkpicfather.Name = "inkpicfather"
        Me.inkpicfather.Size = New System.Drawing.Size(85, 14)
        Me.inkpicfather.TabIndex = 96
        Me.inkpicfather.TabStop = True
        Me.inkpicfather.Text = "&Change Photo"
        '
        'picFather
        '
        Me.picFather.BackColor = System.Drawing.Color.White
        Me.picFather.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picFather.Location = New System.Drawing.Point(801, 18)
        Me.picFather.Name = "picFather"
        Me.picFather.Size = New System.Drawing.Size(102, 94)
        Me.picFather.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picFather.TabIndex = 95
        Me.picFather.TabStop = False
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.ForeColor = System.Drawing.Color.Black
        Me.Label46.Location = New System.Drawing.Point(514, 127)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(89, 14)
        Me.Label46.TabIndex = 52
        Me.Label46.Text = "Annual Income"
        '
        'txtFannualIcome
        '
        Me.txtFannualIcome.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NO_AUTOFORMATTING
        Me.txtFannualIcome.CustomInputTypeString = Nothing
        Me.txtFannualIcome.DisabledBackColor = System.Drawing.Color.White
        Me.txtFannualIcome.DisabledForeColor = System.Drawing.Color.Black
        Me.txtFannualIcome.EnterFocusColor = System.Drawing.Color.Empty
        Me.txtFannualIcome.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KEI_AMOUNT
        Me.txtFannualIcome.IsValidated = False
        Me.txtFannualIcome.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtFannualIcome.Location = New System.Drawing.Point(605, 122)
        Me.txtFannualIcome.MandatoryColor = System.Drawing.Color.Empty
        Me.txtFannualIcome.MandatoryField = False
        Me.txtFannualIcome.MaxLength = 8
        Me.txtFannualIcome.Name = "txtFannualIcome"
        Me.txtFannualIcome.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.PRECISION_SETTING_0
        Me.txtFannualIcome.RegularExpression = Nothing
        Me.txtFannualIcome.RegularExpressionErrorMessage = Nothing
        Me.txtFannualIcome.ShowMessage = True
        Me.txtFannualIcome.Size = New System.Drawing.Size(150, 22)
        Me.txtFannualIcome.TabIndex = 13
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.ForeColor = System.Drawing.Color.Black
        Me.Label58.Location = New System.Drawing.Point(272, 127)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(34, 14)
        Me.Label58.TabIndex = 51
        Me.Label58.Text = "Email"
        '
        'txtFEmail
        '
        Me.txtFEmail.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NO_AUTOFORMATTING
        Me.txtFEmail.CustomInputTypeString = Nothing
        Me.txtFEmail.DisabledBackColor = System.Drawing.Color.White
        Me.txtFEmail.DisabledForeColor = System.Drawing.Color.Black
        Me.txtFEmail.EnterFocusColor = System.Drawing.Color.Empty
        Me.txtFEmail.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.ADDRESS
        Me.txtFEmail.IsValidated = False
        Me.txtFEmail.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtFEmail.Location = New System.Drawing.Point(342, 122)
        Me.txtFEmail.MandatoryColor = System.Drawing.Color.Empty
        Me.txtFEmail.MandatoryField = False
        Me.txtFEmail.MaxLength = 50
        Me.txtFEmail.Name = "txtFEmail"
        Me.txtFEmail.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.PRECISION_SETTING_0
        Me.txtFEmail.RegularExpression = Nothing
        Me.txtFEmail.RegularExpressionErrorMessage = Nothing
        Me.txtFEmail.ShowMessage = True
        Me.txtFEmail.Size = New System.Drawing.Size(150, 22)
        Me.txtFEmail.TabIndex = 12
        '
        'txtFPhone
        '
        Me.txtFPhone.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NO_AUTOFORMATTING
        Me.txtFPhone.CustomInputTypeString = Nothing
        Me.txtFPhone.DisabledBackColor = System.Drawing.Color.White
        Me.txtFPhone.DisabledForeColor = System.Drawing.Color.Black
        Me.txtFPhone.EnterFocusColor = System.Drawing.Color.Empty
        Me.txtFPhone.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KEI_GENERIC_NUMBER
        Me.txtFPhone.IsValidated = False
        Me.txtFPhone.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtFPhone.Location = New System.Drawing.Point(342, 42)
        Me.txtFPhone.MandatoryColor = System.Drawing.Color.Empty
        Me.txtFPhone.MandatoryField = False
        Me.txtFPhone.MaxLength = 50
        Me.txtFPhone.Name = "txtFPhone"
        Me.txtFPhone.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.PRECISION_SETTING_0
        Me.txtFPhone.RegularExpression = Nothing
        Me.txtFPhone.RegularExpressionErrorMessage = Nothing
        Me.txtFPhone.ShowMessage = True
        Me.txtFPhone.Size = New System.Drawing.Size(150, 22)
        Me.txtFPhone.TabIndex = 5
        '
        'ddlFOccupation
        '
        Me.ddlFOccupation.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddlFOccupation.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddlFOccupation.BindedControl = CType(resources.GetObject("ddlFOccupation.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddlFOccupation.BorderStyle = CustomComboBox.TipiBordi.Picchiato
        Me.ddlFOccupation.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddlFOccupation.ColumnNum = 1
        Me.ddlFOccupation.ColumnWidth = "121"
        Me.ddlFOccupation.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddlFOccupation.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddlFOccupation.DisabledBackColor = System.Drawing.Color.White
        Me.ddlFOccupation.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddlFOccupation.DisabledForeColor = System.Drawing.Color.Black
        Me.ddlFOccupation.DisplayMember = "Text"
        Me.ddlFOccupation.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
    End Sub

End Class
