Partial Class UserControl_EmailSms
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UserControl_EmailSms))
        Me.lblFrmHeader = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lbl_TotalRecord = New System.Windows.Forms.Label()
        Me.pnlFrmHeader = New System.Windows.Forms.Panel()
        Me.btn_Export = New System.Windows.Forms.Button()
        Me.btn_Refresh = New System.Windows.Forms.Button()
        Me.btn_exit = New System.Windows.Forms.Button()
        Me.btn_send = New System.Windows.Forms.Button()
        Me.btn_Change = New System.Windows.Forms.Button()
        Me.btn_View = New System.Windows.Forms.Button()
        Me.btn_Common = New System.Windows.Forms.Button()
        Me.DgvMain = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.chk_All = New System.Windows.Forms.CheckBox()
        Me.Panel = New System.Windows.Forms.Panel()
        Me.lbl_Search = New System.Windows.Forms.Label()
        Me.txt_Search = New CustomTextBox.CustomTextBox(Me.components)
        Me.btn_Clear = New System.Windows.Forms.Button()
        Me.ddl_template = New CustomComboBox()
        Me.Lbl_Template = New System.Windows.Forms.Label()
        Me.rb_Email = New System.Windows.Forms.RadioButton()
        Me.rb_sms = New System.Windows.Forms.RadioButton()
        Me.ddl_class = New CustomComboBox()
        Me.Lbl_class = New System.Windows.Forms.Label()
        Me.lbl_Maste_1 = New System.Windows.Forms.Label()
        Me.ddl_dept = New CustomComboBox()
        Me.Lbl_dept = New System.Windows.Forms.Label()
        Me.ddl_SelectUser = New CustomComboBox()
        Me.lbl_Selectuser = New System.Windows.Forms.Label()
        Me.Lbl_Session = New System.Windows.Forms.Label()
        Me.ddlSession = New CustomComboBox()
        Me.lbl_Status = New System.Windows.Forms.Label()
        Me.ddl_StuStatus = New CustomComboBox()
        Me.ddl_branch = New CustomComboBox()
        Me.Lbl_branch = New System.Windows.Forms.Label()
        Me.lbl_From = New System.Windows.Forms.Label()
        Me.dtp_From = New System.Windows.Forms.DateTimePicker()
        Me.pnl1 = New System.Windows.Forms.Panel()
        Me.dtp_To = New System.Windows.Forms.DateTimePicker()
        Me.lbl_To = New System.Windows.Forms.Label()
        Me.pnl_Export = New System.Windows.Forms.Panel()
        Me.pro_Export = New System.Windows.Forms.ProgressBar()
        Me.lbl_proPer = New System.Windows.Forms.Label()
        Me.pnlFrmHeader.SuspendLayout()
        CType(Me.DgvMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel.SuspendLayout()
        Me.pnl1.SuspendLayout()
        Me.pnl_Export.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblFrmHeader
        '
        Me.lblFrmHeader.AutoSize = True
        Me.lblFrmHeader.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFrmHeader.ForeColor = System.Drawing.Color.White
        Me.lblFrmHeader.Location = New System.Drawing.Point(4, 5)
        Me.lblFrmHeader.Name = "lblFrmHeader"
        Me.lblFrmHeader.Size = New System.Drawing.Size(33, 19)
        Me.lblFrmHeader.TabIndex = 2
        Me.lblFrmHeader.Text = "Me"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Yellow
        Me.Label3.Location = New System.Drawing.Point(339, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 16)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = "Total Record :"
        '
        'lbl_TotalRecord
        '
        Me.lbl_TotalRecord.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_TotalRecord.AutoSize = True
        Me.lbl_TotalRecord.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TotalRecord.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_TotalRecord.Location = New System.Drawing.Point(428, 7)
        Me.lbl_TotalRecord.Name = "lbl_TotalRecord"
        Me.lbl_TotalRecord.Size = New System.Drawing.Size(57, 16)
        Me.lbl_TotalRecord.TabIndex = 26
        Me.lbl_TotalRecord.Text = "1234567"
        '
        'pnlFrmHeader
        '
        Me.pnlFrmHeader.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlFrmHeader.BackColor = System.Drawing.SystemColors.ControlText
        Me.pnlFrmHeader.Controls.Add(Me.btn_Export)
        Me.pnlFrmHeader.Controls.Add(Me.btn_Refresh)
        Me.pnlFrmHeader.Controls.Add(Me.btn_exit)
        Me.pnlFrmHeader.Controls.Add(Me.btn_send)
        Me.pnlFrmHeader.Controls.Add(Me.lbl_TotalRecord)
        Me.pnlFrmHeader.Controls.Add(Me.btn_Change)
        Me.pnlFrmHeader.Controls.Add(Me.Label3)
        Me.pnlFrmHeader.Controls.Add(Me.btn_View)
        Me.pnlFrmHeader.Controls.Add(Me.btn_Common)
        Me.pnlFrmHeader.Controls.Add(Me.lblFrmHeader)
        Me.pnlFrmHeader.Location = New System.Drawing.Point(2, 3)
        Me.pnlFrmHeader.Name = "pnlFrmHeader"
        Me.pnlFrmHeader.Size = New System.Drawing.Size(948, 34)
        Me.pnlFrmHeader.TabIndex = 31
        '
        'btn_Export
        '
        Me.btn_Export.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Export.BackColor = System.Drawing.Color.Black
        Me.btn_Export.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Export.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Export.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Export.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.btn_Export.ForeColor = System.Drawing.Color.White
        Me.btn_Export.Image = My.Resources.Resources.import_export_icon
        Me.btn_Export.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Export.Location = New System.Drawing.Point(784, 0)
        Me.btn_Export.Name = "btn_Export"
        Me.btn_Export.Size = New System.Drawing.Size(80, 30)
        Me.btn_Export.TabIndex = 247
        Me.btn_Export.Text = "&Export"
        Me.btn_Export.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Export.UseVisualStyleBackColor = False
        Me.btn_Export.Visible = False
        '
        'btn_Refresh
        '
        Me.btn_Refresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Refresh.BackColor = System.Drawing.Color.Black
        Me.btn_Refresh.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btn_Refresh.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Refresh.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Refresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Refresh.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.btn_Refresh.ForeColor = System.Drawing.Color.Black
        Me.btn_Refresh.Image = CType(resources.GetObject("btn_Refresh.Image"), System.Drawing.Image)
        Me.btn_Refresh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Refresh.Location = New System.Drawing.Point(745, -4)
        Me.btn_Refresh.Name = "btn_Refresh"
        Me.btn_Refresh.Size = New System.Drawing.Size(38, 37)
        Me.btn_Refresh.TabIndex = 246
        Me.btn_Refresh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Refresh.UseVisualStyleBackColor = False
        Me.btn_Refresh.Visible = False
        '
        'btn_exit
        '
        Me.btn_exit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_exit.BackColor = System.Drawing.Color.Black
        Me.btn_exit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_exit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_exit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_exit.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_exit.ForeColor = System.Drawing.Color.White
        Me.btn_exit.Image = My.Resources.Resources.close
        Me.btn_exit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_exit.Location = New System.Drawing.Point(865, 0)
        Me.btn_exit.Name = "btn_exit"
        Me.btn_exit.Size = New System.Drawing.Size(80, 30)
        Me.btn_exit.TabIndex = 27
        Me.btn_exit.Text = "&Close"
        Me.btn_exit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_exit.UseVisualStyleBackColor = False
        '
        'btn_send
        '
        Me.btn_send.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_send.BackColor = System.Drawing.Color.Black
        Me.btn_send.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_send.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_send.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_send.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_send.ForeColor = System.Drawing.Color.White
        Me.btn_send.Image = My.Resources.Resources.Save_icon
        Me.btn_send.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_send.Location = New System.Drawing.Point(487, 0)
        Me.btn_send.Name = "btn_send"
        Me.btn_send.Size = New System.Drawing.Size(80, 30)
        Me.btn_send.TabIndex = 5
        Me.btn_send.Text = "&Send"
        Me.btn_send.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_send.UseVisualStyleBackColor = False
        '
        'btn_Change
        '
        Me.btn_Change.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Change.BackColor = System.Drawing.Color.Black
        Me.btn_Change.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Change.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Change.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Change.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Change.ForeColor = System.Drawing.Color.White
        Me.btn_Change.Image = My.Resources.Resources.Modify
        Me.btn_Change.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Change.Location = New System.Drawing.Point(784, 0)
        Me.btn_Change.Name = "btn_Change"
        Me.btn_Change.Size = New System.Drawing.Size(80, 30)
        Me.btn_Change.TabIndex = 4
        Me.btn_Change.Text = "&Change"
        Me.btn_Change.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Change.UseVisualStyleBackColor = False
        '
        'btn_View
        '
        Me.btn_View.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_View.BackColor = System.Drawing.Color.Black
        Me.btn_View.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_View.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_View.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_View.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_View.ForeColor = System.Drawing.Color.White
        Me.btn_View.Image = My.Resources.Resources.View
        Me.btn_View.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_View.Location = New System.Drawing.Point(702, 0)
        Me.btn_View.Name = "btn_View"
        Me.btn_View.Size = New System.Drawing.Size(80, 30)
        Me.btn_View.TabIndex = 3
        Me.btn_View.Text = "&View"
        Me.btn_View.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_View.UseVisualStyleBackColor = False
        '
        'btn_Common
        '
        Me.btn_Common.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Common.BackColor = System.Drawing.Color.Black
        Me.btn_Common.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Common.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Common.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Common.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Common.ForeColor = System.Drawing.Color.White
        Me.btn_Common.Image = My.Resources.Resources.edit
        Me.btn_Common.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Common.Location = New System.Drawing.Point(567, 0)
        Me.btn_Common.Name = "btn_Common"
        Me.btn_Common.Size = New System.Drawing.Size(135, 30)
        Me.btn_Common.TabIndex = 1
        Me.btn_Common.Text = "&Common Email"
        Me.btn_Common.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Common.UseVisualStyleBackColor = False
        '
        'DgvMain
        '
        Me.DgvMain.AllowUserToAddRows = False
        Me.DgvMain.AllowUserToDeleteRows = False
        Me.DgvMain.AllowUserToResizeRows = False
        Me.DgvMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DgvMain.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(16, Byte), Integer), CType(CType(16, Byte), Integer))
        Me.DgvMain.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.DgvMain.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.DgvMain.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.DgvMain.CellForeColor = System.Drawing.Color.Black
        Me.DgvMain.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMain.GridDateFormat = Nothing
        Me.DgvMain.Location = New System.Drawing.Point(3, 95)
        Me.DgvMain.Name = "DgvMain"
        Me.DgvMain.RowHeadersVisible = False
        Me.DgvMain.Size = New System.Drawing.Size(950, 430)
        Me.DgvMain.TabIndex = 56
        '
        'chk_All
        '
        Me.chk_All.AutoSize = True
        Me.chk_All.BackColor = System.Drawing.Color.Black
        Me.chk_All.ForeColor = System.Drawing.Color.White
        Me.chk_All.Location = New System.Drawing.Point(6, 110)
        Me.chk_All.Name = "chk_All"
        Me.chk_All.Size = New System.Drawing.Size(37, 17)
        Me.chk_All.TabIndex = 58
        Me.chk_All.Text = "All"
        Me.chk_All.UseVisualStyleBackColor = False
        Me.chk_All.Visible = False
        '
        'Panel
        '
        Me.Panel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel.Controls.Add(Me.lbl_Search)
        Me.Panel.Controls.Add(Me.txt_Search)
        Me.Panel.Controls.Add(Me.btn_Clear)
        Me.Panel.Controls.Add(Me.ddl_template)
        Me.Panel.Controls.Add(Me.Lbl_Template)
        Me.Panel.Controls.Add(Me.rb_Email)
        Me.Panel.Controls.Add(Me.rb_sms)
        Me.Panel.Controls.Add(Me.ddl_class)
        Me.Panel.Controls.Add(Me.Lbl_class)
        Me.Panel.Controls.Add(Me.lbl_Maste_1)
        Me.Panel.Location = New System.Drawing.Point(2, 61)
        Me.Panel.Name = "Panel"
        Me.Panel.Size = New System.Drawing.Size(948, 29)
        Me.Panel.TabIndex = 32
        '
        'lbl_Search
        '
        Me.lbl_Search.AutoSize = True
        Me.lbl_Search.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Search.ForeColor = System.Drawing.Color.White
        Me.lbl_Search.Location = New System.Drawing.Point(896, 4)
        Me.lbl_Search.Name = "lbl_Search"
        Me.lbl_Search.Size = New System.Drawing.Size(48, 16)
        Me.lbl_Search.TabIndex = 68
        Me.lbl_Search.Text = "Search"
        '
        'txt_Search
        '
        Me.txt_Search.AutoFormat = CType(0, CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS)
        Me.txt_Search.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Search.CustomInputTypeString = Nothing
        Me.txt_Search.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Search.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Search.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Search.ForeColor = System.Drawing.Color.Black
        Me.txt_Search.InputType = CType(7, CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS)
        Me.txt_Search.IsValidated = False
        Me.txt_Search.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Search.Location = New System.Drawing.Point(737, 3)
        Me.txt_Search.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Search.MandatoryField = False
        Me.txt_Search.MaxLength = 20
        Me.txt_Search.Name = "txt_Search"
        Me.txt_Search.Precision = CType(0, CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS)
        Me.txt_Search.RegularExpression = Nothing
        Me.txt_Search.RegularExpressionErrorMessage = Nothing
        Me.txt_Search.ShowMessage = True
        Me.txt_Search.Size = New System.Drawing.Size(149, 20)
        Me.txt_Search.TabIndex = 9
        '
        'btn_Clear
        '
        Me.btn_Clear.BackColor = System.Drawing.Color.Black
        Me.btn_Clear.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_Clear.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Clear.ForeColor = System.Drawing.Color.White
        Me.btn_Clear.Image = My.Resources.Resources.cross_script
        Me.btn_Clear.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Clear.Location = New System.Drawing.Point(708, 5)
        Me.btn_Clear.Name = "btn_Clear"
        Me.btn_Clear.Size = New System.Drawing.Size(22, 16)
        Me.btn_Clear.TabIndex = 67
        Me.btn_Clear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Clear.UseVisualStyleBackColor = False
        '
        'ddl_template
        '
        Me.ddl_template.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_template.ArrowColor = System.Drawing.Color.Green
        Me.ddl_template.BackColor = System.Drawing.Color.White
        Me.ddl_template.BindedControl = Nothing
        Me.ddl_template.BorderStyle = CType(1, CustomComboBox.TipiBordi)
        Me.ddl_template.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_template.ColumnNum = 1
        Me.ddl_template.ColumnWidth = "121"
        Me.ddl_template.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_template.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_template.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_template.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_template.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_template.DisplayMember = "Text"
        Me.ddl_template.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_template.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_template.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_template.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_template.DropDownStyle = CType(0, CustomComboBox.CustomDropDownStyle)
        Me.ddl_template.DropDownWidth = 141
        Me.ddl_template.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.ddl_template.ForeColor = System.Drawing.Color.Black
        Me.ddl_template.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_template.GridLineHorizontal = False
        Me.ddl_template.GridLineVertical = False
        Me.ddl_template.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_template.HighlightBorderOnMouseEvents = True
        Me.ddl_template.LoadingType = CType(0, CustomComboBox.CaricamentoCombo)
        Me.ddl_template.Location = New System.Drawing.Point(539, 3)
        Me.ddl_template.ManagingFastMouseMoving = True
        Me.ddl_template.ManagingFastMouseMovingInterval = 30
        Me.ddl_template.Name = "ddl_template"
        Me.ddl_template.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_template.SelectedItem = Nothing
        Me.ddl_template.SelectedValue = Nothing
        Me.ddl_template.Size = New System.Drawing.Size(165, 24)
        Me.ddl_template.TabIndex = 8
        '
        'Lbl_Template
        '
        Me.Lbl_Template.AutoSize = True
        Me.Lbl_Template.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Template.ForeColor = System.Drawing.Color.White
        Me.Lbl_Template.Location = New System.Drawing.Point(471, 7)
        Me.Lbl_Template.Name = "Lbl_Template"
        Me.Lbl_Template.Size = New System.Drawing.Size(62, 16)
        Me.Lbl_Template.TabIndex = 64
        Me.Lbl_Template.Text = "Template"
        '
        'rb_Email
        '
        Me.rb_Email.AutoSize = True
        Me.rb_Email.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.rb_Email.ForeColor = System.Drawing.Color.White
        Me.rb_Email.Location = New System.Drawing.Point(348, 3)
        Me.rb_Email.Name = "rb_Email"
        Me.rb_Email.Size = New System.Drawing.Size(57, 20)
        Me.rb_Email.TabIndex = 7
        Me.rb_Email.TabStop = True
        Me.rb_Email.Text = "Email"
        Me.rb_Email.UseVisualStyleBackColor = True
        '
        'rb_sms
        '
        Me.rb_sms.AutoSize = True
        Me.rb_sms.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.rb_sms.ForeColor = System.Drawing.Color.White
        Me.rb_sms.Location = New System.Drawing.Point(273, 5)
        Me.rb_sms.Name = "rb_sms"
        Me.rb_sms.Size = New System.Drawing.Size(52, 20)
        Me.rb_sms.TabIndex = 6
        Me.rb_sms.TabStop = True
        Me.rb_sms.Text = "SMS"
        Me.rb_sms.UseVisualStyleBackColor = True
        '
        'ddl_class
        '
        Me.ddl_class.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_class.ArrowColor = System.Drawing.Color.Green
        Me.ddl_class.BackColor = System.Drawing.Color.White
        Me.ddl_class.BindedControl = Nothing
        Me.ddl_class.BorderStyle = CType(1, CustomComboBox.TipiBordi)
        Me.ddl_class.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_class.ColumnNum = 1
        Me.ddl_class.ColumnWidth = "121"
        Me.ddl_class.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_class.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_class.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_class.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_class.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_class.DisplayMember = "Text"
        Me.ddl_class.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_class.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_class.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_class.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_class.DropDownStyle = CType(0, CustomComboBox.CustomDropDownStyle)
        Me.ddl_class.DropDownWidth = 141
        Me.ddl_class.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.ddl_class.ForeColor = System.Drawing.Color.Black
        Me.ddl_class.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_class.GridLineHorizontal = False
        Me.ddl_class.GridLineVertical = False
        Me.ddl_class.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_class.HighlightBorderOnMouseEvents = True
        Me.ddl_class.LoadingType = CType(0, CustomComboBox.CaricamentoCombo)
        Me.ddl_class.Location = New System.Drawing.Point(78, 1)
        Me.ddl_class.ManagingFastMouseMoving = True
        Me.ddl_class.ManagingFastMouseMovingInterval = 30
        Me.ddl_class.Name = "ddl_class"
        Me.ddl_class.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_class.SelectedItem = Nothing
        Me.ddl_class.SelectedValue = Nothing
        Me.ddl_class.Size = New System.Drawing.Size(176, 24)
        Me.ddl_class.TabIndex = 58
        '
        'Lbl_class
        '
        Me.Lbl_class.AutoSize = True
        Me.Lbl_class.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_class.ForeColor = System.Drawing.Color.White
        Me.Lbl_class.Location = New System.Drawing.Point(31, 4)
        Me.Lbl_class.Name = "Lbl_class"
        Me.Lbl_class.Size = New System.Drawing.Size(38, 16)
        Me.Lbl_class.TabIndex = 57
        Me.Lbl_class.Text = "Class"
        '
        'lbl_Maste_1
        '
        Me.lbl_Maste_1.AutoSize = True
        Me.lbl_Maste_1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Maste_1.ForeColor = System.Drawing.Color.White
        Me.lbl_Maste_1.Location = New System.Drawing.Point(610, -21)
        Me.lbl_Maste_1.Name = "lbl_Maste_1"
        Me.lbl_Maste_1.Size = New System.Drawing.Size(47, 16)
        Me.lbl_Maste_1.TabIndex = 56
        Me.lbl_Maste_1.Text = "Branch"
        '
        'ddl_dept
        '
        Me.ddl_dept.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_dept.ArrowColor = System.Drawing.Color.Green
        Me.ddl_dept.BackColor = System.Drawing.Color.White
        Me.ddl_dept.BindedControl = Nothing
        Me.ddl_dept.BorderStyle = CType(1, CustomComboBox.TipiBordi)
        Me.ddl_dept.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_dept.ColumnNum = 1
        Me.ddl_dept.ColumnWidth = "121"
        Me.ddl_dept.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_dept.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_dept.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_dept.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_dept.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_dept.DisplayMember = "Text"
        Me.ddl_dept.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_dept.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_dept.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_dept.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_dept.DropDownStyle = CType(0, CustomComboBox.CustomDropDownStyle)
        Me.ddl_dept.DropDownWidth = 141
        Me.ddl_dept.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.ddl_dept.ForeColor = System.Drawing.Color.Black
        Me.ddl_dept.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_dept.GridLineHorizontal = False
        Me.ddl_dept.GridLineVertical = False
        Me.ddl_dept.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_dept.HighlightBorderOnMouseEvents = True
        Me.ddl_dept.LoadingType = CType(0, CustomComboBox.CaricamentoCombo)
        Me.ddl_dept.Location = New System.Drawing.Point(82, 63)
        Me.ddl_dept.ManagingFastMouseMoving = True
        Me.ddl_dept.ManagingFastMouseMovingInterval = 30
        Me.ddl_dept.Name = "ddl_dept"
        Me.ddl_dept.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_dept.SelectedItem = Nothing
        Me.ddl_dept.SelectedValue = Nothing
        Me.ddl_dept.Size = New System.Drawing.Size(174, 24)
        Me.ddl_dept.TabIndex = 5
        Me.ddl_dept.Visible = False
        '
        'Lbl_dept
        '
        Me.Lbl_dept.AutoSize = True
        Me.Lbl_dept.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_dept.ForeColor = System.Drawing.Color.White
        Me.Lbl_dept.Location = New System.Drawing.Point(4, 66)
        Me.Lbl_dept.Name = "Lbl_dept"
        Me.Lbl_dept.Size = New System.Drawing.Size(75, 16)
        Me.Lbl_dept.TabIndex = 59
        Me.Lbl_dept.Text = "Department"
        Me.Lbl_dept.Visible = False
        '
        'ddl_SelectUser
        '
        Me.ddl_SelectUser.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_SelectUser.ArrowColor = System.Drawing.Color.Green
        Me.ddl_SelectUser.BackColor = System.Drawing.Color.White
        Me.ddl_SelectUser.BindedControl = Nothing
        Me.ddl_SelectUser.BorderStyle = CType(1, CustomComboBox.TipiBordi)
        Me.ddl_SelectUser.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_SelectUser.ColumnNum = 1
        Me.ddl_SelectUser.ColumnWidth = "121"
        Me.ddl_SelectUser.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_SelectUser.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_SelectUser.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_SelectUser.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_SelectUser.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_SelectUser.DisplayMember = "Text"
        Me.ddl_SelectUser.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_SelectUser.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_SelectUser.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_SelectUser.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_SelectUser.DropDownStyle = CType(0, CustomComboBox.CustomDropDownStyle)
        Me.ddl_SelectUser.DropDownWidth = 141
        Me.ddl_SelectUser.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.ddl_SelectUser.ForeColor = System.Drawing.Color.Black
        Me.ddl_SelectUser.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_SelectUser.GridLineHorizontal = False
        Me.ddl_SelectUser.GridLineVertical = False
        Me.ddl_SelectUser.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_SelectUser.HighlightBorderOnMouseEvents = True
        Me.ddl_SelectUser.LoadingType = CType(0, CustomComboBox.CaricamentoCombo)
        Me.ddl_SelectUser.Location = New System.Drawing.Point(346, 2)
        Me.ddl_SelectUser.ManagingFastMouseMoving = True
        Me.ddl_SelectUser.ManagingFastMouseMovingInterval = 30
        Me.ddl_SelectUser.Name = "ddl_SelectUser"
        Me.ddl_SelectUser.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_SelectUser.SelectedItem = Nothing
        Me.ddl_SelectUser.SelectedValue = Nothing
        Me.ddl_SelectUser.Size = New System.Drawing.Size(137, 24)
        Me.ddl_SelectUser.TabIndex = 2
        '
        'lbl_Selectuser
        '
        Me.lbl_Selectuser.AutoSize = True
        Me.lbl_Selectuser.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Selectuser.ForeColor = System.Drawing.Color.White
        Me.lbl_Selectuser.Location = New System.Drawing.Point(272, 4)
        Me.lbl_Selectuser.Name = "lbl_Selectuser"
        Me.lbl_Selectuser.Size = New System.Drawing.Size(73, 16)
        Me.lbl_Selectuser.TabIndex = 20
        Me.lbl_Selectuser.Text = "Select User"
        '
        'Lbl_Session
        '
        Me.Lbl_Session.AutoSize = True
        Me.Lbl_Session.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Session.ForeColor = System.Drawing.Color.White
        Me.Lbl_Session.Location = New System.Drawing.Point(20, 5)
        Me.Lbl_Session.Name = "Lbl_Session"
        Me.Lbl_Session.Size = New System.Drawing.Size(52, 16)
        Me.Lbl_Session.TabIndex = 24
        Me.Lbl_Session.Text = "Session"
        '
        'ddlSession
        '
        Me.ddlSession.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddlSession.ArrowColor = System.Drawing.Color.Green
        Me.ddlSession.BindedControl = Nothing
        Me.ddlSession.BorderStyle = CType(1, CustomComboBox.TipiBordi)
        Me.ddlSession.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddlSession.ColumnNum = 1
        Me.ddlSession.ColumnWidth = "121"
        Me.ddlSession.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddlSession.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddlSession.DisabledBackColor = System.Drawing.Color.White
        Me.ddlSession.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddlSession.DisabledForeColor = System.Drawing.Color.Black
        Me.ddlSession.DisplayMember = "Text"
        Me.ddlSession.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddlSession.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddlSession.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddlSession.DropDownForeColor = System.Drawing.Color.Black
        Me.ddlSession.DropDownStyle = CType(0, CustomComboBox.CustomDropDownStyle)
        Me.ddlSession.DropDownWidth = 141
        Me.ddlSession.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.ddlSession.GridLineColor = System.Drawing.Color.LightGray
        Me.ddlSession.GridLineHorizontal = False
        Me.ddlSession.GridLineVertical = False
        Me.ddlSession.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddlSession.HighlightBorderOnMouseEvents = True
        Me.ddlSession.LoadingType = CType(0, CustomComboBox.CaricamentoCombo)
        Me.ddlSession.Location = New System.Drawing.Point(79, 2)
        Me.ddlSession.ManagingFastMouseMoving = True
        Me.ddlSession.ManagingFastMouseMovingInterval = 30
        Me.ddlSession.Name = "ddlSession"
        Me.ddlSession.NormalBorderColor = System.Drawing.Color.Black
        Me.ddlSession.SelectedItem = Nothing
        Me.ddlSession.SelectedValue = Nothing
        Me.ddlSession.Size = New System.Drawing.Size(175, 24)
        Me.ddlSession.TabIndex = 1
        '
        'lbl_Status
        '
        Me.lbl_Status.AutoSize = True
        Me.lbl_Status.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Status.ForeColor = System.Drawing.Color.White
        Me.lbl_Status.Location = New System.Drawing.Point(503, 4)
        Me.lbl_Status.Name = "lbl_Status"
        Me.lbl_Status.Size = New System.Drawing.Size(44, 16)
        Me.lbl_Status.TabIndex = 29
        Me.lbl_Status.Text = "Status"
        '
        'ddl_StuStatus
        '
        Me.ddl_StuStatus.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_StuStatus.ArrowColor = System.Drawing.Color.Green
        Me.ddl_StuStatus.BindedControl = Nothing
        Me.ddl_StuStatus.BorderStyle = CType(1, CustomComboBox.TipiBordi)
        Me.ddl_StuStatus.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_StuStatus.ColumnNum = 1
        Me.ddl_StuStatus.ColumnWidth = "75"
        Me.ddl_StuStatus.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_StuStatus.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_StuStatus.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_StuStatus.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_StuStatus.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_StuStatus.DisplayMember = "Text"
        Me.ddl_StuStatus.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_StuStatus.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_StuStatus.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_StuStatus.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_StuStatus.DropDownStyle = CType(0, CustomComboBox.CustomDropDownStyle)
        Me.ddl_StuStatus.DropDownWidth = 75
        Me.ddl_StuStatus.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.ddl_StuStatus.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_StuStatus.GridLineHorizontal = False
        Me.ddl_StuStatus.GridLineVertical = False
        Me.ddl_StuStatus.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_StuStatus.HighlightBorderOnMouseEvents = True
        Me.ddl_StuStatus.LoadingType = CType(0, CustomComboBox.CaricamentoCombo)
        Me.ddl_StuStatus.Location = New System.Drawing.Point(555, 1)
        Me.ddl_StuStatus.ManagingFastMouseMoving = True
        Me.ddl_StuStatus.ManagingFastMouseMovingInterval = 30
        Me.ddl_StuStatus.Name = "ddl_StuStatus"
        Me.ddl_StuStatus.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_StuStatus.SelectedItem = Nothing
        Me.ddl_StuStatus.SelectedValue = Nothing
        Me.ddl_StuStatus.Size = New System.Drawing.Size(93, 24)
        Me.ddl_StuStatus.TabIndex = 3
        Me.ddl_StuStatus.Text = "All"
        '
        'ddl_branch
        '
        Me.ddl_branch.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_branch.ArrowColor = System.Drawing.Color.Green
        Me.ddl_branch.BackColor = System.Drawing.Color.White
        Me.ddl_branch.BindedControl = Nothing
        Me.ddl_branch.BorderStyle = CType(1, CustomComboBox.TipiBordi)
        Me.ddl_branch.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_branch.ColumnNum = 1
        Me.ddl_branch.ColumnWidth = "121"
        Me.ddl_branch.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_branch.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_branch.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_branch.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_branch.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_branch.DisplayMember = "Text"
        Me.ddl_branch.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_branch.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_branch.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_branch.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_branch.DropDownStyle = CType(0, CustomComboBox.CustomDropDownStyle)
        Me.ddl_branch.DropDownWidth = 141
        Me.ddl_branch.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.ddl_branch.ForeColor = System.Drawing.Color.Black
        Me.ddl_branch.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_branch.GridLineHorizontal = False
        Me.ddl_branch.GridLineVertical = False
        Me.ddl_branch.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_branch.HighlightBorderOnMouseEvents = True
        Me.ddl_branch.LoadingType = CType(0, CustomComboBox.CaricamentoCombo)
        Me.ddl_branch.Location = New System.Drawing.Point(751, 0)
        Me.ddl_branch.ManagingFastMouseMoving = True
        Me.ddl_branch.ManagingFastMouseMovingInterval = 30
        Me.ddl_branch.Name = "ddl_branch"
        Me.ddl_branch.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_branch.SelectedItem = Nothing
        Me.ddl_branch.SelectedValue = Nothing
        Me.ddl_branch.Size = New System.Drawing.Size(165, 24)
        Me.ddl_branch.TabIndex = 4
        '
        'Lbl_branch
        '
        Me.Lbl_branch.AutoSize = True
        Me.Lbl_branch.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_branch.ForeColor = System.Drawing.Color.White
        Me.Lbl_branch.Location = New System.Drawing.Point(702, 3)
        Me.Lbl_branch.Name = "Lbl_branch"
        Me.Lbl_branch.Size = New System.Drawing.Size(47, 16)
        Me.Lbl_branch.TabIndex = 63
        Me.Lbl_branch.Text = "Branch"
        '
        'lbl_From
        '
        Me.lbl_From.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_From.AutoSize = True
        Me.lbl_From.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_From.ForeColor = System.Drawing.Color.White
        Me.lbl_From.Location = New System.Drawing.Point(706, 4)
        Me.lbl_From.Name = "lbl_From"
        Me.lbl_From.Size = New System.Drawing.Size(38, 16)
        Me.lbl_From.TabIndex = 64
        Me.lbl_From.Text = "From"
        Me.lbl_From.Visible = False
        '
        'dtp_From
        '
        Me.dtp_From.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtp_From.CustomFormat = "dd/MM/yyyy"
        Me.dtp_From.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_From.Location = New System.Drawing.Point(751, 3)
        Me.dtp_From.Name = "dtp_From"
        Me.dtp_From.Size = New System.Drawing.Size(98, 20)
        Me.dtp_From.TabIndex = 4
        Me.dtp_From.Value = New Date(1900, 1, 1, 10, 17, 0, 0)
        Me.dtp_From.Visible = False
        '
        'pnl1
        '
        Me.pnl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnl1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl1.Controls.Add(Me.dtp_To)
        Me.pnl1.Controls.Add(Me.lbl_To)
        Me.pnl1.Controls.Add(Me.dtp_From)
        Me.pnl1.Controls.Add(Me.lbl_From)
        Me.pnl1.Controls.Add(Me.Lbl_branch)
        Me.pnl1.Controls.Add(Me.ddl_branch)
        Me.pnl1.Controls.Add(Me.ddl_StuStatus)
        Me.pnl1.Controls.Add(Me.lbl_Status)
        Me.pnl1.Controls.Add(Me.ddlSession)
        Me.pnl1.Controls.Add(Me.Lbl_Session)
        Me.pnl1.Controls.Add(Me.lbl_Selectuser)
        Me.pnl1.Controls.Add(Me.ddl_SelectUser)
        Me.pnl1.Location = New System.Drawing.Point(1, 34)
        Me.pnl1.Name = "pnl1"
        Me.pnl1.Size = New System.Drawing.Size(952, 25)
        Me.pnl1.TabIndex = 29
        '
        'dtp_To
        '
        Me.dtp_To.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtp_To.CustomFormat = "dd/MM/yyyy"
        Me.dtp_To.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_To.Location = New System.Drawing.Point(751, 1)
        Me.dtp_To.Name = "dtp_To"
        Me.dtp_To.Size = New System.Drawing.Size(98, 20)
        Me.dtp_To.TabIndex = 66
        Me.dtp_To.Value = New Date(1900, 1, 1, 10, 17, 0, 0)
        Me.dtp_To.Visible = False
        '
        'lbl_To
        '
        Me.lbl_To.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_To.AutoSize = True
        Me.lbl_To.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_To.ForeColor = System.Drawing.Color.White
        Me.lbl_To.Location = New System.Drawing.Point(727, 5)
        Me.lbl_To.Name = "lbl_To"
        Me.lbl_To.Size = New System.Drawing.Size(23, 16)
        Me.lbl_To.TabIndex = 65
        Me.lbl_To.Text = "To"
        Me.lbl_To.Visible = False
        '
        'pnl_Export
        '
        Me.pnl_Export.Controls.Add(Me.pro_Export)
        Me.pnl_Export.Controls.Add(Me.lbl_proPer)
        Me.pnl_Export.Location = New System.Drawing.Point(299, 237)
        Me.pnl_Export.Name = "pnl_Export"
        Me.pnl_Export.Size = New System.Drawing.Size(354, 51)
        Me.pnl_Export.TabIndex = 60
        Me.pnl_Export.Visible = False
        '
        'pro_Export
        '
        Me.pro_Export.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pro_Export.ForeColor = System.Drawing.Color.Green
        Me.pro_Export.Location = New System.Drawing.Point(54, 16)
        Me.pro_Export.Name = "pro_Export"
        Me.pro_Export.Size = New System.Drawing.Size(229, 19)
        Me.pro_Export.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pro_Export.TabIndex = 21
        Me.pro_Export.Visible = False
        '
        'lbl_proPer
        '
        Me.lbl_proPer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_proPer.AutoSize = True
        Me.lbl_proPer.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_proPer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_proPer.Location = New System.Drawing.Point(310, 17)
        Me.lbl_proPer.Name = "lbl_proPer"
        Me.lbl_proPer.Size = New System.Drawing.Size(20, 16)
        Me.lbl_proPer.TabIndex = 22
        Me.lbl_proPer.Text = "%"
        Me.lbl_proPer.Visible = False
        '
        'UserControl_EmailSms
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DimGray
        Me.Controls.Add(Me.pnl_Export)
        Me.Controls.Add(Me.ddl_dept)
        Me.Controls.Add(Me.Lbl_dept)
        Me.Controls.Add(Me.chk_All)
        Me.Controls.Add(Me.DgvMain)
        Me.Controls.Add(Me.pnl1)
        Me.Controls.Add(Me.Panel)
        Me.Controls.Add(Me.pnlFrmHeader)
        Me.Location = New System.Drawing.Point(100, 100)
        Me.Name = "UserControl_EmailSms"
        Me.Size = New System.Drawing.Size(953, 525)
        Me.pnlFrmHeader.ResumeLayout(False)
        Me.pnlFrmHeader.PerformLayout()
        CType(Me.DgvMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel.ResumeLayout(False)
        Me.Panel.PerformLayout()
        Me.pnl1.ResumeLayout(False)
        Me.pnl1.PerformLayout()
        Me.pnl_Export.ResumeLayout(False)
        Me.pnl_Export.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
