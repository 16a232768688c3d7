<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_BranchMaster
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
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
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.ddl_State = New CustomComboBox()
        Me.ddl_City = New CustomComboBox()
        Me.ddl_Country = New CustomComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txt_email = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txt_MobileNo = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_PhoneNo = New CustomTextBox.CustomTextBox(Me.components)
        Me.LabelRemarks = New System.Windows.Forms.Label()
        Me.txt_Remarks = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txt_Pincode = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_Add2 = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_Add1 = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txt_Branch = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txt_padChar = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txt_NumericWidth = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_StartingNo = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_Prefix = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_Suffix = New CustomTextBox.CustomTextBox(Me.components)
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Label11 = New System.Windows.Forms.Label()
        Me.grp_EmpCode = New System.Windows.Forms.GroupBox()
        Me.chk_AutoEmpCode = New System.Windows.Forms.CheckBox()
        Me.pnl_Header.SuspendLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_EmpCode.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Controls.Add(Me.btn_Save)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(496, 33)
        Me.pnl_Header.TabIndex = 11
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(4, 5)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(108, 19)
        Me.lbl_Header.TabIndex = 53
        Me.lbl_Header.Text = "Branch Master"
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
        Me.btn_Exit.Location = New System.Drawing.Point(413, 0)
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
        Me.btn_Save.ForeColor = System.Drawing.Color.White
        Me.btn_Save.Image = My.Resources.Resources.Save_icon
        Me.btn_Save.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Save.Location = New System.Drawing.Point(329, 0)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(80, 30)
        Me.btn_Save.TabIndex = 0
        Me.btn_Save.Text = "&Save"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'ddl_State
        '
        Me.ddl_State.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_State.ArrowColor = System.Drawing.Color.Black
        Me.ddl_State.BindedControl = Nothing
        Me.ddl_State.BorderStyle = CustomComboBox.TipiBordi.SoloSuAreaDiTesto
        Me.ddl_State.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_State.ColumnNum = 1
        Me.ddl_State.ColumnWidth = "121"
        Me.ddl_State.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_State.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_State.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_State.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_State.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_State.DisplayMember = "Text"
        Me.ddl_State.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_State.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_State.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_State.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_State.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDown
        Me.ddl_State.DropDownWidth = 141
        Me.ddl_State.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_State.GridLineHorizontal = False
        Me.ddl_State.GridLineVertical = False
        Me.ddl_State.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_State.HighlightBorderOnMouseEvents = True
        Me.ddl_State.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_State.Location = New System.Drawing.Point(309, 124)
        Me.ddl_State.ManagingFastMouseMoving = True
        Me.ddl_State.ManagingFastMouseMovingInterval = 30
        Me.ddl_State.Name = "ddl_State"
        Me.ddl_State.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_State.SelectedItem = Nothing
        Me.ddl_State.SelectedValue = Nothing
        Me.ddl_State.Size = New System.Drawing.Size(183, 23)
        Me.ddl_State.TabIndex = 4
        '
        'ddl_City
        '
        Me.ddl_City.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_City.ArrowColor = System.Drawing.Color.Black
        Me.ddl_City.BindedControl = Nothing
        Me.ddl_City.BorderStyle = CustomComboBox.TipiBordi.SoloSuAreaDiTesto
        Me.ddl_City.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_City.ColumnNum = 1
        Me.ddl_City.ColumnWidth = "121"
        Me.ddl_City.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_City.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_City.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_City.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_City.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_City.DisplayMember = "Text"
        Me.ddl_City.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_City.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_City.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_City.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_City.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDown
        Me.ddl_City.DropDownWidth = 141
        Me.ddl_City.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_City.GridLineHorizontal = False
        Me.ddl_City.GridLineVertical = False
        Me.ddl_City.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_City.HighlightBorderOnMouseEvents = True
        Me.ddl_City.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_City.Location = New System.Drawing.Point(75, 148)
        Me.ddl_City.ManagingFastMouseMoving = True
        Me.ddl_City.ManagingFastMouseMovingInterval = 30
        Me.ddl_City.Name = "ddl_City"
        Me.ddl_City.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_City.SelectedItem = Nothing
        Me.ddl_City.SelectedValue = Nothing
        Me.ddl_City.Size = New System.Drawing.Size(174, 23)
        Me.ddl_City.TabIndex = 5
        '
        'ddl_Country
        '
        Me.ddl_Country.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Country.ArrowColor = System.Drawing.Color.Black
        Me.ddl_Country.BindedControl = Nothing
        Me.ddl_Country.BorderStyle = CustomComboBox.TipiBordi.SoloSuAreaDiTesto
        Me.ddl_Country.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Country.ColumnNum = 1
        Me.ddl_Country.ColumnWidth = "121"
        Me.ddl_Country.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Country.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Country.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_Country.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_Country.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_Country.DisplayMember = "Text"
        Me.ddl_Country.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Country.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Country.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Country.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Country.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDown
        Me.ddl_Country.DropDownWidth = 141
        Me.ddl_Country.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Country.GridLineHorizontal = False
        Me.ddl_Country.GridLineVertical = False
        Me.ddl_Country.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Country.HighlightBorderOnMouseEvents = True
        Me.ddl_Country.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_Country.Location = New System.Drawing.Point(75, 124)
        Me.ddl_Country.ManagingFastMouseMoving = True
        Me.ddl_Country.ManagingFastMouseMovingInterval = 30
        Me.ddl_Country.Name = "ddl_Country"
        Me.ddl_Country.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Country.SelectedItem = Nothing
        Me.ddl_Country.SelectedValue = Nothing
        Me.ddl_Country.Size = New System.Drawing.Size(174, 23)
        Me.ddl_Country.TabIndex = 3
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(257, 178)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(34, 14)
        Me.Label10.TabIndex = 59
        Me.Label10.Text = "Email"
        '
        'txt_email
        '
        Me.txt_email.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_email.CustomInputTypeString = Nothing
        Me.txt_email.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_email.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_email.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_email.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_EMAIL
        Me.txt_email.IsValidated = False
        Me.txt_email.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_email.Location = New System.Drawing.Point(309, 175)
        Me.txt_email.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_email.MandatoryField = False
        Me.txt_email.MaxLength = 100
        Me.txt_email.Name = "txt_email"
        Me.txt_email.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_NONE
        Me.txt_email.RegularExpression = Nothing
        Me.txt_email.RegularExpressionErrorMessage = Nothing
        Me.txt_email.ShowMessage = True
        Me.txt_email.Size = New System.Drawing.Size(183, 22)
        Me.txt_email.TabIndex = 8
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(10, 201)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(41, 14)
        Me.Label8.TabIndex = 57
        Me.Label8.Text = "Mobile"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(11, 177)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(42, 14)
        Me.Label9.TabIndex = 56
        Me.Label9.Text = "Phone"
        '
        'txt_MobileNo
        '
        Me.txt_MobileNo.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_MobileNo.CustomInputTypeString = Nothing
        Me.txt_MobileNo.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_MobileNo.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_MobileNo.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_MobileNo.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_PHONENO
        Me.txt_MobileNo.IsValidated = False
        Me.txt_MobileNo.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_MobileNo.Location = New System.Drawing.Point(75, 198)
        Me.txt_MobileNo.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_MobileNo.MandatoryField = False
        Me.txt_MobileNo.MaxLength = 50
        Me.txt_MobileNo.Name = "txt_MobileNo"
        Me.txt_MobileNo.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_NONE
        Me.txt_MobileNo.RegularExpression = Nothing
        Me.txt_MobileNo.RegularExpressionErrorMessage = Nothing
        Me.txt_MobileNo.ShowMessage = True
        Me.txt_MobileNo.Size = New System.Drawing.Size(174, 22)
        Me.txt_MobileNo.TabIndex = 9
        '
        'txt_PhoneNo
        '
        Me.txt_PhoneNo.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_PhoneNo.CustomInputTypeString = Nothing
        Me.txt_PhoneNo.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_PhoneNo.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_PhoneNo.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_PhoneNo.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_PHONENO
        Me.txt_PhoneNo.IsValidated = False
        Me.txt_PhoneNo.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_PhoneNo.Location = New System.Drawing.Point(75, 174)
        Me.txt_PhoneNo.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_PhoneNo.MandatoryField = False
        Me.txt_PhoneNo.MaxLength = 50
        Me.txt_PhoneNo.Name = "txt_PhoneNo"
        Me.txt_PhoneNo.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_NONE
        Me.txt_PhoneNo.RegularExpression = Nothing
        Me.txt_PhoneNo.RegularExpressionErrorMessage = Nothing
        Me.txt_PhoneNo.ShowMessage = True
        Me.txt_PhoneNo.Size = New System.Drawing.Size(174, 22)
        Me.txt_PhoneNo.TabIndex = 7
        '
        'LabelRemarks
        '
        Me.LabelRemarks.AutoSize = True
        Me.LabelRemarks.Location = New System.Drawing.Point(10, 225)
        Me.LabelRemarks.Name = "LabelRemarks"
        Me.LabelRemarks.Size = New System.Drawing.Size(52, 14)
        Me.LabelRemarks.TabIndex = 53
        Me.LabelRemarks.Text = "Remarks"
        '
        'txt_Remarks
        '
        Me.txt_Remarks.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_Remarks.CustomInputTypeString = Nothing
        Me.txt_Remarks.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Remarks.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Remarks.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Remarks.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_EMAIL
        Me.txt_Remarks.IsValidated = False
        Me.txt_Remarks.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Remarks.Location = New System.Drawing.Point(75, 222)
        Me.txt_Remarks.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Remarks.MandatoryField = False
        Me.txt_Remarks.MaxLength = 200
        Me.txt_Remarks.Name = "txt_Remarks"
        Me.txt_Remarks.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_NONE
        Me.txt_Remarks.RegularExpression = Nothing
        Me.txt_Remarks.RegularExpressionErrorMessage = Nothing
        Me.txt_Remarks.ShowMessage = True
        Me.txt_Remarks.Size = New System.Drawing.Size(417, 22)
        Me.txt_Remarks.TabIndex = 10
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(253, 152)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(50, 14)
        Me.Label35.TabIndex = 52
        Me.Label35.Text = "Pincode"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(11, 152)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(27, 14)
        Me.Label34.TabIndex = 51
        Me.Label34.Text = "City"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(253, 128)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(37, 14)
        Me.Label33.TabIndex = 50
        Me.Label33.Text = "State"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(10, 128)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(50, 14)
        Me.Label32.TabIndex = 49
        Me.Label32.Text = "Country"
        '
        'txt_Pincode
        '
        Me.txt_Pincode.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_Pincode.CustomInputTypeString = Nothing
        Me.txt_Pincode.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Pincode.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Pincode.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Pincode.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_EMAIL
        Me.txt_Pincode.IsValidated = False
        Me.txt_Pincode.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Pincode.Location = New System.Drawing.Point(309, 150)
        Me.txt_Pincode.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Pincode.MandatoryField = False
        Me.txt_Pincode.MaxLength = 10
        Me.txt_Pincode.Name = "txt_Pincode"
        Me.txt_Pincode.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_NONE
        Me.txt_Pincode.RegularExpression = Nothing
        Me.txt_Pincode.RegularExpressionErrorMessage = Nothing
        Me.txt_Pincode.ShowMessage = True
        Me.txt_Pincode.Size = New System.Drawing.Size(183, 22)
        Me.txt_Pincode.TabIndex = 6
        '
        'txt_Add2
        '
        Me.txt_Add2.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_Add2.CustomInputTypeString = Nothing
        Me.txt_Add2.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Add2.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Add2.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Add2.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_EMAIL
        Me.txt_Add2.IsValidated = False
        Me.txt_Add2.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Add2.Location = New System.Drawing.Point(75, 99)
        Me.txt_Add2.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Add2.MandatoryField = False
        Me.txt_Add2.MaxLength = 100
        Me.txt_Add2.Name = "txt_Add2"
        Me.txt_Add2.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_NONE
        Me.txt_Add2.RegularExpression = Nothing
        Me.txt_Add2.RegularExpressionErrorMessage = Nothing
        Me.txt_Add2.ShowMessage = True
        Me.txt_Add2.Size = New System.Drawing.Size(417, 22)
        Me.txt_Add2.TabIndex = 2
        '
        'txt_Add1
        '
        Me.txt_Add1.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_Add1.CustomInputTypeString = Nothing
        Me.txt_Add1.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Add1.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Add1.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Add1.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_EMAIL
        Me.txt_Add1.IsValidated = False
        Me.txt_Add1.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Add1.Location = New System.Drawing.Point(75, 74)
        Me.txt_Add1.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Add1.MandatoryField = False
        Me.txt_Add1.MaxLength = 100
        Me.txt_Add1.Name = "txt_Add1"
        Me.txt_Add1.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_NONE
        Me.txt_Add1.RegularExpression = Nothing
        Me.txt_Add1.RegularExpressionErrorMessage = Nothing
        Me.txt_Add1.ShowMessage = True
        Me.txt_Add1.Size = New System.Drawing.Size(417, 22)
        Me.txt_Add1.TabIndex = 1
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(10, 77)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(50, 14)
        Me.Label31.TabIndex = 48
        Me.Label31.Text = "Address"
        '
        'txt_Branch
        '
        Me.txt_Branch.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_Branch.CustomInputTypeString = Nothing
        Me.txt_Branch.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Branch.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Branch.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Branch.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_EMAIL
        Me.txt_Branch.IsValidated = False
        Me.txt_Branch.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Branch.Location = New System.Drawing.Point(75, 49)
        Me.txt_Branch.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Branch.MandatoryField = False
        Me.txt_Branch.MaxLength = 100
        Me.txt_Branch.Name = "txt_Branch"
        Me.txt_Branch.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_NONE
        Me.txt_Branch.RegularExpression = Nothing
        Me.txt_Branch.RegularExpressionErrorMessage = Nothing
        Me.txt_Branch.ShowMessage = True
        Me.txt_Branch.Size = New System.Drawing.Size(417, 22)
        Me.txt_Branch.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 52)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Name"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(308, 57)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(106, 14)
        Me.Label5.TabIndex = 55
        Me.Label5.Text = "Padding Character"
        '
        'txt_padChar
        '
        Me.txt_padChar.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_padChar.CustomInputTypeString = Nothing
        Me.txt_padChar.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_padChar.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_padChar.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_padChar.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_EMAIL
        Me.txt_padChar.IsValidated = False
        Me.txt_padChar.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_padChar.Location = New System.Drawing.Point(415, 55)
        Me.txt_padChar.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_padChar.MandatoryField = False
        Me.txt_padChar.MaxLength = 1
        Me.txt_padChar.Name = "txt_padChar"
        Me.txt_padChar.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_NONE
        Me.txt_padChar.RegularExpression = Nothing
        Me.txt_padChar.RegularExpressionErrorMessage = Nothing
        Me.txt_padChar.ShowMessage = True
        Me.txt_padChar.Size = New System.Drawing.Size(30, 22)
        Me.txt_padChar.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(135, 57)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 14)
        Me.Label2.TabIndex = 52
        Me.Label2.Text = "Numeric Width"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(70, 120)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(97, 14)
        Me.Label3.TabIndex = 51
        Me.Label3.Text = "Starting Number"
        Me.Label3.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(308, 29)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 14)
        Me.Label4.TabIndex = 50
        Me.Label4.Text = "Suffix Text"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(135, 31)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(67, 14)
        Me.Label6.TabIndex = 49
        Me.Label6.Text = "Prefix Text"
        '
        'txt_NumericWidth
        '
        Me.txt_NumericWidth.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_NumericWidth.CustomInputTypeString = Nothing
        Me.txt_NumericWidth.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_NumericWidth.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_NumericWidth.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_NumericWidth.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_WHOLENUMBER
        Me.txt_NumericWidth.IsValidated = False
        Me.txt_NumericWidth.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_NumericWidth.Location = New System.Drawing.Point(227, 54)
        Me.txt_NumericWidth.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_NumericWidth.MandatoryField = False
        Me.txt_NumericWidth.MaxLength = 1
        Me.txt_NumericWidth.Name = "txt_NumericWidth"
        Me.txt_NumericWidth.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_NONE
        Me.txt_NumericWidth.RegularExpression = Nothing
        Me.txt_NumericWidth.RegularExpressionErrorMessage = Nothing
        Me.txt_NumericWidth.ShowMessage = True
        Me.txt_NumericWidth.Size = New System.Drawing.Size(30, 22)
        Me.txt_NumericWidth.TabIndex = 4
        '
        'txt_StartingNo
        '
        Me.txt_StartingNo.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_StartingNo.CustomInputTypeString = Nothing
        Me.txt_StartingNo.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_StartingNo.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_StartingNo.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_StartingNo.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_WHOLENUMBER
        Me.txt_StartingNo.IsValidated = False
        Me.txt_StartingNo.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_StartingNo.Location = New System.Drawing.Point(164, 117)
        Me.txt_StartingNo.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_StartingNo.MandatoryField = False
        Me.txt_StartingNo.MaxLength = 5
        Me.txt_StartingNo.Name = "txt_StartingNo"
        Me.txt_StartingNo.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_NONE
        Me.txt_StartingNo.RegularExpression = Nothing
        Me.txt_StartingNo.RegularExpressionErrorMessage = Nothing
        Me.txt_StartingNo.ShowMessage = True
        Me.txt_StartingNo.Size = New System.Drawing.Size(12, 22)
        Me.txt_StartingNo.TabIndex = 3
        Me.txt_StartingNo.Visible = False
        '
        'txt_Prefix
        '
        Me.txt_Prefix.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_Prefix.CustomInputTypeString = Nothing
        Me.txt_Prefix.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Prefix.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Prefix.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Prefix.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_EMAIL
        Me.txt_Prefix.IsValidated = False
        Me.txt_Prefix.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Prefix.Location = New System.Drawing.Point(227, 29)
        Me.txt_Prefix.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Prefix.MandatoryField = False
        Me.txt_Prefix.MaxLength = 10
        Me.txt_Prefix.Name = "txt_Prefix"
        Me.txt_Prefix.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_NONE
        Me.txt_Prefix.RegularExpression = Nothing
        Me.txt_Prefix.RegularExpressionErrorMessage = Nothing
        Me.txt_Prefix.ShowMessage = True
        Me.txt_Prefix.Size = New System.Drawing.Size(73, 22)
        Me.txt_Prefix.TabIndex = 1
        '
        'txt_Suffix
        '
        Me.txt_Suffix.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_Suffix.CustomInputTypeString = Nothing
        Me.txt_Suffix.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Suffix.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Suffix.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Suffix.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_EMAIL
        Me.txt_Suffix.IsValidated = False
        Me.txt_Suffix.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Suffix.Location = New System.Drawing.Point(415, 28)
        Me.txt_Suffix.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Suffix.MandatoryField = False
        Me.txt_Suffix.MaxLength = 10
        Me.txt_Suffix.Name = "txt_Suffix"
        Me.txt_Suffix.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_NONE
        Me.txt_Suffix.RegularExpression = Nothing
        Me.txt_Suffix.RegularExpressionErrorMessage = Nothing
        Me.txt_Suffix.ShowMessage = True
        Me.txt_Suffix.Size = New System.Drawing.Size(69, 22)
        Me.txt_Suffix.TabIndex = 2
        '
        'ep
        '
        Me.ep.ContainerControl = Me
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Red
        Me.Label11.Location = New System.Drawing.Point(59, 54)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(15, 14)
        Me.Label11.TabIndex = 88
        Me.Label11.Text = "*"
        '
        'grp_EmpCode
        '
        Me.grp_EmpCode.Controls.Add(Me.chk_AutoEmpCode)
        Me.grp_EmpCode.Controls.Add(Me.Label6)
        Me.grp_EmpCode.Controls.Add(Me.Label4)
        Me.grp_EmpCode.Controls.Add(Me.Label3)
        Me.grp_EmpCode.Controls.Add(Me.Label5)
        Me.grp_EmpCode.Controls.Add(Me.txt_NumericWidth)
        Me.grp_EmpCode.Controls.Add(Me.txt_Suffix)
        Me.grp_EmpCode.Controls.Add(Me.Label2)
        Me.grp_EmpCode.Controls.Add(Me.txt_padChar)
        Me.grp_EmpCode.Controls.Add(Me.txt_StartingNo)
        Me.grp_EmpCode.Controls.Add(Me.txt_Prefix)
        Me.grp_EmpCode.Location = New System.Drawing.Point(2, 255)
        Me.grp_EmpCode.Name = "grp_EmpCode"
        Me.grp_EmpCode.Size = New System.Drawing.Size(490, 28)
        Me.grp_EmpCode.TabIndex = 90
        Me.grp_EmpCode.TabStop = False
        Me.grp_EmpCode.Text = "Automatic Employee Code Generation Required "
        '
        'chk_AutoEmpCode
        '
        Me.chk_AutoEmpCode.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_AutoEmpCode.BackColor = System.Drawing.Color.Yellow
        Me.chk_AutoEmpCode.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_AutoEmpCode.FlatAppearance.BorderSize = 0
        Me.chk_AutoEmpCode.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Highlight
        Me.chk_AutoEmpCode.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.chk_AutoEmpCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chk_AutoEmpCode.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_AutoEmpCode.ForeColor = System.Drawing.Color.Black
        Me.chk_AutoEmpCode.Location = New System.Drawing.Point(272, 1)
        Me.chk_AutoEmpCode.Name = "chk_AutoEmpCode"
        Me.chk_AutoEmpCode.Size = New System.Drawing.Size(27, 23)
        Me.chk_AutoEmpCode.TabIndex = 89
        Me.chk_AutoEmpCode.Text = "+"
        Me.chk_AutoEmpCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chk_AutoEmpCode.UseVisualStyleBackColor = False
        '
        'frm_BranchMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(496, 290)
        Me.Controls.Add(Me.grp_EmpCode)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txt_Remarks)
        Me.Controls.Add(Me.LabelRemarks)
        Me.Controls.Add(Me.txt_MobileNo)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txt_email)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.ddl_City)
        Me.Controls.Add(Me.ddl_State)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txt_PhoneNo)
        Me.Controls.Add(Me.pnl_Header)
        Me.Controls.Add(Me.ddl_Country)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txt_Branch)
        Me.Controls.Add(Me.txt_Pincode)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.txt_Add1)
        Me.Controls.Add(Me.txt_Add2)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Label33)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_BranchMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Branch/Location"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_EmpCode.ResumeLayout(False)
        Me.grp_EmpCode.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents txt_Branch As CustomTextBox.CustomTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txt_Pincode As CustomTextBox.CustomTextBox
    Friend WithEvents txt_Add2 As CustomTextBox.CustomTextBox
    Friend WithEvents txt_Add1 As CustomTextBox.CustomTextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt_NumericWidth As CustomTextBox.CustomTextBox
    Friend WithEvents txt_StartingNo As CustomTextBox.CustomTextBox
    Friend WithEvents txt_Suffix As CustomTextBox.CustomTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txt_Prefix As CustomTextBox.CustomTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txt_padChar As CustomTextBox.CustomTextBox
    Friend WithEvents LabelRemarks As System.Windows.Forms.Label
    Friend WithEvents txt_Remarks As CustomTextBox.CustomTextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txt_email As CustomTextBox.CustomTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txt_MobileNo As CustomTextBox.CustomTextBox
    Friend WithEvents txt_PhoneNo As CustomTextBox.CustomTextBox
    Friend WithEvents ep As System.Windows.Forms.ErrorProvider
    Friend WithEvents ddl_Country As CustomComboBox
    Friend WithEvents ddl_State As CustomComboBox
    Friend WithEvents ddl_City As CustomComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents chk_AutoEmpCode As System.Windows.Forms.CheckBox
    Friend WithEvents grp_EmpCode As System.Windows.Forms.GroupBox
End Class
