Partial Class frm_EmployeeMaster
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_EmployeeMaster))
        Me.tb_EmpDtl = New System.Windows.Forms.TabPage()
        Me.Pnl_BasicInfo = New System.Windows.Forms.Panel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txt_AadharNo = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txt_BirthPlace = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.ddl_Blood_Grp = New CustomComboBox()
        Me.ddl_Natinality = New CustomComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.ddl_PhysicalStatus = New CustomComboBox()
        Me.ddl_Religion = New CustomComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.ddl_Social_Status = New CustomComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.ddl_PayType = New CustomComboBox()
        Me.txt_BankName = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_IfscCode = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_BankAC = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.txt_BankBranch = New CustomTextBox.CustomTextBox(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txt_SpouLName = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txt_SpouFName = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_FathFName = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txt_FathLName = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label19 = New System.Windows.Forms.Label()
        Me.ddl_MaritalStatus = New CustomComboBox()
        Me.txt_MothLName = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txt_MothFName = New CustomTextBox.CustomTextBox(Me.components)
        Me.Pnl_AddressInfo = New System.Windows.Forms.Panel()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txt_Phone = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_MobileNo = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.txt_ExtensionNo = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_EmergencyNo = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.txt_Email = New CustomTextBox.CustomTextBox(Me.components)
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txt_PerPincode = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_PerAdd2 = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txt_PerAdd1 = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label39 = New System.Windows.Forms.Label()
        Me.ddl_City_Per = New CustomComboBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.ddl_Country_Per = New CustomComboBox()
        Me.ddl_State_Per = New CustomComboBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txt_ResPincode = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label33 = New System.Windows.Forms.Label()
        Me.ddl_Country_Res = New CustomComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.ddl_City_Res = New CustomComboBox()
        Me.ddl_State_Res = New CustomComboBox()
        Me.txt_ResAdd2 = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_ResAdd1 = New CustomTextBox.CustomTextBox(Me.components)
        Me.chk_SameAddress = New System.Windows.Forms.CheckBox()
        Me.dtp_Retired = New System.Windows.Forms.DateTimePicker()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.dtp_Marriage = New System.Windows.Forms.DateTimePicker()
        Me.tb_QualificationNExperience = New System.Windows.Forms.TabPage()
        Me.Grp_Experience = New System.Windows.Forms.GroupBox()
        Me.btn_RemoveE = New System.Windows.Forms.Button()
        Me.btn_ModifyE = New System.Windows.Forms.Button()
        Me.btn_NewE = New System.Windows.Forms.Button()
        Me.btn_SaveE = New System.Windows.Forms.Button()
        Me.dgv_Experience = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.Grp_Qualification = New System.Windows.Forms.GroupBox()
        Me.btn_RemoveQ = New System.Windows.Forms.Button()
        Me.btn_ModifyQ = New System.Windows.Forms.Button()
        Me.btn_NewQ = New System.Windows.Forms.Button()
        Me.btn_SaveQ = New System.Windows.Forms.Button()
        Me.dgv_Qualification = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.ddl_EmploymentType = New CustomComboBox()
        Me.ddl_ShiftRoster = New CustomComboBox()
        Me.ddl_ShiftGroup = New CustomComboBox()
        Me.ddl_HolidayGroup = New CustomComboBox()
        Me.ddl_Grade = New CustomComboBox()
        Me.ddl_Designation = New CustomComboBox()
        Me.ddl_Department = New CustomComboBox()
        Me.ddl_Branch = New CustomComboBox()
        Me.txt_CardNo = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label54 = New System.Windows.Forms.Label()
        Me.dtp_Left = New System.Windows.Forms.DateTimePicker()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.dtp_ResignDate = New System.Windows.Forms.DateTimePicker()
        Me.txt_ReasonResign = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.dtp_DOC = New System.Windows.Forms.DateTimePicker()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.dtp_DOJ = New System.Windows.Forms.DateTimePicker()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.dtp_DOB = New System.Windows.Forms.DateTimePicker()
        Me.txt_EmpLName = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_EmpFName = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_EmpId = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.lbl_SelectedEmpLbl = New System.Windows.Forms.Label()
        Me.lbl_SelectesEmp = New System.Windows.Forms.Label()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Tb_Personal_Info = New System.Windows.Forms.TabPage()
        Me.ddl_AutoShift = New CustomComboBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.chk_EmpActive = New System.Windows.Forms.CheckBox()
        Me.ddl_OTApply = New CustomComboBox()
        Me.FlowLayoutPanelMenu4 = New System.Windows.Forms.FlowLayoutPanel()
        Me.pnl_GroupDtl = New System.Windows.Forms.Panel()
        Me.chk_GroupDtl = New System.Windows.Forms.CheckBox()
        Me.ddl_EmpGroup = New CustomComboBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.ddl_WeeklyOff_I = New CustomComboBox()
        Me.ddl_WeeklyOff_II = New CustomComboBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.pnl_Date = New System.Windows.Forms.Panel()
        Me.chk_DateDetails = New System.Windows.Forms.CheckBox()
        Me.chk_AllTabs = New System.Windows.Forms.CheckBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.ddl_Company = New CustomComboBox()
        Me.ddl_ShiftEmp = New CustomComboBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.LinkLbl_EMPImage = New System.Windows.Forms.LinkLabel()
        Me.ddl_Gender = New CustomComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txt_MachineCode = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label7 = New System.Windows.Forms.Label()
        Me.pic_EmpImage = New System.Windows.Forms.PictureBox()
        Me.tc_EmpDetails = New System.Windows.Forms.TabControl()
        Me.tb_AlwDed = New System.Windows.Forms.TabPage()
        Me.Grp_Deduction = New System.Windows.Forms.GroupBox()
        Me.btn_DedModify = New System.Windows.Forms.Button()
        Me.btnDedSave = New System.Windows.Forms.Button()
        Me.dgv_Deduction = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.Grp_Earning = New System.Windows.Forms.GroupBox()
        Me.btn_AlwModify = New System.Windows.Forms.Button()
        Me.btn_AlwSave = New System.Windows.Forms.Button()
        Me.dgv_Earning = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.tb_Leave = New System.Windows.Forms.TabPage()
        Me.Grp_LeaveAssign = New System.Windows.Forms.GroupBox()
        Me.btn_PreMonth = New System.Windows.Forms.Button()
        Me.btn_NextMonth = New System.Windows.Forms.Button()
        Me.dgv_LeaveCalender = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.ContextMenuStripLeave = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AssignShiftToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AssignOnDutyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteShiftToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteODToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.dtp_CalenderMonth = New System.Windows.Forms.DateTimePicker()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Grp_LeaveDetails = New System.Windows.Forms.GroupBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.btn_ModifyLeave = New System.Windows.Forms.Button()
        Me.btn_SaveLeave = New System.Windows.Forms.Button()
        Me.dgv_LeaveDetail = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.dtp_ForYear = New System.Windows.Forms.DateTimePicker()
        Me.ddl_LeaveGroup = New CustomComboBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.tb_Shift = New System.Windows.Forms.TabPage()
        Me.btn_Roster = New System.Windows.Forms.Button()
        Me.Grp_ShiftDtl = New System.Windows.Forms.GroupBox()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.ddl_ShiftScheduler = New CustomComboBox()
        Me.btn_ShiftMonthPre = New System.Windows.Forms.Button()
        Me.btn_ShiftMonthNext = New System.Windows.Forms.Button()
        Me.dtp_ShiftMonth = New System.Windows.Forms.DateTimePicker()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.dgv_ShiftCalender = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.ContextMenuStripShift = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tb_Communication = New System.Windows.Forms.TabPage()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.MyReport_New1 = New Ixdador.MyReport_New()
        Me.tb_EmpDtl.SuspendLayout()
        Me.Pnl_BasicInfo.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Pnl_AddressInfo.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.tb_QualificationNExperience.SuspendLayout()
        Me.Grp_Experience.SuspendLayout()
        CType(Me.dgv_Experience, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Grp_Qualification.SuspendLayout()
        CType(Me.dgv_Qualification, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_Header.SuspendLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tb_Personal_Info.SuspendLayout()
        Me.FlowLayoutPanelMenu4.SuspendLayout()
        Me.pnl_GroupDtl.SuspendLayout()
        Me.pnl_Date.SuspendLayout()
        CType(Me.pic_EmpImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tc_EmpDetails.SuspendLayout()
        Me.tb_AlwDed.SuspendLayout()
        Me.Grp_Deduction.SuspendLayout()
        CType(Me.dgv_Deduction, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Grp_Earning.SuspendLayout()
        CType(Me.dgv_Earning, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tb_Leave.SuspendLayout()
        Me.Grp_LeaveAssign.SuspendLayout()
        CType(Me.dgv_LeaveCalender, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStripLeave.SuspendLayout()
        Me.Grp_LeaveDetails.SuspendLayout()
        CType(Me.dgv_LeaveDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tb_Shift.SuspendLayout()
        Me.Grp_ShiftDtl.SuspendLayout()
        CType(Me.dgv_ShiftCalender, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStripShift.SuspendLayout()
        Me.tb_Communication.SuspendLayout()
        CType(Me.MyReport_New1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tb_EmpDtl
        '
        Me.tb_EmpDtl.BackColor = System.Drawing.SystemColors.Control
        Me.tb_EmpDtl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tb_EmpDtl.Controls.Add(Me.Pnl_BasicInfo)
        Me.tb_EmpDtl.Location = New System.Drawing.Point(4, 22)
        Me.tb_EmpDtl.Name = "tb_EmpDtl"
        Me.tb_EmpDtl.Padding = New System.Windows.Forms.Padding(3)
        Me.tb_EmpDtl.Size = New System.Drawing.Size(739, 475)
        Me.tb_EmpDtl.TabIndex = 0
        Me.tb_EmpDtl.Text = "Family/Misc Details"
        Me.tb_EmpDtl.ToolTipText = "Employee Other Information"
        '
        'Pnl_BasicInfo
        '
        Me.Pnl_BasicInfo.Controls.Add(Me.GroupBox3)
        Me.Pnl_BasicInfo.Controls.Add(Me.GroupBox2)
        Me.Pnl_BasicInfo.Controls.Add(Me.GroupBox1)
        Me.Pnl_BasicInfo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pnl_BasicInfo.Location = New System.Drawing.Point(-1, 0)
        Me.Pnl_BasicInfo.Name = "Pnl_BasicInfo"
        Me.Pnl_BasicInfo.Size = New System.Drawing.Size(736, 469)
        Me.Pnl_BasicInfo.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txt_AadharNo)
        Me.GroupBox3.Controls.Add(Me.Label71)
        Me.GroupBox3.Controls.Add(Me.Label28)
        Me.GroupBox3.Controls.Add(Me.txt_BirthPlace)
        Me.GroupBox3.Controls.Add(Me.Label51)
        Me.GroupBox3.Controls.Add(Me.Label42)
        Me.GroupBox3.Controls.Add(Me.ddl_Blood_Grp)
        Me.GroupBox3.Controls.Add(Me.ddl_Natinality)
        Me.GroupBox3.Controls.Add(Me.Label30)
        Me.GroupBox3.Controls.Add(Me.ddl_PhysicalStatus)
        Me.GroupBox3.Controls.Add(Me.ddl_Religion)
        Me.GroupBox3.Controls.Add(Me.Label29)
        Me.GroupBox3.Controls.Add(Me.Label41)
        Me.GroupBox3.Controls.Add(Me.ddl_Social_Status)
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox3.Location = New System.Drawing.Point(7, 319)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(723, 126)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Other Details"
        '
        'txt_AadharNo
        '
        Me.txt_AadharNo.AutoFormat = CType(0, CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS)
        Me.txt_AadharNo.CustomInputTypeString = Nothing
        Me.txt_AadharNo.DisabledBackColor = System.Drawing.Color.White
        Me.txt_AadharNo.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_AadharNo.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_AadharNo.ForeColor = System.Drawing.Color.Black
        Me.txt_AadharNo.InputType = CType(7, CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS)
        Me.txt_AadharNo.IsValidated = False
        Me.txt_AadharNo.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_AadharNo.Location = New System.Drawing.Point(199, 97)
        Me.txt_AadharNo.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_AadharNo.MandatoryField = False
        Me.txt_AadharNo.MaxLength = 50
        Me.txt_AadharNo.Name = "txt_AadharNo"
        Me.txt_AadharNo.Precision = CType(0, CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS)
        Me.txt_AadharNo.RegularExpression = Nothing
        Me.txt_AadharNo.RegularExpressionErrorMessage = Nothing
        Me.txt_AadharNo.ShowMessage = True
        Me.txt_AadharNo.Size = New System.Drawing.Size(160, 22)
        Me.txt_AadharNo.TabIndex = 6
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.ForeColor = System.Drawing.Color.Black
        Me.Label71.Location = New System.Drawing.Point(80, 102)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(64, 14)
        Me.Label71.TabIndex = 89
        Me.Label71.Text = "Aadhar No"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(80, 25)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(74, 14)
        Me.Label28.TabIndex = 82
        Me.Label28.Text = "Blood Group"
        '
        'txt_BirthPlace
        '
        Me.txt_BirthPlace.AutoFormat = CType(0, CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS)
        Me.txt_BirthPlace.CustomInputTypeString = Nothing
        Me.txt_BirthPlace.DisabledBackColor = System.Drawing.Color.White
        Me.txt_BirthPlace.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_BirthPlace.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_BirthPlace.ForeColor = System.Drawing.Color.Black
        Me.txt_BirthPlace.InputType = CType(7, CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS)
        Me.txt_BirthPlace.IsValidated = False
        Me.txt_BirthPlace.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_BirthPlace.Location = New System.Drawing.Point(199, 72)
        Me.txt_BirthPlace.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_BirthPlace.MandatoryField = False
        Me.txt_BirthPlace.MaxLength = 50
        Me.txt_BirthPlace.Name = "txt_BirthPlace"
        Me.txt_BirthPlace.Precision = CType(0, CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS)
        Me.txt_BirthPlace.RegularExpression = Nothing
        Me.txt_BirthPlace.RegularExpressionErrorMessage = Nothing
        Me.txt_BirthPlace.ShowMessage = True
        Me.txt_BirthPlace.Size = New System.Drawing.Size(160, 22)
        Me.txt_BirthPlace.TabIndex = 4
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.ForeColor = System.Drawing.Color.Black
        Me.Label51.Location = New System.Drawing.Point(368, 77)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(87, 14)
        Me.Label51.TabIndex = 87
        Me.Label51.Text = "Physical Status"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.ForeColor = System.Drawing.Color.Black
        Me.Label42.Location = New System.Drawing.Point(80, 77)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(64, 14)
        Me.Label42.TabIndex = 86
        Me.Label42.Text = "Birth Place"
        '
        'ddl_Blood_Grp
        '
        Me.ddl_Blood_Grp.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_Blood_Grp.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_Blood_Grp.BindedControl = CType(resources.GetObject("ddl_Blood_Grp.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_Blood_Grp.BorderStyle = CType(1, CustomComboBox.TipiBordi)
        Me.ddl_Blood_Grp.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Blood_Grp.ColumnNum = 1
        Me.ddl_Blood_Grp.ColumnWidth = "121"
        Me.ddl_Blood_Grp.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Blood_Grp.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Blood_Grp.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_Blood_Grp.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_Blood_Grp.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_Blood_Grp.DisplayMember = "Text"
        Me.ddl_Blood_Grp.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Blood_Grp.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Blood_Grp.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Blood_Grp.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Blood_Grp.DropDownStyle = CType(0, CustomComboBox.CustomDropDownStyle)
        Me.ddl_Blood_Grp.DropDownWidth = 141
        Me.ddl_Blood_Grp.ForeColor = System.Drawing.Color.Black
        Me.ddl_Blood_Grp.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Blood_Grp.GridLineHorizontal = False
        Me.ddl_Blood_Grp.GridLineVertical = False
        Me.ddl_Blood_Grp.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Blood_Grp.HighlightBorderOnMouseEvents = True
        Me.ddl_Blood_Grp.LoadingType = CType(0, CustomComboBox.CaricamentoCombo)
        Me.ddl_Blood_Grp.Location = New System.Drawing.Point(199, 20)
        Me.ddl_Blood_Grp.ManagingFastMouseMoving = True
        Me.ddl_Blood_Grp.ManagingFastMouseMovingInterval = 30
        Me.ddl_Blood_Grp.MaxLength = 100
        Me.ddl_Blood_Grp.Name = "ddl_Blood_Grp"
        Me.ddl_Blood_Grp.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Blood_Grp.SelectedItem = Nothing
        Me.ddl_Blood_Grp.SelectedValue = Nothing
        Me.ddl_Blood_Grp.Size = New System.Drawing.Size(160, 23)
        Me.ddl_Blood_Grp.TabIndex = 0
        '
        'ddl_Natinality
        '
        Me.ddl_Natinality.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_Natinality.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_Natinality.BindedControl = CType(resources.GetObject("ddl_Natinality.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_Natinality.BorderStyle = CType(1, CustomComboBox.TipiBordi)
        Me.ddl_Natinality.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Natinality.ColumnNum = 1
        Me.ddl_Natinality.ColumnWidth = "121"
        Me.ddl_Natinality.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Natinality.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Natinality.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_Natinality.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_Natinality.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_Natinality.DisplayMember = "Text"
        Me.ddl_Natinality.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Natinality.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Natinality.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Natinality.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Natinality.DropDownStyle = CType(0, CustomComboBox.CustomDropDownStyle)
        Me.ddl_Natinality.DropDownWidth = 141
        Me.ddl_Natinality.ForeColor = System.Drawing.Color.Black
        Me.ddl_Natinality.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Natinality.GridLineHorizontal = False
        Me.ddl_Natinality.GridLineVertical = False
        Me.ddl_Natinality.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Natinality.HighlightBorderOnMouseEvents = True
        Me.ddl_Natinality.LoadingType = CType(0, CustomComboBox.CaricamentoCombo)
        Me.ddl_Natinality.Location = New System.Drawing.Point(458, 46)
        Me.ddl_Natinality.ManagingFastMouseMoving = True
        Me.ddl_Natinality.ManagingFastMouseMovingInterval = 30
        Me.ddl_Natinality.MaxLength = 100
        Me.ddl_Natinality.Name = "ddl_Natinality"
        Me.ddl_Natinality.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Natinality.SelectedItem = Nothing
        Me.ddl_Natinality.SelectedValue = Nothing
        Me.ddl_Natinality.Size = New System.Drawing.Size(163, 23)
        Me.ddl_Natinality.TabIndex = 3
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(368, 24)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(48, 14)
        Me.Label30.TabIndex = 84
        Me.Label30.Text = "Religion"
        '
        'ddl_PhysicalStatus
        '
        Me.ddl_PhysicalStatus.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_PhysicalStatus.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_PhysicalStatus.BindedControl = CType(resources.GetObject("ddl_PhysicalStatus.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_PhysicalStatus.BorderStyle = CType(1, CustomComboBox.TipiBordi)
        Me.ddl_PhysicalStatus.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_PhysicalStatus.ColumnNum = 1
        Me.ddl_PhysicalStatus.ColumnWidth = "121"
        Me.ddl_PhysicalStatus.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_PhysicalStatus.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_PhysicalStatus.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_PhysicalStatus.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_PhysicalStatus.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_PhysicalStatus.DisplayMember = "Text"
        Me.ddl_PhysicalStatus.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_PhysicalStatus.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_PhysicalStatus.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_PhysicalStatus.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_PhysicalStatus.DropDownStyle = CType(1, CustomComboBox.CustomDropDownStyle)
        Me.ddl_PhysicalStatus.DropDownWidth = 141
        Me.ddl_PhysicalStatus.ForeColor = System.Drawing.Color.Black
        Me.ddl_PhysicalStatus.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_PhysicalStatus.GridLineHorizontal = False
        Me.ddl_PhysicalStatus.GridLineVertical = False
        Me.ddl_PhysicalStatus.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_PhysicalStatus.HighlightBorderOnMouseEvents = True
        Me.ddl_PhysicalStatus.LoadingType = CType(0, CustomComboBox.CaricamentoCombo)
        Me.ddl_PhysicalStatus.Location = New System.Drawing.Point(458, 72)
        Me.ddl_PhysicalStatus.ManagingFastMouseMoving = True
        Me.ddl_PhysicalStatus.ManagingFastMouseMovingInterval = 30
        Me.ddl_PhysicalStatus.Name = "ddl_PhysicalStatus"
        Me.ddl_PhysicalStatus.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_PhysicalStatus.SelectedItem = Nothing
        Me.ddl_PhysicalStatus.SelectedValue = Nothing
        Me.ddl_PhysicalStatus.Size = New System.Drawing.Size(163, 23)
        Me.ddl_PhysicalStatus.TabIndex = 5
        '
        'ddl_Religion
        '
        Me.ddl_Religion.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_Religion.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_Religion.BindedControl = CType(resources.GetObject("ddl_Religion.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_Religion.BorderStyle = CType(1, CustomComboBox.TipiBordi)
        Me.ddl_Religion.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Religion.ColumnNum = 1
        Me.ddl_Religion.ColumnWidth = "121"
        Me.ddl_Religion.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Religion.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Religion.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_Religion.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_Religion.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_Religion.DisplayMember = "Text"
        Me.ddl_Religion.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Religion.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Religion.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Religion.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Religion.DropDownStyle = CType(0, CustomComboBox.CustomDropDownStyle)
        Me.ddl_Religion.DropDownWidth = 141
        Me.ddl_Religion.ForeColor = System.Drawing.Color.Black
        Me.ddl_Religion.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Religion.GridLineHorizontal = False
        Me.ddl_Religion.GridLineVertical = False
        Me.ddl_Religion.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Religion.HighlightBorderOnMouseEvents = True
        Me.ddl_Religion.LoadingType = CType(0, CustomComboBox.CaricamentoCombo)
        Me.ddl_Religion.Location = New System.Drawing.Point(458, 20)
        Me.ddl_Religion.ManagingFastMouseMoving = True
        Me.ddl_Religion.ManagingFastMouseMovingInterval = 30
        Me.ddl_Religion.MaxLength = 100
        Me.ddl_Religion.Name = "ddl_Religion"
        Me.ddl_Religion.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Religion.SelectedItem = Nothing
        Me.ddl_Religion.SelectedValue = Nothing
        Me.ddl_Religion.Size = New System.Drawing.Size(163, 23)
        Me.ddl_Religion.TabIndex = 1
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(368, 52)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(63, 14)
        Me.Label29.TabIndex = 83
        Me.Label29.Text = "Nationality"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.ForeColor = System.Drawing.Color.Black
        Me.Label41.Location = New System.Drawing.Point(80, 51)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(76, 14)
        Me.Label41.TabIndex = 85
        Me.Label41.Text = "Social Status"
        '
        'ddl_Social_Status
        '
        Me.ddl_Social_Status.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_Social_Status.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_Social_Status.BindedControl = CType(resources.GetObject("ddl_Social_Status.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_Social_Status.BorderStyle = CType(1, CustomComboBox.TipiBordi)
        Me.ddl_Social_Status.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Social_Status.ColumnNum = 1
        Me.ddl_Social_Status.ColumnWidth = "121"
        Me.ddl_Social_Status.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Social_Status.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Social_Status.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_Social_Status.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_Social_Status.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_Social_Status.DisplayMember = "Text"
        Me.ddl_Social_Status.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Social_Status.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Social_Status.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Social_Status.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Social_Status.DropDownStyle = CType(0, CustomComboBox.CustomDropDownStyle)
        Me.ddl_Social_Status.DropDownWidth = 141
        Me.ddl_Social_Status.ForeColor = System.Drawing.Color.Black
        Me.ddl_Social_Status.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Social_Status.GridLineHorizontal = False
        Me.ddl_Social_Status.GridLineVertical = False
        Me.ddl_Social_Status.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Social_Status.HighlightBorderOnMouseEvents = True
        Me.ddl_Social_Status.LoadingType = CType(0, CustomComboBox.CaricamentoCombo)
        Me.ddl_Social_Status.Location = New System.Drawing.Point(199, 46)
        Me.ddl_Social_Status.ManagingFastMouseMoving = True
        Me.ddl_Social_Status.ManagingFastMouseMovingInterval = 30
        Me.ddl_Social_Status.MaxLength = 100
        Me.ddl_Social_Status.Name = "ddl_Social_Status"
        Me.ddl_Social_Status.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Social_Status.SelectedItem = Nothing
        Me.ddl_Social_Status.SelectedValue = Nothing
        Me.ddl_Social_Status.Size = New System.Drawing.Size(160, 23)
        Me.ddl_Social_Status.TabIndex = 2
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label47)
        Me.GroupBox2.Controls.Add(Me.Label50)
        Me.GroupBox2.Controls.Add(Me.Label49)
        Me.GroupBox2.Controls.Add(Me.ddl_PayType)
        Me.GroupBox2.Controls.Add(Me.txt_BankName)
        Me.GroupBox2.Controls.Add(Me.txt_IfscCode)
        Me.GroupBox2.Controls.Add(Me.txt_BankAC)
        Me.GroupBox2.Controls.Add(Me.Label48)
        Me.GroupBox2.Controls.Add(Me.Label74)
        Me.GroupBox2.Controls.Add(Me.txt_BankBranch)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox2.Location = New System.Drawing.Point(7, 181)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(723, 107)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Bank Details"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.ForeColor = System.Drawing.Color.Black
        Me.Label47.Location = New System.Drawing.Point(80, 25)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(106, 14)
        Me.Label47.TabIndex = 72
        Me.Label47.Text = "Bank Account No."
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.ForeColor = System.Drawing.Color.Black
        Me.Label50.Location = New System.Drawing.Point(360, 75)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(87, 14)
        Me.Label50.TabIndex = 75
        Me.Label50.Text = "Payment Type"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.ForeColor = System.Drawing.Color.Black
        Me.Label49.Location = New System.Drawing.Point(80, 50)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(68, 14)
        Me.Label49.TabIndex = 74
        Me.Label49.Text = "Bank Name"
        '
        'ddl_PayType
        '
        Me.ddl_PayType.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_PayType.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_PayType.BindedControl = CType(resources.GetObject("ddl_PayType.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_PayType.BorderStyle = CType(1, CustomComboBox.TipiBordi)
        Me.ddl_PayType.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_PayType.ColumnNum = 1
        Me.ddl_PayType.ColumnWidth = "121"
        Me.ddl_PayType.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_PayType.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_PayType.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_PayType.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_PayType.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_PayType.DisplayMember = "Text"
        Me.ddl_PayType.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_PayType.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_PayType.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_PayType.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_PayType.DropDownStyle = CType(0, CustomComboBox.CustomDropDownStyle)
        Me.ddl_PayType.DropDownWidth = 141
        Me.ddl_PayType.ForeColor = System.Drawing.Color.Black
        Me.ddl_PayType.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_PayType.GridLineHorizontal = False
        Me.ddl_PayType.GridLineVertical = False
        Me.ddl_PayType.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_PayType.HighlightBorderOnMouseEvents = True
        Me.ddl_PayType.LoadingType = CType(0, CustomComboBox.CaricamentoCombo)
        Me.ddl_PayType.Location = New System.Drawing.Point(451, 72)
        Me.ddl_PayType.ManagingFastMouseMoving = True
        Me.ddl_PayType.ManagingFastMouseMovingInterval = 30
        Me.ddl_PayType.Name = "ddl_PayType"
        Me.ddl_PayType.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_PayType.SelectedItem = Nothing
        Me.ddl_PayType.SelectedValue = Nothing
        Me.ddl_PayType.Size = New System.Drawing.Size(163, 23)
        Me.ddl_PayType.TabIndex = 4
        '
        'txt_BankName
        '
        Me.txt_BankName.AutoFormat = CType(0, CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS)
        Me.txt_BankName.CustomInputTypeString = Nothing
        Me.txt_BankName.DisabledBackColor = System.Drawing.Color.White
        Me.txt_BankName.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_BankName.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_BankName.ForeColor = System.Drawing.Color.Black
        Me.txt_BankName.InputType = CType(7, CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS)
        Me.txt_BankName.IsValidated = False
        Me.txt_BankName.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_BankName.Location = New System.Drawing.Point(197, 46)
        Me.txt_BankName.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_BankName.MandatoryField = False
        Me.txt_BankName.MaxLength = 50
        Me.txt_BankName.Name = "txt_BankName"
        Me.txt_BankName.Precision = CType(0, CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS)
        Me.txt_BankName.RegularExpression = Nothing
        Me.txt_BankName.RegularExpressionErrorMessage = Nothing
        Me.txt_BankName.ShowMessage = True
        Me.txt_BankName.Size = New System.Drawing.Size(417, 22)
        Me.txt_BankName.TabIndex = 2
        '
        'txt_IfscCode
        '
        Me.txt_IfscCode.AutoFormat = CType(0, CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS)
        Me.txt_IfscCode.CustomInputTypeString = Nothing
        Me.txt_IfscCode.DisabledBackColor = System.Drawing.Color.White
        Me.txt_IfscCode.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_IfscCode.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_IfscCode.ForeColor = System.Drawing.Color.Black
        Me.txt_IfscCode.InputType = CType(7, CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS)
        Me.txt_IfscCode.IsValidated = False
        Me.txt_IfscCode.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_IfscCode.Location = New System.Drawing.Point(451, 21)
        Me.txt_IfscCode.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_IfscCode.MandatoryField = False
        Me.txt_IfscCode.MaxLength = 30
        Me.txt_IfscCode.Name = "txt_IfscCode"
        Me.txt_IfscCode.Precision = CType(0, CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS)
        Me.txt_IfscCode.RegularExpression = Nothing
        Me.txt_IfscCode.RegularExpressionErrorMessage = Nothing
        Me.txt_IfscCode.ShowMessage = True
        Me.txt_IfscCode.Size = New System.Drawing.Size(163, 22)
        Me.txt_IfscCode.TabIndex = 1
        '
        'txt_BankAC
        '
        Me.txt_BankAC.AutoFormat = CType(0, CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS)
        Me.txt_BankAC.CustomInputTypeString = Nothing
        Me.txt_BankAC.DisabledBackColor = System.Drawing.Color.White
        Me.txt_BankAC.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_BankAC.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_BankAC.ForeColor = System.Drawing.Color.Black
        Me.txt_BankAC.InputType = CType(7, CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS)
        Me.txt_BankAC.IsValidated = False
        Me.txt_BankAC.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_BankAC.Location = New System.Drawing.Point(197, 21)
        Me.txt_BankAC.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_BankAC.MandatoryField = False
        Me.txt_BankAC.MaxLength = 50
        Me.txt_BankAC.Name = "txt_BankAC"
        Me.txt_BankAC.Precision = CType(0, CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS)
        Me.txt_BankAC.RegularExpression = Nothing
        Me.txt_BankAC.RegularExpressionErrorMessage = Nothing
        Me.txt_BankAC.ShowMessage = True
        Me.txt_BankAC.Size = New System.Drawing.Size(159, 22)
        Me.txt_BankAC.TabIndex = 0
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.ForeColor = System.Drawing.Color.Black
        Me.Label48.Location = New System.Drawing.Point(360, 25)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(63, 14)
        Me.Label48.TabIndex = 73
        Me.Label48.Text = "IFSC Code"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.ForeColor = System.Drawing.Color.Black
        Me.Label74.Location = New System.Drawing.Point(80, 75)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(74, 14)
        Me.Label74.TabIndex = 78
        Me.Label74.Text = "Bank Branch"
        '
        'txt_BankBranch
        '
        Me.txt_BankBranch.AutoFormat = CType(0, CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS)
        Me.txt_BankBranch.CustomInputTypeString = Nothing
        Me.txt_BankBranch.DisabledBackColor = System.Drawing.Color.White
        Me.txt_BankBranch.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_BankBranch.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_BankBranch.ForeColor = System.Drawing.Color.Black
        Me.txt_BankBranch.InputType = CType(7, CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS)
        Me.txt_BankBranch.IsValidated = False
        Me.txt_BankBranch.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_BankBranch.Location = New System.Drawing.Point(197, 71)
        Me.txt_BankBranch.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_BankBranch.MandatoryField = False
        Me.txt_BankBranch.MaxLength = 100
        Me.txt_BankBranch.Name = "txt_BankBranch"
        Me.txt_BankBranch.Precision = CType(0, CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS)
        Me.txt_BankBranch.RegularExpression = Nothing
        Me.txt_BankBranch.RegularExpressionErrorMessage = Nothing
        Me.txt_BankBranch.ShowMessage = True
        Me.txt_BankBranch.Size = New System.Drawing.Size(159, 22)
        Me.txt_BankBranch.TabIndex = 3
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.txt_SpouLName)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.txt_SpouFName)
        Me.GroupBox1.Controls.Add(Me.txt_FathFName)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.txt_FathLName)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.ddl_MaritalStatus)
        Me.GroupBox1.Controls.Add(Me.txt_MothLName)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.txt_MothFName)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox1.Location = New System.Drawing.Point(7, 17)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(726, 139)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Family Details"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(80, 32)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(111, 14)
        Me.Label16.TabIndex = 15
        Me.Label16.Text = "Father's First Name"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(362, 109)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(64, 14)
        Me.Label25.TabIndex = 34
        Me.Label25.Text = "Last Name"
        '
        'txt_SpouLName
        '
        Me.txt_SpouLName.AutoFormat = CType(0, CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS)
        Me.txt_SpouLName.CustomInputTypeString = Nothing
        Me.txt_SpouLName.DisabledBackColor = System.Drawing.Color.White
        Me.txt_SpouLName.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_SpouLName.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SpouLName.InputType = CType(7, CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS)
        Me.txt_SpouLName.IsValidated = False
        Me.txt_SpouLName.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SpouLName.Location = New System.Drawing.Point(451, 105)
        Me.txt_SpouLName.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SpouLName.MandatoryField = False
        Me.txt_SpouLName.MaxLength = 50
        Me.txt_SpouLName.Name = "txt_SpouLName"
        Me.txt_SpouLName.Precision = CType(0, CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS)
        Me.txt_SpouLName.RegularExpression = Nothing
        Me.txt_SpouLName.RegularExpressionErrorMessage = Nothing
        Me.txt_SpouLName.ShowMessage = True
        Me.txt_SpouLName.Size = New System.Drawing.Size(163, 22)
        Me.txt_SpouLName.TabIndex = 6
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(80, 109)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(116, 14)
        Me.Label26.TabIndex = 35
        Me.Label26.Text = "Spouse's First Name"
        '
        'txt_SpouFName
        '
        Me.txt_SpouFName.AutoFormat = CType(0, CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS)
        Me.txt_SpouFName.CustomInputTypeString = Nothing
        Me.txt_SpouFName.DisabledBackColor = System.Drawing.Color.White
        Me.txt_SpouFName.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_SpouFName.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SpouFName.InputType = CType(7, CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS)
        Me.txt_SpouFName.IsValidated = False
        Me.txt_SpouFName.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SpouFName.Location = New System.Drawing.Point(197, 105)
        Me.txt_SpouFName.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SpouFName.MandatoryField = False
        Me.txt_SpouFName.MaxLength = 50
        Me.txt_SpouFName.Name = "txt_SpouFName"
        Me.txt_SpouFName.Precision = CType(0, CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS)
        Me.txt_SpouFName.RegularExpression = Nothing
        Me.txt_SpouFName.RegularExpressionErrorMessage = Nothing
        Me.txt_SpouFName.ShowMessage = True
        Me.txt_SpouFName.Size = New System.Drawing.Size(159, 22)
        Me.txt_SpouFName.TabIndex = 5
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub
End Class
