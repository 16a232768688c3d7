<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Company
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Company))
        Me.Lbl_IsVisible = New System.Windows.Forms.Label
        Me.ddl_IsVisible = New CustomComboBox
        Me.Lbl_User = New System.Windows.Forms.Label
        Me.ddl_UserId = New CustomComboBox
        Me.txt_PanNo = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label14 = New System.Windows.Forms.Label
        Me.txt_TinNo = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label11 = New System.Windows.Forms.Label
        Me.txt_Pin = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_City = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_State = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_Country = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_web = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_Email = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_Phone = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_Address2 = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_Address1 = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_CompName = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_CompCode = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.pnl_Header = New System.Windows.Forms.Panel
        Me.lbl_Header = New System.Windows.Forms.Label
        Me.btn_Exit = New System.Windows.Forms.Button
        Me.btn_Save = New System.Windows.Forms.Button
        Me.Tab_Company = New System.Windows.Forms.TabControl
        Me.tp_CompDtl = New System.Windows.Forms.TabPage
        Me.LinkLbl_Logo = New System.Windows.Forms.LinkLabel
        Me.pic_CompLogo = New System.Windows.Forms.PictureBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.tp_comp_rules = New System.Windows.Forms.TabPage
        Me.dgv_CompRules = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        CType(Me.ep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_Header.SuspendLayout()
        Me.Tab_Company.SuspendLayout()
        Me.tp_CompDtl.SuspendLayout()
        CType(Me.pic_CompLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tp_comp_rules.SuspendLayout()
        CType(Me.dgv_CompRules, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Lbl_IsVisible
        '
        Me.Lbl_IsVisible.AutoSize = True
        Me.Lbl_IsVisible.Location = New System.Drawing.Point(400, 226)
        Me.Lbl_IsVisible.Name = "Lbl_IsVisible"
        Me.Lbl_IsVisible.Size = New System.Drawing.Size(40, 14)
        Me.Lbl_IsVisible.TabIndex = 23
        Me.Lbl_IsVisible.Text = "Visible"
        Me.Lbl_IsVisible.Visible = False
        '
        'ddl_IsVisible
        '
        Me.ddl_IsVisible.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_IsVisible.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_IsVisible.BindedControl = CType(resources.GetObject("ddl_IsVisible.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_IsVisible.BorderStyle = CustomComboBox.TipiBordi.FixedSingle3D
        Me.ddl_IsVisible.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_IsVisible.ColumnNum = 1
        Me.ddl_IsVisible.ColumnWidth = "121"
        Me.ddl_IsVisible.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_IsVisible.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_IsVisible.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_IsVisible.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_IsVisible.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_IsVisible.DisplayMember = "Text"
        Me.ddl_IsVisible.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_IsVisible.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_IsVisible.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_IsVisible.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_IsVisible.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDown
        Me.ddl_IsVisible.DropDownWidth = 141
        Me.ddl_IsVisible.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_IsVisible.GridLineHorizontal = False
        Me.ddl_IsVisible.GridLineVertical = False
        Me.ddl_IsVisible.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_IsVisible.HighlightBorderOnMouseEvents = True
        Me.ddl_IsVisible.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_IsVisible.Location = New System.Drawing.Point(455, 223)
        Me.ddl_IsVisible.ManagingFastMouseMoving = True
        Me.ddl_IsVisible.ManagingFastMouseMovingInterval = 30
        Me.ddl_IsVisible.MaxLength = 100
        Me.ddl_IsVisible.Name = "ddl_IsVisible"
        Me.ddl_IsVisible.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_IsVisible.SelectedItem = Nothing
        Me.ddl_IsVisible.SelectedValue = Nothing
        Me.ddl_IsVisible.Size = New System.Drawing.Size(87, 23)
        Me.ddl_IsVisible.TabIndex = 13
        Me.ddl_IsVisible.Visible = False
        '
        'Lbl_User
        '
        Me.Lbl_User.AutoSize = True
        Me.Lbl_User.Location = New System.Drawing.Point(551, 227)
        Me.Lbl_User.Name = "Lbl_User"
        Me.Lbl_User.Size = New System.Drawing.Size(31, 14)
        Me.Lbl_User.TabIndex = 21
        Me.Lbl_User.Text = "User"
        Me.Lbl_User.Visible = False
        '
        'ddl_UserId
        '
        Me.ddl_UserId.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_UserId.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_UserId.BindedControl = CType(resources.GetObject("ddl_UserId.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_UserId.BorderStyle = CustomComboBox.TipiBordi.FixedSingle3D
        Me.ddl_UserId.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_UserId.ColumnNum = 1
        Me.ddl_UserId.ColumnWidth = "121"
        Me.ddl_UserId.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_UserId.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_UserId.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_UserId.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_UserId.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_UserId.DisplayMember = "Text"
        Me.ddl_UserId.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_UserId.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_UserId.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_UserId.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_UserId.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDown
        Me.ddl_UserId.DropDownWidth = 141
        Me.ddl_UserId.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_UserId.GridLineHorizontal = False
        Me.ddl_UserId.GridLineVertical = False
        Me.ddl_UserId.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_UserId.HighlightBorderOnMouseEvents = True
        Me.ddl_UserId.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_UserId.Location = New System.Drawing.Point(585, 223)
        Me.ddl_UserId.ManagingFastMouseMoving = True
        Me.ddl_UserId.ManagingFastMouseMovingInterval = 30
        Me.ddl_UserId.MaxLength = 100
        Me.ddl_UserId.Name = "ddl_UserId"
        Me.ddl_UserId.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_UserId.SelectedItem = Nothing
        Me.ddl_UserId.SelectedValue = Nothing
        Me.ddl_UserId.Size = New System.Drawing.Size(154, 23)
        Me.ddl_UserId.TabIndex = 14
        Me.ddl_UserId.Visible = False
        '
        'txt_PanNo
        '
        Me.txt_PanNo.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_PanNo.CustomInputTypeString = Nothing
        Me.txt_PanNo.DisabledBackColor = System.Drawing.Color.White
        Me.txt_PanNo.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_PanNo.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_PanNo.ForeColor = System.Drawing.Color.Black
        Me.txt_PanNo.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.RegularExpression
        Me.txt_PanNo.IsValidated = False
        Me.txt_PanNo.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_PanNo.Location = New System.Drawing.Point(108, 223)
        Me.txt_PanNo.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_PanNo.MandatoryField = False
        Me.txt_PanNo.MaxLength = 50
        Me.txt_PanNo.Name = "txt_PanNo"
        Me.txt_PanNo.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.Normal
        Me.txt_PanNo.RegularExpression = Nothing
        Me.txt_PanNo.RegularExpressionErrorMessage = Nothing
        Me.txt_PanNo.ShowMessage = True
        Me.txt_PanNo.Size = New System.Drawing.Size(287, 22)
        Me.txt_PanNo.TabIndex = 12
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(1, 226)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(49, 14)
        Me.Label14.TabIndex = 19
        Me.Label14.Text = "PAN No"
        '
        'txt_TinNo
        '
        Me.txt_TinNo.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_TinNo.CustomInputTypeString = Nothing
        Me.txt_TinNo.DisabledBackColor = System.Drawing.Color.White
        Me.txt_TinNo.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_TinNo.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_TinNo.ForeColor = System.Drawing.Color.Black
        Me.txt_TinNo.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.RegularExpression
        Me.txt_TinNo.IsValidated = False
        Me.txt_TinNo.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_TinNo.Location = New System.Drawing.Point(455, 198)
        Me.txt_TinNo.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_TinNo.MandatoryField = False
        Me.txt_TinNo.MaxLength = 50
        Me.txt_TinNo.Name = "txt_TinNo"
        Me.txt_TinNo.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.Normal
        Me.txt_TinNo.RegularExpression = Nothing
        Me.txt_TinNo.RegularExpressionErrorMessage = Nothing
        Me.txt_TinNo.ShowMessage = True
        Me.txt_TinNo.Size = New System.Drawing.Size(284, 22)
        Me.txt_TinNo.TabIndex = 11
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(400, 201)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(50, 14)
        Me.Label11.TabIndex = 17
        Me.Label11.Text = "TIN No."
        '
        'txt_Pin
        '
        Me.txt_Pin.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_Pin.CustomInputTypeString = Nothing
        Me.txt_Pin.DisabledBackColor = System.Drawing.Color.White
        Me.txt_Pin.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_Pin.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Pin.ForeColor = System.Drawing.Color.Black
        Me.txt_Pin.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Integers
        Me.txt_Pin.IsValidated = False
        Me.txt_Pin.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Pin.Location = New System.Drawing.Point(108, 198)
        Me.txt_Pin.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Pin.MandatoryField = False
        Me.txt_Pin.MaxLength = 6
        Me.txt_Pin.Name = "txt_Pin"
        Me.txt_Pin.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.Normal
        Me.txt_Pin.RegularExpression = Nothing
        Me.txt_Pin.RegularExpressionErrorMessage = Nothing
        Me.txt_Pin.ShowMessage = True
        Me.txt_Pin.Size = New System.Drawing.Size(287, 22)
        Me.txt_Pin.TabIndex = 10
        '
        'txt_City
        '
        Me.txt_City.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_City.CustomInputTypeString = Nothing
        Me.txt_City.DisabledBackColor = System.Drawing.Color.White
        Me.txt_City.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_City.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_City.ForeColor = System.Drawing.Color.Black
        Me.txt_City.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.RegularExpression
        Me.txt_City.IsValidated = False
        Me.txt_City.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_City.Location = New System.Drawing.Point(455, 173)
        Me.txt_City.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_City.MandatoryField = False
        Me.txt_City.MaxLength = 50
        Me.txt_City.Name = "txt_City"
        Me.txt_City.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.Normal
        Me.txt_City.RegularExpression = Nothing
        Me.txt_City.RegularExpressionErrorMessage = Nothing
        Me.txt_City.ShowMessage = True
        Me.txt_City.Size = New System.Drawing.Size(284, 22)
        Me.txt_City.TabIndex = 9
        '
        'txt_State
        '
        Me.txt_State.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_State.CustomInputTypeString = Nothing
        Me.txt_State.DisabledBackColor = System.Drawing.Color.White
        Me.txt_State.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_State.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_State.ForeColor = System.Drawing.Color.Black
        Me.txt_State.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.RegularExpression
        Me.txt_State.IsValidated = False
        Me.txt_State.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_State.Location = New System.Drawing.Point(108, 173)
        Me.txt_State.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_State.MandatoryField = False
        Me.txt_State.MaxLength = 50
        Me.txt_State.Name = "txt_State"
        Me.txt_State.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.Normal
        Me.txt_State.RegularExpression = Nothing
        Me.txt_State.RegularExpressionErrorMessage = Nothing
        Me.txt_State.ShowMessage = True
        Me.txt_State.Size = New System.Drawing.Size(287, 22)
        Me.txt_State.TabIndex = 8
        '
        'txt_Country
        '
        Me.txt_Country.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_Country.CustomInputTypeString = Nothing
        Me.txt_Country.DisabledBackColor = System.Drawing.Color.White
        Me.txt_Country.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_Country.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Country.ForeColor = System.Drawing.Color.Black
        Me.txt_Country.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.RegularExpression
        Me.txt_Country.IsValidated = False
        Me.txt_Country.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Country.Location = New System.Drawing.Point(455, 148)
        Me.txt_Country.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Country.MandatoryField = False
        Me.txt_Country.MaxLength = 100
        Me.txt_Country.Name = "txt_Country"
        Me.txt_Country.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.Normal
        Me.txt_Country.RegularExpression = Nothing
        Me.txt_Country.RegularExpressionErrorMessage = Nothing
        Me.txt_Country.ShowMessage = True
        Me.txt_Country.Size = New System.Drawing.Size(284, 22)
        Me.txt_Country.TabIndex = 7
        '
        'txt_web
        '
        Me.txt_web.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_web.CustomInputTypeString = Nothing
        Me.txt_web.DisabledBackColor = System.Drawing.Color.White
        Me.txt_web.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_web.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_web.ForeColor = System.Drawing.Color.Black
        Me.txt_web.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.RegularExpression
        Me.txt_web.IsValidated = False
        Me.txt_web.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_web.Location = New System.Drawing.Point(108, 148)
        Me.txt_web.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_web.MandatoryField = False
        Me.txt_web.MaxLength = 100
        Me.txt_web.Name = "txt_web"
        Me.txt_web.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.Normal
        Me.txt_web.RegularExpression = Nothing
        Me.txt_web.RegularExpressionErrorMessage = Nothing
        Me.txt_web.ShowMessage = True
        Me.txt_web.Size = New System.Drawing.Size(287, 22)
        Me.txt_web.TabIndex = 6
        '
        'txt_Email
        '
        Me.txt_Email.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_Email.CustomInputTypeString = Nothing
        Me.txt_Email.DisabledBackColor = System.Drawing.Color.White
        Me.txt_Email.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_Email.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Email.ForeColor = System.Drawing.Color.Black
        Me.txt_Email.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.RegularExpression
        Me.txt_Email.IsValidated = False
        Me.txt_Email.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Email.Location = New System.Drawing.Point(455, 123)
        Me.txt_Email.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Email.MandatoryField = False
        Me.txt_Email.MaxLength = 100
        Me.txt_Email.Name = "txt_Email"
        Me.txt_Email.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.Normal
        Me.txt_Email.RegularExpression = Nothing
        Me.txt_Email.RegularExpressionErrorMessage = Nothing
        Me.txt_Email.ShowMessage = True
        Me.txt_Email.Size = New System.Drawing.Size(284, 22)
        Me.txt_Email.TabIndex = 5
        '
        'txt_Phone
        '
        Me.txt_Phone.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_Phone.CustomInputTypeString = Nothing
        Me.txt_Phone.DisabledBackColor = System.Drawing.Color.White
        Me.txt_Phone.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_Phone.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Phone.ForeColor = System.Drawing.Color.Black
        Me.txt_Phone.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.TelephoneNo_Region_CountryCode
        Me.txt_Phone.IsValidated = False
        Me.txt_Phone.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Phone.Location = New System.Drawing.Point(108, 123)
        Me.txt_Phone.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Phone.MandatoryField = False
        Me.txt_Phone.MaxLength = 50
        Me.txt_Phone.Name = "txt_Phone"
        Me.txt_Phone.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.Normal
        Me.txt_Phone.RegularExpression = Nothing
        Me.txt_Phone.RegularExpressionErrorMessage = Nothing
        Me.txt_Phone.ShowMessage = True
        Me.txt_Phone.Size = New System.Drawing.Size(287, 22)
        Me.txt_Phone.TabIndex = 4
        '
        'txt_Address2
        '
        Me.txt_Address2.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_Address2.CustomInputTypeString = Nothing
        Me.txt_Address2.DisabledBackColor = System.Drawing.Color.White
        Me.txt_Address2.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_Address2.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Address2.ForeColor = System.Drawing.Color.Black
        Me.txt_Address2.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.RegularExpression
        Me.txt_Address2.IsValidated = False
        Me.txt_Address2.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Address2.Location = New System.Drawing.Point(108, 98)
        Me.txt_Address2.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Address2.MandatoryField = False
        Me.txt_Address2.MaxLength = 100
        Me.txt_Address2.Name = "txt_Address2"
        Me.txt_Address2.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.Normal
        Me.txt_Address2.RegularExpression = Nothing
        Me.txt_Address2.RegularExpressionErrorMessage = Nothing
        Me.txt_Address2.ShowMessage = True
        Me.txt_Address2.Size = New System.Drawing.Size(526, 22)
        Me.txt_Address2.TabIndex = 3
        '
        'txt_Address1
        '
        Me.txt_Address1.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_Address1.CustomInputTypeString = Nothing
        Me.txt_Address1.DisabledBackColor = System.Drawing.Color.White
        Me.txt_Address1.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_Address1.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Address1.ForeColor = System.Drawing.Color.Black
        Me.txt_Address1.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.RegularExpression
        Me.txt_Address1.IsValidated = False
        Me.txt_Address1.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Address1.Location = New System.Drawing.Point(108, 73)
        Me.txt_Address1.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Address1.MandatoryField = False
        Me.txt_Address1.MaxLength = 100
        Me.txt_Address1.Name = "txt_Address1"
        Me.txt_Address1.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.Normal
        Me.txt_Address1.RegularExpression = Nothing
        Me.txt_Address1.RegularExpressionErrorMessage = Nothing
        Me.txt_Address1.ShowMessage = True
        Me.txt_Address1.Size = New System.Drawing.Size(526, 22)
        Me.txt_Address1.TabIndex = 2
        '
        'txt_CompName
        '
        Me.txt_CompName.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_CompName.CustomInputTypeString = Nothing
        Me.txt_CompName.DisabledBackColor = System.Drawing.Color.White
        Me.txt_CompName.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_CompName.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_CompName.ForeColor = System.Drawing.Color.Black
        Me.txt_CompName.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.RegularExpression
        Me.txt_CompName.IsValidated = False
        Me.txt_CompName.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_CompName.Location = New System.Drawing.Point(108, 49)
        Me.txt_CompName.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_CompName.MandatoryField = False
        Me.txt_CompName.MaxLength = 100
        Me.txt_CompName.Name = "txt_CompName"
        Me.txt_CompName.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.Normal
        Me.txt_CompName.RegularExpression = Nothing
        Me.txt_CompName.RegularExpressionErrorMessage = Nothing
        Me.txt_CompName.ShowMessage = True
        Me.txt_CompName.Size = New System.Drawing.Size(526, 22)
        Me.txt_CompName.TabIndex = 1
        '
        'txt_CompCode
        '
        Me.txt_CompCode.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_CompCode.CustomInputTypeString = Nothing
        Me.txt_CompCode.DisabledBackColor = System.Drawing.Color.White
        Me.txt_CompCode.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_CompCode.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_CompCode.ForeColor = System.Drawing.Color.Black
        Me.txt_CompCode.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.RegularExpression
        Me.txt_CompCode.IsValidated = False
        Me.txt_CompCode.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_CompCode.Location = New System.Drawing.Point(108, 17)
        Me.txt_CompCode.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_CompCode.MandatoryField = False
        Me.txt_CompCode.MaxLength = 15
        Me.txt_CompCode.Name = "txt_CompCode"
        Me.txt_CompCode.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.Normal
        Me.txt_CompCode.RegularExpression = Nothing
        Me.txt_CompCode.RegularExpressionErrorMessage = Nothing
        Me.txt_CompCode.ShowMessage = True
        Me.txt_CompCode.Size = New System.Drawing.Size(140, 22)
        Me.txt_CompCode.TabIndex = 0
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(1, 151)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(52, 14)
        Me.Label13.TabIndex = 14
        Me.Label13.Text = "Website"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(400, 126)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(37, 14)
        Me.Label12.TabIndex = 12
        Me.Label12.Text = "E-Mail"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(1, 126)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(42, 14)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Phone"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(1, 201)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(55, 14)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Pin Code"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(400, 176)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(27, 14)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "City"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(1, 176)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(37, 14)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "State"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(400, 151)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 14)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Country"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(1, 78)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 14)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Address"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(1, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 14)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Company Name"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(1, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Company Code"
        '
        'ep
        '
        Me.ep.ContainerControl = Me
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
        Me.pnl_Header.Size = New System.Drawing.Size(758, 33)
        Me.pnl_Header.TabIndex = 0
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(7, 5)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(128, 19)
        Me.lbl_Header.TabIndex = 51
        Me.lbl_Header.Text = "Company Details"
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
        Me.btn_Save.ForeColor = System.Drawing.Color.White
        Me.btn_Save.Image = My.Resources.Resources.Save_icon
        Me.btn_Save.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Save.Location = New System.Drawing.Point(591, 1)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(80, 30)
        Me.btn_Save.TabIndex = 0
        Me.btn_Save.Text = "&Save"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'Tab_Company
        '
        Me.Tab_Company.Controls.Add(Me.tp_CompDtl)
        Me.Tab_Company.Controls.Add(Me.tp_comp_rules)
        Me.Tab_Company.Location = New System.Drawing.Point(4, 39)
        Me.Tab_Company.Name = "Tab_Company"
        Me.Tab_Company.SelectedIndex = 0
        Me.Tab_Company.Size = New System.Drawing.Size(751, 285)
        Me.Tab_Company.TabIndex = 2
        '
        'tp_CompDtl
        '
        Me.tp_CompDtl.Controls.Add(Me.LinkLbl_Logo)
        Me.tp_CompDtl.Controls.Add(Me.pic_CompLogo)
        Me.tp_CompDtl.Controls.Add(Me.Label16)
        Me.tp_CompDtl.Controls.Add(Me.Label15)
        Me.tp_CompDtl.Controls.Add(Me.Label10)
        Me.tp_CompDtl.Controls.Add(Me.Label9)
        Me.tp_CompDtl.Controls.Add(Me.Label70)
        Me.tp_CompDtl.Controls.Add(Me.Lbl_User)
        Me.tp_CompDtl.Controls.Add(Me.Lbl_IsVisible)
        Me.tp_CompDtl.Controls.Add(Me.ddl_UserId)
        Me.tp_CompDtl.Controls.Add(Me.ddl_IsVisible)
        Me.tp_CompDtl.Controls.Add(Me.txt_CompCode)
        Me.tp_CompDtl.Controls.Add(Me.Label1)
        Me.tp_CompDtl.Controls.Add(Me.txt_CompName)
        Me.tp_CompDtl.Controls.Add(Me.Label14)
        Me.tp_CompDtl.Controls.Add(Me.txt_PanNo)
        Me.tp_CompDtl.Controls.Add(Me.Label2)
        Me.tp_CompDtl.Controls.Add(Me.txt_Address1)
        Me.tp_CompDtl.Controls.Add(Me.txt_TinNo)
        Me.tp_CompDtl.Controls.Add(Me.Label3)
        Me.tp_CompDtl.Controls.Add(Me.Label11)
        Me.tp_CompDtl.Controls.Add(Me.txt_Address2)
        Me.tp_CompDtl.Controls.Add(Me.txt_Pin)
        Me.tp_CompDtl.Controls.Add(Me.txt_Phone)
        Me.tp_CompDtl.Controls.Add(Me.Label7)
        Me.tp_CompDtl.Controls.Add(Me.txt_City)
        Me.tp_CompDtl.Controls.Add(Me.Label8)
        Me.tp_CompDtl.Controls.Add(Me.txt_State)
        Me.tp_CompDtl.Controls.Add(Me.Label6)
        Me.tp_CompDtl.Controls.Add(Me.Label12)
        Me.tp_CompDtl.Controls.Add(Me.Label5)
        Me.tp_CompDtl.Controls.Add(Me.txt_Country)
        Me.tp_CompDtl.Controls.Add(Me.txt_Email)
        Me.tp_CompDtl.Controls.Add(Me.Label13)
        Me.tp_CompDtl.Controls.Add(Me.Label4)
        Me.tp_CompDtl.Controls.Add(Me.txt_web)
        Me.tp_CompDtl.Location = New System.Drawing.Point(4, 23)
        Me.tp_CompDtl.Name = "tp_CompDtl"
        Me.tp_CompDtl.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_CompDtl.Size = New System.Drawing.Size(743, 258)
        Me.tp_CompDtl.TabIndex = 0
        Me.tp_CompDtl.Text = "Company Details"
        Me.tp_CompDtl.ToolTipText = "Company Details Info"
        Me.tp_CompDtl.UseVisualStyleBackColor = True
        '
        'LinkLbl_Logo
        '
        Me.LinkLbl_Logo.AutoSize = True
        Me.LinkLbl_Logo.Location = New System.Drawing.Point(650, 105)
        Me.LinkLbl_Logo.Name = "LinkLbl_Logo"
        Me.LinkLbl_Logo.Size = New System.Drawing.Size(79, 14)
        Me.LinkLbl_Logo.TabIndex = 92
        Me.LinkLbl_Logo.TabStop = True
        Me.LinkLbl_Logo.Text = "&Change Logo"
        '
        'pic_CompLogo
        '
        Me.pic_CompLogo.BackColor = System.Drawing.Color.White
        Me.pic_CompLogo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic_CompLogo.Location = New System.Drawing.Point(640, 4)
        Me.pic_CompLogo.Name = "pic_CompLogo"
        Me.pic_CompLogo.Size = New System.Drawing.Size(100, 100)
        Me.pic_CompLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_CompLogo.TabIndex = 91
        Me.pic_CompLogo.TabStop = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Red
        Me.Label16.Location = New System.Drawing.Point(440, 129)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(15, 14)
        Me.Label16.TabIndex = 90
        Me.Label16.Text = "*"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Red
        Me.Label15.Location = New System.Drawing.Point(87, 129)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(15, 14)
        Me.Label15.TabIndex = 89
        Me.Label15.Text = "*"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Red
        Me.Label10.Location = New System.Drawing.Point(87, 23)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(15, 14)
        Me.Label10.TabIndex = 88
        Me.Label10.Text = "*"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(87, 78)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(15, 14)
        Me.Label9.TabIndex = 87
        Me.Label9.Text = "*"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.ForeColor = System.Drawing.Color.Red
        Me.Label70.Location = New System.Drawing.Point(92, 55)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(15, 14)
        Me.Label70.TabIndex = 86
        Me.Label70.Text = "*"
        '
        'tp_comp_rules
        '
        Me.tp_comp_rules.Controls.Add(Me.dgv_CompRules)
        Me.tp_comp_rules.Location = New System.Drawing.Point(4, 23)
        Me.tp_comp_rules.Name = "tp_comp_rules"
        Me.tp_comp_rules.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_comp_rules.Size = New System.Drawing.Size(743, 258)
        Me.tp_comp_rules.TabIndex = 1
        Me.tp_comp_rules.Text = "Company Rules"
        Me.tp_comp_rules.ToolTipText = "Company Rules"
        Me.tp_comp_rules.UseVisualStyleBackColor = True
        '
        'dgv_CompRules
        '
        Me.dgv_CompRules.AllowUserToAddRows = False
        Me.dgv_CompRules.AllowUserToDeleteRows = False
        Me.dgv_CompRules.BackgroundColor = System.Drawing.Color.White
        Me.dgv_CompRules.CellBackgroundColor = System.Drawing.Color.RoyalBlue
        Me.dgv_CompRules.CellEditColorAfter = System.Drawing.Color.DarkGray
        Me.dgv_CompRules.CellEditColorBegin = System.Drawing.Color.Chocolate
        Me.dgv_CompRules.CellForeColor = System.Drawing.Color.Black
        Me.dgv_CompRules.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_CompRules.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv_CompRules.GridDateFormat = Nothing
        Me.dgv_CompRules.Location = New System.Drawing.Point(3, 3)
        Me.dgv_CompRules.MultiSelect = False
        Me.dgv_CompRules.Name = "dgv_CompRules"
        Me.dgv_CompRules.RowHeadersVisible = False
        Me.dgv_CompRules.Size = New System.Drawing.Size(737, 252)
        Me.dgv_CompRules.TabIndex = 1
        '
        'frm_Company
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(758, 326)
        Me.Controls.Add(Me.Tab_Company)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.Name = "frm_Company"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Company Details"
        CType(Me.ep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        Me.Tab_Company.ResumeLayout(False)
        Me.tp_CompDtl.ResumeLayout(False)
        Me.tp_CompDtl.PerformLayout()
        CType(Me.pic_CompLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tp_comp_rules.ResumeLayout(False)
        CType(Me.dgv_CompRules, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ep As System.Windows.Forms.ErrorProvider
    Friend WithEvents txt_CompCode As CustomTextBox.CustomTextBox
    Friend WithEvents txt_CompName As CustomTextBox.CustomTextBox
    Friend WithEvents txt_Address1 As CustomTextBox.CustomTextBox
    Friend WithEvents txt_Address2 As CustomTextBox.CustomTextBox
    Friend WithEvents txt_Phone As CustomTextBox.CustomTextBox
    Friend WithEvents txt_Email As CustomTextBox.CustomTextBox
    Friend WithEvents txt_web As CustomTextBox.CustomTextBox
    Friend WithEvents txt_Country As CustomTextBox.CustomTextBox
    Friend WithEvents txt_State As CustomTextBox.CustomTextBox
    Friend WithEvents txt_City As CustomTextBox.CustomTextBox
    Friend WithEvents txt_Pin As CustomTextBox.CustomTextBox
    Friend WithEvents txt_PanNo As CustomTextBox.CustomTextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txt_TinNo As CustomTextBox.CustomTextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Lbl_IsVisible As System.Windows.Forms.Label
    Friend WithEvents ddl_IsVisible As CustomComboBox
    Friend WithEvents Lbl_User As System.Windows.Forms.Label
    Friend WithEvents ddl_UserId As CustomComboBox
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents Tab_Company As System.Windows.Forms.TabControl
    Friend WithEvents tp_CompDtl As System.Windows.Forms.TabPage
    Friend WithEvents tp_comp_rules As System.Windows.Forms.TabPage
    Friend WithEvents dgv_CompRules As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents LinkLbl_Logo As System.Windows.Forms.LinkLabel
    Friend WithEvents pic_CompLogo As System.Windows.Forms.PictureBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
End Class
