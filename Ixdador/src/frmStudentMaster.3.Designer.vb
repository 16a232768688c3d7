Partial Class frmStudentMaster
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStudentMaster))
        '
        'ddl_WeeklyOff_II
        '
        CType(Me.ddl_WeeklyOff_II, System.Windows.Forms.ComboBox).DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_WeeklyOff_II.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_WeeklyOff_II.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_WeeklyOff_II.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_WeeklyOff_II.DropDownStyle = CType(1, CustomComboBox.CustomDropDownStyle)
        CType(Me.ddl_WeeklyOff_II, System.Windows.Forms.ComboBox).DropDownWidth = 141
        CType(Me.ddl_WeeklyOff_II, System.Windows.Forms.Control).Enabled = False
        Me.ddl_WeeklyOff_II.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_WeeklyOff_II.GridLineHorizontal = False
        Me.ddl_WeeklyOff_II.GridLineVertical = False
        Me.ddl_WeeklyOff_II.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_WeeklyOff_II.HighlightBorderOnMouseEvents = True
        Me.ddl_WeeklyOff_II.LoadingType = CType(0, CustomComboBox.CaricamentoCombo)
        CType(Me.ddl_WeeklyOff_II, System.Windows.Forms.Control).Location = New System.Drawing.Point(104, 147)
        Me.ddl_WeeklyOff_II.ManagingFastMouseMoving = True
        Me.ddl_WeeklyOff_II.ManagingFastMouseMovingInterval = 30
        CType(Me.ddl_WeeklyOff_II, System.Windows.Forms.ComboBox).MaxLength = 100
        CType(Me.ddl_WeeklyOff_II, System.Windows.Forms.Control).Name = "ddl_WeeklyOff_II"
        Me.ddl_WeeklyOff_II.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_WeeklyOff_II.SelectedItem = Nothing
        Me.ddl_WeeklyOff_II.SelectedValue = Nothing
        CType(Me.ddl_WeeklyOff_II, System.Windows.Forms.Control).Size = New System.Drawing.Size(171, 23)
        CType(Me.ddl_WeeklyOff_II, System.Windows.Forms.Control).TabIndex = 5
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(11, 152)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(88, 14)
        Me.Label84.TabIndex = 74
        Me.Label84.Text = "Weekly Off - II"
        '
        'pnl_Date
        '
        Me.pnl_Date.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnl_Date.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Date.Controls.Add(Me.Label11)
        Me.pnl_Date.Controls.Add(Me.dtp_DOA)
        Me.pnl_Date.Controls.Add(Me.dtp_DOB)
        Me.pnl_Date.Controls.Add(Me.chk_DateDetails)
        Me.pnl_Date.Controls.Add(Me.Label8)
        Me.pnl_Date.Controls.Add(Me.dtp_Left)
        Me.pnl_Date.Controls.Add(Me.Label52)
        Me.pnl_Date.Location = New System.Drawing.Point(3, 34)
        Me.pnl_Date.Name = "pnl_Date"
        Me.pnl_Date.Size = New System.Drawing.Size(289, 26)
        Me.pnl_Date.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(13, 63)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(90, 14)
        Me.Label11.TabIndex = 19
        Me.Label11.Text = "Admission Date"
        '
        'dtp_DOA
        '
        Me.dtp_DOA.CustomFormat = "dd/MM/yyyy"
        Me.dtp_DOA.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_DOA.Location = New System.Drawing.Point(113, 60)
        Me.dtp_DOA.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_DOA.Name = "dtp_DOA"
        Me.dtp_DOA.Size = New System.Drawing.Size(159, 22)
        Me.dtp_DOA.TabIndex = 2
        '
        'dtp_DOB
        '
        Me.dtp_DOB.CustomFormat = "dd/MM/yyyy"
        Me.dtp_DOB.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_DOB.Location = New System.Drawing.Point(113, 35)
        Me.dtp_DOB.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_DOB.Name = "dtp_DOB"
        Me.dtp_DOB.Size = New System.Drawing.Size(159, 22)
        Me.dtp_DOB.TabIndex = 1
        '
        'chk_DateDetails
        '
        Me.chk_DateDetails.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chk_DateDetails.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_DateDetails.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chk_DateDetails.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.chk_DateDetails.FlatAppearance.BorderSize = 0
        Me.chk_DateDetails.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Highlight
        Me.chk_DateDetails.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.chk_DateDetails.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chk_DateDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_DateDetails.ForeColor = System.Drawing.Color.White
        Me.chk_DateDetails.Image = My.Resources.Resources.roster
        Me.chk_DateDetails.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chk_DateDetails.Location = New System.Drawing.Point(-2, -1)
        Me.chk_DateDetails.Name = "chk_DateDetails"
        Me.chk_DateDetails.Size = New System.Drawing.Size(290, 25)
        Me.chk_DateDetails.TabIndex = 0
        Me.chk_DateDetails.Text = "Date Details(+)"
        Me.chk_DateDetails.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_DateDetails.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(13, 41)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(77, 14)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Date of Birth"
        '
        'dtp_Left
        '
        Me.dtp_Left.CustomFormat = "dd/MM/yyyy"
        Me.dtp_Left.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_Left.Location = New System.Drawing.Point(113, 85)
        Me.dtp_Left.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_Left.Name = "dtp_Left"
        Me.dtp_Left.Size = New System.Drawing.Size(159, 22)
        Me.dtp_Left.TabIndex = 3
        Me.dtp_Left.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(13, 85)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(59, 14)
        Me.Label52.TabIndex = 39
        Me.Label52.Text = "Left Date"
        '
        'PnlEmergency
        '
        Me.PnlEmergency.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PnlEmergency.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlEmergency.Controls.Add(Me.txt_Contactname)
        Me.PnlEmergency.Controls.Add(Me.txt_phone)
        Me.PnlEmergency.Controls.Add(Me.txt_Mobile)
        Me.PnlEmergency.Controls.Add(Me.chkEmer)
        Me.PnlEmergency.Controls.Add(Me.Label85)
        Me.PnlEmergency.Controls.Add(Me.Label86)
        Me.PnlEmergency.Controls.Add(Me.Label87)
        Me.PnlEmergency.Location = New System.Drawing.Point(3, 66)
        Me.PnlEmergency.Name = "PnlEmergency"
        Me.PnlEmergency.Size = New System.Drawing.Size(289, 24)
        Me.PnlEmergency.TabIndex = 2
        '
        'txt_Contactname
        '
        Me.txt_Contactname.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.Alphanumeric_BothCase
        Me.txt_Contactname.CustomInputTypeString = Nothing
        Me.txt_Contactname.DisabledBackColor = System.Drawing.Color.White
        Me.txt_Contactname.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_Contactname.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Contactname.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AlphabeticWithSpace_BothCase
        Me.txt_Contactname.IsValidated = False
        Me.txt_Contactname.LeaveFocusColor = System.Drawing.Color.Empty
        CType(Me.txt_Contactname, System.Windows.Forms.Control).Location = New System.Drawing.Point(103, 30)
        Me.txt_Contactname.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Contactname.MandatoryField = False
        CType(Me.txt_Contactname, System.Windows.Forms.TextBoxBase).MaxLength = 50
        CType(Me.txt_Contactname, System.Windows.Forms.Control).Name = "txt_Contactname"
        Me.txt_Contactname.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.Integer
        Me.txt_Contactname.RegularExpression = Nothing
        Me.txt_Contactname.RegularExpressionErrorMessage = Nothing
        Me.txt_Contactname.ShowMessage = True
        CType(Me.txt_Contactname, System.Windows.Forms.Control).Size = New System.Drawing.Size(167, 22)
        CType(Me.txt_Contactname, System.Windows.Forms.Control).TabIndex = 1
        '
        'txt_phone
        '
        Me.txt_phone.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.Alphanumeric_BothCase
        Me.txt_phone.CustomInputTypeString = Nothing
        Me.txt_phone.DisabledBackColor = System.Drawing.Color.White
        Me.txt_phone.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_phone.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_phone.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AllNumbers_NoNegative_NoDot
        Me.txt_phone.IsValidated = False
        Me.txt_phone.LeaveFocusColor = System.Drawing.Color.Empty
        CType(Me.txt_phone, System.Windows.Forms.Control).Location = New System.Drawing.Point(103, 55)
        Me.txt_phone.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_phone.MandatoryField = False
        CType(Me.txt_phone, System.Windows.Forms.TextBoxBase).MaxLength = 30
        CType(Me.txt_phone, System.Windows.Forms.Control).Name = "txt_phone"
        Me.txt_phone.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.Integer
        Me.txt_phone.RegularExpression = Nothing
        Me.txt_phone.RegularExpressionErrorMessage = Nothing
        Me.txt_phone.ShowMessage = True
        CType(Me.txt_phone, System.Windows.Forms.Control).Size = New System.Drawing.Size(167, 22)
        CType(Me.txt_phone, System.Windows.Forms.Control).TabIndex = 2
        '
        'txt_Mobile
        '
        Me.txt_Mobile.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.Alphanumeric_BothCase
        Me.txt_Mobile.CustomInputTypeString = Nothing
        Me.txt_Mobile.DisabledBackColor = System.Drawing.Color.White
        Me.txt_Mobile.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_Mobile.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Mobile.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AllNumbers_NoNegative_NoDot
        Me.txt_Mobile.IsValidated = False
        Me.txt_Mobile.LeaveFocusColor = System.Drawing.Color.Empty
        CType(Me.txt_Mobile, System.Windows.Forms.Control).Location = New System.Drawing.Point(103, 81)
        Me.txt_Mobile.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Mobile.MandatoryField = False
        CType(Me.txt_Mobile, System.Windows.Forms.TextBoxBase).MaxLength = 30
        CType(Me.txt_Mobile, System.Windows.Forms.Control).Name = "txt_Mobile"
        Me.txt_Mobile.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.Integer
        Me.txt_Mobile.RegularExpression = Nothing
        Me.txt_Mobile.RegularExpressionErrorMessage = Nothing
        Me.txt_Mobile.ShowMessage = True
        CType(Me.txt_Mobile, System.Windows.Forms.Control).Size = New System.Drawing.Size(167, 22)
        CType(Me.txt_Mobile, System.Windows.Forms.Control).TabIndex = 3
        '
        'chkEmer
        '
        Me.chkEmer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkEmer.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkEmer.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkEmer.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.chkEmer.FlatAppearance.BorderSize = 0
        Me.chkEmer.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Highlight
        Me.chkEmer.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.chkEmer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkEmer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEmer.ForeColor = System.Drawing.Color.White
        Me.chkEmer.Image = My.Resources.Resources.category
        Me.chkEmer.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkEmer.Location = New System.Drawing.Point(-2, -2)
        Me.chkEmer.Name = "chkEmer"
        Me.chkEmer.Size = New System.Drawing.Size(290, 25)
        Me.chkEmer.TabIndex = 0
        Me.chkEmer.Text = "Emergency Details(+)"
        Me.chkEmer.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkEmer.UseVisualStyleBackColor = False
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(10, 35)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(91, 14)
        Me.Label85.TabIndex = 25
        Me.Label85.Text = "Contact Person"
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(10, 61)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(89, 14)
        Me.Label86.TabIndex = 33
        Me.Label86.Text = "Phone Number"
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(10, 87)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(88, 14)
        Me.Label87.TabIndex = 31
        Me.Label87.Text = "Mobile Number"
        '
        'tb_Parent_Detail
        '
        Me.tb_Parent_Detail.Controls.Add(Me.Pnl_BasicInfo)
        Me.tb_Parent_Detail.Location = New System.Drawing.Point(4, 22)
        Me.tb_Parent_Detail.Name = "tb_Parent_Detail"
        Me.tb_Parent_Detail.Size = New System.Drawing.Size(938, 592)
        Me.tb_Parent_Detail.TabIndex = 5
        Me.tb_Parent_Detail.Text = "Parent Details           "
        Me.tb_Parent_Detail.UseVisualStyleBackColor = True
        '
        'Pnl_BasicInfo
        '
        Me.Pnl_BasicInfo.Controls.Add(Me.GroupBox3)
        Me.Pnl_BasicInfo.Controls.Add(Me.GroupBox2)
        Me.Pnl_BasicInfo.Controls.Add(Me.GroupBox1)
        Me.Pnl_BasicInfo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pnl_BasicInfo.Location = New System.Drawing.Point(0, 3)
        Me.Pnl_BasicInfo.Name = "Pnl_BasicInfo"
        Me.Pnl_BasicInfo.Size = New System.Drawing.Size(935, 584)
        Me.Pnl_BasicInfo.TabIndex = 1
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.ddlGdepartment)
        Me.GroupBox3.Controls.Add(Me.ddlGcity)
        Me.GroupBox3.Controls.Add(Me.ddlGuardian_marital_status)
        Me.GroupBox3.Controls.Add(Me.Label83)
        Me.GroupBox3.Controls.Add(Me.ddlMother_Marital_Status)
        Me.GroupBox3.Controls.Add(Me.Label82)
        Me.GroupBox3.Controls.Add(Me.ddlG_Father_MStatus)
        Me.GroupBox3.Controls.Add(Me.Label81)
        Me.GroupBox3.Controls.Add(Me.btnGarundClear)
        Me.GroupBox3.Controls.Add(Me.linkGuardians)
        Me.GroupBox3.Controls.Add(Me.picGuardians)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.txtGannualIncome)
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Controls.Add(Me.txtGEmail)
        Me.GroupBox3.Controls.Add(Me.txtGphone)
        Me.GroupBox3.Controls.Add(Me.ddlGoccuption)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.Label28)
        Me.GroupBox3.Controls.Add(Me.ddlGstate)
        Me.GroupBox3.Controls.Add(Me.Label29)
        Me.GroupBox3.Controls.Add(Me.txtGpin)
        Me.GroupBox3.Controls.Add(Me.Label51)
        Me.GroupBox3.Controls.Add(Me.ddlGDesignation)
        Me.GroupBox3.Controls.Add(Me.ddlGQualifiction)
        Me.GroupBox3.Controls.Add(Me.Label73)
        Me.GroupBox3.Controls.Add(Me.Label74)
        Me.GroupBox3.Controls.Add(Me.Label76)
        Me.GroupBox3.Controls.Add(Me.txtGaddress)
        Me.GroupBox3.Controls.Add(Me.Label77)
        Me.GroupBox3.Controls.Add(Me.Label78)
        Me.GroupBox3.Controls.Add(Me.Label79)
        Me.GroupBox3.Controls.Add(Me.ddlGCountry)
        Me.GroupBox3.Controls.Add(Me.txtGmobile)
        Me.GroupBox3.Controls.Add(Me.Label80)
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox3.Location = New System.Drawing.Point(7, 354)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(921, 221)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Guardians's Detail"
        '
        'ddlGdepartment
        '
        Me.ddlGdepartment.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddlGdepartment.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddlGdepartment.BindedControl = CType(resources.GetObject("ddlGdepartment.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddlGdepartment.BorderStyle = CustomComboBox.TipiBordi.Solo_Orizzontale
        Me.ddlGdepartment.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddlGdepartment.ColumnNum = 1
        Me.ddlGdepartment.ColumnWidth = "121"
        Me.ddlGdepartment.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddlGdepartment.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddlGdepartment.DisabledBackColor = System.Drawing.Color.White
        Me.ddlGdepartment.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddlGdepartment.DisabledForeColor = System.Drawing.Color.Black
        CType(Me.ddlGdepartment, System.Windows.Forms.ListControl).DisplayMember = "Text"
        CType(Me.ddlGdepartment, System.Windows.Forms.ComboBox).DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddlGdepartment.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddlGdepartment.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddlGdepartment.DropDownForeColor = System.Drawing.Color.Black
        Me.ddlGdepartment.DropDownStyle = CType(1, CustomComboBox.CustomDropDownStyle)
        CType(Me.ddlGdepartment, System.Windows.Forms.ComboBox).DropDownWidth = 141
        Me.ddlGdepartment.GridLineColor = System.Drawing.Color.LightGray
        Me.ddlGdepartment.GridLineHorizontal = False
        Me.ddlGdepartment.GridLineVertical = False
        Me.ddlGdepartment.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddlGdepartment.HighlightBorderOnMouseEvents = True
        Me.ddlGdepartment.LoadingType = CType(0, CustomComboBox.CaricamentoCombo)
        CType(Me.ddlGdepartment, System.Windows.Forms.Control).Location = New System.Drawing.Point(607, 16)
        Me.ddlGdepartment.ManagingFastMouseMoving = True
        Me.ddlGdepartment.ManagingFastMouseMovingInterval = 30
        CType(Me.ddlGdepartment, System.Windows.Forms.Control).Name = "ddlGdepartment"
        Me.ddlGdepartment.NormalBorderColor = System.Drawing.Color.Black
        Me.ddlGdepartment.SelectedItem = Nothing
        Me.ddlGdepartment.SelectedValue = Nothing
        CType(Me.ddlGdepartment, System.Windows.Forms.Control).Size = New System.Drawing.Size(150, 23)
        CType(Me.ddlGdepartment, System.Windows.Forms.Control).TabIndex = 3
        '
        'ddlGcity
        '
        Me.ddlGcity.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddlGcity.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddlGcity.BindedControl = CType(resources.GetObject("ddlGcity.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddlGcity.BorderStyle = CustomComboBox.TipiBordi.Solo_Orizzontale
        Me.ddlGcity.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddlGcity.ColumnNum = 1
        Me.ddlGcity.ColumnWidth = "121"
        Me.ddlGcity.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddlGcity.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddlGcity.DisabledBackColor = System.Drawing.Color.White
        Me.ddlGcity.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddlGcity.DisabledForeColor = System.Drawing.Color.Black
        CType(Me.ddlGcity, System.Windows.Forms.ListControl).DisplayMember = "Text"
        CType(Me.ddlGcity, System.Windows.Forms.ComboBox).DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddlGcity.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddlGcity.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddlGcity.DropDownForeColor = System.Drawing.Color.Black
        Me.ddlGcity.DropDownStyle = CType(1, CustomComboBox.CustomDropDownStyle)
        CType(Me.ddlGcity, System.Windows.Forms.ComboBox).DropDownWidth = 141
        Me.ddlGcity.GridLineColor = System.Drawing.Color.LightGray
        Me.ddlGcity.GridLineHorizontal = False
        Me.ddlGcity.GridLineVertical = False
        Me.ddlGcity.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddlGcity.HighlightBorderOnMouseEvents = True
        Me.ddlGcity.LoadingType = CType(0, CustomComboBox.CaricamentoCombo)
        CType(Me.ddlGcity, System.Windows.Forms.Control).Location = New System.Drawing.Point(607, 68)
        Me.ddlGcity.ManagingFastMouseMoving = True
        Me.ddlGcity.ManagingFastMouseMovingInterval = 30
        CType(Me.ddlGcity, System.Windows.Forms.Control).Name = "ddlGcity"
        Me.ddlGcity.NormalBorderColor = System.Drawing.Color.Black
        Me.ddlGcity.SelectedItem = Nothing
        Me.ddlGcity.SelectedValue = Nothing
        CType(Me.ddlGcity, System.Windows.Forms.Control).Size = New System.Drawing.Size(150, 23)
        CType(Me.ddlGcity, System.Windows.Forms.Control).TabIndex = 9
        '
        'ddlGuardian_marital_status
        '
        Me.ddlGuardian_marital_status.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddlGuardian_marital_status.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddlGuardian_marital_status.BindedControl = CType(resources.GetObject("ddlGuardian_marital_status.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddlGuardian_marital_status.BorderStyle = CustomComboBox.TipiBordi.Solo_Orizzontale
        Me.ddlGuardian_marital_status.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddlGuardian_marital_status.ColumnNum = 1
        Me.ddlGuardian_marital_status.ColumnWidth = "121"
        Me.ddlGuardian_marital_status.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddlGuardian_marital_status.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddlGuardian_marital_status.DisabledBackColor = System.Drawing.Color.White
        Me.ddlGuardian_marital_status.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddlGuardian_marital_status.DisabledForeColor = System.Drawing.Color.Black
        CType(Me.ddlGuardian_marital_status, System.Windows.Forms.ListControl).DisplayMember = "Text"
        CType(Me.ddlGuardian_marital_status, System.Windows.Forms.ComboBox).DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddlGuardian_marital_status.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddlGuardian_marital_status.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddlGuardian_marital_status.DropDownForeColor = System.Drawing.Color.Black
        Me.ddlGuardian_marital_status.DropDownStyle = CType(1, CustomComboBox.CustomDropDownStyle)
        CType(Me.ddlGuardian_marital_status, System.Windows.Forms.ComboBox).DropDownWidth = 141
        Me.ddlGuardian_marital_status.GridLineColor = System.Drawing.Color.LightGray
        Me.ddlGuardian_marital_status.GridLineHorizontal = False
        Me.ddlGuardian_marital_status.GridLineVertical = False
        Me.ddlGuardian_marital_status.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddlGuardian_marital_status.HighlightBorderOnMouseEvents = True
        Me.ddlGuardian_marital_status.LoadingType = CType(0, CustomComboBox.CaricamentoCombo)
        CType(Me.ddlGuardian_marital_status, System.Windows.Forms.Control).Location = New System.Drawing.Point(754, 169)
        Me.ddlGuardian_marital_status.ManagingFastMouseMoving = True
        Me.ddlGuardian_marital_status.ManagingFastMouseMovingInterval = 30
        CType(Me.ddlGuardian_marital_status, System.Windows.Forms.Control).Name = "ddlGuardian_marital_status"
        Me.ddlGuardian_marital_status.NormalBorderColor = System.Drawing.Color.Black
        Me.ddlGuardian_marital_status.SelectedItem = Nothing
        Me.ddlGuardian_marital_status.SelectedValue = Nothing
        CType(Me.ddlGuardian_marital_status, System.Windows.Forms.Control).Size = New System.Drawing.Size(150, 23)
        CType(Me.ddlGuardian_marital_status, System.Windows.Forms.Control).TabIndex = 16
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.ForeColor = System.Drawing.Color.Black
        Me.Label83.Location = New System.Drawing.Point(611, 174)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(136, 14)
        Me.Label83.TabIndex = 102
        Me.Label83.Text = "Marital Status Guardians"
        '
        'ddlMother_Marital_Status
        '
        Me.ddlMother_Marital_Status.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddlMother_Marital_Status.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddlMother_Marital_Status.BindedControl = CType(resources.GetObject("ddlMother_Marital_Status.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddlMother_Marital_Status.BorderStyle = CustomComboBox.TipiBordi.Solo_Orizzontale
        Me.ddlMother_Marital_Status.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddlMother_Marital_Status.ColumnNum = 1
        Me.ddlMother_Marital_Status.ColumnWidth = "121"
        Me.ddlMother_Marital_Status.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddlMother_Marital_Status.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddlMother_Marital_Status.DisabledBackColor = System.Drawing.Color.White
        Me.ddlMother_Marital_Status.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddlMother_Marital_Status.DisabledForeColor = System.Drawing.Color.Black
        CType(Me.ddlMother_Marital_Status, System.Windows.Forms.ListControl).DisplayMember = "Text"
        CType(Me.ddlMother_Marital_Status, System.Windows.Forms.ComboBox).DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddlMother_Marital_Status.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddlMother_Marital_Status.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddlMother_Marital_Status.DropDownForeColor = System.Drawing.Color.Black
        Me.ddlMother_Marital_Status.DropDownStyle = CType(1, CustomComboBox.CustomDropDownStyle)
        CType(Me.ddlMother_Marital_Status, System.Windows.Forms.ComboBox).DropDownWidth = 141
        Me.ddlMother_Marital_Status.GridLineColor = System.Drawing.Color.LightGray
        Me.ddlMother_Marital_Status.GridLineHorizontal = False
        Me.ddlMother_Marital_Status.GridLineVertical = False
        Me.ddlMother_Marital_Status.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddlMother_Marital_Status.HighlightBorderOnMouseEvents = True
        Me.ddlMother_Marital_Status.LoadingType = CType(0, CustomComboBox.CaricamentoCombo)
        CType(Me.ddlMother_Marital_Status, System.Windows.Forms.Control).Location = New System.Drawing.Point(442, 169)
        Me.ddlMother_Marital_Status.ManagingFastMouseMoving = True
        Me.ddlMother_Marital_Status.ManagingFastMouseMovingInterval = 30
        CType(Me.ddlMother_Marital_Status, System.Windows.Forms.Control).Name = "ddlMother_Marital_Status"
        Me.ddlMother_Marital_Status.NormalBorderColor = System.Drawing.Color.Black
        Me.ddlMother_Marital_Status.SelectedItem = Nothing
        Me.ddlMother_Marital_Status.SelectedValue = Nothing
        CType(Me.ddlMother_Marital_Status, System.Windows.Forms.Control).Size = New System.Drawing.Size(150, 23)
        CType(Me.ddlMother_Marital_Status, System.Windows.Forms.Control).TabIndex = 15
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.ForeColor = System.Drawing.Color.Black
        Me.Label82.Location = New System.Drawing.Point(316, 175)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(123, 14)
        Me.Label82.TabIndex = 100
        Me.Label82.Text = "Marital Status Mother"
        '
        'ddlG_Father_MStatus
        '
        Me.ddlG_Father_MStatus.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddlG_Father_MStatus.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddlG_Father_MStatus.BindedControl = CType(resources.GetObject("ddlG_Father_MStatus.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddlG_Father_MStatus.BorderStyle = CustomComboBox.TipiBordi.Solo_Orizzontale
        Me.ddlG_Father_MStatus.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddlG_Father_MStatus.ColumnNum = 1
        Me.ddlG_Father_MStatus.ColumnWidth = "121"
        Me.ddlG_Father_MStatus.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddlG_Father_MStatus.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddlG_Father_MStatus.DisabledBackColor = System.Drawing.Color.White
        Me.ddlG_Father_MStatus.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddlG_Father_MStatus.DisabledForeColor = System.Drawing.Color.Black
        CType(Me.ddlG_Father_MStatus, System.Windows.Forms.ListControl).DisplayMember = "Text"
        CType(Me.ddlG_Father_MStatus, System.Windows.Forms.ComboBox).DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddlG_Father_MStatus.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddlG_Father_MStatus.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddlG_Father_MStatus.DropDownForeColor = System.Drawing.Color.Black
        Me.ddlG_Father_MStatus.DropDownStyle = CType(1, CustomComboBox.CustomDropDownStyle)
        CType(Me.ddlG_Father_MStatus, System.Windows.Forms.ComboBox).DropDownWidth = 141
        Me.ddlG_Father_MStatus.GridLineColor = System.Drawing.Color.LightGray
        Me.ddlG_Father_MStatus.GridLineHorizontal = False
        Me.ddlG_Father_MStatus.GridLineVertical = False
        Me.ddlG_Father_MStatus.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddlG_Father_MStatus.HighlightBorderOnMouseEvents = True
        Me.ddlG_Father_MStatus.LoadingType = CType(0, CustomComboBox.CaricamentoCombo)
        CType(Me.ddlG_Father_MStatus, System.Windows.Forms.Control).Location = New System.Drawing.Point(140, 169)
        Me.ddlG_Father_MStatus.ManagingFastMouseMoving = True
        Me.ddlG_Father_MStatus.ManagingFastMouseMovingInterval = 30
        CType(Me.ddlG_Father_MStatus, System.Windows.Forms.Control).Name = "ddlG_Father_MStatus"
        Me.ddlG_Father_MStatus.NormalBorderColor = System.Drawing.Color.Black
        Me.ddlG_Father_MStatus.SelectedItem = Nothing
        Me.ddlG_Father_MStatus.SelectedValue = Nothing
        CType(Me.ddlG_Father_MStatus, System.Windows.Forms.Control).Size = New System.Drawing.Size(150, 23)
        CType(Me.ddlG_Father_MStatus, System.Windows.Forms.Control).TabIndex = 14
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.ForeColor = System.Drawing.Color.Black
        Me.Label81.Location = New System.Drawing.Point(13, 174)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(119, 14)
        Me.Label81.TabIndex = 98
        Me.Label81.Text = "Marital Status Father"
        '
        'btnGarundClear
        '
        Me.btnGarundClear.BackColor = System.Drawing.Color.Transparent
        Me.btnGarundClear.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnGarundClear.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGarundClear.ForeColor = System.Drawing.Color.White
        Me.btnGarundClear.Image = My.Resources.Resources.cross_script
        Me.btnGarundClear.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGarundClear.Location = New System.Drawing.Point(881, 112)
        Me.btnGarundClear.Name = "btnGarundClear"
        Me.btnGarundClear.Size = New System.Drawing.Size(23, 17)
        Me.btnGarundClear.TabIndex = 97
        Me.btnGarundClear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnGarundClear.UseVisualStyleBackColor = False
        '
        'linkGuardians
        '
        Me.linkGuardians.AutoSize = True
        Me.linkGuardians.Location = New System.Drawing.Point(800, 115)
        Me.linkGuardians.Name = "linkGuardians"
        Me.linkGuardians.Size = New System.Drawing.Size(85, 14)
        Me.linkGuardians.TabIndex = 96
        Me.linkGuardians.TabStop = True
        Me.linkGuardians.Text = "&Change Photo"
        '
        'picGuardians
        '
        Me.picGuardians.BackColor = System.Drawing.Color.White
        Me.picGuardians.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picGuardians.Location = New System.Drawing.Point(802, 16)
        Me.picGuardians.Name = "picGuardians"
        Me.picGuardians.Size = New System.Drawing.Size(102, 94)
        Me.picGuardians.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picGuardians.TabIndex = 95
        Me.picGuardians.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(512, 130)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(89, 14)
        Me.Label7.TabIndex = 52
        Me.Label7.Text = "Annual Income"
        '
        'txtGannualIncome
        '
        Me.txtGannualIncome.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.Alphanumeric_BothCase
        Me.txtGannualIncome.CustomInputTypeString = Nothing
        Me.txtGannualIncome.DisabledBackColor = System.Drawing.Color.White
        Me.txtGannualIncome.DisabledForeColor = System.Drawing.Color.Black
        Me.txtGannualIncome.EnterFocusColor = System.Drawing.Color.Empty
        Me.txtGannualIncome.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AllNumbers_NoDot
        Me.txtGannualIncome.IsValidated = False
        Me.txtGannualIncome.LeaveFocusColor = System.Drawing.Color.Empty
        CType(Me.txtGannualIncome, System.Windows.Forms.Control).Location = New System.Drawing.Point(607, 125)
        Me.txtGannualIncome.MandatoryColor = System.Drawing.Color.Empty
        Me.txtGannualIncome.MandatoryField = False
        CType(Me.txtGannualIncome, System.Windows.Forms.TextBoxBase).MaxLength = 8
        CType(Me.txtGannualIncome, System.Windows.Forms.Control).Name = "txtGannualIncome"
        Me.txtGannualIncome.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.Integer
        Me.txtGannualIncome.RegularExpression = Nothing
        Me.txtGannualIncome.RegularExpressionErrorMessage = Nothing
        Me.txtGannualIncome.ShowMessage = True
        CType(Me.txtGannualIncome, System.Windows.Forms.Control).Size = New System.Drawing.Size(150, 22)
        CType(Me.txtGannualIncome, System.Windows.Forms.Control).TabIndex = 13
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(269, 129)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(34, 14)
        Me.Label23.TabIndex = 51
        Me.Label23.Text = "Email"
        '
        'txtGEmail
        '
        Me.txtGEmail.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.Alphanumeric_BothCase
        Me.txtGEmail.CustomInputTypeString = Nothing
        Me.txtGEmail.DisabledBackColor = System.Drawing.Color.White
        Me.txtGEmail.DisabledForeColor = System.Drawing.Color.Black
        Me.txtGEmail.EnterFocusColor = System.Drawing.Color.Empty
        Me.txtGEmail.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.ADDRESS
        Me.txtGEmail.IsValidated = False
        Me.txtGEmail.LeaveFocusColor = System.Drawing.Color.Empty
        CType(Me.txtGEmail, System.Windows.Forms.Control).Location = New System.Drawing.Point(342, 127)
        Me.txtGEmail.MandatoryColor = System.Drawing.Color.Empty
        Me.txtGEmail.MandatoryField = False
        CType(Me.txtGEmail, System.Windows.Forms.TextBoxBase).MaxLength = 50
        CType(Me.txtGEmail, System.Windows.Forms.Control).Name = "txtGEmail"
        Me.txtGEmail.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.Integer
        Me.txtGEmail.RegularExpression = Nothing
        Me.txtGEmail.RegularExpressionErrorMessage = Nothing
        Me.txtGEmail.ShowMessage = True
        CType(Me.txtGEmail, System.Windows.Forms.Control).Size = New System.Drawing.Size(150, 22)
        CType(Me.txtGEmail, System.Windows.Forms.Control).TabIndex = 12
        '
        'txtGphone
        '
        Me.txtGphone.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.Alphanumeric_BothCase
        Me.txtGphone.CustomInputTypeString = Nothing
        Me.txtGphone.DisabledBackColor = System.Drawing.Color.White
        Me.txtGphone.DisabledForeColor = System.Drawing.Color.Black
        Me.txtGphone.EnterFocusColor = System.Drawing.Color.Empty
        Me.txtGphone.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AllNumbers_NoNegative_NoDot
        Me.txtGphone.IsValidated = False
        Me.txtGphone.LeaveFocusColor = System.Drawing.Color.Empty
        CType(Me.txtGphone, System.Windows.Forms.Control).Location = New System.Drawing.Point(342, 45)
        Me.txtGphone.MandatoryColor = System.Drawing.Color.Empty
        Me.txtGphone.MandatoryField = False
        CType(Me.txtGphone, System.Windows.Forms.TextBoxBase).MaxLength = 50
        CType(Me.txtGphone, System.Windows.Forms.Control).Name = "txtGphone"
        Me.txtGphone.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.Integer
        Me.txtGphone.RegularExpression = Nothing
        Me.txtGphone.RegularExpressionErrorMessage = Nothing
        Me.txtGphone.ShowMessage = True
        CType(Me.txtGphone, System.Windows.Forms.Control).Size = New System.Drawing.Size(150, 22)
        CType(Me.txtGphone, System.Windows.Forms.Control).TabIndex = 5
        '
        'ddlGoccuption
        '
        Me.ddlGoccuption.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddlGoccuption.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddlGoccuption.BindedControl = CType(resources.GetObject("ddlGoccuption.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddlGoccuption.BorderStyle = CustomComboBox.TipiBordi.Solo_Orizzontale
        Me.ddlGoccuption.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddlGoccuption.ColumnNum = 1
        Me.ddlGoccuption.ColumnWidth = "121"
        Me.ddlGoccuption.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddlGoccuption.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddlGoccuption.DisabledBackColor = System.Drawing.Color.White
        Me.ddlGoccuption.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddlGoccuption.DisabledForeColor = System.Drawing.Color.Black
        CType(Me.ddlGoccuption, System.Windows.Forms.ListControl).DisplayMember = "Text"
        CType(Me.ddlGoccuption, System.Windows.Forms.ComboBox).DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddlGoccuption.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddlGoccuption.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddlGoccuption.DropDownForeColor = System.Drawing.Color.Black
        Me.ddlGoccuption.DropDownStyle = CType(1, CustomComboBox.CustomDropDownStyle)
        CType(Me.ddlGoccuption, System.Windows.Forms.ComboBox).DropDownWidth = 141
        Me.ddlGoccuption.GridLineColor = System.Drawing.Color.LightGray
        Me.ddlGoccuption.GridLineHorizontal = False
        Me.ddlGoccuption.GridLineVertical = False
        Me.ddlGoccuption.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddlGoccuption.HighlightBorderOnMouseEvents = True
        Me.ddlGoccuption.LoadingType = CType(0, CustomComboBox.CaricamentoCombo)
        CType(Me.ddlGoccuption, System.Windows.Forms.Control).Location = New System.Drawing.Point(342, 19)
        Me.ddlGoccuption.ManagingFastMouseMoving = True
        Me.ddlGoccuption.ManagingFastMouseMovingInterval = 30
        CType(Me.ddlGoccuption, System.Windows.Forms.Control).Name = "ddlGoccuption"
        Me.ddlGoccuption.NormalBorderColor = System.Drawing.Color.Black
        Me.ddlGoccuption.SelectedItem = Nothing
        Me.ddlGoccuption.SelectedValue = Nothing
        CType(Me.ddlGoccuption, System.Windows.Forms.Control).Size = New System.Drawing.Size(150, 23)
        CType(Me.ddlGoccuption, System.Windows.Forms.Control).TabIndex = 2
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(269, 24)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(69, 14)
        Me.Label25.TabIndex = 42
        Me.Label25.Text = "Occupation"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(269, 76)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(37, 14)
        Me.Label28.TabIndex = 44
        Me.Label28.Text = "State"
        '
        'ddlGstate
        '
        Me.ddlGstate.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddlGstate.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddlGstate.BindedControl = CType(resources.GetObject("ddlGstate.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddlGstate.BorderStyle = CustomComboBox.TipiBordi.Solo_Orizzontale
        Me.ddlGstate.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddlGstate.ColumnNum = 1
        Me.ddlGstate.ColumnWidth = "121"
        Me.ddlGstate.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddlGstate.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddlGstate.DisabledBackColor = System.Drawing.Color.White
        Me.ddlGstate.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddlGstate.DisabledForeColor = System.Drawing.Color.Black
        CType(Me.ddlGstate, System.Windows.Forms.ListControl).DisplayMember = "Text"
        CType(Me.ddlGstate, System.Windows.Forms.ComboBox).DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddlGstate.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddlGstate.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddlGstate.DropDownForeColor = System.Drawing.Color.Black
        Me.ddlGstate.DropDownStyle = CType(1, CustomComboBox.CustomDropDownStyle)
        CType(Me.ddlGstate, System.Windows.Forms.ComboBox).DropDownWidth = 141
        Me.ddlGstate.GridLineColor = System.Drawing.Color.LightGray
        Me.ddlGstate.GridLineHorizontal = False
        Me.ddlGstate.GridLineVertical = False
        Me.ddlGstate.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddlGstate.HighlightBorderOnMouseEvents = True
        Me.ddlGstate.LoadingType = CType(0, CustomComboBox.CaricamentoCombo)
        CType(Me.ddlGstate, System.Windows.Forms.Control).Location = New System.Drawing.Point(342, 71)
        Me.ddlGstate.ManagingFastMouseMoving = True
        Me.ddlGstate.ManagingFastMouseMovingInterval = 30
        CType(Me.ddlGstate, System.Windows.Forms.Control).Name = "ddlGstate"
        Me.ddlGstate.NormalBorderColor = System.Drawing.Color.Black
        Me.ddlGstate.SelectedItem = Nothing
        Me.ddlGstate.SelectedValue = Nothing
        CType(Me.ddlGstate, System.Windows.Forms.Control).Size = New System.Drawing.Size(150, 23)
        CType(Me.ddlGstate, System.Windows.Forms.Control).TabIndex = 8
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(269, 50)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(42, 14)
        Me.Label29.TabIndex = 43
        Me.Label29.Text = "Phone"
        '
        'txtGpin
        '
        Me.txtGpin.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.Alphanumeric_BothCase
        Me.txtGpin.CustomInputTypeString = Nothing
        Me.txtGpin.DisabledBackColor = System.Drawing.Color.White
        Me.txtGpin.DisabledForeColor = System.Drawing.Color.Black
        Me.txtGpin.EnterFocusColor = System.Drawing.Color.Empty
        Me.txtGpin.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AllNumbers_NoNegative_NoDot
        Me.txtGpin.IsValidated = False
        Me.txtGpin.LeaveFocusColor = System.Drawing.Color.Empty
        CType(Me.txtGpin, System.Windows.Forms.Control).Location = New System.Drawing.Point(94, 125)
        Me.txtGpin.MandatoryColor = System.Drawing.Color.Empty
        Me.txtGpin.MandatoryField = False
        CType(Me.txtGpin, System.Windows.Forms.TextBoxBase).MaxLength = 20
        CType(Me.txtGpin, System.Windows.Forms.Control).Name = "txtGpin"
        Me.txtGpin.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.Integer
        Me.txtGpin.RegularExpression = Nothing
        Me.txtGpin.RegularExpressionErrorMessage = Nothing
        Me.txtGpin.ShowMessage = True
        CType(Me.txtGpin, System.Windows.Forms.Control).Size = New System.Drawing.Size(150, 22)
        CType(Me.txtGpin, System.Windows.Forms.Control).TabIndex = 11
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.ForeColor = System.Drawing.Color.Black
        Me.Label51.Location = New System.Drawing.Point(13, 129)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(55, 14)
        Me.Label51.TabIndex = 39
        Me.Label51.Text = "Pin Code"
        '
        'ddlGDesignation
        '
        Me.ddlGDesignation.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddlGDesignation.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddlGDesignation.BindedControl = CType(resources.GetObject("ddlGDesignation.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddlGDesignation.BorderStyle = CustomComboBox.TipiBordi.Solo_Orizzontale
        Me.ddlGDesignation.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddlGDesignation.ColumnNum = 1
        Me.ddlGDesignation.ColumnWidth = "121"
        Me.ddlGDesignation.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddlGDesignation.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddlGDesignation.DisabledBackColor = System.Drawing.Color.White
        Me.ddlGDesignation.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddlGDesignation.DisabledForeColor = System.Drawing.Color.Black
        CType(Me.ddlGDesignation, System.Windows.Forms.ListControl).DisplayMember = "Text"
        CType(Me.ddlGDesignation, System.Windows.Forms.ComboBox).DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddlGDesignation.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddlGDesignation.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddlGDesignation.DropDownForeColor = System.Drawing.Color.Black
        Me.ddlGDesignation.DropDownStyle = CType(1, CustomComboBox.CustomDropDownStyle)
        CType(Me.ddlGDesignation, System.Windows.Forms.ComboBox).DropDownWidth = 141
        Me.ddlGDesignation.GridLineColor = System.Drawing.Color.LightGray
        Me.ddlGDesignation.GridLineHorizontal = False
        Me.ddlGDesignation.GridLineVertical = False
        Me.ddlGDesignation.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddlGDesignation.HighlightBorderOnMouseEvents = True
        Me.ddlGDesignation.LoadingType = CType(0, CustomComboBox.CaricamentoCombo)
        CType(Me.ddlGDesignation, System.Windows.Forms.Control).Location = New System.Drawing.Point(94, 45)
        Me.ddlGDesignation.ManagingFastMouseMoving = True
        Me.ddlGDesignation.ManagingFastMouseMovingInterval = 30
        CType(Me.ddlGDesignation, System.Windows.Forms.Control).Name = "ddlGDesignation"
        Me.ddlGDesignation.NormalBorderColor = System.Drawing.Color.Black
        Me.ddlGDesignation.SelectedItem = Nothing
        Me.ddlGDesignation.SelectedValue = Nothing
        CType(Me.ddlGDesignation, System.Windows.Forms.Control).Size = New System.Drawing.Size(150, 23)
        CType(Me.ddlGDesignation, System.Windows.Forms.Control).TabIndex = 4
        '
        'ddlGQualifiction
        '
        Me.ddlGQualifiction.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddlGQualifiction.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddlGQualifiction.BindedControl = CType(resources.GetObject("ddlGQualifiction.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddlGQualifiction.BorderStyle = CustomComboBox.TipiBordi.Solo_Orizzontale
        Me.ddlGQualifiction.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddlGQualifiction.ColumnNum = 1
        Me.ddlGQualifiction.ColumnWidth = "121"
        Me.ddlGQualifiction.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddlGQualifiction.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddlGQualifiction.DisabledBackColor = System.Drawing.Color.White
        Me.ddlGQualifiction.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddlGQualifiction.DisabledForeColor = System.Drawing.Color.Black
        CType(Me.ddlGQualifiction, System.Windows.Forms.ListControl).DisplayMember = "Text"
        CType(Me.ddlGQualifiction, System.Windows.Forms.ComboBox).DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddlGQualifiction.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddlGQualifiction.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddlGQualifiction.DropDownForeColor = System.Drawing.Color.Black
        Me.ddlGQualifiction.DropDownStyle = CType(1, CustomComboBox.CustomDropDownStyle)
        CType(Me.ddlGQualifiction, System.Windows.Forms.ComboBox).DropDownWidth = 141
        Me.ddlGQualifiction.GridLineColor = System.Drawing.Color.LightGray
        Me.ddlGQualifiction.GridLineHorizontal = False
        Me.ddlGQualifiction.GridLineVertical = False
        Me.ddlGQualifiction.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddlGQualifiction.HighlightBorderOnMouseEvents = True
        Me.ddlGQualifiction.LoadingType = CType(0, CustomComboBox.CaricamentoCombo)
        CType(Me.ddlGQualifiction, System.Windows.Forms.Control).Location = New System.Drawing.Point(94, 18)
        Me.ddlGQualifiction.ManagingFastMouseMoving = True
        Me.ddlGQualifiction.ManagingFastMouseMovingInterval = 30
        CType(Me.ddlGQualifiction, System.Windows.Forms.Control).Name = "ddlGQualifiction"
        Me.ddlGQualifiction.NormalBorderColor = System.Drawing.Color.Black
        Me.ddlGQualifiction.SelectedItem = Nothing
        Me.ddlGQualifiction.SelectedValue = Nothing
        CType(Me.ddlGQualifiction, System.Windows.Forms.Control).Size = New System.Drawing.Size(150, 23)
        CType(Me.ddlGQualifiction, System.Windows.Forms.Control).TabIndex = 1
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.ForeColor = System.Drawing.Color.Black
        Me.Label73.Location = New System.Drawing.Point(16, 24)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(72, 14)
        Me.Label73.TabIndex = 15
        Me.Label73.Text = "Qualification"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.ForeColor = System.Drawing.Color.Black
        Me.Label74.Location = New System.Drawing.Point(512, 75)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(27, 14)
        Me.Label74.TabIndex = 34
        Me.Label74.Text = "City"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.ForeColor = System.Drawing.Color.Black
        Me.Label76.Location = New System.Drawing.Point(16, 102)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(50, 14)
        Me.Label76.TabIndex = 35
        Me.Label76.Text = "Address"
        '
        'txtGaddress
        '
        Me.txtGaddress.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.Alphanumeric_BothCase
        Me.txtGaddress.CustomInputTypeString = Nothing
        Me.txtGaddress.DisabledBackColor = System.Drawing.Color.White
        Me.txtGaddress.DisabledForeColor = System.Drawing.Color.Black
        Me.txtGaddress.EnterFocusColor = System.Drawing.Color.Empty
        Me.txtGaddress.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.ADDRESS
        Me.txtGaddress.IsValidated = False
        Me.txtGaddress.LeaveFocusColor = System.Drawing.Color.Empty
        CType(Me.txtGaddress, System.Windows.Forms.Control).Location = New System.Drawing.Point(94, 99)
        Me.txtGaddress.MandatoryColor = System.Drawing.Color.Empty
        Me.txtGaddress.MandatoryField = False
        CType(Me.txtGaddress, System.Windows.Forms.TextBoxBase).MaxLength = 200
        CType(Me.txtGaddress, System.Windows.Forms.Control).Name = "txtGaddress"
        Me.txtGaddress.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.Integer
        Me.txtGaddress.RegularExpression = Nothing
    End Sub

End Class
