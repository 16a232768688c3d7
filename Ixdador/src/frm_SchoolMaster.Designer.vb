<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_SchoolMaster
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_SchoolMaster))
        Me.pnl_Header = New System.Windows.Forms.Panel
        Me.btn_Exit = New System.Windows.Forms.Button
        Me.btn_Save = New System.Windows.Forms.Button
        Me.lbl_Header = New System.Windows.Forms.Label
        Me.txt_code = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_SchoolCode = New System.Windows.Forms.Label
        Me.txt_name = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_SchoolName = New System.Windows.Forms.Label
        Me.txt_address1 = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_Address = New System.Windows.Forms.Label
        Me.txt_address2 = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_PhoneNo = New System.Windows.Forms.Label
        Me.txt_PhoneNo = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_Website = New System.Windows.Forms.Label
        Me.txt_website = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_Afilt_Code = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_PrincipleName = New System.Windows.Forms.Label
        Me.lbl_AfltCode = New System.Windows.Forms.Label
        Me.lbl_Country = New System.Windows.Forms.Label
        Me.lbl_State = New System.Windows.Forms.Label
        Me.lbl_City = New System.Windows.Forms.Label
        Me.ddl_Country = New CustomComboBox
        Me.ddl_State = New CustomComboBox
        Me.ddl_City = New CustomComboBox
        Me.lbl_Pincode = New System.Windows.Forms.Label
        Me.txt_Pincode = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_Principle = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_Board_University = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_BoardUniversity = New System.Windows.Forms.Label
        Me.lbl_AfltValidity = New System.Windows.Forms.Label
        Me.lbl_Category = New System.Windows.Forms.Label
        Me.lbl_Certificate = New System.Windows.Forms.Label
        Me.lbl_EstbYear = New System.Windows.Forms.Label
        Me.txt_Certificate = New CustomTextBox.CustomTextBox(Me.components)
        Me.dtp_EstbYear = New System.Windows.Forms.DateTimePicker
        Me.LinkLbl_Logo = New System.Windows.Forms.LinkLabel
        Me.pic_SchoolLogo = New System.Windows.Forms.PictureBox
        Me.ddl_category = New CustomComboBox
        Me.btn_Clear = New System.Windows.Forms.Button
        Me.txt_email = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_Email = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.dtp_Afl_Date = New System.Windows.Forms.DateTimePicker
        Me.Label21 = New System.Windows.Forms.Label
        Me.pnl_Header.SuspendLayout()
        CType(Me.pic_SchoolLogo, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.pnl_Header.Size = New System.Drawing.Size(758, 34)
        Me.pnl_Header.TabIndex = 59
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
        Me.btn_Exit.Image = CType(resources.GetObject("btn_Exit.Image"), System.Drawing.Image)
        Me.btn_Exit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Exit.Location = New System.Drawing.Point(675, 1)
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
        Me.btn_Save.Image = CType(resources.GetObject("btn_Save.Image"), System.Drawing.Image)
        Me.btn_Save.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Save.Location = New System.Drawing.Point(594, 1)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(80, 30)
        Me.btn_Save.TabIndex = 0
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
        Me.lbl_Header.Size = New System.Drawing.Size(107, 19)
        Me.lbl_Header.TabIndex = 52
        Me.lbl_Header.Text = "School Master"
        '
        'txt_code
        '
        Me.txt_code.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_code.CustomInputTypeString = Nothing
        Me.txt_code.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_code.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_code.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_code.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_FREEASCII
        Me.txt_code.IsValidated = False
        Me.txt_code.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_code.Location = New System.Drawing.Point(116, 52)
        Me.txt_code.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_code.MandatoryField = False
        Me.txt_code.MaxLength = 15
        Me.txt_code.Name = "txt_code"
        Me.txt_code.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_0
        Me.txt_code.RegularExpression = Nothing
        Me.txt_code.RegularExpressionErrorMessage = Nothing
        Me.txt_code.ShowMessage = True
        Me.txt_code.Size = New System.Drawing.Size(135, 22)
        Me.txt_code.TabIndex = 0
        '
        'lbl_SchoolCode
        '
        Me.lbl_SchoolCode.AutoSize = True
        Me.lbl_SchoolCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_SchoolCode.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SchoolCode.Location = New System.Drawing.Point(15, 54)
        Me.lbl_SchoolCode.Name = "lbl_SchoolCode"
        Me.lbl_SchoolCode.Size = New System.Drawing.Size(75, 14)
        Me.lbl_SchoolCode.TabIndex = 13
        Me.lbl_SchoolCode.Text = "School Code"
        '
        'txt_name
        '
        Me.txt_name.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_name.CustomInputTypeString = Nothing
        Me.txt_name.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_name.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_name.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_name.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_FREEASCII
        Me.txt_name.IsValidated = False
        Me.txt_name.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_name.Location = New System.Drawing.Point(116, 79)
        Me.txt_name.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_name.MandatoryField = False
        Me.txt_name.MaxLength = 100
        Me.txt_name.Name = "txt_name"
        Me.txt_name.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_0
        Me.txt_name.RegularExpression = Nothing
        Me.txt_name.RegularExpressionErrorMessage = Nothing
        Me.txt_name.ShowMessage = True
        Me.txt_name.Size = New System.Drawing.Size(504, 22)
        Me.txt_name.TabIndex = 1
        '
        'lbl_SchoolName
        '
        Me.lbl_SchoolName.AutoSize = True
        Me.lbl_SchoolName.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_SchoolName.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SchoolName.Location = New System.Drawing.Point(15, 82)
        Me.lbl_SchoolName.Name = "lbl_SchoolName"
        Me.lbl_SchoolName.Size = New System.Drawing.Size(89, 14)
        Me.lbl_SchoolName.TabIndex = 15
        Me.lbl_SchoolName.Text = "Institute Name"
        '
        'txt_address1
        '
        Me.txt_address1.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_address1.CustomInputTypeString = Nothing
        Me.txt_address1.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_address1.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_address1.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_address1.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_FREEASCII
        Me.txt_address1.IsValidated = False
        Me.txt_address1.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_address1.Location = New System.Drawing.Point(116, 105)
        Me.txt_address1.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_address1.MandatoryField = False
        Me.txt_address1.MaxLength = 100
        Me.txt_address1.Name = "txt_address1"
        Me.txt_address1.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_0
        Me.txt_address1.RegularExpression = Nothing
        Me.txt_address1.RegularExpressionErrorMessage = Nothing
        Me.txt_address1.ShowMessage = True
        Me.txt_address1.Size = New System.Drawing.Size(504, 22)
        Me.txt_address1.TabIndex = 2
        '
        'lbl_Address
        '
        Me.lbl_Address.AutoSize = True
        Me.lbl_Address.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_Address.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Address.Location = New System.Drawing.Point(15, 106)
        Me.lbl_Address.Name = "lbl_Address"
        Me.lbl_Address.Size = New System.Drawing.Size(50, 14)
        Me.lbl_Address.TabIndex = 17
        Me.lbl_Address.Text = "Address"
        '
        'txt_address2
        '
        Me.txt_address2.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_address2.CustomInputTypeString = Nothing
        Me.txt_address2.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_address2.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_address2.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_address2.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_FREEASCII
        Me.txt_address2.IsValidated = False
        Me.txt_address2.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_address2.Location = New System.Drawing.Point(116, 132)
        Me.txt_address2.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_address2.MandatoryField = False
        Me.txt_address2.MaxLength = 100
        Me.txt_address2.Name = "txt_address2"
        Me.txt_address2.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_0
        Me.txt_address2.RegularExpression = Nothing
        Me.txt_address2.RegularExpressionErrorMessage = Nothing
        Me.txt_address2.ShowMessage = True
        Me.txt_address2.Size = New System.Drawing.Size(504, 22)
        Me.txt_address2.TabIndex = 3
        '
        'lbl_PhoneNo
        '
        Me.lbl_PhoneNo.AutoSize = True
        Me.lbl_PhoneNo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_PhoneNo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PhoneNo.Location = New System.Drawing.Point(15, 165)
        Me.lbl_PhoneNo.Name = "lbl_PhoneNo"
        Me.lbl_PhoneNo.Size = New System.Drawing.Size(65, 14)
        Me.lbl_PhoneNo.TabIndex = 19
        Me.lbl_PhoneNo.Text = "Phone No."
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
        Me.txt_PhoneNo.Location = New System.Drawing.Point(116, 161)
        Me.txt_PhoneNo.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_PhoneNo.MandatoryField = False
        Me.txt_PhoneNo.MaxLength = 12
        Me.txt_PhoneNo.Name = "txt_PhoneNo"
        Me.txt_PhoneNo.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_0
        Me.txt_PhoneNo.RegularExpression = Nothing
        Me.txt_PhoneNo.RegularExpressionErrorMessage = Nothing
        Me.txt_PhoneNo.ShowMessage = True
        Me.txt_PhoneNo.Size = New System.Drawing.Size(269, 22)
        Me.txt_PhoneNo.TabIndex = 4
        '
        'lbl_Website
        '
        Me.lbl_Website.AutoSize = True
        Me.lbl_Website.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_Website.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Website.Location = New System.Drawing.Point(409, 168)
        Me.lbl_Website.Name = "lbl_Website"
        Me.lbl_Website.Size = New System.Drawing.Size(52, 14)
        Me.lbl_Website.TabIndex = 21
        Me.lbl_Website.Text = "Website"
        '
        'txt_website
        '
        Me.txt_website.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_website.CustomInputTypeString = Nothing
        Me.txt_website.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_website.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_website.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_website.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_FREEASCII
        Me.txt_website.IsValidated = False
        Me.txt_website.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_website.Location = New System.Drawing.Point(498, 163)
        Me.txt_website.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_website.MandatoryField = False
        Me.txt_website.MaxLength = 20
        Me.txt_website.Name = "txt_website"
        Me.txt_website.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_0
        Me.txt_website.RegularExpression = Nothing
        Me.txt_website.RegularExpressionErrorMessage = Nothing
        Me.txt_website.ShowMessage = True
        Me.txt_website.Size = New System.Drawing.Size(243, 22)
        Me.txt_website.TabIndex = 5
        '
        'txt_Afilt_Code
        '
        Me.txt_Afilt_Code.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_Afilt_Code.CustomInputTypeString = Nothing
        Me.txt_Afilt_Code.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Afilt_Code.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Afilt_Code.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Afilt_Code.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_FREEASCII
        Me.txt_Afilt_Code.IsValidated = False
        Me.txt_Afilt_Code.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Afilt_Code.Location = New System.Drawing.Point(498, 275)
        Me.txt_Afilt_Code.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Afilt_Code.MandatoryField = False
        Me.txt_Afilt_Code.MaxLength = 20
        Me.txt_Afilt_Code.Name = "txt_Afilt_Code"
        Me.txt_Afilt_Code.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_0
        Me.txt_Afilt_Code.RegularExpression = Nothing
        Me.txt_Afilt_Code.RegularExpressionErrorMessage = Nothing
        Me.txt_Afilt_Code.ShowMessage = True
        Me.txt_Afilt_Code.Size = New System.Drawing.Size(243, 22)
        Me.txt_Afilt_Code.TabIndex = 13
        '
        'lbl_PrincipleName
        '
        Me.lbl_PrincipleName.AutoSize = True
        Me.lbl_PrincipleName.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_PrincipleName.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PrincipleName.Location = New System.Drawing.Point(408, 251)
        Me.lbl_PrincipleName.Name = "lbl_PrincipleName"
        Me.lbl_PrincipleName.Size = New System.Drawing.Size(86, 14)
        Me.lbl_PrincipleName.TabIndex = 25
        Me.lbl_PrincipleName.Text = "Principle Name"
        '
        'lbl_AfltCode
        '
        Me.lbl_AfltCode.AutoSize = True
        Me.lbl_AfltCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_AfltCode.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_AfltCode.Location = New System.Drawing.Point(409, 280)
        Me.lbl_AfltCode.Name = "lbl_AfltCode"
        Me.lbl_AfltCode.Size = New System.Drawing.Size(62, 14)
        Me.lbl_AfltCode.TabIndex = 26
        Me.lbl_AfltCode.Text = "Aflt. Code"
        '
        'lbl_Country
        '
        Me.lbl_Country.AutoSize = True
        Me.lbl_Country.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_Country.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Country.Location = New System.Drawing.Point(409, 197)
        Me.lbl_Country.Name = "lbl_Country"
        Me.lbl_Country.Size = New System.Drawing.Size(50, 14)
        Me.lbl_Country.TabIndex = 27
        Me.lbl_Country.Text = "Country"
        '
        'lbl_State
        '
        Me.lbl_State.AutoSize = True
        Me.lbl_State.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_State.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_State.Location = New System.Drawing.Point(15, 219)
        Me.lbl_State.Name = "lbl_State"
        Me.lbl_State.Size = New System.Drawing.Size(37, 14)
        Me.lbl_State.TabIndex = 28
        Me.lbl_State.Text = "State"
        '
        'lbl_City
        '
        Me.lbl_City.AutoSize = True
        Me.lbl_City.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_City.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_City.Location = New System.Drawing.Point(409, 225)
        Me.lbl_City.Name = "lbl_City"
        Me.lbl_City.Size = New System.Drawing.Size(27, 14)
        Me.lbl_City.TabIndex = 29
        Me.lbl_City.Text = "City"
        '
        'ddl_Country
        '
        Me.ddl_Country.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Country.ArrowColor = System.Drawing.Color.Black
        Me.ddl_Country.BindedControl = CType(resources.GetObject("ddl_Country.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_Country.BorderStyle = CustomComboBox.TipiBordi.Dotted
        Me.ddl_Country.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Country.ColumnNum = 1
        Me.ddl_Country.ColumnWidth = "121"
        Me.ddl_Country.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Country.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Country.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.ddl_Country.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ddl_Country.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.ddl_Country.DisplayMember = "Text"
        Me.ddl_Country.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Country.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Country.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Country.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Country.DropDownStyle = CustomComboBox.CustomDropDownStyle.Standard
        Me.ddl_Country.DropDownWidth = 141
        Me.ddl_Country.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Country.GridLineHorizontal = False
        Me.ddl_Country.GridLineVertical = False
        Me.ddl_Country.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Country.HighlightBorderOnMouseEvents = False
        Me.ddl_Country.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_Country.Location = New System.Drawing.Point(498, 191)
        Me.ddl_Country.ManagingFastMouseMoving = True
        Me.ddl_Country.ManagingFastMouseMovingInterval = 30
        Me.ddl_Country.Name = "ddl_Country"
        Me.ddl_Country.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Country.SelectedItem = Nothing
        Me.ddl_Country.SelectedValue = Nothing
        Me.ddl_Country.Size = New System.Drawing.Size(243, 23)
        Me.ddl_Country.TabIndex = 7
        Me.ddl_Country.Text = "Select"
        '
        'ddl_State
        '
        Me.ddl_State.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_State.ArrowColor = System.Drawing.Color.Black
        Me.ddl_State.BindedControl = CType(resources.GetObject("ddl_State.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_State.BorderStyle = CustomComboBox.TipiBordi.Dotted
        Me.ddl_State.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_State.ColumnNum = 1
        Me.ddl_State.ColumnWidth = "121"
        Me.ddl_State.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_State.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_State.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.ddl_State.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ddl_State.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.ddl_State.DisplayMember = "Text"
        Me.ddl_State.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_State.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_State.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_State.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_State.DropDownStyle = CustomComboBox.CustomDropDownStyle.Standard
        Me.ddl_State.DropDownWidth = 141
        Me.ddl_State.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_State.GridLineHorizontal = False
        Me.ddl_State.GridLineVertical = False
        Me.ddl_State.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_State.HighlightBorderOnMouseEvents = True
        Me.ddl_State.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_State.Location = New System.Drawing.Point(116, 216)
        Me.ddl_State.ManagingFastMouseMoving = True
        Me.ddl_State.ManagingFastMouseMovingInterval = 30
        Me.ddl_State.Name = "ddl_State"
        Me.ddl_State.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_State.SelectedItem = Nothing
        Me.ddl_State.SelectedValue = Nothing
        Me.ddl_State.Size = New System.Drawing.Size(269, 23)
        Me.ddl_State.TabIndex = 8
        Me.ddl_State.Text = "Select"
        '
        'ddl_City
        '
        Me.ddl_City.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_City.ArrowColor = System.Drawing.Color.Black
        Me.ddl_City.BindedControl = CType(resources.GetObject("ddl_City.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_City.BorderStyle = CustomComboBox.TipiBordi.Dotted
        Me.ddl_City.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_City.ColumnNum = 1
        Me.ddl_City.ColumnWidth = "121"
        Me.ddl_City.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_City.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_City.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.ddl_City.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ddl_City.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.ddl_City.DisplayMember = "Text"
        Me.ddl_City.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_City.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_City.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_City.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_City.DropDownStyle = CustomComboBox.CustomDropDownStyle.Standard
        Me.ddl_City.DropDownWidth = 141
        Me.ddl_City.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_City.GridLineHorizontal = False
        Me.ddl_City.GridLineVertical = False
        Me.ddl_City.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_City.HighlightBorderOnMouseEvents = True
        Me.ddl_City.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_City.Location = New System.Drawing.Point(498, 220)
        Me.ddl_City.ManagingFastMouseMoving = True
        Me.ddl_City.ManagingFastMouseMovingInterval = 30
        Me.ddl_City.Name = "ddl_City"
        Me.ddl_City.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_City.SelectedItem = Nothing
        Me.ddl_City.SelectedValue = Nothing
        Me.ddl_City.Size = New System.Drawing.Size(243, 23)
        Me.ddl_City.TabIndex = 9
        Me.ddl_City.Text = "Select"
        '
        'lbl_Pincode
        '
        Me.lbl_Pincode.AutoSize = True
        Me.lbl_Pincode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_Pincode.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Pincode.Location = New System.Drawing.Point(15, 248)
        Me.lbl_Pincode.Name = "lbl_Pincode"
        Me.lbl_Pincode.Size = New System.Drawing.Size(50, 14)
        Me.lbl_Pincode.TabIndex = 33
        Me.lbl_Pincode.Text = "Pincode"
        '
        'txt_Pincode
        '
        Me.txt_Pincode.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_Pincode.CustomInputTypeString = Nothing
        Me.txt_Pincode.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Pincode.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Pincode.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Pincode.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_NUMERIC
        Me.txt_Pincode.IsValidated = False
        Me.txt_Pincode.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Pincode.Location = New System.Drawing.Point(116, 245)
        Me.txt_Pincode.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Pincode.MandatoryField = False
        Me.txt_Pincode.MaxLength = 8
        Me.txt_Pincode.Name = "txt_Pincode"
        Me.txt_Pincode.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_0
        Me.txt_Pincode.RegularExpression = Nothing
        Me.txt_Pincode.RegularExpressionErrorMessage = Nothing
        Me.txt_Pincode.ShowMessage = True
        Me.txt_Pincode.Size = New System.Drawing.Size(269, 22)
        Me.txt_Pincode.TabIndex = 10
        '
        'txt_Principle
        '
        Me.txt_Principle.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_Principle.CustomInputTypeString = Nothing
        Me.txt_Principle.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Principle.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Principle.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Principle.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_FREEASCII
        Me.txt_Principle.IsValidated = False
        Me.txt_Principle.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Principle.Location = New System.Drawing.Point(498, 248)
        Me.txt_Principle.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Principle.MandatoryField = False
        Me.txt_Principle.MaxLength = 50
        Me.txt_Principle.Name = "txt_Principle"
        Me.txt_Principle.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_0
        Me.txt_Principle.RegularExpression = Nothing
        Me.txt_Principle.RegularExpressionErrorMessage = Nothing
        Me.txt_Principle.ShowMessage = True
        Me.txt_Principle.Size = New System.Drawing.Size(243, 22)
        Me.txt_Principle.TabIndex = 11
        '
        'txt_Board_University
        '
        Me.txt_Board_University.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_Board_University.CustomInputTypeString = Nothing
        Me.txt_Board_University.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Board_University.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Board_University.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Board_University.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_FREEASCII
        Me.txt_Board_University.IsValidated = False
        Me.txt_Board_University.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Board_University.Location = New System.Drawing.Point(116, 273)
        Me.txt_Board_University.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Board_University.MandatoryField = False
        Me.txt_Board_University.MaxLength = 50
        Me.txt_Board_University.Name = "txt_Board_University"
        Me.txt_Board_University.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_0
        Me.txt_Board_University.RegularExpression = Nothing
        Me.txt_Board_University.RegularExpressionErrorMessage = Nothing
        Me.txt_Board_University.ShowMessage = True
        Me.txt_Board_University.Size = New System.Drawing.Size(269, 22)
        Me.txt_Board_University.TabIndex = 12
        '
        'lbl_BoardUniversity
        '
        Me.lbl_BoardUniversity.AutoSize = True
        Me.lbl_BoardUniversity.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_BoardUniversity.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_BoardUniversity.Location = New System.Drawing.Point(15, 278)
        Me.lbl_BoardUniversity.Name = "lbl_BoardUniversity"
        Me.lbl_BoardUniversity.Size = New System.Drawing.Size(99, 14)
        Me.lbl_BoardUniversity.TabIndex = 37
        Me.lbl_BoardUniversity.Text = "Board/University "
        '
        'lbl_AfltValidity
        '
        Me.lbl_AfltValidity.AutoSize = True
        Me.lbl_AfltValidity.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_AfltValidity.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_AfltValidity.Location = New System.Drawing.Point(15, 305)
        Me.lbl_AfltValidity.Name = "lbl_AfltValidity"
        Me.lbl_AfltValidity.Size = New System.Drawing.Size(72, 14)
        Me.lbl_AfltValidity.TabIndex = 38
        Me.lbl_AfltValidity.Text = "Aflt. Validity"
        '
        'lbl_Category
        '
        Me.lbl_Category.AutoSize = True
        Me.lbl_Category.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_Category.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Category.Location = New System.Drawing.Point(409, 307)
        Me.lbl_Category.Name = "lbl_Category"
        Me.lbl_Category.Size = New System.Drawing.Size(56, 14)
        Me.lbl_Category.TabIndex = 39
        Me.lbl_Category.Text = "Category"
        '
        'lbl_Certificate
        '
        Me.lbl_Certificate.AutoSize = True
        Me.lbl_Certificate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_Certificate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Certificate.Location = New System.Drawing.Point(15, 331)
        Me.lbl_Certificate.Name = "lbl_Certificate"
        Me.lbl_Certificate.Size = New System.Drawing.Size(95, 14)
        Me.lbl_Certificate.TabIndex = 40
        Me.lbl_Certificate.Text = "Certificate Tittle"
        '
        'lbl_EstbYear
        '
        Me.lbl_EstbYear.AutoSize = True
        Me.lbl_EstbYear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_EstbYear.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_EstbYear.Location = New System.Drawing.Point(409, 335)
        Me.lbl_EstbYear.Name = "lbl_EstbYear"
        Me.lbl_EstbYear.Size = New System.Drawing.Size(60, 14)
        Me.lbl_EstbYear.TabIndex = 41
        Me.lbl_EstbYear.Text = "Estb.Year"
        '
        'txt_Certificate
        '
        Me.txt_Certificate.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_Certificate.CustomInputTypeString = Nothing
        Me.txt_Certificate.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Certificate.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Certificate.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Certificate.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_FREEASCII
        Me.txt_Certificate.IsValidated = False
        Me.txt_Certificate.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Certificate.Location = New System.Drawing.Point(116, 329)
        Me.txt_Certificate.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Certificate.MandatoryField = False
        Me.txt_Certificate.MaxLength = 20
        Me.txt_Certificate.Name = "txt_Certificate"
        Me.txt_Certificate.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_0
        Me.txt_Certificate.RegularExpression = Nothing
        Me.txt_Certificate.RegularExpressionErrorMessage = Nothing
        Me.txt_Certificate.ShowMessage = True
        Me.txt_Certificate.Size = New System.Drawing.Size(269, 22)
        Me.txt_Certificate.TabIndex = 16
        '
        'dtp_EstbYear
        '
        Me.dtp_EstbYear.CustomFormat = "yyyy"
        Me.dtp_EstbYear.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtp_EstbYear.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_EstbYear.Location = New System.Drawing.Point(501, 333)
        Me.dtp_EstbYear.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_EstbYear.Name = "dtp_EstbYear"
        Me.dtp_EstbYear.Size = New System.Drawing.Size(92, 22)
        Me.dtp_EstbYear.TabIndex = 17
        Me.dtp_EstbYear.Value = New Date(2017, 3, 27, 0, 0, 0, 0)
        '
        'LinkLbl_Logo
        '
        Me.LinkLbl_Logo.AutoSize = True
        Me.LinkLbl_Logo.Location = New System.Drawing.Point(637, 141)
        Me.LinkLbl_Logo.Name = "LinkLbl_Logo"
        Me.LinkLbl_Logo.Size = New System.Drawing.Size(79, 14)
        Me.LinkLbl_Logo.TabIndex = 17
        Me.LinkLbl_Logo.TabStop = True
        Me.LinkLbl_Logo.Text = "&Change Logo"
        '
        'pic_SchoolLogo
        '
        Me.pic_SchoolLogo.BackColor = System.Drawing.Color.White
        Me.pic_SchoolLogo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic_SchoolLogo.Location = New System.Drawing.Point(637, 40)
        Me.pic_SchoolLogo.Name = "pic_SchoolLogo"
        Me.pic_SchoolLogo.Size = New System.Drawing.Size(100, 100)
        Me.pic_SchoolLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_SchoolLogo.TabIndex = 93
        Me.pic_SchoolLogo.TabStop = False
        '
        'ddl_category
        '
        Me.ddl_category.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_category.ArrowColor = System.Drawing.Color.Black
        Me.ddl_category.BindedControl = CType(resources.GetObject("ddl_category.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_category.BorderStyle = CustomComboBox.TipiBordi.Dotted
        Me.ddl_category.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_category.ColumnNum = 1
        Me.ddl_category.ColumnWidth = "121"
        Me.ddl_category.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_category.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_category.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.ddl_category.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ddl_category.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.ddl_category.DisplayMember = "Text"
        Me.ddl_category.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_category.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_category.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_category.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_category.DropDownStyle = CustomComboBox.CustomDropDownStyle.Standard
        Me.ddl_category.DropDownWidth = 141
        Me.ddl_category.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_category.GridLineHorizontal = False
        Me.ddl_category.GridLineVertical = False
        Me.ddl_category.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_category.HighlightBorderOnMouseEvents = True
        Me.ddl_category.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_category.Location = New System.Drawing.Point(499, 304)
        Me.ddl_category.ManagingFastMouseMoving = True
        Me.ddl_category.ManagingFastMouseMovingInterval = 30
        Me.ddl_category.Name = "ddl_category"
        Me.ddl_category.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_category.SelectedItem = Nothing
        Me.ddl_category.SelectedValue = Nothing
        Me.ddl_category.Size = New System.Drawing.Size(243, 23)
        Me.ddl_category.TabIndex = 15
        '
        'btn_Clear
        '
        Me.btn_Clear.BackColor = System.Drawing.Color.Transparent
        Me.btn_Clear.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_Clear.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Clear.ForeColor = System.Drawing.Color.White
        Me.btn_Clear.Image = My.Resources.Resources.cross_script
        Me.btn_Clear.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Clear.Location = New System.Drawing.Point(714, 141)
        Me.btn_Clear.Name = "btn_Clear"
        Me.btn_Clear.Size = New System.Drawing.Size(23, 17)
        Me.btn_Clear.TabIndex = 96
        Me.btn_Clear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Clear.UseVisualStyleBackColor = False
        '
        'txt_email
        '
        Me.txt_email.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_email.CustomInputTypeString = Nothing
        Me.txt_email.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_email.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_email.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_email.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_FREEASCII
        Me.txt_email.IsValidated = False
        Me.txt_email.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_email.Location = New System.Drawing.Point(116, 188)
        Me.txt_email.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_email.MandatoryField = False
        Me.txt_email.MaxLength = 50
        Me.txt_email.Name = "txt_email"
        Me.txt_email.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_0
        Me.txt_email.RegularExpression = Nothing
        Me.txt_email.RegularExpressionErrorMessage = Nothing
        Me.txt_email.ShowMessage = True
        Me.txt_email.Size = New System.Drawing.Size(269, 22)
        Me.txt_email.TabIndex = 6
        '
        'lbl_Email
        '
        Me.lbl_Email.AutoSize = True
        Me.lbl_Email.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_Email.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Email.Location = New System.Drawing.Point(15, 194)
        Me.lbl_Email.Name = "lbl_Email"
        Me.lbl_Email.Size = New System.Drawing.Size(34, 14)
        Me.lbl_Email.TabIndex = 98
        Me.lbl_Email.Text = "Email"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.ForeColor = System.Drawing.Color.Red
        Me.Label73.Location = New System.Drawing.Point(101, 55)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(15, 14)
        Me.Label73.TabIndex = 99
        Me.Label73.Text = "*"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Red
        Me.Label18.Location = New System.Drawing.Point(101, 84)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(15, 14)
        Me.Label18.TabIndex = 100
        Me.Label18.Text = "*"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Red
        Me.Label19.Location = New System.Drawing.Point(101, 108)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(15, 14)
        Me.Label19.TabIndex = 101
        Me.Label19.Text = "*"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Red
        Me.Label20.Location = New System.Drawing.Point(102, 165)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(15, 14)
        Me.Label20.TabIndex = 102
        Me.Label20.Text = "*"
        '
        'ep
        '
        Me.ep.ContainerControl = Me
        '
        'dtp_Afl_Date
        '
        Me.dtp_Afl_Date.CustomFormat = "dd/MM/yyyy"
        Me.dtp_Afl_Date.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_Afl_Date.Location = New System.Drawing.Point(116, 301)
        Me.dtp_Afl_Date.Name = "dtp_Afl_Date"
        Me.dtp_Afl_Date.Size = New System.Drawing.Size(105, 22)
        Me.dtp_Afl_Date.TabIndex = 14
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Red
        Me.Label21.Location = New System.Drawing.Point(101, 194)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(15, 14)
        Me.Label21.TabIndex = 103
        Me.Label21.Text = "*"
        '
        'frm_SchoolMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(758, 368)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.dtp_Afl_Date)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label73)
        Me.Controls.Add(Me.txt_email)
        Me.Controls.Add(Me.lbl_Email)
        Me.Controls.Add(Me.btn_Clear)
        Me.Controls.Add(Me.ddl_category)
        Me.Controls.Add(Me.LinkLbl_Logo)
        Me.Controls.Add(Me.pic_SchoolLogo)
        Me.Controls.Add(Me.dtp_EstbYear)
        Me.Controls.Add(Me.txt_Certificate)
        Me.Controls.Add(Me.lbl_EstbYear)
        Me.Controls.Add(Me.lbl_Certificate)
        Me.Controls.Add(Me.lbl_Category)
        Me.Controls.Add(Me.lbl_AfltValidity)
        Me.Controls.Add(Me.lbl_BoardUniversity)
        Me.Controls.Add(Me.txt_Board_University)
        Me.Controls.Add(Me.txt_Principle)
        Me.Controls.Add(Me.txt_Pincode)
        Me.Controls.Add(Me.lbl_Pincode)
        Me.Controls.Add(Me.ddl_City)
        Me.Controls.Add(Me.ddl_State)
        Me.Controls.Add(Me.ddl_Country)
        Me.Controls.Add(Me.lbl_City)
        Me.Controls.Add(Me.lbl_State)
        Me.Controls.Add(Me.lbl_Country)
        Me.Controls.Add(Me.lbl_AfltCode)
        Me.Controls.Add(Me.lbl_PrincipleName)
        Me.Controls.Add(Me.txt_Afilt_Code)
        Me.Controls.Add(Me.txt_website)
        Me.Controls.Add(Me.lbl_Website)
        Me.Controls.Add(Me.txt_PhoneNo)
        Me.Controls.Add(Me.lbl_PhoneNo)
        Me.Controls.Add(Me.txt_address2)
        Me.Controls.Add(Me.txt_address1)
        Me.Controls.Add(Me.lbl_Address)
        Me.Controls.Add(Me.txt_name)
        Me.Controls.Add(Me.lbl_SchoolName)
        Me.Controls.Add(Me.txt_code)
        Me.Controls.Add(Me.lbl_SchoolCode)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_SchoolMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_SchoolMaster"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.pic_SchoolLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents txt_code As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_SchoolCode As System.Windows.Forms.Label
    Friend WithEvents txt_name As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_SchoolName As System.Windows.Forms.Label
    Friend WithEvents txt_address1 As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_Address As System.Windows.Forms.Label
    Friend WithEvents txt_address2 As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_PhoneNo As System.Windows.Forms.Label
    Friend WithEvents txt_PhoneNo As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_Website As System.Windows.Forms.Label
    Friend WithEvents txt_website As CustomTextBox.CustomTextBox
    Friend WithEvents txt_Afilt_Code As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_PrincipleName As System.Windows.Forms.Label
    Friend WithEvents lbl_AfltCode As System.Windows.Forms.Label
    Friend WithEvents lbl_Country As System.Windows.Forms.Label
    Friend WithEvents lbl_State As System.Windows.Forms.Label
    Friend WithEvents lbl_City As System.Windows.Forms.Label
    Friend WithEvents ddl_Country As CustomComboBox
    Friend WithEvents ddl_State As CustomComboBox
    Friend WithEvents ddl_City As CustomComboBox
    Friend WithEvents lbl_Pincode As System.Windows.Forms.Label
    Friend WithEvents txt_Pincode As CustomTextBox.CustomTextBox
    Friend WithEvents txt_Principle As CustomTextBox.CustomTextBox
    Friend WithEvents txt_Board_University As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_BoardUniversity As System.Windows.Forms.Label
    Friend WithEvents lbl_AfltValidity As System.Windows.Forms.Label
    Friend WithEvents lbl_Category As System.Windows.Forms.Label
    Friend WithEvents lbl_Certificate As System.Windows.Forms.Label
    Friend WithEvents lbl_EstbYear As System.Windows.Forms.Label
    Friend WithEvents txt_Certificate As CustomTextBox.CustomTextBox
    Friend WithEvents dtp_EstbYear As System.Windows.Forms.DateTimePicker
    Friend WithEvents LinkLbl_Logo As System.Windows.Forms.LinkLabel
    Friend WithEvents pic_SchoolLogo As System.Windows.Forms.PictureBox
    Friend WithEvents ddl_category As CustomComboBox
    Friend WithEvents btn_Clear As System.Windows.Forms.Button
    Friend WithEvents txt_email As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_Email As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ep As System.Windows.Forms.ErrorProvider
    Friend WithEvents dtp_Afl_Date As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label21 As System.Windows.Forms.Label
End Class
