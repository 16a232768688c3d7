<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmController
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
        Me.pnl_Header = New System.Windows.Forms.Panel
        Me.lbl_Header = New System.Windows.Forms.Label
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtCode = New CustomTextBox.CustomTextBox(Me.components)
        Me.txtSortNm = New CustomTextBox.CustomTextBox(Me.components)
        Me.txtName = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtPortNum = New CustomTextBox.CustomTextBox(Me.components)
        Me.txtIp = New CustomTextBox.CustomTextBox(Me.components)
        Me.ddl_branch = New CustomComboBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.pnl_Header.SuspendLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Controls.Add(Me.btnExit)
        Me.pnl_Header.Controls.Add(Me.btnSave)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(534, 34)
        Me.pnl_Header.TabIndex = 14
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(3, 10)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(114, 14)
        Me.lbl_Header.TabIndex = 9
        Me.lbl_Header.Text = "Controller Master"
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnExit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btnExit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExit.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.ForeColor = System.Drawing.Color.White
        Me.btnExit.Image = My.Resources.Resources.close
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExit.Location = New System.Drawing.Point(452, 2)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(80, 30)
        Me.btnExit.TabIndex = 1
        Me.btnExit.Text = "E&xit"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnSave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btnSave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ForeColor = System.Drawing.Color.White
        Me.btnSave.Image = My.Resources.Resources.Save_icon
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.Location = New System.Drawing.Point(370, 2)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(80, 30)
        Me.btnSave.TabIndex = 0
        Me.btnSave.Text = "&Save"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(101, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Code"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(101, 68)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Name"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(101, 98)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 16)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Short  Name"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(101, 159)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(69, 16)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "IP Address"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(101, 186)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 16)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Port No"
        '
        'ep
        '
        Me.ep.ContainerControl = Me
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(810, 231)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(61, 16)
        Me.Label14.TabIndex = 26
        Me.Label14.Text = "Company"
        Me.Label14.Visible = False
        '
        'txtCode
        '
        Me.txtCode.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.UPPERCASE
        Me.txtCode.CustomInputTypeString = Nothing
        Me.txtCode.DisabledBackColor = System.Drawing.Color.White
        Me.txtCode.DisabledForeColor = System.Drawing.Color.Black
        Me.txtCode.EnterFocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtCode.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCode.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.IT_STRING_ONLY
        Me.txtCode.IsValidated = False
        Me.txtCode.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtCode.Location = New System.Drawing.Point(184, 36)
        Me.txtCode.MandatoryColor = System.Drawing.Color.Empty
        Me.txtCode.MandatoryField = False
        Me.txtCode.MaxLength = 8
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.P_0
        Me.txtCode.RegularExpression = Nothing
        Me.txtCode.RegularExpressionErrorMessage = Nothing
        Me.txtCode.ShowMessage = True
        Me.txtCode.Size = New System.Drawing.Size(127, 22)
        Me.txtCode.TabIndex = 1
        '
        'txtSortNm
        '
        Me.txtSortNm.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.UPPERCASE
        Me.txtSortNm.CustomInputTypeString = Nothing
        Me.txtSortNm.DisabledBackColor = System.Drawing.Color.White
        Me.txtSortNm.DisabledForeColor = System.Drawing.Color.Black
        Me.txtSortNm.EnterFocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSortNm.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSortNm.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.IT_STRING_N_SPACE
        Me.txtSortNm.IsValidated = False
        Me.txtSortNm.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtSortNm.Location = New System.Drawing.Point(184, 95)
        Me.txtSortNm.MandatoryColor = System.Drawing.Color.Empty
        Me.txtSortNm.MandatoryField = False
        Me.txtSortNm.MaxLength = 50
        Me.txtSortNm.Name = "txtSortNm"
        Me.txtSortNm.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.P_0
        Me.txtSortNm.RegularExpression = Nothing
        Me.txtSortNm.RegularExpressionErrorMessage = Nothing
        Me.txtSortNm.ShowMessage = True
        Me.txtSortNm.Size = New System.Drawing.Size(270, 22)
        Me.txtSortNm.TabIndex = 3
        '
        'txtName
        '
        Me.txtName.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.UPPERCASE
        Me.txtName.CustomInputTypeString = Nothing
        Me.txtName.DisabledBackColor = System.Drawing.Color.White
        Me.txtName.DisabledForeColor = System.Drawing.Color.Black
        Me.txtName.EnterFocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtName.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.IT_STRING_N_SPACE
        Me.txtName.IsValidated = False
        Me.txtName.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtName.Location = New System.Drawing.Point(184, 65)
        Me.txtName.MandatoryColor = System.Drawing.Color.Empty
        Me.txtName.MandatoryField = False
        Me.txtName.MaxLength = 100
        Me.txtName.Name = "txtName"
        Me.txtName.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.P_0
        Me.txtName.RegularExpression = Nothing
        Me.txtName.RegularExpressionErrorMessage = Nothing
        Me.txtName.ShowMessage = True
        Me.txtName.Size = New System.Drawing.Size(270, 22)
        Me.txtName.TabIndex = 2
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Red
        Me.Label15.Location = New System.Drawing.Point(460, 100)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(15, 14)
        Me.Label15.TabIndex = 88
        Me.Label15.Text = "*"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Red
        Me.Label16.Location = New System.Drawing.Point(314, 40)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(15, 14)
        Me.Label16.TabIndex = 89
        Me.Label16.Text = "*"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtPortNum)
        Me.GroupBox1.Controls.Add(Me.txtIp)
        Me.GroupBox1.Controls.Add(Me.ddl_branch)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.txtCode)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.txtName)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtSortNm)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 37)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(523, 247)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "General Information"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(460, 161)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(15, 14)
        Me.Label7.TabIndex = 145
        Me.Label7.Text = "*"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(460, 189)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(15, 14)
        Me.Label6.TabIndex = 144
        Me.Label6.Text = "*"
        '
        'txtPortNum
        '
        Me.txtPortNum.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.UPPERCASE
        Me.txtPortNum.CustomInputTypeString = Nothing
        Me.txtPortNum.DisabledBackColor = System.Drawing.Color.White
        Me.txtPortNum.DisabledForeColor = System.Drawing.Color.Black
        Me.txtPortNum.EnterFocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtPortNum.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPortNum.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.IT_STRING_ONLY
        Me.txtPortNum.IsValidated = False
        Me.txtPortNum.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtPortNum.Location = New System.Drawing.Point(184, 184)
        Me.txtPortNum.MandatoryColor = System.Drawing.Color.Empty
        Me.txtPortNum.MandatoryField = False
        Me.txtPortNum.MaxLength = 8
        Me.txtPortNum.Name = "txtPortNum"
        Me.txtPortNum.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.P_0
        Me.txtPortNum.RegularExpression = Nothing
        Me.txtPortNum.RegularExpressionErrorMessage = Nothing
        Me.txtPortNum.ShowMessage = True
        Me.txtPortNum.Size = New System.Drawing.Size(270, 22)
        Me.txtPortNum.TabIndex = 6
        '
        'txtIp
        '
        Me.txtIp.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.UPPERCASE
        Me.txtIp.CustomInputTypeString = Nothing
        Me.txtIp.DisabledBackColor = System.Drawing.Color.White
        Me.txtIp.DisabledForeColor = System.Drawing.Color.Black
        Me.txtIp.EnterFocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtIp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIp.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.IT_STRING_N_SPACE
        Me.txtIp.IsValidated = False
        Me.txtIp.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtIp.Location = New System.Drawing.Point(184, 156)
        Me.txtIp.MandatoryColor = System.Drawing.Color.Empty
        Me.txtIp.MandatoryField = False
        Me.txtIp.MaxLength = 30
        Me.txtIp.Name = "txtIp"
        Me.txtIp.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.P_0
        Me.txtIp.RegularExpression = Nothing
        Me.txtIp.RegularExpressionErrorMessage = Nothing
        Me.txtIp.ShowMessage = True
        Me.txtIp.Size = New System.Drawing.Size(270, 22)
        Me.txtIp.TabIndex = 5
        '
        'ddl_branch
        '
        Me.ddl_branch.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_branch.ArrowColor = System.Drawing.Color.Black
        Me.ddl_branch.BindedControl = Nothing
        Me.ddl_branch.BorderStyle = CustomCombobox.TipiBordi.FixedSingle
        Me.ddl_branch.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_branch.ColumnNum = 2
        Me.ddl_branch.ColumnWidth = "121;0"
        Me.ddl_branch.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_branch.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_branch.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_branch.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ddl_branch.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_branch.DisplayMember = "Text"
        Me.ddl_branch.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_branch.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_branch.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_branch.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_branch.DropDownStyle = CustomCombobox.CustomDropDownStyle.DropDownList
        Me.ddl_branch.DropDownWidth = 141
        Me.ddl_branch.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddl_branch.GridLineColor = System.Drawing.Color.CornflowerBlue
        Me.ddl_branch.GridLineHorizontal = False
        Me.ddl_branch.GridLineVertical = False
        Me.ddl_branch.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_branch.HighlightBorderOnMouseEvents = True
        Me.ddl_branch.LoadingType = CustomCombobox.CaricamentoCombo.None
        Me.ddl_branch.Location = New System.Drawing.Point(184, 124)
        Me.ddl_branch.ManagingFastMouseMoving = True
        Me.ddl_branch.ManagingFastMouseMovingInterval = 30
        Me.ddl_branch.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ddl_branch.Name = "ddl_branch"
        Me.ddl_branch.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_branch.SelectedItem = Nothing
        Me.ddl_branch.SelectedValue = Nothing
        Me.ddl_branch.Size = New System.Drawing.Size(270, 23)
        Me.ddl_branch.TabIndex = 4
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Red
        Me.Label20.Location = New System.Drawing.Point(460, 130)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(15, 14)
        Me.Label20.TabIndex = 137
        Me.Label20.Text = "*"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Red
        Me.Label19.Location = New System.Drawing.Point(460, 69)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(15, 14)
        Me.Label19.TabIndex = 136
        Me.Label19.Text = "*"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(101, 128)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(55, 16)
        Me.Label18.TabIndex = 135
        Me.Label18.Text = "Location"
        '
        'frmController
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(534, 292)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.Name = "frmController"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Create Device"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ep As System.Windows.Forms.ErrorProvider
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtName As CustomTextBox.CustomTextBox
    Friend WithEvents txtSortNm As CustomTextBox.CustomTextBox
    Friend WithEvents txtCode As CustomTextBox.CustomTextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ddl_branch As CustomComboBox
    Friend WithEvents txtIp As CustomTextBox.CustomTextBox
    Friend WithEvents txtPortNum As CustomTextBox.CustomTextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
