<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_EmployeeMaster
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
    Private Sub InitializeComponentPart4()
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
        Me.btn_Save.Location = New System.Drawing.Point(589, 0)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(80, 30)
        Me.btn_Save.TabIndex = 0
        Me.btn_Save.Text = "&Save"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'ep
        '
        Me.ep.ContainerControl = Me
        '
        'tc_EmpDetails
        '
        Me.tc_EmpDetails.Controls.Add(Me.Tb_Personal_Info)
        Me.tc_EmpDetails.Controls.Add(Me.tb_EmpDtl)
        Me.tc_EmpDetails.Controls.Add(Me.tb_Communication)
        Me.tc_EmpDetails.Controls.Add(Me.tb_QualificationNExperience)
        Me.tc_EmpDetails.Controls.Add(Me.tb_AlwDed)
        Me.tc_EmpDetails.Controls.Add(Me.tb_Leave)
        Me.tc_EmpDetails.Controls.Add(Me.tb_Shift)
        Me.tc_EmpDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tc_EmpDetails.Location = New System.Drawing.Point(2, 33)
        Me.tc_EmpDetails.Name = "tc_EmpDetails"
        Me.tc_EmpDetails.SelectedIndex = 0
        Me.tc_EmpDetails.ShowToolTips = True
        Me.tc_EmpDetails.Size = New System.Drawing.Size(747, 501)
        Me.tc_EmpDetails.TabIndex = 0
        '
        'Tb_Personal_Info
        '
        Me.Tb_Personal_Info.BackColor = System.Drawing.SystemColors.Control
        Me.Tb_Personal_Info.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Tb_Personal_Info.Controls.Add(Me.Label75)
        Me.Tb_Personal_Info.Controls.Add(Me.Label77)
        Me.Tb_Personal_Info.Controls.Add(Me.ddl_Company)
        Me.Tb_Personal_Info.Controls.Add(Me.Label1)
        Me.Tb_Personal_Info.Controls.Add(Me.Label62)
        Me.Tb_Personal_Info.Controls.Add(Me.ddl_Branch)
        Me.Tb_Personal_Info.Controls.Add(Me.Label3)
        Me.Tb_Personal_Info.Controls.Add(Me.Label64)
        Me.Tb_Personal_Info.Controls.Add(Me.txt_EmpId)
        Me.Tb_Personal_Info.Controls.Add(Me.Label54)
        Me.Tb_Personal_Info.Controls.Add(Me.Label72)
        Me.Tb_Personal_Info.Controls.Add(Me.txt_CardNo)
        Me.Tb_Personal_Info.Controls.Add(Me.Label4)
        Me.Tb_Personal_Info.Controls.Add(Me.Label65)
        Me.Tb_Personal_Info.Controls.Add(Me.txt_EmpFName)
        Me.Tb_Personal_Info.Controls.Add(Me.Label2)
        Me.Tb_Personal_Info.Controls.Add(Me.txt_EmpLName)
        Me.Tb_Personal_Info.Controls.Add(Me.Label6)
        Me.Tb_Personal_Info.Controls.Add(Me.Label66)
        Me.Tb_Personal_Info.Controls.Add(Me.ddl_Designation)
        Me.Tb_Personal_Info.Controls.Add(Me.Label5)
        Me.Tb_Personal_Info.Controls.Add(Me.Label67)
        Me.Tb_Personal_Info.Controls.Add(Me.ddl_Department)
        Me.Tb_Personal_Info.Controls.Add(Me.Label10)
        Me.Tb_Personal_Info.Controls.Add(Me.Label68)
        Me.Tb_Personal_Info.Controls.Add(Me.ddl_Grade)
        Me.Tb_Personal_Info.Controls.Add(Me.Label24)
        Me.Tb_Personal_Info.Controls.Add(Me.Label70)
        Me.Tb_Personal_Info.Controls.Add(Me.ddl_Gender)
        Me.Tb_Personal_Info.Controls.Add(Me.Label7)
        Me.Tb_Personal_Info.Controls.Add(Me.txt_MachineCode)
        Me.Tb_Personal_Info.Controls.Add(Me.Label9)
        Me.Tb_Personal_Info.Controls.Add(Me.ddl_EmploymentType)
        Me.Tb_Personal_Info.Controls.Add(Me.chk_EmpActive)
        Me.Tb_Personal_Info.Controls.Add(Me.Label58)
        Me.Tb_Personal_Info.Controls.Add(Me.ddl_ShiftEmp)
        Me.Tb_Personal_Info.Controls.Add(Me.Label63)
        Me.Tb_Personal_Info.Controls.Add(Me.ddl_OTApply)
        Me.Tb_Personal_Info.Controls.Add(Me.Label69)
        Me.Tb_Personal_Info.Controls.Add(Me.ddl_AutoShift)
        Me.Tb_Personal_Info.Controls.Add(Me.chk_AllTabs)
        Me.Tb_Personal_Info.Controls.Add(Me.pic_EmpImage)
        Me.Tb_Personal_Info.Controls.Add(Me.LinkLbl_EMPImage)
        Me.Tb_Personal_Info.Controls.Add(Me.FlowLayoutPanelMenu4)
        Me.Tb_Personal_Info.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_Personal_Info.Location = New System.Drawing.Point(4, 22)
        Me.Tb_Personal_Info.Name = "Tb_Personal_Info"
        Me.Tb_Personal_Info.Padding = New System.Windows.Forms.Padding(3)
        Me.Tb_Personal_Info.Size = New System.Drawing.Size(739, 475)
        Me.Tb_Personal_Info.TabIndex = 1
        Me.Tb_Personal_Info.Text = "Employee Information"
        Me.Tb_Personal_Info.ToolTipText = "Employee General Information"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.ForeColor = System.Drawing.Color.Black
        Me.Label75.Location = New System.Drawing.Point(68, 10)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(50, 14)
        Me.Label75.TabIndex = 44
        Me.Label75.Text = "Company"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.ForeColor = System.Drawing.Color.Red
        Me.Label77.Location = New System.Drawing.Point(170, 10)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(15, 14)
        Me.Label77.TabIndex = 45
        Me.Label77.Text = "*"
        '
        'ddl_Company
        '
        Me.ddl_Company.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_Company.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_Company.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
        Me.ddl_Company.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Company.ColumnNum = CType(2, Short)
        Me.ddl_Company.ColumnWidth = "121;0"
        Me.ddl_Company.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Company.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Company.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_Company.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_Company.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_Company.DisplayMember = "Text"
        Me.ddl_Company.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Company.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Company.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Company.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Company.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_Company.DropDownWidth = 141
        Me.ddl_Company.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Company.GridLineHorizontal = False
        Me.ddl_Company.GridLineVertical = False
        Me.ddl_Company.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Company.HighlightBorderOnMouseEvents = True
        Me.ddl_Company.LoadingType = CustomComboBox.CaricamentoCombo.Manualmente
        Me.ddl_Company.Location = New System.Drawing.Point(189, 7)
        Me.ddl_Company.ManagingFastMouseMoving = True
        Me.ddl_Company.ManagingFastMouseMovingInterval = 30
        Me.ddl_Company.MaxLength = 100
        Me.ddl_Company.Name = "ddl_Company"
        Me.ddl_Company.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Company.SelectedItem = Nothing
        Me.ddl_Company.SelectedValue = Nothing
        Me.ddl_Company.Size = New System.Drawing.Size(197, 23)
        Me.ddl_Company.TabIndex = 0
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.ForeColor = System.Drawing.Color.Red
        Me.Label62.Location = New System.Drawing.Point(170, 37)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(15, 14)
        Me.Label62.TabIndex = 46
        Me.Label62.Text = "*"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.ForeColor = System.Drawing.Color.Red
        Me.Label64.Location = New System.Drawing.Point(170, 64)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(15, 14)
        Me.Label64.TabIndex = 47
        Me.Label64.Text = "*"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.ForeColor = System.Drawing.Color.Red
        Me.Label72.Location = New System.Drawing.Point(170, 90)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(15, 14)
        Me.Label72.TabIndex = 48
        Me.Label72.Text = "*"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.ForeColor = System.Drawing.Color.Red
        Me.Label65.Location = New System.Drawing.Point(170, 117)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(15, 14)
        Me.Label65.TabIndex = 49
        Me.Label65.Text = "*"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.ForeColor = System.Drawing.Color.Red
        Me.Label66.Location = New System.Drawing.Point(170, 168)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(15, 14)
        Me.Label66.TabIndex = 50
        Me.Label66.Text = "*"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.ForeColor = System.Drawing.Color.Red
        Me.Label67.Location = New System.Drawing.Point(170, 193)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(15, 14)
        Me.Label67.TabIndex = 51
        Me.Label67.Text = "*"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.ForeColor = System.Drawing.Color.Red
        Me.Label68.Location = New System.Drawing.Point(170, 220)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(15, 14)
        Me.Label68.TabIndex = 52
        Me.Label68.Text = "*"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(68, 249)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(43, 14)
        Me.Label24.TabIndex = 53
        Me.Label24.Text = "Gender"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.ForeColor = System.Drawing.Color.Red
        Me.Label70.Location = New System.Drawing.Point(170, 249)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(15, 14)
        Me.Label70.TabIndex = 54
        Me.Label70.Text = "*"
        '
        'ddl_Gender
        '
        Me.ddl_Gender.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_Gender.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_Gender.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
        Me.ddl_Gender.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Gender.ColumnNum = CType(1, Short)
        Me.ddl_Gender.ColumnWidth = "121"
        Me.ddl_Gender.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Gender.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Gender.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_Gender.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_Gender.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_Gender.DisplayMember = "Text"
        Me.ddl_Gender.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Gender.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Gender.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Gender.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Gender.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_Gender.DropDownWidth = 141
        Me.ddl_Gender.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Gender.GridLineHorizontal = False
        Me.ddl_Gender.GridLineVertical = False
        Me.ddl_Gender.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Gender.HighlightBorderOnMouseEvents = True
        Me.ddl_Gender.LoadingType = CustomComboBox.CaricamentoCombo.Manualmente
        Me.ddl_Gender.Location = New System.Drawing.Point(189, 246)
        Me.ddl_Gender.ManagingFastMouseMoving = True
        Me.ddl_Gender.ManagingFastMouseMovingInterval = 30
        Me.ddl_Gender.MaxLength = 100
        Me.ddl_Gender.Name = "ddl_Gender"
        Me.ddl_Gender.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Gender.SelectedItem = Nothing
        Me.ddl_Gender.SelectedValue = Nothing
        Me.ddl_Gender.Size = New System.Drawing.Size(197, 23)
        Me.ddl_Gender.TabIndex = 9
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(68, 276)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(83, 14)
        Me.Label7.TabIndex = 55
        Me.Label7.Text = "Machine Code"
        '
        'txt_MachineCode
        '
        Me.txt_MachineCode.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.Nessuno
        Me.txt_MachineCode.CustomInputTypeString = Nothing
        Me.txt_MachineCode.DisabledBackColor = System.Drawing.Color.White
        Me.txt_MachineCode.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_MachineCode.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_MachineCode.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Customizzato
        Me.txt_MachineCode.IsValidated = False
        Me.txt_MachineCode.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_MachineCode.Location = New System.Drawing.Point(189, 273)
        Me.txt_MachineCode.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_MachineCode.MandatoryField = False
        Me.txt_MachineCode.MaxLength = 50
        Me.txt_MachineCode.Name = "txt_MachineCode"
        Me.txt_MachineCode.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.Nenhum
        Me.txt_MachineCode.RegularExpression = Nothing
        Me.txt_MachineCode.RegularExpressionErrorMessage = Nothing
        Me.txt_MachineCode.ShowMessage = True
        Me.txt_MachineCode.Size = New System.Drawing.Size(197, 22)
        Me.txt_MachineCode.TabIndex = 10
        '
        'chk_EmpActive
        '
        Me.chk_EmpActive.AutoSize = True
        Me.chk_EmpActive.Checked = True
        Me.chk_EmpActive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_EmpActive.ForeColor = System.Drawing.Color.Green
        Me.chk_EmpActive.Location = New System.Drawing.Point(300, 305)
        Me.chk_EmpActive.Name = "chk_EmpActive"
        Me.chk_EmpActive.Size = New System.Drawing.Size(59, 18)
        Me.chk_EmpActive.TabIndex = 13
        Me.chk_EmpActive.Text = "Active"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.ForeColor = System.Drawing.Color.Black
        Me.Label58.Location = New System.Drawing.Point(68, 338)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(89, 14)
        Me.Label58.TabIndex = 56
        Me.Label58.Text = "Default Shift"
        '
        'ddl_ShiftEmp
        '
        Me.ddl_ShiftEmp.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_ShiftEmp.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_ShiftEmp.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
        Me.ddl_ShiftEmp.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_ShiftEmp.ColumnNum = CType(2, Short)
        Me.ddl_ShiftEmp.ColumnWidth = "121;0"
        Me.ddl_ShiftEmp.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_ShiftEmp.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_ShiftEmp.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_ShiftEmp.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_ShiftEmp.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_ShiftEmp.DisplayMember = "Text"
        Me.ddl_ShiftEmp.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_ShiftEmp.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_ShiftEmp.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_ShiftEmp.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_ShiftEmp.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_ShiftEmp.DropDownWidth = 141
        Me.ddl_ShiftEmp.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_ShiftEmp.GridLineHorizontal = False
        Me.ddl_ShiftEmp.GridLineVertical = False
        Me.ddl_ShiftEmp.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_ShiftEmp.HighlightBorderOnMouseEvents = True
        Me.ddl_ShiftEmp.LoadingType = CustomComboBox.CaricamentoCombo.Manualmente
        Me.ddl_ShiftEmp.Location = New System.Drawing.Point(189, 334)
        Me.ddl_ShiftEmp.ManagingFastMouseMoving = True
        Me.ddl_ShiftEmp.ManagingFastMouseMovingInterval = 30
        Me.ddl_ShiftEmp.MaxLength = 100
        Me.ddl_ShiftEmp.Name = "ddl_ShiftEmp"
        Me.ddl_ShiftEmp.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_ShiftEmp.SelectedItem = Nothing
        Me.ddl_ShiftEmp.SelectedValue = Nothing
        Me.ddl_ShiftEmp.Size = New System.Drawing.Size(197, 23)
        Me.ddl_ShiftEmp.TabIndex = 14
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.ForeColor = System.Drawing.Color.Black
        Me.Label63.Location = New System.Drawing.Point(68, 365)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(89, 14)
        Me.Label63.TabIndex = 57
        Me.Label63.Text = "OT Applicable"
        '
        'ddl_OTApply
        '
        Me.ddl_OTApply.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_OTApply.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_OTApply.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
        Me.ddl_OTApply.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_OTApply.ColumnNum = CType(1, Short)
        Me.ddl_OTApply.ColumnWidth = "121"
        Me.ddl_OTApply.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_OTApply.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_OTApply.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_OTApply.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_OTApply.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_OTApply.DisplayMember = "Text"
        Me.ddl_OTApply.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_OTApply.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_OTApply.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_OTApply.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_OTApply.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_OTApply.DropDownWidth = 141
        Me.ddl_OTApply.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_OTApply.GridLineHorizontal = False
        Me.ddl_OTApply.GridLineVertical = False
        Me.ddl_OTApply.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_OTApply.HighlightBorderOnMouseEvents = True
        Me.ddl_OTApply.LoadingType = CustomComboBox.CaricamentoCombo.Manualmente
        Me.ddl_OTApply.Location = New System.Drawing.Point(189, 361)
        Me.ddl_OTApply.ManagingFastMouseMoving = True
        Me.ddl_OTApply.ManagingFastMouseMovingInterval = 30
        Me.ddl_OTApply.MaxLength = 100
        Me.ddl_OTApply.Name = "ddl_OTApply"
        Me.ddl_OTApply.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_OTApply.SelectedItem = Nothing
        Me.ddl_OTApply.SelectedValue = Nothing
        Me.ddl_OTApply.Size = New System.Drawing.Size(102, 23)
        Me.ddl_OTApply.TabIndex = 15
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.ForeColor = System.Drawing.Color.Black
        Me.Label69.Location = New System.Drawing.Point(68, 392)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(70, 14)
        Me.Label69.TabIndex = 58
        Me.Label69.Text = "Auto Shift"
        '
        'ddl_AutoShift
        '
        Me.ddl_AutoShift.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_AutoShift.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_AutoShift.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
        Me.ddl_AutoShift.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_AutoShift.ColumnNum = CType(1, Short)
        Me.ddl_AutoShift.ColumnWidth = "121"
        Me.ddl_AutoShift.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_AutoShift.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_AutoShift.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_AutoShift.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_AutoShift.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_AutoShift.DisplayMember = "Text"
        Me.ddl_AutoShift.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_AutoShift.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_AutoShift.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_AutoShift.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_AutoShift.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_AutoShift.DropDownWidth = 141
        Me.ddl_AutoShift.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_AutoShift.GridLineHorizontal = False
        Me.ddl_AutoShift.GridLineVertical = False
        Me.ddl_AutoShift.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_AutoShift.HighlightBorderOnMouseEvents = True
        Me.ddl_AutoShift.LoadingType = CustomComboBox.CaricamentoCombo.Manualmente
        Me.ddl_AutoShift.Location = New System.Drawing.Point(189, 388)
        Me.ddl_AutoShift.ManagingFastMouseMoving = True
        Me.ddl_AutoShift.ManagingFastMouseMovingInterval = 30
        Me.ddl_AutoShift.MaxLength = 100
        Me.ddl_AutoShift.Name = "ddl_AutoShift"
        Me.ddl_AutoShift.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_AutoShift.SelectedItem = Nothing
        Me.ddl_AutoShift.SelectedValue = Nothing
        Me.ddl_AutoShift.Size = New System.Drawing.Size(102, 23)
        Me.ddl_AutoShift.TabIndex = 16
        '
        'chk_AllTabs
        '
        Me.chk_AllTabs.AutoSize = True
        Me.chk_AllTabs.ForeColor = System.Drawing.Color.Green
        Me.chk_AllTabs.Location = New System.Drawing.Point(68, 430)
        Me.chk_AllTabs.Name = "chk_AllTabs"
        Me.chk_AllTabs.Size = New System.Drawing.Size(105, 18)
        Me.chk_AllTabs.TabIndex = 17
        Me.chk_AllTabs.Text = "Show All Tabs"
        '
        'pic_EmpImage
        '
        Me.pic_EmpImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic_EmpImage.Location = New System.Drawing.Point(600, 8)
        Me.pic_EmpImage.Name = "pic_EmpImage"
        Me.pic_EmpImage.Size = New System.Drawing.Size(102, 94)
        Me.pic_EmpImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_EmpImage.TabIndex = 59
        Me.pic_EmpImage.TabStop = False
        '
        'LinkLbl_EMPImage
        '
        Me.LinkLbl_EMPImage.AutoSize = True
        Me.LinkLbl_EMPImage.Location = New System.Drawing.Point(608, 106)
        Me.LinkLbl_EMPImage.Name = "LinkLbl_EMPImage"
        Me.LinkLbl_EMPImage.Size = New System.Drawing.Size(85, 14)
        Me.LinkLbl_EMPImage.TabIndex = 60
        Me.LinkLbl_EMPImage.TabStop = True
        Me.LinkLbl_EMPImage.Text = "&Change Photo"
        '
        'FlowLayoutPanelMenu4
        '
        Me.FlowLayoutPanelMenu4.Controls.Add(Me.pnl_Date)
        Me.FlowLayoutPanelMenu4.Controls.Add(Me.pnl_GroupDtl)
        Me.FlowLayoutPanelMenu4.AutoScroll = True
        Me.FlowLayoutPanelMenu4.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanelMenu4.Location = New System.Drawing.Point(410, 128)
        Me.FlowLayoutPanelMenu4.Name = "FlowLayoutPanelMenu4"
        Me.FlowLayoutPanelMenu4.Size = New System.Drawing.Size(310, 340)
        Me.FlowLayoutPanelMenu4.TabIndex = 18
        Me.FlowLayoutPanelMenu4.WrapContents = False
        '
        'pnl_Date
        '
        Me.pnl_Date.Controls.Add(Me.chk_DateDetails)
        Me.pnl_Date.Controls.Add(Me.Label8)
        Me.pnl_Date.Controls.Add(Me.dtp_DOB)
        Me.pnl_Date.Controls.Add(Me.Label11)
        Me.pnl_Date.Controls.Add(Me.dtp_DOJ)
        Me.pnl_Date.Controls.Add(Me.Label12)
        Me.pnl_Date.Controls.Add(Me.dtp_DOC)
        Me.pnl_Date.Controls.Add(Me.Label14)
        Me.pnl_Date.Controls.Add(Me.dtp_ResignDate)
        Me.pnl_Date.Controls.Add(Me.Label52)
        Me.pnl_Date.Controls.Add(Me.dtp_Left)
        Me.pnl_Date.Controls.Add(Me.Label27)
        Me.pnl_Date.Controls.Add(Me.dtp_Marriage)
        Me.pnl_Date.Controls.Add(Me.Label53)
        Me.pnl_Date.Controls.Add(Me.dtp_Retired)
        Me.pnl_Date.Controls.Add(Me.Label15)
        Me.pnl_Date.Controls.Add(Me.txt_ReasonResign)
        Me.pnl_Date.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Date.Location = New System.Drawing.Point(3, 3)
        Me.pnl_Date.Name = "pnl_Date"
        Me.pnl_Date.Size = New System.Drawing.Size(289, 26)
        Me.pnl_Date.TabIndex = 0
        '
        'chk_DateDetails
        '
        Me.chk_DateDetails.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_DateDetails.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chk_DateDetails.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chk_DateDetails.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_DateDetails.ForeColor = System.Drawing.Color.White
        Me.chk_DateDetails.Location = New System.Drawing.Point(-2, -1)
        Me.chk_DateDetails.Name = "chk_DateDetails"
        Me.chk_DateDetails.Size = New System.Drawing.Size(290, 25)
        Me.chk_DateDetails.TabIndex = 0
        Me.chk_DateDetails.Text = "Date Details(+)"
        Me.chk_DateDetails.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_DateDetails.UseVisualStyleBackColor = False
        '
        'pnl_GroupDtl
        '
        Me.pnl_GroupDtl.Controls.Add(Me.chk_GroupDtl)
        Me.pnl_GroupDtl.Controls.Add(Me.Label13)
        Me.pnl_GroupDtl.Controls.Add(Me.Label73)
        Me.pnl_GroupDtl.Controls.Add(Me.ddl_EmpGroup)
        Me.pnl_GroupDtl.Controls.Add(Me.Label21)
        Me.pnl_GroupDtl.Controls.Add(Me.ddl_ShiftGroup)
        Me.pnl_GroupDtl.Controls.Add(Me.Label20)
        Me.pnl_GroupDtl.Controls.Add(Me.ddl_HolidayGroup)
        Me.pnl_GroupDtl.Controls.Add(Me.Label56)
        Me.pnl_GroupDtl.Controls.Add(Me.ddl_WeeklyOff_I)
        Me.pnl_GroupDtl.Controls.Add(Me.Label57)
        Me.pnl_GroupDtl.Controls.Add(Me.ddl_WeeklyOff_II)
        Me.pnl_GroupDtl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_GroupDtl.Location = New System.Drawing.Point(3, 35)
        Me.pnl_GroupDtl.Name = "pnl_GroupDtl"
        Me.pnl_GroupDtl.Size = New System.Drawing.Size(289, 27)
        Me.pnl_GroupDtl.TabIndex = 1
        '
        'chk_GroupDtl
        '
        Me.chk_GroupDtl.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_GroupDtl.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chk_GroupDtl.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chk_GroupDtl.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_GroupDtl.ForeColor = System.Drawing.Color.White
        Me.chk_GroupDtl.Location = New System.Drawing.Point(-1, -1)
        Me.chk_GroupDtl.Name = "chk_GroupDtl"
        Me.chk_GroupDtl.Size = New System.Drawing.Size(290, 25)
        Me.chk_GroupDtl.TabIndex = 0
        Me.chk_GroupDtl.Text = "Group Details(+)"
        Me.chk_GroupDtl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_GroupDtl.UseVisualStyleBackColor = False
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.ForeColor = System.Drawing.Color.Red
        Me.Label73.Location = New System.Drawing.Point(238, 36)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(15, 14)
        Me.Label73.TabIndex = 7
        Me.Label73.Text = "*"
        '
        'ddl_EmpGroup
        '
        Me.ddl_EmpGroup.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_EmpGroup.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_EmpGroup.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
        Me.ddl_EmpGroup.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_EmpGroup.ColumnNum = CType(2, Short)
        Me.ddl_EmpGroup.ColumnWidth = "121;0"
        Me.ddl_EmpGroup.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_EmpGroup.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_EmpGroup.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_EmpGroup.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_EmpGroup.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_EmpGroup.DisplayMember = "Text"
        Me.ddl_EmpGroup.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_EmpGroup.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_EmpGroup.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_EmpGroup.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_EmpGroup.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_EmpGroup.DropDownWidth = 141
        Me.ddl_EmpGroup.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_EmpGroup.GridLineHorizontal = False
        Me.ddl_EmpGroup.GridLineVertical = False
        Me.ddl_EmpGroup.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_EmpGroup.HighlightBorderOnMouseEvents = True
        Me.ddl_EmpGroup.LoadingType = CustomComboBox.CaricamentoCombo.Manualmente
        Me.ddl_EmpGroup.Location = New System.Drawing.Point(97, 32)
        Me.ddl_EmpGroup.ManagingFastMouseMoving = True
        Me.ddl_EmpGroup.ManagingFastMouseMovingInterval = 30
        Me.ddl_EmpGroup.MaxLength = 100
        Me.ddl_EmpGroup.Name = "ddl_EmpGroup"
        Me.ddl_EmpGroup.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_EmpGroup.SelectedItem = Nothing
        Me.ddl_EmpGroup.SelectedValue = Nothing
        Me.ddl_EmpGroup.Size = New System.Drawing.Size(139, 23)
        Me.ddl_EmpGroup.TabIndex = 1
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(-1, 116)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(96, 14)
        Me.Label56.TabIndex = 8
        Me.Label56.Text = "Weekly Off - I"
        '
        'ddl_WeeklyOff_I
        '
        Me.ddl_WeeklyOff_I.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_WeeklyOff_I.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_WeeklyOff_I.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
        Me.ddl_WeeklyOff_I.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_WeeklyOff_I.ColumnNum = CType(1, Short)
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
        Me.ddl_WeeklyOff_I.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_WeeklyOff_I.GridLineHorizontal = False
        Me.ddl_WeeklyOff_I.GridLineVertical = False
        Me.ddl_WeeklyOff_I.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_WeeklyOff_I.HighlightBorderOnMouseEvents = True
        Me.ddl_WeeklyOff_I.LoadingType = CustomComboBox.CaricamentoCombo.Manualmente
        Me.ddl_WeeklyOff_I.Location = New System.Drawing.Point(97, 111)
        Me.ddl_WeeklyOff_I.ManagingFastMouseMoving = True
        Me.ddl_WeeklyOff_I.ManagingFastMouseMovingInterval = 30
        Me.ddl_WeeklyOff_I.MaxLength = 100
        Me.ddl_WeeklyOff_I.Name = "ddl_WeeklyOff_I"
        Me.ddl_WeeklyOff_I.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_WeeklyOff_I.SelectedItem = Nothing
        Me.ddl_WeeklyOff_I.SelectedValue = Nothing
        Me.ddl_WeeklyOff_I.Size = New System.Drawing.Size(139, 23)
        Me.ddl_WeeklyOff_I.TabIndex = 5
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(-1, 142)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(103, 14)
        Me.Label57.TabIndex = 9
        Me.Label57.Text = "Weekly Off - II"
        '
        'ddl_WeeklyOff_II
        '
        Me.ddl_WeeklyOff_II.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_WeeklyOff_II.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_WeeklyOff_II.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
        Me.ddl_WeeklyOff_II.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_WeeklyOff_II.ColumnNum = CType(1, Short)
        Me.ddl_WeeklyOff_II.ColumnWidth = "121"
        Me.ddl_WeeklyOff_II.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_WeeklyOff_II.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_WeeklyOff_II.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_WeeklyOff_II.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_WeeklyOff_II.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_WeeklyOff_II.DisplayMember = "Text"
        Me.ddl_WeeklyOff_II.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_WeeklyOff_II.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_WeeklyOff_II.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_WeeklyOff_II.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_WeeklyOff_II.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_WeeklyOff_II.DropDownWidth = 141
        Me.ddl_WeeklyOff_II.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_WeeklyOff_II.GridLineHorizontal = False
        Me.ddl_WeeklyOff_II.GridLineVertical = False
        Me.ddl_WeeklyOff_II.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_WeeklyOff_II.HighlightBorderOnMouseEvents = True
        Me.ddl_WeeklyOff_II.LoadingType = CustomComboBox.CaricamentoCombo.Manualmente
        Me.ddl_WeeklyOff_II.Location = New System.Drawing.Point(97, 137)
        Me.ddl_WeeklyOff_II.ManagingFastMouseMoving = True
        Me.ddl_WeeklyOff_II.ManagingFastMouseMovingInterval = 30
        Me.ddl_WeeklyOff_II.MaxLength = 100
        Me.ddl_WeeklyOff_II.Name = "ddl_WeeklyOff_II"
        Me.ddl_WeeklyOff_II.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_WeeklyOff_II.SelectedItem = Nothing
        Me.ddl_WeeklyOff_II.SelectedValue = Nothing
        Me.ddl_WeeklyOff_II.Size = New System.Drawing.Size(139, 23)
        Me.ddl_WeeklyOff_II.TabIndex = 6
        '
        'tb_AlwDed
        '
        Me.tb_AlwDed.BackColor = System.Drawing.SystemColors.Control
        Me.tb_AlwDed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tb_AlwDed.Controls.Add(Me.Grp_Earning)
        Me.tb_AlwDed.Controls.Add(Me.Grp_Deduction)
        Me.tb_AlwDed.Location = New System.Drawing.Point(4, 22)
        Me.tb_AlwDed.Name = "tb_AlwDed"
        Me.tb_AlwDed.Padding = New System.Windows.Forms.Padding(3)
        Me.tb_AlwDed.Size = New System.Drawing.Size(739, 475)
        Me.tb_AlwDed.TabIndex = 5
        Me.tb_AlwDed.Text = "Allowance/Deduction"
        Me.tb_AlwDed.ToolTipText = "Employee Earnings & Deductions"
        '
        'Grp_Earning
        '
        Me.Grp_Earning.Controls.Add(Me.btn_AlwModify)
        Me.Grp_Earning.Controls.Add(Me.btn_AlwSave)
        Me.Grp_Earning.Controls.Add(Me.dgv_Earning)
        Me.Grp_Earning.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grp_Earning.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Grp_Earning.Location = New System.Drawing.Point(3, 3)
        Me.Grp_Earning.Name = "Grp_Earning"
        Me.Grp_Earning.Size = New System.Drawing.Size(364, 467)
        Me.Grp_Earning.TabIndex = 0
        Me.Grp_Earning.TabStop = False
        Me.Grp_Earning.Text = "Earnings"
        '
        'btn_AlwModify
        '
        Me.btn_AlwModify.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_AlwModify.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_AlwModify.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_AlwModify.ForeColor = System.Drawing.Color.White
        Me.btn_AlwModify.Image = My.Resources.Resources.edit
        Me.btn_AlwModify.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_AlwModify.Location = New System.Drawing.Point(196, 14)
        Me.btn_AlwModify.Name = "btn_AlwModify"
        Me.btn_AlwModify.Size = New System.Drawing.Size(80, 25)
        Me.btn_AlwModify.TabIndex = 1
        Me.btn_AlwModify.Text = "&Modify"
        Me.btn_AlwModify.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_AlwModify.UseVisualStyleBackColor = False
        '
        'btn_AlwSave
        '
        Me.btn_AlwSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_AlwSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_AlwSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_AlwSave.ForeColor = System.Drawing.Color.White
        Me.btn_AlwSave.Image = My.Resources.Resources.Save_icon
        Me.btn_AlwSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_AlwSave.Location = New System.Drawing.Point(277, 14)
        Me.btn_AlwSave.Name = "btn_AlwSave"
        Me.btn_AlwSave.Size = New System.Drawing.Size(80, 25)
        Me.btn_AlwSave.TabIndex = 2
        Me.btn_AlwSave.Text = "S&ave"
        Me.btn_AlwSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_AlwSave.UseVisualStyleBackColor = False
        '
        'dgv_Earning
        '
        Me.dgv_Earning.AllowUserToAddRows = False
        Me.dgv_Earning.AllowUserToDeleteRows = False
        Me.dgv_Earning.BackgroundColor = System.Drawing.Color.White
        Me.dgv_Earning.CellBackgroundColor = System.Drawing.Color.White
        Me.dgv_Earning.CellEditColorAfter = System.Drawing.Color.White
        Me.dgv_Earning.CellEditColorBegin = System.Drawing.Color.White
        Me.dgv_Earning.CellForeColor = System.Drawing.Color.Black
        Me.dgv_Earning.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_Earning.GridDateFormat = Nothing
        Me.dgv_Earning.Location = New System.Drawing.Point(3, 44)
        Me.dgv_Earning.MultiSelect = False
        Me.dgv_Earning.Name = "dgv_Earning"
        Me.dgv_Earning.RowHeadersVisible = False
        Me.dgv_Earning.Size = New System.Drawing.Size(357, 418)
        Me.dgv_Earning.TabIndex = 0
        '
        'Grp_Deduction
        '
        Me.Grp_Deduction.Controls.Add(Me.btn_DedModify)
        Me.Grp_Deduction.Controls.Add(Me.btnDedSave)
        Me.Grp_Deduction.Controls.Add(Me.dgv_Deduction)
        Me.Grp_Deduction.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grp_Deduction.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Grp_Deduction.Location = New System.Drawing.Point(370, 3)
        Me.Grp_Deduction.Name = "Grp_Deduction"
        Me.Grp_Deduction.Size = New System.Drawing.Size(364, 467)
        Me.Grp_Deduction.TabIndex = 1
        Me.Grp_Deduction.TabStop = False
        Me.Grp_Deduction.Text = "Deductions"
        '
        'btn_DedModify
        '
        Me.btn_DedModify.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_DedModify.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_DedModify.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_DedModify.ForeColor = System.Drawing.Color.White
        Me.btn_DedModify.Image = My.Resources.Resources.edit
        Me.btn_DedModify.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_DedModify.Location = New System.Drawing.Point(196, 14)
        Me.btn_DedModify.Name = "btn_DedModify"
        Me.btn_DedModify.Size = New System.Drawing.Size(80, 25)
        Me.btn_DedModify.TabIndex = 1
        Me.btn_DedModify.Text = "&Modify"
        Me.btn_DedModify.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_DedModify.UseVisualStyleBackColor = False
        '
        'btnDedSave
        '
        Me.btnDedSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDedSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnDedSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDedSave.ForeColor = System.Drawing.Color.White
        Me.btnDedSave.Image = My.Resources.Resources.Save_icon
        Me.btnDedSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDedSave.Location = New System.Drawing.Point(277, 14)
        Me.btnDedSave.Name = "btnDedSave"
        Me.btnDedSave.Size = New System.Drawing.Size(80, 25)
        Me.btnDedSave.TabIndex = 2
        Me.btnDedSave.Text = "S&ave"
        Me.btnDedSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDedSave.UseVisualStyleBackColor = False
        '
        'dgv_Deduction
        '
        Me.dgv_Deduction.AllowUserToAddRows = False
        Me.dgv_Deduction.AllowUserToDeleteRows = False
        Me.dgv_Deduction.BackgroundColor = System.Drawing.Color.White
        Me.dgv_Deduction.CellBackgroundColor = System.Drawing.Color.White
        Me.dgv_Deduction.CellEditColorAfter = System.Drawing.Color.White
        Me.dgv_Deduction.CellEditColorBegin = System.Drawing.Color.White
        Me.dgv_Deduction.CellForeColor = System.Drawing.Color.Black
        Me.dgv_Deduction.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_Deduction.GridDateFormat = Nothing
        Me.dgv_Deduction.Location = New System.Drawing.Point(3, 44)
        Me.dgv_Deduction.MultiSelect = False
        Me.dgv_Deduction.Name = "dgv_Deduction"
        Me.dgv_Deduction.RowHeadersVisible = False
        Me.dgv_Deduction.Size = New System.Drawing.Size(357, 418)
        Me.dgv_Deduction.TabIndex = 0
        '
        'tb_Leave
        '
        Me.tb_Leave.Controls.Add(Me.Grp_LeaveAssign)
        Me.tb_Leave.Controls.Add(Me.Grp_LeaveDetails)
        Me.tb_Leave.Location = New System.Drawing.Point(4, 22)
        Me.tb_Leave.Name = "tb_Leave"
        Me.tb_Leave.Padding = New System.Windows.Forms.Padding(3)
        Me.tb_Leave.Size = New System.Drawing.Size(739, 475)
        Me.tb_Leave.TabIndex = 7
        Me.tb_Leave.Text = "Leave Detail"
        Me.tb_Leave.ToolTipText = "Employee Leave Assignment"
        Me.tb_Leave.UseVisualStyleBackColor = True
        '
        'Grp_LeaveAssign
        '
        Grp_LeaveAssign.Controls.Add(Me.btn_PreMonth)
        Grp_LeaveAssign.Controls.Add(Me.btn_NextMonth)
        Grp_LeaveAssign.Controls.Add(Me.dgv_LeaveCalender)
    End Sub

    Friend WithEvents tb_EmpDtl As System.Windows.Forms.TabPage
    Friend WithEvents Pnl_BasicInfo As System.Windows.Forms.Panel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_AadharNo As CustomTextBox.CustomTextBox
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txt_BirthPlace As CustomTextBox.CustomTextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents ddl_Blood_Grp As CustomComboBox
    Friend WithEvents ddl_Natinality As CustomComboBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents ddl_PhysicalStatus As CustomComboBox
    Friend WithEvents ddl_Religion As CustomComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents ddl_Social_Status As CustomComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents ddl_PayType As CustomComboBox
    Friend WithEvents txt_BankName As CustomTextBox.CustomTextBox
    Friend WithEvents txt_IfscCode As CustomTextBox.CustomTextBox
    Friend WithEvents txt_BankAC As CustomTextBox.CustomTextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents txt_BankBranch As CustomTextBox.CustomTextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txt_SpouLName As CustomTextBox.CustomTextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txt_SpouFName As CustomTextBox.CustomTextBox
    Friend WithEvents txt_FathFName As CustomTextBox.CustomTextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txt_FathLName As CustomTextBox.CustomTextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ddl_MaritalStatus As CustomComboBox
    Friend WithEvents txt_MothLName As CustomTextBox.CustomTextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txt_MothFName As CustomTextBox.CustomTextBox
    Friend WithEvents Pnl_AddressInfo As System.Windows.Forms.Panel
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents txt_Phone As CustomTextBox.CustomTextBox
    Friend WithEvents txt_MobileNo As CustomTextBox.CustomTextBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents txt_ExtensionNo As CustomTextBox.CustomTextBox
    Friend WithEvents txt_EmergencyNo As CustomTextBox.CustomTextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents txt_Email As CustomTextBox.CustomTextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents txt_PerPincode As CustomTextBox.CustomTextBox
    Friend WithEvents txt_PerAdd2 As CustomTextBox.CustomTextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txt_PerAdd1 As CustomTextBox.CustomTextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents ddl_City_Per As CustomComboBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents ddl_Country_Per As CustomComboBox
    Friend WithEvents ddl_State_Per As CustomComboBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txt_ResPincode As CustomTextBox.CustomTextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents ddl_Country_Res As CustomComboBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents ddl_City_Res As CustomComboBox
    Friend WithEvents ddl_State_Res As CustomComboBox
    Friend WithEvents txt_ResAdd2 As CustomTextBox.CustomTextBox
    Friend WithEvents txt_ResAdd1 As CustomTextBox.CustomTextBox
    Friend WithEvents chk_SameAddress As System.Windows.Forms.CheckBox
    Friend WithEvents dtp_Retired As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents dtp_Marriage As System.Windows.Forms.DateTimePicker
    Friend WithEvents tb_QualificationNExperience As System.Windows.Forms.TabPage
    Friend WithEvents Grp_Experience As System.Windows.Forms.GroupBox
    Friend WithEvents btn_RemoveE As System.Windows.Forms.Button
    Friend WithEvents btn_ModifyE As System.Windows.Forms.Button
    Friend WithEvents btn_NewE As System.Windows.Forms.Button
    Friend WithEvents btn_SaveE As System.Windows.Forms.Button
    Friend WithEvents dgv_Experience As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents Grp_Qualification As System.Windows.Forms.GroupBox
    Friend WithEvents btn_RemoveQ As System.Windows.Forms.Button
    Friend WithEvents btn_ModifyQ As System.Windows.Forms.Button
    Friend WithEvents btn_NewQ As System.Windows.Forms.Button
    Friend WithEvents btn_SaveQ As System.Windows.Forms.Button
    Friend WithEvents dgv_Qualification As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents ddl_EmploymentType As CustomComboBox
    Friend WithEvents ddl_ShiftRoster As CustomComboBox
    Friend WithEvents ddl_ShiftGroup As CustomComboBox
    Friend WithEvents ddl_HolidayGroup As CustomComboBox
    Friend WithEvents ddl_Grade As CustomComboBox
    Friend WithEvents ddl_Designation As CustomComboBox
    Friend WithEvents ddl_Department As CustomComboBox
    Friend WithEvents ddl_Branch As CustomComboBox
    Friend WithEvents txt_CardNo As CustomTextBox.CustomTextBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents dtp_Left As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents dtp_ResignDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txt_ReasonResign As CustomTextBox.CustomTextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents dtp_DOC As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents dtp_DOJ As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents dtp_DOB As System.Windows.Forms.DateTimePicker
    Friend WithEvents txt_EmpLName As CustomTextBox.CustomTextBox
    Friend WithEvents txt_EmpFName As CustomTextBox.CustomTextBox
    Friend WithEvents txt_EmpId As CustomTextBox.CustomTextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents lbl_SelectedEmpLbl As System.Windows.Forms.Label
    Friend WithEvents lbl_SelectesEmp As System.Windows.Forms.Label
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents ep As System.Windows.Forms.ErrorProvider
    Friend WithEvents Tb_Personal_Info As System.Windows.Forms.TabPage
    Friend WithEvents ddl_AutoShift As CustomComboBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents chk_EmpActive As System.Windows.Forms.CheckBox
    Friend WithEvents ddl_OTApply As CustomComboBox
    Friend WithEvents FlowLayoutPanelMenu4 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents pnl_GroupDtl As System.Windows.Forms.Panel
    Friend WithEvents chk_GroupDtl As System.Windows.Forms.CheckBox
    Friend WithEvents ddl_EmpGroup As CustomComboBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents ddl_WeeklyOff_I As CustomComboBox
    Friend WithEvents ddl_WeeklyOff_II As CustomComboBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents pnl_Date As System.Windows.Forms.Panel
    Friend WithEvents chk_DateDetails As System.Windows.Forms.CheckBox
    Friend WithEvents chk_AllTabs As System.Windows.Forms.CheckBox
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents ddl_Company As CustomComboBox
    Friend WithEvents ddl_ShiftEmp As CustomComboBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents LinkLbl_EMPImage As System.Windows.Forms.LinkLabel
    Friend WithEvents ddl_Gender As CustomComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txt_MachineCode As CustomTextBox.CustomTextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents pic_EmpImage As System.Windows.Forms.PictureBox
    Friend WithEvents tc_EmpDetails As System.Windows.Forms.TabControl
    Friend WithEvents tb_AlwDed As System.Windows.Forms.TabPage
    Friend WithEvents Grp_Deduction As System.Windows.Forms.GroupBox
    Friend WithEvents btn_DedModify As System.Windows.Forms.Button
    Friend WithEvents btnDedSave As System.Windows.Forms.Button
    Friend WithEvents dgv_Deduction As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents Grp_Earning As System.Windows.Forms.GroupBox
    Friend WithEvents btn_AlwModify As System.Windows.Forms.Button
    Friend WithEvents btn_AlwSave As System.Windows.Forms.Button
    Friend WithEvents dgv_Earning As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents tb_Leave As System.Windows.Forms.TabPage
    Friend WithEvents Grp_LeaveAssign As System.Windows.Forms.GroupBox
    Friend WithEvents btn_PreMonth As System.Windows.Forms.Button
    Friend WithEvents btn_NextMonth As System.Windows.Forms.Button
    Friend WithEvents dgv_LeaveCalender As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents ContextMenuStripLeave As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AssignShiftToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AssignOnDutyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteShiftToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteODToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dtp_CalenderMonth As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Grp_LeaveDetails As System.Windows.Forms.GroupBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents btn_ModifyLeave As System.Windows.Forms.Button
    Friend WithEvents btn_SaveLeave As System.Windows.Forms.Button
    Friend WithEvents dgv_LeaveDetail As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents dtp_ForYear As System.Windows.Forms.DateTimePicker
    Friend WithEvents ddl_LeaveGroup As CustomComboBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents tb_Shift As System.Windows.Forms.TabPage
    Friend WithEvents btn_Roster As System.Windows.Forms.Button
    Friend WithEvents Grp_ShiftDtl As System.Windows.Forms.GroupBox
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents ddl_ShiftScheduler As CustomComboBox
    Friend WithEvents btn_ShiftMonthPre As System.Windows.Forms.Button
    Friend WithEvents btn_ShiftMonthNext As System.Windows.Forms.Button
    Friend WithEvents dtp_ShiftMonth As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents dgv_ShiftCalender As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents ContextMenuStripShift As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tb_Communication As System.Windows.Forms.TabPage
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents MyReport_New1 As Ixdador.MyReport_New
End Class
