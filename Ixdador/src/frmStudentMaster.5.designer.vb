Partial Class frmStudentMaster
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStudentMaster))
        Me.ddlFOccupation.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddlFOccupation.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddlFOccupation.DropDownForeColor = System.Drawing.Color.Black
        Me.ddlFOccupation.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddlFOccupation.DropDownWidth = 141
        Me.ddlFOccupation.GridLineColor = System.Drawing.Color.LightGray
        Me.ddlFOccupation.GridLineHorizontal = False
        Me.ddlFOccupation.GridLineVertical = False
        Me.ddlFOccupation.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddlFOccupation.HighlightBorderOnMouseEvents = True
        Me.ddlFOccupation.LoadingType = CustomComboBox.CaricamentoCombo.Manual
        Me.ddlFOccupation.Location = New System.Drawing.Point(342, 15)
        Me.ddlFOccupation.ManagingFastMouseMoving = True
        Me.ddlFOccupation.ManagingFastMouseMovingInterval = 30
        Me.ddlFOccupation.Name = "ddlFOccupation"
        Me.ddlFOccupation.NormalBorderColor = System.Drawing.Color.Black
        Me.ddlFOccupation.SelectedItem = Nothing
        Me.ddlFOccupation.SelectedValue = Nothing
        Me.ddlFOccupation.Size = New System.Drawing.Size(150, 23)
        Me.ddlFOccupation.TabIndex = 2
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.ForeColor = System.Drawing.Color.Black
        Me.Label44.Location = New System.Drawing.Point(269, 18)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(69, 14)
        Me.Label44.TabIndex = 42
        Me.Label44.Text = "Occupation"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.ForeColor = System.Drawing.Color.Black
        Me.Label53.Location = New System.Drawing.Point(269, 72)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(37, 14)
        Me.Label53.TabIndex = 44
        Me.Label53.Text = "State"
        '
        'ddlFstate
        '
        Me.ddlFstate.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddlFstate.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddlFstate.BindedControl = CType(resources.GetObject("ddlFstate.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddlFstate.BorderStyle = CustomComboBox.TipiBordi.Fisso
        Me.ddlFstate.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddlFstate.ColumnNum = 1
        Me.ddlFstate.ColumnWidth = "121"
        Me.ddlFstate.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddlFstate.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddlFstate.DisabledBackColor = System.Drawing.Color.White
        Me.ddlFstate.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddlFstate.DisabledForeColor = System.Drawing.Color.Black
        Me.ddlFstate.DisplayMember = "Text"
        Me.ddlFstate.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddlFstate.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddlFstate.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddlFstate.DropDownForeColor = System.Drawing.Color.Black
        Me.ddlFstate.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddlFstate.DropDownWidth = 141
        Me.ddlFstate.GridLineColor = System.Drawing.Color.LightGray
        Me.ddlFstate.GridLineHorizontal = False
        Me.ddlFstate.GridLineVertical = False
        Me.ddlFstate.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddlFstate.HighlightBorderOnMouseEvents = True
        Me.ddlFstate.LoadingType = CustomComboBox.CaricamentoCombo.Manual
        Me.ddlFstate.Location = New System.Drawing.Point(342, 69)
        Me.ddlFstate.ManagingFastMouseMoving = True
        Me.ddlFstate.ManagingFastMouseMovingInterval = 30
        Me.ddlFstate.Name = "ddlFstate"
        Me.ddlFstate.NormalBorderColor = System.Drawing.Color.Black
        Me.ddlFstate.SelectedItem = Nothing
        Me.ddlFstate.SelectedValue = Nothing
        Me.ddlFstate.Size = New System.Drawing.Size(150, 23)
        Me.ddlFstate.TabIndex = 8
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.ForeColor = System.Drawing.Color.Black
        Me.Label55.Location = New System.Drawing.Point(269, 46)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(42, 14)
        Me.Label55.TabIndex = 43
        Me.Label55.Text = "Phone"
        '
        'txtFpinCode
        '
        Me.txtFpinCode.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txtFpinCode.CustomInputTypeString = Nothing
        Me.txtFpinCode.DisabledBackColor = System.Drawing.Color.White
        Me.txtFpinCode.DisabledForeColor = System.Drawing.Color.Black
        Me.txtFpinCode.EnterFocusColor = System.Drawing.Color.Empty
        Me.txtFpinCode.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AlphaNumeric
        Me.txtFpinCode.IsValidated = False
        Me.txtFpinCode.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtFpinCode.Location = New System.Drawing.Point(94, 122)
        Me.txtFpinCode.MandatoryColor = System.Drawing.Color.Empty
        Me.txtFpinCode.MandatoryField = False
        Me.txtFpinCode.MaxLength = 20
        Me.txtFpinCode.Name = "txtFpinCode"
        Me.txtFpinCode.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txtFpinCode.RegularExpression = Nothing
        Me.txtFpinCode.RegularExpressionErrorMessage = Nothing
        Me.txtFpinCode.ShowMessage = True
        Me.txtFpinCode.Size = New System.Drawing.Size(150, 22)
        Me.txtFpinCode.TabIndex = 11
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.ForeColor = System.Drawing.Color.Black
        Me.Label39.Location = New System.Drawing.Point(16, 127)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(55, 14)
        Me.Label39.TabIndex = 39
        Me.Label39.Text = "Pin Code"
        '
        'ddlFDesignatin
        '
        Me.ddlFDesignatin.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddlFDesignatin.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddlFDesignatin.BindedControl = CType(resources.GetObject("ddlFDesignatin.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddlFDesignatin.BorderStyle = CustomComboBox.TipiBordi.Fisso
        Me.ddlFDesignatin.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddlFDesignatin.ColumnNum = 1
        Me.ddlFDesignatin.ColumnWidth = "121"
        Me.ddlFDesignatin.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddlFDesignatin.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddlFDesignatin.DisabledBackColor = System.Drawing.Color.White
        Me.ddlFDesignatin.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddlFDesignatin.DisabledForeColor = System.Drawing.Color.Black
        Me.ddlFDesignatin.DisplayMember = "Text"
        Me.ddlFDesignatin.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddlFDesignatin.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddlFDesignatin.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddlFDesignatin.DropDownForeColor = System.Drawing.Color.Black
        Me.ddlFDesignatin.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddlFDesignatin.DropDownWidth = 141
        Me.ddlFDesignatin.GridLineColor = System.Drawing.Color.LightGray
        Me.ddlFDesignatin.GridLineHorizontal = False
        Me.ddlFDesignatin.GridLineVertical = False
        Me.ddlFDesignatin.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddlFDesignatin.HighlightBorderOnMouseEvents = True
        Me.ddlFDesignatin.LoadingType = CustomComboBox.CaricamentoCombo.Manual
        Me.ddlFDesignatin.Location = New System.Drawing.Point(94, 42)
        Me.ddlFDesignatin.ManagingFastMouseMoving = True
        Me.ddlFDesignatin.ManagingFastMouseMovingInterval = 30
        Me.ddlFDesignatin.Name = "ddlFDesignatin"
        Me.ddlFDesignatin.NormalBorderColor = System.Drawing.Color.Black
        Me.ddlFDesignatin.SelectedItem = Nothing
        Me.ddlFDesignatin.SelectedValue = Nothing
        Me.ddlFDesignatin.Size = New System.Drawing.Size(150, 23)
        Me.ddlFDesignatin.TabIndex = 4
        '
        'ddlFQualification
        '
        Me.ddlFQualification.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddlFQualification.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddlFQualification.BindedControl = CType(resources.GetObject("ddlFQualification.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddlFQualification.BorderStyle = CustomComboBox.TipiBordi.Fisso
        Me.ddlFQualification.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddlFQualification.ColumnNum = 1
        Me.ddlFQualification.ColumnWidth = "121"
        Me.ddlFQualification.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddlFQualification.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddlFQualification.DisabledBackColor = System.Drawing.Color.White
        Me.ddlFQualification.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddlFQualification.DisabledForeColor = System.Drawing.Color.Black
        Me.ddlFQualification.DisplayMember = "Text"
        Me.ddlFQualification.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddlFQualification.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddlFQualification.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddlFQualification.DropDownForeColor = System.Drawing.Color.Black
        Me.ddlFQualification.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddlFQualification.DropDownWidth = 141
        Me.ddlFQualification.GridLineColor = System.Drawing.Color.LightGray
        Me.ddlFQualification.GridLineHorizontal = False
        Me.ddlFQualification.GridLineVertical = False
        Me.ddlFQualification.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddlFQualification.HighlightBorderOnMouseEvents = True
        Me.ddlFQualification.LoadingType = CustomComboBox.CaricamentoCombo.Manual
        Me.ddlFQualification.Location = New System.Drawing.Point(94, 15)
        Me.ddlFQualification.ManagingFastMouseMoving = True
        Me.ddlFQualification.ManagingFastMouseMovingInterval = 30
        Me.ddlFQualification.Name = "ddlFQualification"
        Me.ddlFQualification.NormalBorderColor = System.Drawing.Color.Black
        Me.ddlFQualification.SelectedItem = Nothing
        Me.ddlFQualification.SelectedValue = Nothing
        Me.ddlFQualification.Size = New System.Drawing.Size(150, 23)
        Me.ddlFQualification.TabIndex = 1
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(16, 18)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(72, 14)
        Me.Label26.TabIndex = 15
        Me.Label26.Text = "Qualification"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(517, 72)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(27, 14)
        Me.Label27.TabIndex = 34
        Me.Label27.Text = "City"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(18, 100)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(50, 14)
        Me.Label32.TabIndex = 35
        Me.Label32.Text = "Address"
        '
        'txtFAddress
        '
        Me.txtFAddress.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txtFAddress.CustomInputTypeString = Nothing
        Me.txtFAddress.DisabledBackColor = System.Drawing.Color.White
        Me.txtFAddress.DisabledForeColor = System.Drawing.Color.Black
        Me.txtFAddress.EnterFocusColor = System.Drawing.Color.Empty
        Me.txtFAddress.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AlphaNumericSpace
        Me.txtFAddress.IsValidated = False
        Me.txtFAddress.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtFAddress.Location = New System.Drawing.Point(94, 96)
        Me.txtFAddress.MandatoryColor = System.Drawing.Color.Empty
        Me.txtFAddress.MandatoryField = False
        Me.txtFAddress.MaxLength = 200
        Me.txtFAddress.Name = "txtFAddress"
        Me.txtFAddress.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txtFAddress.RegularExpression = Nothing
        Me.txtFAddress.RegularExpressionErrorMessage = Nothing
        Me.txtFAddress.ShowMessage = True
        Me.txtFAddress.Size = New System.Drawing.Size(661, 22)
        Me.txtFAddress.TabIndex = 10
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(514, 12)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(73, 14)
        Me.Label34.TabIndex = 14
        Me.Label34.Text = "Department"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Location = New System.Drawing.Point(16, 71)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(50, 14)
        Me.Label36.TabIndex = 30
        Me.Label36.Text = "Country"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.Location = New System.Drawing.Point(514, 44)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(60, 14)
        Me.Label37.TabIndex = 18
        Me.Label37.Text = "Mobile No"
        '
        'ddlFCountry
        '
        Me.ddlFCountry.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddlFCountry.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddlFCountry.BindedControl = CType(resources.GetObject("ddlFCountry.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddlFCountry.BorderStyle = CustomComboBox.TipiBordi.Fisso
        Me.ddlFCountry.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddlFCountry.ColumnNum = 1
        Me.ddlFCountry.ColumnWidth = "121"
        Me.ddlFCountry.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddlFCountry.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddlFCountry.DisabledBackColor = System.Drawing.Color.White
        Me.ddlFCountry.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddlFCountry.DisabledForeColor = System.Drawing.Color.Black
        Me.ddlFCountry.DisplayMember = "Text"
        Me.ddlFCountry.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddlFCountry.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddlFCountry.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddlFCountry.DropDownForeColor = System.Drawing.Color.Black
        Me.ddlFCountry.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddlFCountry.DropDownWidth = 141
        Me.ddlFCountry.GridLineColor = System.Drawing.Color.LightGray
        Me.ddlFCountry.GridLineHorizontal = False
        Me.ddlFCountry.GridLineVertical = False
        Me.ddlFCountry.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddlFCountry.HighlightBorderOnMouseEvents = True
        Me.ddlFCountry.LoadingType = CustomComboBox.CaricamentoCombo.Manual
        Me.ddlFCountry.Location = New System.Drawing.Point(94, 69)
        Me.ddlFCountry.ManagingFastMouseMoving = True
        Me.ddlFCountry.ManagingFastMouseMovingInterval = 30
        Me.ddlFCountry.Name = "ddlFCountry"
        Me.ddlFCountry.NormalBorderColor = System.Drawing.Color.Black
        Me.ddlFCountry.SelectedItem = Nothing
        Me.ddlFCountry.SelectedValue = Nothing
        Me.ddlFCountry.Size = New System.Drawing.Size(150, 23)
        Me.ddlFCountry.TabIndex = 7
        '
        'txtfMobile
        '
        Me.txtfMobile.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txtfMobile.CustomInputTypeString = Nothing
        Me.txtfMobile.DisabledBackColor = System.Drawing.Color.White
        Me.txtfMobile.DisabledForeColor = System.Drawing.Color.Black
        Me.txtfMobile.EnterFocusColor = System.Drawing.Color.Empty
        Me.txtfMobile.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AlphaNumeric
        Me.txtfMobile.IsValidated = False
        Me.txtfMobile.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtfMobile.Location = New System.Drawing.Point(605, 40)
        Me.txtfMobile.MandatoryColor = System.Drawing.Color.Empty
        Me.txtfMobile.MandatoryField = False
        Me.txtfMobile.MaxLength = 50
        Me.txtfMobile.Name = "txtfMobile"
        Me.txtfMobile.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txtfMobile.RegularExpression = Nothing
        Me.txtfMobile.RegularExpressionErrorMessage = Nothing
        Me.txtfMobile.ShowMessage = True
        Me.txtfMobile.Size = New System.Drawing.Size(150, 22)
        Me.txtfMobile.TabIndex = 6
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.ForeColor = System.Drawing.Color.Black
        Me.Label38.Location = New System.Drawing.Point(16, 45)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(70, 14)
        Me.Label38.TabIndex = 19
        Me.Label38.Text = "Designation"
        '
        'ep
        '
        Me.ep.ContainerControl = Me
        '
        'PanelEmergency
        '
        Me.PanelEmergency.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelEmergency.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelEmergency.Location = New System.Drawing.Point(3, 72)
        Me.PanelEmergency.Name = "PanelEmergency"
        Me.PanelEmergency.Size = New System.Drawing.Size(282, 31)
        Me.PanelEmergency.TabIndex = 2
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(-1, 100)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(88, 14)
        Me.Label15.TabIndex = 31
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(-1, 73)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(89, 14)
        Me.Label14.TabIndex = 33
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(-1, 46)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(85, 14)
        Me.Label12.TabIndex = 25
        '
        'ChkEmergency
        '
        Me.ChkEmergency.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkEmergency.Appearance = System.Windows.Forms.Appearance.Button
        Me.ChkEmergency.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ChkEmergency.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.ChkEmergency.FlatAppearance.BorderSize = 0
        Me.ChkEmergency.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Highlight
        Me.ChkEmergency.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.ChkEmergency.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChkEmergency.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkEmergency.ForeColor = System.Drawing.Color.White
        Me.ChkEmergency.Image = My.Resources.Resources.category
        Me.ChkEmergency.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ChkEmergency.Location = New System.Drawing.Point(-2, 0)
        Me.ChkEmergency.Name = "ChkEmergency"
        Me.ChkEmergency.Size = New System.Drawing.Size(283, 29)
        Me.ChkEmergency.TabIndex = 0
        Me.ChkEmergency.Text = "Emergency Details(+)"
        Me.ChkEmergency.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ChkEmergency.UseVisualStyleBackColor = False
        '
        'pnl_GroupDtl
        '
        Me.pnl_GroupDtl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnl_GroupDtl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_GroupDtl.Location = New System.Drawing.Point(3, 39)
        Me.pnl_GroupDtl.Name = "pnl_GroupDtl"
        Me.pnl_GroupDtl.Size = New System.Drawing.Size(283, 27)
        Me.pnl_GroupDtl.TabIndex = 0
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(-2, 152)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(88, 14)
        Me.Label57.TabIndex = 74
        '
        'frmStudentMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(947, 649)
        Me.Controls.Add(Me.tc_EmpDetails)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.Name = "frmStudentMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Student Master"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        Me.tc_EmpDetails.ResumeLayout(False)
        Me.Tb_Personal_Info.ResumeLayout(False)
        Me.Tb_Personal_Info.PerformLayout()
        CType(Me.pic_EmpImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanelMenu4.ResumeLayout(False)
        Me.pnlGroupDetails.ResumeLayout(False)
        Me.pnlGroupDetails.PerformLayout()
        Me.pnl_Date.ResumeLayout(False)
        Me.pnl_Date.PerformLayout()
        Me.PnlEmergency.ResumeLayout(False)
        Me.PnlEmergency.PerformLayout()
        Me.tb_Parent_Detail.ResumeLayout(False)
        Me.Pnl_BasicInfo.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.picGuardians, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.picMother, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.picFather, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
