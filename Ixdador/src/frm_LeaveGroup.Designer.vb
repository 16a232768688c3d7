<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_LeaveGroup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_LeaveGroup))
        Me.txt_LeaveGroup = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_remarks = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label3 = New System.Windows.Forms.Label()
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.btn_Apply = New System.Windows.Forms.Button()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.dgv_LeaveList = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Label9 = New System.Windows.Forms.Label()
        Me.dtp_Applicable = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chk_LeaveContinu = New System.Windows.Forms.CheckBox()
        Me.ddl_HalfLeave = New CustomComboBox()
        Me.pnl_RuleSetting = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.chk_LeaveMonthly = New System.Windows.Forms.CheckBox()
        Me.ddl_FullLeave = New CustomComboBox()
        Me.chk_RulesOption = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.dtp_YearFrom = New System.Windows.Forms.DateTimePicker()
        Me.dtp_YearTill = New System.Windows.Forms.DateTimePicker()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.Rectangle_LeavePeriod = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.pnl_Header.SuspendLayout()
        CType(Me.dgv_LeaveList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_RuleSetting.SuspendLayout()
        Me.SuspendLayout()
        '
        'txt_LeaveGroup
        '
        Me.txt_LeaveGroup.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_NOAUTOFORMAT
        Me.txt_LeaveGroup.CustomInputTypeString = Nothing
        Me.txt_LeaveGroup.DisabledBackColor = System.Drawing.Color.White
        Me.txt_LeaveGroup.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_LeaveGroup.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_LeaveGroup.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_TUTTI
        Me.txt_LeaveGroup.IsValidated = False
        Me.txt_LeaveGroup.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_LeaveGroup.Location = New System.Drawing.Point(98, 47)
        Me.txt_LeaveGroup.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_LeaveGroup.MandatoryField = False
        Me.txt_LeaveGroup.MaxLength = 50
        Me.txt_LeaveGroup.Name = "txt_LeaveGroup"
        Me.txt_LeaveGroup.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_NESSUNO
        Me.txt_LeaveGroup.RegularExpression = Nothing
        Me.txt_LeaveGroup.RegularExpressionErrorMessage = Nothing
        Me.txt_LeaveGroup.ShowMessage = True
        Me.txt_LeaveGroup.Size = New System.Drawing.Size(239, 22)
        Me.txt_LeaveGroup.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(19, 50)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 14)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Leave Group"
        '
        'txt_remarks
        '
        Me.txt_remarks.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_NOAUTOFORMAT
        Me.txt_remarks.CustomInputTypeString = Nothing
        Me.txt_remarks.DisabledBackColor = System.Drawing.Color.White
        Me.txt_remarks.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_remarks.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_remarks.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_TUTTI
        Me.txt_remarks.IsValidated = False
        Me.txt_remarks.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_remarks.Location = New System.Drawing.Point(98, 77)
        Me.txt_remarks.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_remarks.MandatoryField = False
        Me.txt_remarks.MaxLength = 200
        Me.txt_remarks.Name = "txt_remarks"
        Me.txt_remarks.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_NESSUNO
        Me.txt_remarks.RegularExpression = Nothing
        Me.txt_remarks.RegularExpressionErrorMessage = Nothing
        Me.txt_remarks.ShowMessage = True
        Me.txt_remarks.Size = New System.Drawing.Size(455, 22)
        Me.txt_remarks.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(19, 81)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 14)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Remarks"
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.btn_Apply)
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Controls.Add(Me.btn_Save)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(794, 33)
        Me.pnl_Header.TabIndex = 15
        '
        'btn_Apply
        '
        Me.btn_Apply.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Apply.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Apply.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Apply.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Apply.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Apply.ForeColor = System.Drawing.Color.White
        Me.btn_Apply.Image = My.Resources.Resources.Ok_icon
        Me.btn_Apply.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Apply.Location = New System.Drawing.Point(570, 1)
        Me.btn_Apply.Name = "btn_Apply"
        Me.btn_Apply.Size = New System.Drawing.Size(138, 30)
        Me.btn_Apply.TabIndex = 8
        Me.btn_Apply.Text = "&Apply to Employee"
        Me.btn_Apply.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Apply.UseVisualStyleBackColor = False
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(3, 9)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(129, 14)
        Me.lbl_Header.TabIndex = 7
        Me.lbl_Header.Text = "Leave Group Master"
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
        Me.btn_Exit.Location = New System.Drawing.Point(710, 1)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.Size = New System.Drawing.Size(80, 30)
        Me.btn_Exit.TabIndex = 6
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
        Me.btn_Save.Location = New System.Drawing.Point(488, 1)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(80, 30)
        Me.btn_Save.TabIndex = 5
        Me.btn_Save.Text = "&Save"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'dgv_LeaveList
        '
        Me.dgv_LeaveList.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_LeaveList.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_LeaveList.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_LeaveList.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_LeaveList.CellForeColor = System.Drawing.Color.Black
        Me.dgv_LeaveList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_LeaveList.GridDateFormat = Nothing
        Me.dgv_LeaveList.Location = New System.Drawing.Point(2, 139)
        Me.dgv_LeaveList.Name = "dgv_LeaveList"
        Me.dgv_LeaveList.RowHeadersVisible = False
        Me.dgv_LeaveList.Size = New System.Drawing.Size(790, 226)
        Me.dgv_LeaveList.TabIndex = 0
        '
        'ep
        '
        Me.ep.ContainerControl = Me
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(341, 51)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(15, 14)
        Me.Label9.TabIndex = 88
        Me.Label9.Text = "*"
        '
        'dtp_Applicable
        '
        Me.dtp_Applicable.CustomFormat = "MMM/yyyy"
        Me.dtp_Applicable.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_Applicable.Location = New System.Drawing.Point(461, 47)
        Me.dtp_Applicable.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_Applicable.Name = "dtp_Applicable"
        Me.dtp_Applicable.Size = New System.Drawing.Size(103, 22)
        Me.dtp_Applicable.TabIndex = 89
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(361, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 14)
        Me.Label2.TabIndex = 90
        Me.Label2.Text = "Applicable Month"
        '
        'chk_LeaveContinu
        '
        Me.chk_LeaveContinu.AutoSize = True
        Me.chk_LeaveContinu.Location = New System.Drawing.Point(24, 27)
        Me.chk_LeaveContinu.Name = "chk_LeaveContinu"
        Me.chk_LeaveContinu.Size = New System.Drawing.Size(287, 18)
        Me.chk_LeaveContinu.TabIndex = 0
        Me.chk_LeaveContinu.Text = "If Person is continuous late, Deduct from Leave"
        Me.chk_LeaveContinu.UseVisualStyleBackColor = True
        '
        'ddl_HalfLeave
        '
        Me.ddl_HalfLeave.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_HalfLeave.ArrowColor = System.Drawing.Color.Black
        Me.ddl_HalfLeave.BindedControl = CType(resources.GetObject("ddl_HalfLeave.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_HalfLeave.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_HalfLeave.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_HalfLeave.ColumnNum = 1
        Me.ddl_HalfLeave.ColumnWidth = "121"
        Me.ddl_HalfLeave.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_HalfLeave.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_HalfLeave.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_HalfLeave.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_HalfLeave.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_HalfLeave.DisplayMember = "Text"
        Me.ddl_HalfLeave.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_HalfLeave.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_HalfLeave.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_HalfLeave.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_HalfLeave.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDown
        Me.ddl_HalfLeave.DropDownWidth = 141
        Me.ddl_HalfLeave.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_HalfLeave.GridLineHorizontal = False
        Me.ddl_HalfLeave.GridLineVertical = False
        Me.ddl_HalfLeave.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_HalfLeave.HighlightBorderOnMouseEvents = True
        Me.ddl_HalfLeave.LoadingType = CustomComboBox.CaricamentoCombo.ComboBoxItem
        Me.ddl_HalfLeave.Location = New System.Drawing.Point(311, 25)
        Me.ddl_HalfLeave.ManagingFastMouseMoving = True
        Me.ddl_HalfLeave.ManagingFastMouseMovingInterval = 30
        Me.ddl_HalfLeave.Name = "ddl_HalfLeave"
        Me.ddl_HalfLeave.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_HalfLeave.SelectedItem = Nothing
        Me.ddl_HalfLeave.SelectedValue = Nothing
        Me.ddl_HalfLeave.Size = New System.Drawing.Size(120, 23)
        Me.ddl_HalfLeave.TabIndex = 1
        '
        'pnl_RuleSetting
        '
        Me.pnl_RuleSetting.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_RuleSetting.Controls.Add(Me.chk_RulesOption)
        Me.pnl_RuleSetting.Controls.Add(Me.Label5)
        Me.pnl_RuleSetting.Controls.Add(Me.Label4)
        Me.pnl_RuleSetting.Controls.Add(Me.chk_LeaveMonthly)
        Me.pnl_RuleSetting.Controls.Add(Me.ddl_FullLeave)
        Me.pnl_RuleSetting.Controls.Add(Me.chk_LeaveContinu)
        Me.pnl_RuleSetting.Controls.Add(Me.ddl_HalfLeave)
        Me.pnl_RuleSetting.Location = New System.Drawing.Point(22, 106)
        Me.pnl_RuleSetting.Name = "pnl_RuleSetting"
        Me.pnl_RuleSetting.Size = New System.Drawing.Size(696, 27)
        Me.pnl_RuleSetting.TabIndex = 91
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(444, 57)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(203, 13)
        Me.Label5.TabIndex = 39
        Me.Label5.Text = "(as per Rule 10 && 11 of Employee Group)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(444, 28)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(203, 13)
        Me.Label4.TabIndex = 38
        Me.Label4.Text = "(as per Rule 23 && 24 of Employee Group)"
        '
        'chk_LeaveMonthly
        '
        Me.chk_LeaveMonthly.AutoSize = True
        Me.chk_LeaveMonthly.Location = New System.Drawing.Point(24, 53)
        Me.chk_LeaveMonthly.Name = "chk_LeaveMonthly"
        Me.chk_LeaveMonthly.Size = New System.Drawing.Size(286, 18)
        Me.chk_LeaveMonthly.TabIndex = 36
        Me.chk_LeaveMonthly.Text = "If Person is late in a month, Deduct from Leave"
        Me.chk_LeaveMonthly.UseVisualStyleBackColor = True
        '
        'ddl_FullLeave
        '
        Me.ddl_FullLeave.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_FullLeave.ArrowColor = System.Drawing.Color.Black
        Me.ddl_FullLeave.BindedControl = CType(resources.GetObject("ddl_FullLeave.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_FullLeave.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_FullLeave.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_FullLeave.ColumnNum = 1
        Me.ddl_FullLeave.ColumnWidth = "121"
        Me.ddl_FullLeave.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_FullLeave.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_FullLeave.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_FullLeave.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_FullLeave.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_FullLeave.DisplayMember = "Text"
        Me.ddl_FullLeave.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_FullLeave.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_FullLeave.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_FullLeave.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_FullLeave.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDown
        Me.ddl_FullLeave.DropDownWidth = 141
        Me.ddl_FullLeave.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_FullLeave.GridLineHorizontal = False
        Me.ddl_FullLeave.GridLineVertical = False
        Me.ddl_FullLeave.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_FullLeave.HighlightBorderOnMouseEvents = True
        Me.ddl_FullLeave.LoadingType = CustomComboBox.CaricamentoCombo.ComboBoxItem
        Me.ddl_FullLeave.Location = New System.Drawing.Point(311, 51)
        Me.ddl_FullLeave.ManagingFastMouseMoving = True
        Me.ddl_FullLeave.ManagingFastMouseMovingInterval = 30
        Me.ddl_FullLeave.Name = "ddl_FullLeave"
        Me.ddl_FullLeave.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_FullLeave.SelectedItem = Nothing
        Me.ddl_FullLeave.SelectedValue = Nothing
        Me.ddl_FullLeave.Size = New System.Drawing.Size(120, 23)
        Me.ddl_FullLeave.TabIndex = 37
        '
        'chk_RulesOption
        '
        Me.chk_RulesOption.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_RulesOption.BackColor = System.Drawing.SystemColors.Control
        Me.chk_RulesOption.FlatAppearance.BorderSize = 0
        Me.chk_RulesOption.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Highlight
        Me.chk_RulesOption.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.chk_RulesOption.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chk_RulesOption.ForeColor = System.Drawing.Color.Black
        Me.chk_RulesOption.Location = New System.Drawing.Point(2, -1)
        Me.chk_RulesOption.Name = "chk_RulesOption"
        Me.chk_RulesOption.Size = New System.Drawing.Size(693, 22)
        Me.chk_RulesOption.TabIndex = 35
        Me.chk_RulesOption.Text = "Rule Setting (If Applicable) (+)"
        Me.chk_RulesOption.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(587, 49)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(108, 14)
        Me.Label6.TabIndex = 92
        Me.Label6.Text = "Leave Period From"
        '
        'dtp_YearFrom
        '
        Me.dtp_YearFrom.CustomFormat = "MMMM"
        Me.dtp_YearFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_YearFrom.Location = New System.Drawing.Point(699, 47)
        Me.dtp_YearFrom.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_YearFrom.Name = "dtp_YearFrom"
        Me.dtp_YearFrom.ShowUpDown = True
        Me.dtp_YearFrom.Size = New System.Drawing.Size(85, 22)
        Me.dtp_YearFrom.TabIndex = 93
        Me.dtp_YearFrom.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
        '
        'dtp_YearTill
        '
        Me.dtp_YearTill.CustomFormat = "MMMM"
        Me.dtp_YearTill.Enabled = False
        Me.dtp_YearTill.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_YearTill.Location = New System.Drawing.Point(699, 72)
        Me.dtp_YearTill.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_YearTill.Name = "dtp_YearTill"
        Me.dtp_YearTill.ShowUpDown = True
        Me.dtp_YearTill.Size = New System.Drawing.Size(85, 22)
        Me.dtp_YearTill.TabIndex = 95
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(672, 76)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(21, 14)
        Me.Label7.TabIndex = 94
        Me.Label7.Text = "Till"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.Rectangle_LeavePeriod})
        Me.ShapeContainer1.Size = New System.Drawing.Size(794, 367)
        Me.ShapeContainer1.TabIndex = 96
        Me.ShapeContainer1.TabStop = False
        '
        'Rectangle_LeavePeriod
        '
        Me.Rectangle_LeavePeriod.BorderColor = System.Drawing.Color.Gray
        Me.Rectangle_LeavePeriod.Location = New System.Drawing.Point(583, 39)
        Me.Rectangle_LeavePeriod.Name = "Rectangle_LeavePeriod"
        Me.Rectangle_LeavePeriod.Size = New System.Drawing.Size(206, 60)
        '
        'frm_LeaveGroup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(794, 367)
        Me.Controls.Add(Me.dtp_YearTill)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.dtp_YearFrom)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.pnl_RuleSetting)
        Me.Controls.Add(Me.dgv_LeaveList)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.pnl_Header)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dtp_Applicable)
        Me.Controls.Add(Me.txt_LeaveGroup)
        Me.Controls.Add(Me.txt_remarks)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_LeaveGroup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Leave Group Master"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.dgv_LeaveList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_RuleSetting.ResumeLayout(False)
        Me.pnl_RuleSetting.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txt_LeaveGroup As CustomTextBox.CustomTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_remarks As CustomTextBox.CustomTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents dgv_LeaveList As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents ep As System.Windows.Forms.ErrorProvider
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtp_Applicable As System.Windows.Forms.DateTimePicker
    Friend WithEvents btn_Apply As System.Windows.Forms.Button
    Friend WithEvents chk_LeaveContinu As System.Windows.Forms.CheckBox
    Friend WithEvents ddl_HalfLeave As CustomComboBox
    Friend WithEvents pnl_RuleSetting As System.Windows.Forms.Panel
    Friend WithEvents chk_LeaveMonthly As System.Windows.Forms.CheckBox
    Friend WithEvents ddl_FullLeave As CustomComboBox
    Friend WithEvents chk_RulesOption As System.Windows.Forms.CheckBox
    Friend WithEvents dtp_YearTill As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents dtp_YearFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents Rectangle_LeavePeriod As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
