Partial Class frmStudentMaster
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStudentMaster))
        '
        'txt_Birth
        '
        Me.txt_Birth.IsValidated = False
        Me.txt_Birth.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Birth.Location = New System.Drawing.Point(565, 144)
        Me.txt_Birth.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Birth.MandatoryField = False
        Me.txt_Birth.MaxLength = 50
        Me.txt_Birth.Name = "txt_Birth"
        Me.txt_Birth.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txt_Birth.RegularExpression = Nothing
        Me.txt_Birth.RegularExpressionErrorMessage = Nothing
        Me.txt_Birth.ShowMessage = True
        Me.txt_Birth.Size = New System.Drawing.Size(197, 22)
        Me.txt_Birth.TabIndex = 27
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(470, 95)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(87, 14)
        Me.Label33.TabIndex = 134
        Me.Label33.Text = "Physical Status"
        '
        'ddlPhysical
        '
        Me.ddlPhysical.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddlPhysical.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddlPhysical.BindedControl = CType(resources.GetObject("ddlPhysical.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddlPhysical.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddlPhysical.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddlPhysical.ColumnNum = 2
        Me.ddlPhysical.ColumnWidth = "121;0"
        Me.ddlPhysical.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddlPhysical.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddlPhysical.DisabledBackColor = System.Drawing.Color.White
        Me.ddlPhysical.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddlPhysical.DisabledForeColor = System.Drawing.Color.Black
        Me.ddlPhysical.DisplayMember = "Text"
        Me.ddlPhysical.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddlPhysical.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddlPhysical.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddlPhysical.DropDownForeColor = System.Drawing.Color.Black
        Me.ddlPhysical.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddlPhysical.DropDownWidth = 141
        Me.ddlPhysical.GridLineColor = System.Drawing.Color.LightGray
        Me.ddlPhysical.GridLineHorizontal = False
        Me.ddlPhysical.GridLineVertical = False
        Me.ddlPhysical.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddlPhysical.HighlightBorderOnMouseEvents = True
        Me.ddlPhysical.LoadingType = CustomComboBox.CaricamentoCombo.Nessuno
        Me.ddlPhysical.Location = New System.Drawing.Point(565, 89)
        Me.ddlPhysical.ManagingFastMouseMoving = True
        Me.ddlPhysical.ManagingFastMouseMovingInterval = 30
        Me.ddlPhysical.MaxLength = 100
        Me.ddlPhysical.Name = "ddlPhysical"
        Me.ddlPhysical.NormalBorderColor = System.Drawing.Color.Black
        Me.ddlPhysical.SelectedItem = Nothing
        Me.ddlPhysical.SelectedValue = Nothing
        Me.ddlPhysical.Size = New System.Drawing.Size(197, 23)
        Me.ddlPhysical.TabIndex = 25
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(470, 11)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(48, 14)
        Me.Label35.TabIndex = 132
        Me.Label35.Text = "Religion"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(470, 39)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(76, 14)
        Me.Label40.TabIndex = 116
        Me.Label40.Text = "Social Status"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(470, 67)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(63, 14)
        Me.Label41.TabIndex = 119
        Me.Label41.Text = "Nationality"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(470, 207)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(64, 14)
        Me.Label42.TabIndex = 121
        Me.Label42.Text = "Nick Name"
        '
        'ddlSocial
        '
        Me.ddlSocial.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddlSocial.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddlSocial.BindedControl = CType(resources.GetObject("ddlSocial.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddlSocial.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddlSocial.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddlSocial.ColumnNum = 2
        Me.ddlSocial.ColumnWidth = "121;0"
        Me.ddlSocial.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddlSocial.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddlSocial.DisabledBackColor = System.Drawing.Color.White
        Me.ddlSocial.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddlSocial.DisabledForeColor = System.Drawing.Color.Black
        Me.ddlSocial.DisplayMember = "Text"
        Me.ddlSocial.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddlSocial.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddlSocial.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddlSocial.DropDownForeColor = System.Drawing.Color.Black
        Me.ddlSocial.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddlSocial.DropDownWidth = 141
        Me.ddlSocial.GridLineColor = System.Drawing.Color.LightGray
        Me.ddlSocial.GridLineHorizontal = False
        Me.ddlSocial.GridLineVertical = False
        Me.ddlSocial.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddlSocial.HighlightBorderOnMouseEvents = True
        Me.ddlSocial.LoadingType = CustomComboBox.CaricamentoCombo.Nessuno
        Me.ddlSocial.Location = New System.Drawing.Point(565, 33)
        Me.ddlSocial.ManagingFastMouseMoving = True
        Me.ddlSocial.ManagingFastMouseMovingInterval = 30
        Me.ddlSocial.MaxLength = 100
        Me.ddlSocial.Name = "ddlSocial"
        Me.ddlSocial.NormalBorderColor = System.Drawing.Color.Black
        Me.ddlSocial.SelectedItem = Nothing
        Me.ddlSocial.SelectedValue = Nothing
        Me.ddlSocial.Size = New System.Drawing.Size(197, 23)
        Me.ddlSocial.TabIndex = 23
        '
        'txt_Family
        '
        Me.txt_Family.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_Family.CustomInputTypeString = Nothing
        Me.txt_Family.DisabledBackColor = System.Drawing.Color.White
        Me.txt_Family.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_Family.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Family.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AlfaNumericChars
        Me.txt_Family.IsValidated = False
        Me.txt_Family.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Family.Location = New System.Drawing.Point(565, 172)
        Me.txt_Family.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Family.MandatoryField = False
        Me.txt_Family.MaxLength = 8
        Me.txt_Family.Name = "txt_Family"
        Me.txt_Family.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txt_Family.RegularExpression = Nothing
        Me.txt_Family.RegularExpressionErrorMessage = Nothing
        Me.txt_Family.ShowMessage = True
        Me.txt_Family.Size = New System.Drawing.Size(197, 22)
        Me.txt_Family.TabIndex = 28
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(470, 179)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(74, 14)
        Me.Label43.TabIndex = 127
        Me.Label43.Text = "Family Name"
        '
        'txt_nickName
        '
        Me.txt_nickName.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_nickName.CustomInputTypeString = Nothing
        Me.txt_nickName.DisabledBackColor = System.Drawing.Color.White
        Me.txt_nickName.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_nickName.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_nickName.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AlfaNumericChars
        Me.txt_nickName.IsValidated = False
        Me.txt_nickName.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_nickName.Location = New System.Drawing.Point(565, 200)
        Me.txt_nickName.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_nickName.MandatoryField = False
        Me.txt_nickName.MaxLength = 50
        Me.txt_nickName.Name = "txt_nickName"
        Me.txt_nickName.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txt_nickName.RegularExpression = Nothing
        Me.txt_nickName.RegularExpressionErrorMessage = Nothing
        Me.txt_nickName.ShowMessage = True
        Me.txt_nickName.Size = New System.Drawing.Size(197, 22)
        Me.txt_nickName.TabIndex = 29
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(68, 374)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(47, 14)
        Me.Label24.TabIndex = 115
        Me.Label24.Text = "Gender"
        '
        'txt_tegistration
        '
        Me.txt_tegistration.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_tegistration.CustomInputTypeString = Nothing
        Me.txt_tegistration.DisabledBackColor = System.Drawing.Color.White
        Me.txt_tegistration.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_tegistration.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_tegistration.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AlfaNumericChars
        Me.txt_tegistration.IsValidated = False
        Me.txt_tegistration.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_tegistration.Location = New System.Drawing.Point(179, 431)
        Me.txt_tegistration.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_tegistration.MandatoryField = False
        Me.txt_tegistration.MaxLength = 30
        Me.txt_tegistration.Name = "txt_tegistration"
        Me.txt_tegistration.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txt_tegistration.RegularExpression = Nothing
        Me.txt_tegistration.RegularExpressionErrorMessage = Nothing
        Me.txt_tegistration.ShowMessage = True
        Me.txt_tegistration.Size = New System.Drawing.Size(197, 22)
        Me.txt_tegistration.TabIndex = 16
        '
        'txt_Guardian
        '
        Me.txt_Guardian.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_Guardian.CustomInputTypeString = Nothing
        Me.txt_Guardian.DisabledBackColor = System.Drawing.Color.White
        Me.txt_Guardian.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_Guardian.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Guardian.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AlfaNumericChars
        Me.txt_Guardian.IsValidated = False
        Me.txt_Guardian.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Guardian.Location = New System.Drawing.Point(179, 346)
        Me.txt_Guardian.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Guardian.MandatoryField = False
        Me.txt_Guardian.MaxLength = 50
        Me.txt_Guardian.Name = "txt_Guardian"
        Me.txt_Guardian.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txt_Guardian.RegularExpression = Nothing
        Me.txt_Guardian.RegularExpressionErrorMessage = Nothing
        Me.txt_Guardian.ShowMessage = True
        Me.txt_Guardian.Size = New System.Drawing.Size(197, 22)
        Me.txt_Guardian.TabIndex = 13
        '
        'txt_Fathers
        '
        Me.txt_Fathers.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_Fathers.CustomInputTypeString = Nothing
        Me.txt_Fathers.DisabledBackColor = System.Drawing.Color.White
        Me.txt_Fathers.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_Fathers.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Fathers.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AlfaNumericChars
        Me.txt_Fathers.IsValidated = False
        Me.txt_Fathers.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Fathers.Location = New System.Drawing.Point(179, 290)
        Me.txt_Fathers.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Fathers.MandatoryField = False
        Me.txt_Fathers.MaxLength = 50
        Me.txt_Fathers.Name = "txt_Fathers"
        Me.txt_Fathers.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txt_Fathers.RegularExpression = Nothing
        Me.txt_Fathers.RegularExpressionErrorMessage = Nothing
        Me.txt_Fathers.ShowMessage = True
        Me.txt_Fathers.Size = New System.Drawing.Size(197, 22)
        Me.txt_Fathers.TabIndex = 11
        '
        'txt_mother
        '
        Me.txt_mother.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_mother.CustomInputTypeString = Nothing
        Me.txt_mother.DisabledBackColor = System.Drawing.Color.White
        Me.txt_mother.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_mother.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_mother.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AlfaNumericChars
        Me.txt_mother.IsValidated = False
        Me.txt_mother.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_mother.Location = New System.Drawing.Point(179, 318)
        Me.txt_mother.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_mother.MandatoryField = False
        Me.txt_mother.MaxLength = 50
        Me.txt_mother.Name = "txt_mother"
        Me.txt_mother.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txt_mother.RegularExpression = Nothing
        Me.txt_mother.RegularExpressionErrorMessage = Nothing
        Me.txt_mother.ShowMessage = True
        Me.txt_mother.Size = New System.Drawing.Size(197, 22)
        Me.txt_mother.TabIndex = 12
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Red
        Me.Label17.Location = New System.Drawing.Point(163, 154)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(15, 14)
        Me.Label17.TabIndex = 104
        Me.Label17.Text = "*"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Red
        Me.Label18.Location = New System.Drawing.Point(163, 183)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(15, 14)
        Me.Label18.TabIndex = 103
        Me.Label18.Text = "*"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(68, 178)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(50, 14)
        Me.Label19.TabIndex = 98
        Me.Label19.Text = "Card No"
        '
        'txt_RollNo
        '
        Me.txt_RollNo.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_RollNo.CustomInputTypeString = Nothing
        Me.txt_RollNo.DisabledBackColor = System.Drawing.Color.White
        Me.txt_RollNo.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_RollNo.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_RollNo.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Integer
        Me.txt_RollNo.IsValidated = False
        Me.txt_RollNo.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_RollNo.Location = New System.Drawing.Point(179, 150)
        Me.txt_RollNo.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_RollNo.MandatoryField = False
        Me.txt_RollNo.MaxLength = 8
        Me.txt_RollNo.Name = "txt_RollNo"
        Me.txt_RollNo.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txt_RollNo.RegularExpression = Nothing
        Me.txt_RollNo.RegularExpressionErrorMessage = Nothing
        Me.txt_RollNo.ShowMessage = True
        Me.txt_RollNo.Size = New System.Drawing.Size(197, 22)
        Me.txt_RollNo.TabIndex = 6
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(68, 150)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(44, 14)
        Me.Label22.TabIndex = 102
        Me.Label22.Text = "Roll No"
        '
        'txt_att_card
        '
        Me.txt_att_card.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_att_card.CustomInputTypeString = Nothing
        Me.txt_att_card.DisabledBackColor = System.Drawing.Color.White
        Me.txt_att_card.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_att_card.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_att_card.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.CharWithSpace
        Me.txt_att_card.IsValidated = False
        Me.txt_att_card.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_att_card.Location = New System.Drawing.Point(179, 178)
        Me.txt_att_card.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_att_card.MandatoryField = False
        Me.txt_att_card.MaxLength = 25
        Me.txt_att_card.Name = "txt_att_card"
        Me.txt_att_card.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txt_att_card.RegularExpression = Nothing
        Me.txt_att_card.RegularExpressionErrorMessage = Nothing
        Me.txt_att_card.ShowMessage = True
        Me.txt_att_card.Size = New System.Drawing.Size(197, 22)
        Me.txt_att_card.TabIndex = 7
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(68, 122)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(32, 14)
        Me.Label16.TabIndex = 95
        Me.Label16.Text = "Class"
        '
        'ddl_Class
        '
        Me.ddl_Class.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_Class.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_Class.BindedControl = CType(resources.GetObject("ddl_Class.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_Class.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_Class.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Class.ColumnNum = 2
        Me.ddl_Class.ColumnWidth = "121;0"
        Me.ddl_Class.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Class.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Class.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_Class.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_Class.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_Class.DisplayMember = "Text"
        Me.ddl_Class.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Class.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Class.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Class.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Class.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_Class.DropDownWidth = 141
        Me.ddl_Class.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Class.GridLineHorizontal = False
        Me.ddl_Class.GridLineVertical = False
        Me.ddl_Class.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Class.HighlightBorderOnMouseEvents = True
        Me.ddl_Class.LoadingType = CustomComboBox.CaricamentoCombo.Nessuno
        Me.ddl_Class.Location = New System.Drawing.Point(179, 121)
        Me.ddl_Class.ManagingFastMouseMoving = True
        Me.ddl_Class.ManagingFastMouseMovingInterval = 30
        Me.ddl_Class.MaxLength = 100
        Me.ddl_Class.Name = "ddl_Class"
        Me.ddl_Class.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Class.SelectedItem = Nothing
        Me.ddl_Class.SelectedValue = Nothing
        Me.ddl_Class.Size = New System.Drawing.Size(197, 23)
        Me.ddl_Class.TabIndex = 5
        '
        'btn_ClearLogo
        '
        Me.btn_ClearLogo.BackColor = System.Drawing.Color.Transparent
        Me.btn_ClearLogo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ClearLogo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClearLogo.ForeColor = System.Drawing.Color.White
        Me.btn_ClearLogo.Image = My.Resources.Resources.cross_script
        Me.btn_ClearLogo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClearLogo.Location = New System.Drawing.Point(895, 105)
        Me.btn_ClearLogo.Name = "btn_ClearLogo"
        Me.btn_ClearLogo.Size = New System.Drawing.Size(23, 17)
        Me.btn_ClearLogo.TabIndex = 94
        Me.btn_ClearLogo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearLogo.UseVisualStyleBackColor = False
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(68, 10)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(47, 14)
        Me.Label75.TabIndex = 89
        Me.Label75.Text = "Session"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.ForeColor = System.Drawing.Color.Red
        Me.Label70.Location = New System.Drawing.Point(163, 97)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(15, 14)
        Me.Label70.TabIndex = 85
        Me.Label70.Text = "*"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(68, 402)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(75, 14)
        Me.Label62.TabIndex = 87
        Me.Label62.Text = "Default Shift"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.ForeColor = System.Drawing.Color.Red
        Me.Label68.Location = New System.Drawing.Point(163, 238)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(15, 14)
        Me.Label68.TabIndex = 84
        Me.Label68.Text = "*"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(68, 433)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(90, 14)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Registration No"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.ForeColor = System.Drawing.Color.Red
        Me.Label65.Location = New System.Drawing.Point(163, 321)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(15, 14)
        Me.Label65.TabIndex = 81
        Me.Label65.Text = "*"
        '
        'LinkLbl_EMPImage
        '
        Me.LinkLbl_EMPImage.AutoSize = True
        Me.LinkLbl_EMPImage.Location = New System.Drawing.Point(813, 108)
        Me.LinkLbl_EMPImage.Name = "LinkLbl_EMPImage"
        Me.LinkLbl_EMPImage.Size = New System.Drawing.Size(85, 14)
        Me.LinkLbl_EMPImage.TabIndex = 70
        Me.LinkLbl_EMPImage.TabStop = True
        Me.LinkLbl_EMPImage.Text = "&Change Photo"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(68, 66)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Branch/Location"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(68, 262)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 14)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Last Name"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(68, 94)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(79, 14)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Admission No"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(68, 234)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 14)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "First Name"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(68, 318)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(89, 14)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Mother's Name"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(68, 290)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(85, 14)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Father's Name"
        '
        'ddl_Branch
        '
        Me.ddl_Branch.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_Branch.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_Branch.BindedControl = CType(resources.GetObject("ddl_Branch.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_Branch.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_Branch.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Branch.ColumnNum = 2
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
        Me.ddl_Branch.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_Branch.DropDownWidth = 141
        Me.ddl_Branch.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Branch.GridLineHorizontal = False
        Me.ddl_Branch.GridLineVertical = False
        Me.ddl_Branch.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Branch.HighlightBorderOnMouseEvents = True
        Me.ddl_Branch.LoadingType = CustomComboBox.CaricamentoCombo.Nessuno
        Me.ddl_Branch.Location = New System.Drawing.Point(179, 64)
        Me.ddl_Branch.ManagingFastMouseMoving = True
        Me.ddl_Branch.ManagingFastMouseMovingInterval = 30
        Me.ddl_Branch.MaxLength = 100
        Me.ddl_Branch.Name = "ddl_Branch"
        Me.ddl_Branch.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Branch.SelectedItem = Nothing
        Me.ddl_Branch.SelectedValue = Nothing
        Me.ddl_Branch.Size = New System.Drawing.Size(197, 23)
        Me.ddl_Branch.TabIndex = 3
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(68, 346)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(89, 14)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "Guardian Name"
        '
        'txt_Aadhaar
        '
        Me.txt_Aadhaar.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_Aadhaar.CustomInputTypeString = Nothing
        Me.txt_Aadhaar.DisabledBackColor = System.Drawing.Color.White
        Me.txt_Aadhaar.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_Aadhaar.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Aadhaar.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Integer
        Me.txt_Aadhaar.IsValidated = False
        Me.txt_Aadhaar.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Aadhaar.Location = New System.Drawing.Point(179, 206)
        Me.txt_Aadhaar.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Aadhaar.MandatoryField = False
        Me.txt_Aadhaar.MaxLength = 20
        Me.txt_Aadhaar.Name = "txt_Aadhaar"
        Me.txt_Aadhaar.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txt_Aadhaar.RegularExpression = Nothing
        Me.txt_Aadhaar.RegularExpressionErrorMessage = Nothing
        Me.txt_Aadhaar.ShowMessage = True
        Me.txt_Aadhaar.Size = New System.Drawing.Size(197, 22)
        Me.txt_Aadhaar.TabIndex = 8
        '
        'txt_Admission
        '
        Me.txt_Admission.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_Admission.CustomInputTypeString = Nothing
        Me.txt_Admission.DisabledBackColor = System.Drawing.Color.White
        Me.txt_Admission.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_Admission.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Admission.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Integer
        Me.txt_Admission.IsValidated = False
        Me.txt_Admission.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Admission.Location = New System.Drawing.Point(179, 93)
        Me.txt_Admission.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Admission.MandatoryField = False
        Me.txt_Admission.MaxLength = 30
        Me.txt_Admission.Name = "txt_Admission"
        Me.txt_Admission.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txt_Admission.RegularExpression = Nothing
        Me.txt_Admission.RegularExpressionErrorMessage = Nothing
        Me.txt_Admission.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_Admission.ShowMessage = True
        Me.txt_Admission.Size = New System.Drawing.Size(197, 22)
        Me.txt_Admission.TabIndex = 4
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(68, 206)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(70, 14)
        Me.Label54.TabIndex = 43
        Me.Label54.Text = "Aadhaar No"
        '
        'txt_stuFName
        '
        Me.txt_stuFName.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_stuFName.CustomInputTypeString = Nothing
        Me.txt_stuFName.DisabledBackColor = System.Drawing.Color.White
        Me.txt_stuFName.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_stuFName.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_stuFName.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AlfaNumericChars
        Me.txt_stuFName.IsValidated = False
        Me.txt_stuFName.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_stuFName.Location = New System.Drawing.Point(179, 234)
        Me.txt_stuFName.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_stuFName.MandatoryField = False
        Me.txt_stuFName.MaxLength = 50
        Me.txt_stuFName.Name = "txt_stuFName"
        Me.txt_stuFName.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txt_stuFName.RegularExpression = Nothing
        Me.txt_stuFName.RegularExpressionErrorMessage = Nothing
        Me.txt_stuFName.ShowMessage = True
        Me.txt_stuFName.Size = New System.Drawing.Size(197, 22)
        Me.txt_stuFName.TabIndex = 9
        '
        'txt_StuLName_2
        '
        Me.txt_StuLName_2.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_StuLName_2.CustomInputTypeString = Nothing
        Me.txt_StuLName_2.DisabledBackColor = System.Drawing.Color.White
        Me.txt_StuLName_2.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_StuLName_2.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_StuLName_2.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AlfaNumericChars
        Me.txt_StuLName_2.IsValidated = False
        Me.txt_StuLName_2.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_StuLName_2.Location = New System.Drawing.Point(179, 262)
        Me.txt_StuLName_2.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_StuLName_2.MandatoryField = False
        Me.txt_StuLName_2.MaxLength = 50
        Me.txt_StuLName_2.Name = "txt_StuLName_2"
        Me.txt_StuLName_2.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txt_StuLName_2.RegularExpression = Nothing
        Me.txt_StuLName_2.RegularExpressionErrorMessage = Nothing
        Me.txt_StuLName_2.ShowMessage = True
        Me.txt_StuLName_2.Size = New System.Drawing.Size(197, 22)
        Me.txt_StuLName_2.TabIndex = 10
        '
        'pic_EmpImage
        '
        Me.pic_EmpImage.BackColor = System.Drawing.Color.White
        Me.pic_EmpImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic_EmpImage.Location = New System.Drawing.Point(816, 10)
        Me.pic_EmpImage.Name = "pic_EmpImage"
        Me.pic_EmpImage.Size = New System.Drawing.Size(102, 94)
        Me.pic_EmpImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_EmpImage.TabIndex = 24
        Me.pic_EmpImage.TabStop = False
        '
        'FlowLayoutPanelMenu4
        '
        Me.FlowLayoutPanelMenu4.Controls.Add(Me.pnlGroupDetails)
        Me.FlowLayoutPanelMenu4.Controls.Add(Me.pnl_Date)
        Me.FlowLayoutPanelMenu4.Controls.Add(Me.PnlEmergency)
        Me.FlowLayoutPanelMenu4.Location = New System.Drawing.Point(473, 228)
        Me.FlowLayoutPanelMenu4.Name = "FlowLayoutPanelMenu4"
        Me.FlowLayoutPanelMenu4.Size = New System.Drawing.Size(292, 311)
        Me.FlowLayoutPanelMenu4.TabIndex = 35
        '
        'pnlGroupDetails
        '
        Me.pnlGroupDetails.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlGroupDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlGroupDetails.Controls.Add(Me.Label13)
        Me.pnlGroupDetails.Controls.Add(Me.ddl_StuGroup)
        Me.pnlGroupDetails.Controls.Add(Me.ddl_ShiftGroup)
        Me.pnlGroupDetails.Controls.Add(Me.Label21)
        Me.pnlGroupDetails.Controls.Add(Me.chk_GroupDtl)
        Me.pnlGroupDetails.Controls.Add(Me.ddl_HolidayGroup)
        Me.pnlGroupDetails.Controls.Add(Me.Label20)
        Me.pnlGroupDetails.Controls.Add(Me.Label56)
        Me.pnlGroupDetails.Controls.Add(Me.ddl_WeeklyOff_I)
        Me.pnlGroupDetails.Controls.Add(Me.ddl_WeeklyOff_II)
        Me.pnlGroupDetails.Controls.Add(Me.Label84)
        Me.pnlGroupDetails.Location = New System.Drawing.Point(3, 3)
        Me.pnlGroupDetails.Name = "pnlGroupDetails"
        Me.pnlGroupDetails.Size = New System.Drawing.Size(289, 25)
        Me.pnlGroupDetails.TabIndex = 0
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(11, 48)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(89, 14)
        Me.Label13.TabIndex = 25
        Me.Label13.Text = "Student Group"
        '
        'ddl_StuGroup
        '
        Me.ddl_StuGroup.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_StuGroup.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_StuGroup.BindedControl = CType(resources.GetObject("ddl_StuGroup.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_StuGroup.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_StuGroup.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_StuGroup.ColumnNum = 1
        Me.ddl_StuGroup.ColumnWidth = "121"
        Me.ddl_StuGroup.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_StuGroup.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_StuGroup.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_StuGroup.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_StuGroup.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_StuGroup.DisplayMember = "Text"
        Me.ddl_StuGroup.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_StuGroup.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_StuGroup.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_StuGroup.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_StuGroup.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_StuGroup.DropDownWidth = 141
        Me.ddl_StuGroup.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_StuGroup.GridLineHorizontal = False
        Me.ddl_StuGroup.GridLineVertical = False
        Me.ddl_StuGroup.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_StuGroup.HighlightBorderOnMouseEvents = True
        Me.ddl_StuGroup.LoadingType = CustomComboBox.CaricamentoCombo.Nessuno
        Me.ddl_StuGroup.Location = New System.Drawing.Point(104, 43)
        Me.ddl_StuGroup.ManagingFastMouseMoving = True
        Me.ddl_StuGroup.ManagingFastMouseMovingInterval = 30
        Me.ddl_StuGroup.MaxLength = 100
        Me.ddl_StuGroup.Name = "ddl_StuGroup"
        Me.ddl_StuGroup.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_StuGroup.SelectedItem = Nothing
        Me.ddl_StuGroup.SelectedValue = Nothing
        Me.ddl_StuGroup.Size = New System.Drawing.Size(171, 23)
        Me.ddl_StuGroup.TabIndex = 1
        '
        'ddl_ShiftGroup
        '
        Me.ddl_ShiftGroup.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_ShiftGroup.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_ShiftGroup.BindedControl = CType(resources.GetObject("ddl_ShiftGroup.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_ShiftGroup.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_ShiftGroup.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_ShiftGroup.ColumnNum = 1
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
        Me.ddl_ShiftGroup.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_ShiftGroup.DropDownWidth = 141
        Me.ddl_ShiftGroup.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_ShiftGroup.GridLineHorizontal = False
        Me.ddl_ShiftGroup.GridLineVertical = False
        Me.ddl_ShiftGroup.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_ShiftGroup.HighlightBorderOnMouseEvents = True
        Me.ddl_ShiftGroup.LoadingType = CustomComboBox.CaricamentoCombo.Nessuno
        Me.ddl_ShiftGroup.Location = New System.Drawing.Point(104, 69)
        Me.ddl_ShiftGroup.ManagingFastMouseMoving = True
        Me.ddl_ShiftGroup.ManagingFastMouseMovingInterval = 30
        Me.ddl_ShiftGroup.MaxLength = 100
        Me.ddl_ShiftGroup.Name = "ddl_ShiftGroup"
        Me.ddl_ShiftGroup.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_ShiftGroup.SelectedItem = Nothing
        Me.ddl_ShiftGroup.SelectedValue = Nothing
        Me.ddl_ShiftGroup.Size = New System.Drawing.Size(171, 23)
        Me.ddl_ShiftGroup.TabIndex = 2
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(11, 74)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(69, 14)
        Me.Label21.TabIndex = 33
        Me.Label21.Text = "Shift Group"
        '
        'chk_GroupDtl
        '
        Me.chk_GroupDtl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chk_GroupDtl.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_GroupDtl.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chk_GroupDtl.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.chk_GroupDtl.FlatAppearance.BorderSize = 0
        Me.chk_GroupDtl.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Highlight
        Me.chk_GroupDtl.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.chk_GroupDtl.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chk_GroupDtl.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_GroupDtl.ForeColor = System.Drawing.Color.White
        Me.chk_GroupDtl.Image = My.Resources.Resources.category
        Me.chk_GroupDtl.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chk_GroupDtl.Location = New System.Drawing.Point(-1, -1)
        Me.chk_GroupDtl.Name = "chk_GroupDtl"
        Me.chk_GroupDtl.Size = New System.Drawing.Size(290, 25)
        Me.chk_GroupDtl.TabIndex = 1
        Me.chk_GroupDtl.Text = "Group Details(+)"
        Me.chk_GroupDtl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_GroupDtl.UseVisualStyleBackColor = False
        '
        'ddl_HolidayGroup
        '
        Me.ddl_HolidayGroup.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_HolidayGroup.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_HolidayGroup.BindedControl = CType(resources.GetObject("ddl_HolidayGroup.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_HolidayGroup.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_HolidayGroup.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_HolidayGroup.ColumnNum = 1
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
        Me.ddl_HolidayGroup.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_HolidayGroup.DropDownWidth = 141
        Me.ddl_HolidayGroup.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_HolidayGroup.GridLineHorizontal = False
        Me.ddl_HolidayGroup.GridLineVertical = False
        Me.ddl_HolidayGroup.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_HolidayGroup.HighlightBorderOnMouseEvents = True
        Me.ddl_HolidayGroup.LoadingType = CustomComboBox.CaricamentoCombo.Nessuno
        Me.ddl_HolidayGroup.Location = New System.Drawing.Point(104, 95)
        Me.ddl_HolidayGroup.ManagingFastMouseMoving = True
        Me.ddl_HolidayGroup.ManagingFastMouseMovingInterval = 30
        Me.ddl_HolidayGroup.MaxLength = 100
        Me.ddl_HolidayGroup.Name = "ddl_HolidayGroup"
        Me.ddl_HolidayGroup.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_HolidayGroup.SelectedItem = Nothing
        Me.ddl_HolidayGroup.SelectedValue = Nothing
        Me.ddl_HolidayGroup.Size = New System.Drawing.Size(171, 23)
        Me.ddl_HolidayGroup.TabIndex = 3
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(11, 100)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(82, 14)
        Me.Label20.TabIndex = 31
        Me.Label20.Text = "Holiday Group"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(11, 126)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(84, 14)
        Me.Label56.TabIndex = 72
        Me.Label56.Text = "Weekly Off - I"
        '
        'ddl_WeeklyOff_I
        '
        Me.ddl_WeeklyOff_I.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_WeeklyOff_I.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_WeeklyOff_I.BindedControl = CType(resources.GetObject("ddl_WeeklyOff_I.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_WeeklyOff_I.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_WeeklyOff_I.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_WeeklyOff_I.ColumnNum = 1
        Me.ddl_WeeklyOff_I.ColumnWidth = "121"
        Me.ddl_WeeklyOff_I.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_WeeklyOff_I.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_WeeklyOff_I.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_WeeklyOff_I.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_WeeklyOff_I.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_WeeklyOff_I.DisplayMember = "Text"
        Me.ddl_WeeklyOff_I.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_WeeklyOff_I.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_WeeklyOff_I.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_WeeklyOff_I.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_WeeklyOff_I.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_WeeklyOff_I.DropDownWidth = 141
        Me.ddl_WeeklyOff_I.Enabled = False
        Me.ddl_WeeklyOff_I.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_WeeklyOff_I.GridLineHorizontal = False
        Me.ddl_WeeklyOff_I.GridLineVertical = False
        Me.ddl_WeeklyOff_I.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_WeeklyOff_I.HighlightBorderOnMouseEvents = True
        Me.ddl_WeeklyOff_I.LoadingType = CustomComboBox.CaricamentoCombo.Nessuno
        Me.ddl_WeeklyOff_I.Location = New System.Drawing.Point(104, 121)
        Me.ddl_WeeklyOff_I.ManagingFastMouseMoving = True
        Me.ddl_WeeklyOff_I.ManagingFastMouseMovingInterval = 30
        Me.ddl_WeeklyOff_I.MaxLength = 100
        Me.ddl_WeeklyOff_I.Name = "ddl_WeeklyOff_I"
        Me.ddl_WeeklyOff_I.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_WeeklyOff_I.SelectedItem = Nothing
        Me.ddl_WeeklyOff_I.SelectedValue = Nothing
        Me.ddl_WeeklyOff_I.Size = New System.Drawing.Size(171, 23)
        Me.ddl_WeeklyOff_I.TabIndex = 4
        '
        'ddl_WeeklyOff_II
        '
        Me.ddl_WeeklyOff_II.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_WeeklyOff_II.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_WeeklyOff_II.BindedControl = CType(resources.GetObject("ddl_WeeklyOff_II.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_WeeklyOff_II.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_WeeklyOff_II.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_WeeklyOff_II.ColumnNum = 1
        Me.ddl_WeeklyOff_II.ColumnWidth = "121"
        Me.ddl_WeeklyOff_II.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_WeeklyOff_II.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_WeeklyOff_II.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_WeeklyOff_II.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_WeeklyOff_II.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_WeeklyOff_II.DisplayMember = "Text"
    End Sub

End Class
