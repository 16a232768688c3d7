<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_RosterAssign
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
        Me.btn_VideoHelp = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.dgv_EmployeeDetails = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.lblFilterBy = New System.Windows.Forms.Label()
        Me.ddl_FillterBy = New CustomComboBox()
        Me.dgv_Type = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtSearch = New CustomTextBox.CustomTextBox(Me.components)
        Me.lblSearch = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ddl_Shift = New CustomComboBox()
        Me.lblRoster = New System.Windows.Forms.Label()
        Me.ddl_ShiftGroup = New CustomComboBox()
        Me.lblShiftGroup = New System.Windows.Forms.Label()
        Me.chkAll = New System.Windows.Forms.CheckBox()
        Me.chkEmployees = New System.Windows.Forms.CheckBox()
        Me.Timer_VidoHelp = New System.Windows.Forms.Timer(Me.components)
        Me.pnl_Header.SuspendLayout()
        CType(Me.dgv_EmployeeDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv_Type, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.btn_VideoHelp)
        Me.pnl_Header.Controls.Add(Me.btnDelete)
        Me.pnl_Header.Controls.Add(Me.btnCancel)
        Me.pnl_Header.Controls.Add(Me.btnNew)
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Controls.Add(Me.btn_Save)
        Me.pnl_Header.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(704, 33)
        Me.pnl_Header.TabIndex = 237
        '
        'btn_VideoHelp
        '
        Me.btn_VideoHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_VideoHelp.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_VideoHelp.FlatAppearance.BorderSize = 0
        Me.btn_VideoHelp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_VideoHelp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_VideoHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_VideoHelp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_VideoHelp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn_VideoHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_VideoHelp.Location = New System.Drawing.Point(227, 0)
        Me.btn_VideoHelp.Name = "btn_VideoHelp"
        Me.btn_VideoHelp.Size = New System.Drawing.Size(80, 30)
        Me.btn_VideoHelp.TabIndex = 251
        Me.btn_VideoHelp.Text = "Video Help"
        Me.btn_VideoHelp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_VideoHelp.UseVisualStyleBackColor = False
        '
        'btnDelete
        '
        Me.btnDelete.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnDelete.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btnDelete.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelete.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.ForeColor = System.Drawing.Color.White
        Me.btnDelete.Image = My.Resources.Resources.delete
        Me.btnDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDelete.Location = New System.Drawing.Point(311, 0)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(80, 30)
        Me.btnDelete.TabIndex = 250
        Me.btnDelete.Text = "&Delete"
        Me.btnDelete.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDelete.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnCancel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btnCancel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.Color.White
        Me.btnCancel.Image = My.Resources.Resources.close
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.Location = New System.Drawing.Point(458, 0)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 30)
        Me.btnCancel.TabIndex = 249
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnNew
        '
        Me.btnNew.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnNew.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btnNew.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btnNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNew.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNew.ForeColor = System.Drawing.Color.White
        Me.btnNew.Image = My.Resources.Resources.plus
        Me.btnNew.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNew.Location = New System.Drawing.Point(540, 0)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(80, 30)
        Me.btnNew.TabIndex = 249
        Me.btnNew.Text = "&New"
        Me.btnNew.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNew.UseVisualStyleBackColor = False
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(1, 6)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(142, 19)
        Me.lbl_Header.TabIndex = 248
        Me.lbl_Header.Text = "Roster Assignment"
        '
        'btn_Exit
        '
        Me.btn_Exit.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Exit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Exit.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Exit.ForeColor = System.Drawing.Color.White
        Me.btn_Exit.Image = My.Resources.Resources.close
        Me.btn_Exit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Exit.Location = New System.Drawing.Point(622, 0)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.Size = New System.Drawing.Size(80, 30)
        Me.btn_Exit.TabIndex = 1
        Me.btn_Exit.Text = "E&xit"
        Me.btn_Exit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Exit.UseVisualStyleBackColor = False
        '
        'btn_Save
        '
        Me.btn_Save.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Save.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Save.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Save.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Save.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Save.ForeColor = System.Drawing.Color.White
        Me.btn_Save.Image = My.Resources.Resources.Save_icon
        Me.btn_Save.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Save.Location = New System.Drawing.Point(376, 0)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(80, 30)
        Me.btn_Save.TabIndex = 0
        Me.btn_Save.Text = "&Save"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'dgv_EmployeeDetails
        '
        Me.dgv_EmployeeDetails.AllowUserToAddRows = False
        Me.dgv_EmployeeDetails.AllowUserToDeleteRows = False
        Me.dgv_EmployeeDetails.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_EmployeeDetails.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_EmployeeDetails.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_EmployeeDetails.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_EmployeeDetails.CellForeColor = System.Drawing.Color.Black
        Me.dgv_EmployeeDetails.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_EmployeeDetails.GridDateFormat = Nothing
        Me.dgv_EmployeeDetails.Location = New System.Drawing.Point(1, 179)
        Me.dgv_EmployeeDetails.Name = "dgv_EmployeeDetails"
        Me.dgv_EmployeeDetails.RowHeadersVisible = False
        Me.dgv_EmployeeDetails.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgv_EmployeeDetails.Size = New System.Drawing.Size(702, 296)
        Me.dgv_EmployeeDetails.TabIndex = 238
        '
        'lblFilterBy
        '
        Me.lblFilterBy.AutoSize = True
        Me.lblFilterBy.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFilterBy.Location = New System.Drawing.Point(4, 11)
        Me.lblFilterBy.Name = "lblFilterBy"
        Me.lblFilterBy.Size = New System.Drawing.Size(50, 14)
        Me.lblFilterBy.TabIndex = 40
        Me.lblFilterBy.Text = "Filter By"
        '
        'ddl_FillterBy
        '
        Me.ddl_FillterBy.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_FillterBy.ArrowColor = System.Drawing.Color.Green
        Me.ddl_FillterBy.BindedControl = Nothing
        Me.ddl_FillterBy.BorderStyle = CustomComboBox.TipiBordi.Flat
        Me.ddl_FillterBy.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_FillterBy.ColumnNum = 1
        Me.ddl_FillterBy.ColumnWidth = "121"
        Me.ddl_FillterBy.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_FillterBy.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_FillterBy.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_FillterBy.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_FillterBy.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_FillterBy.DisplayMember = "Text"
        Me.ddl_FillterBy.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_FillterBy.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_FillterBy.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_FillterBy.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_FillterBy.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDown
        Me.ddl_FillterBy.DropDownWidth = 141
        Me.ddl_FillterBy.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_FillterBy.GridLineHorizontal = False
        Me.ddl_FillterBy.GridLineVertical = False
        Me.ddl_FillterBy.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_FillterBy.HighlightBorderOnMouseEvents = True
        Me.ddl_FillterBy.LoadingType = CustomComboBox.CaricamentoCombo.Manual
        Me.ddl_FillterBy.Location = New System.Drawing.Point(80, 7)
        Me.ddl_FillterBy.ManagingFastMouseMoving = True
        Me.ddl_FillterBy.ManagingFastMouseMovingInterval = 30
        Me.ddl_FillterBy.MaxLength = 100
        Me.ddl_FillterBy.Name = "ddl_FillterBy"
        Me.ddl_FillterBy.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_FillterBy.SelectedItem = Nothing
        Me.ddl_FillterBy.SelectedValue = Nothing
        Me.ddl_FillterBy.Size = New System.Drawing.Size(221, 21)
        Me.ddl_FillterBy.TabIndex = 0
        '
        'dgv_Type
        '
        Me.dgv_Type.AllowUserToAddRows = False
        Me.dgv_Type.AllowUserToDeleteRows = False
        Me.dgv_Type.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Type.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Type.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_Type.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_Type.CellForeColor = System.Drawing.Color.Black
        Me.dgv_Type.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_Type.GridDateFormat = Nothing
        Me.dgv_Type.Location = New System.Drawing.Point(318, 6)
        Me.dgv_Type.Name = "dgv_Type"
        Me.dgv_Type.RowHeadersVisible = False
        Me.dgv_Type.RowTemplate.Height = 18
        Me.dgv_Type.Size = New System.Drawing.Size(383, 135)
        Me.dgv_Type.TabIndex = 239
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.txtSearch)
        Me.GroupBox1.Controls.Add(Me.lblSearch)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.ddl_Shift)
        Me.GroupBox1.Controls.Add(Me.lblRoster)
        Me.GroupBox1.Controls.Add(Me.ddl_ShiftGroup)
        Me.GroupBox1.Controls.Add(Me.lblShiftGroup)
        Me.GroupBox1.Controls.Add(Me.chkAll)
        Me.GroupBox1.Controls.Add(Me.dgv_Type)
        Me.GroupBox1.Controls.Add(Me.ddl_FillterBy)
        Me.GroupBox1.Controls.Add(Me.lblFilterBy)
        Me.GroupBox1.Location = New System.Drawing.Point(2, 29)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(702, 147)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        '
        'txtSearch
        '
        Me.txtSearch.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NoAutoFormat
        Me.txtSearch.CustomInputTypeString = Nothing
        Me.txtSearch.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txtSearch.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txtSearch.EnterFocusColor = System.Drawing.Color.Empty
        Me.txtSearch.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.All
        Me.txtSearch.IsValidated = False
        Me.txtSearch.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtSearch.Location = New System.Drawing.Point(4, 124)
        Me.txtSearch.MandatoryColor = System.Drawing.Color.Empty
        Me.txtSearch.MandatoryField = False
        Me.txtSearch.MaxLength = 100
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txtSearch.RegularExpression = Nothing
        Me.txtSearch.RegularExpressionErrorMessage = Nothing
        Me.txtSearch.ShowMessage = True
        Me.txtSearch.Size = New System.Drawing.Size(156, 20)
        Me.txtSearch.TabIndex = 250
        '
        'lblSearch
        '
        Me.lblSearch.AutoSize = True
        Me.lblSearch.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSearch.Location = New System.Drawing.Point(8, 100)
        Me.lblSearch.Name = "lblSearch"
        Me.lblSearch.Size = New System.Drawing.Size(0, 14)
        Me.lblSearch.TabIndex = 248
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(164, 127)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 14)
        Me.Label3.TabIndex = 247
        Me.Label3.Text = "Search"
        '
        'ddl_Shift
        '
        Me.ddl_Shift.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_Shift.ArrowColor = System.Drawing.Color.Green
        Me.ddl_Shift.BindedControl = Nothing
        Me.ddl_Shift.BorderStyle = CustomComboBox.TipiBordi.Flat
        Me.ddl_Shift.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Shift.ColumnNum = 4
        Me.ddl_Shift.ColumnWidth = "100;60;50;0"
        Me.ddl_Shift.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Shift.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Shift.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_Shift.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_Shift.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_Shift.DisplayMember = "Text"
        Me.ddl_Shift.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Shift.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Shift.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Shift.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Shift.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDown
        Me.ddl_Shift.DropDownWidth = 383
        Me.ddl_Shift.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Shift.GridLineHorizontal = False
        Me.ddl_Shift.GridLineVertical = False
        Me.ddl_Shift.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Shift.HighlightBorderOnMouseEvents = True
        Me.ddl_Shift.LoadingType = CustomComboBox.CaricamentoCombo.Manual
        Me.ddl_Shift.Location = New System.Drawing.Point(80, 67)
        Me.ddl_Shift.ManagingFastMouseMoving = True
        Me.ddl_Shift.ManagingFastMouseMovingInterval = 30
        Me.ddl_Shift.MaxLength = 100
        Me.ddl_Shift.Name = "ddl_Shift"
        Me.ddl_Shift.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Shift.SelectedItem = Nothing
        Me.ddl_Shift.SelectedValue = Nothing
        Me.ddl_Shift.Size = New System.Drawing.Size(221, 21)
        Me.ddl_Shift.TabIndex = 243
        '
        'lblRoster
        '
        Me.lblRoster.AutoSize = True
        Me.lblRoster.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRoster.Location = New System.Drawing.Point(3, 71)
        Me.lblRoster.Name = "lblRoster"
        Me.lblRoster.Size = New System.Drawing.Size(42, 14)
        Me.lblRoster.TabIndex = 244
        Me.lblRoster.Text = "Roster"
        '
        'ddl_ShiftGroup
        '
        Me.ddl_ShiftGroup.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_ShiftGroup.ArrowColor = System.Drawing.Color.Green
        Me.ddl_ShiftGroup.BindedControl = Nothing
        Me.ddl_ShiftGroup.BorderStyle = CustomComboBox.TipiBordi.Flat
        Me.ddl_ShiftGroup.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_ShiftGroup.ColumnNum = 2
        Me.ddl_ShiftGroup.ColumnWidth = "121;0"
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
        Me.ddl_ShiftGroup.LoadingType = CustomComboBox.CaricamentoCombo.Manual
        Me.ddl_ShiftGroup.Location = New System.Drawing.Point(80, 38)
        Me.ddl_ShiftGroup.ManagingFastMouseMoving = True
        Me.ddl_ShiftGroup.ManagingFastMouseMovingInterval = 30
        Me.ddl_ShiftGroup.MaxLength = 100
        Me.ddl_ShiftGroup.Name = "ddl_ShiftGroup"
        Me.ddl_ShiftGroup.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_ShiftGroup.SelectedItem = Nothing
        Me.ddl_ShiftGroup.SelectedValue = Nothing
        Me.ddl_ShiftGroup.Size = New System.Drawing.Size(221, 21)
        Me.ddl_ShiftGroup.TabIndex = 241
        '
        'lblShiftGroup
        '
        Me.lblShiftGroup.AutoSize = True
        Me.lblShiftGroup.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShiftGroup.Location = New System.Drawing.Point(3, 42)
        Me.lblShiftGroup.Name = "lblShiftGroup"
        Me.lblShiftGroup.Size = New System.Drawing.Size(69, 14)
        Me.lblShiftGroup.TabIndex = 242
        Me.lblShiftGroup.Text = "Shift Group"
        '
        'chkAll
        '
        Me.chkAll.AutoSize = True
        Me.chkAll.Checked = True
        Me.chkAll.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAll.Location = New System.Drawing.Point(329, 9)
        Me.chkAll.Name = "chkAll"
        Me.chkAll.Size = New System.Drawing.Size(15, 14)
        Me.chkAll.TabIndex = 240
        Me.chkAll.UseVisualStyleBackColor = True
        Me.chkAll.Visible = False
        '
        'chkEmployees
        '
        Me.chkEmployees.AutoSize = True
        Me.chkEmployees.Checked = True
        Me.chkEmployees.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkEmployees.Location = New System.Drawing.Point(12, 182)
        Me.chkEmployees.Name = "chkEmployees"
        Me.chkEmployees.Size = New System.Drawing.Size(15, 14)
        Me.chkEmployees.TabIndex = 245
        Me.chkEmployees.UseVisualStyleBackColor = True
        '
        'Timer_VidoHelp
        '
        Me.Timer_VidoHelp.Enabled = True
        Me.Timer_VidoHelp.Interval = 700
        '
        'frm_RosterAssign
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(706, 476)
        Me.Controls.Add(Me.chkEmployees)
        Me.Controls.Add(Me.dgv_EmployeeDetails)
        Me.Controls.Add(Me.pnl_Header)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frm_RosterAssign"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Roster Master"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.dgv_EmployeeDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv_Type, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents dgv_EmployeeDetails As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dgv_Type As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents ddl_FillterBy As CustomComboBox
    Friend WithEvents lblFilterBy As System.Windows.Forms.Label
    Friend WithEvents chkAll As System.Windows.Forms.CheckBox
    Friend WithEvents ddl_Shift As CustomComboBox
    Friend WithEvents lblRoster As System.Windows.Forms.Label
    Friend WithEvents ddl_ShiftGroup As CustomComboBox
    Friend WithEvents lblShiftGroup As System.Windows.Forms.Label
    Friend WithEvents chkEmployees As System.Windows.Forms.CheckBox
    Friend WithEvents lblSearch As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents txtSearch As CustomTextBox.CustomTextBox
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btn_VideoHelp As System.Windows.Forms.Button
    Friend WithEvents Timer_VidoHelp As System.Windows.Forms.Timer
End Class
