Partial Class frmStudentMaster
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code"
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStudentMaster))
        Me.pnl_Header = New System.Windows.Forms.Panel
        Me.lbl_Header = New System.Windows.Forms.Label
        Me.lbl_SelectedEmpLbl = New System.Windows.Forms.Label
        Me.lbl_SelectesEmp = New System.Windows.Forms.Label
        Me.btn_Exit = New System.Windows.Forms.Button
        Me.btn_Save = New System.Windows.Forms.Button
        Me.tc_EmpDetails = New System.Windows.Forms.TabControl
        Me.Tb_Personal_Info = New System.Windows.Forms.TabPage
        Me.Label90 = New System.Windows.Forms.Label
        Me.Label89 = New System.Windows.Forms.Label
        Me.Label88 = New System.Windows.Forms.Label
        Me.ddl_Gender = New CustomComboBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.ddl_School = New CustomComboBox
        Me.lblSchoolName = New System.Windows.Forms.Label
        Me.ChkEmailAlert = New System.Windows.Forms.CheckBox
        Me.chksmsAlert = New System.Windows.Forms.CheckBox
        Me.chk_AllTabs = New System.Windows.Forms.CheckBox
        Me.ddl_ShiftEmp = New CustomComboBox
        Me.ddl_Reglion = New CustomComboBox
        Me.ddl_session = New CustomComboBox
        Me.txtRemarks = New CustomTextBox.CustomTextBox(Me.components)
        Me.lblRemarks = New System.Windows.Forms.Label
        Me.DDLSTRUCKOFF = New CustomComboBox
        Me.lblstruckoff = New System.Windows.Forms.Label
        Me.ddl_Living = New CustomComboBox
        Me.ddlNationality = New CustomComboBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.ddl_BloodGroup = New CustomComboBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.txt_Birth = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label33 = New System.Windows.Forms.Label
        Me.ddlPhysical = New CustomComboBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.ddlSocial = New CustomComboBox
        Me.txt_Family = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label43 = New System.Windows.Forms.Label
        Me.txt_nickName = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label24 = New System.Windows.Forms.Label
        Me.txt_tegistration = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_Guardian = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_Fathers = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_mother = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.txt_RollNo = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label22 = New System.Windows.Forms.Label
        Me.txt_att_card = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label16 = New System.Windows.Forms.Label
        Me.ddl_Class = New CustomComboBox
        Me.btn_ClearLogo = New System.Windows.Forms.Button
        Me.Label75 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.LinkLbl_EMPImage = New System.Windows.Forms.LinkLabel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.ddl_Branch = New CustomComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txt_Aadhaar = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_Admission = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label54 = New System.Windows.Forms.Label
        Me.txt_stuFName = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_StuLName_2 = New CustomTextBox.CustomTextBox(Me.components)
        Me.pic_EmpImage = New System.Windows.Forms.PictureBox
        Me.FlowLayoutPanelMenu4 = New System.Windows.Forms.FlowLayoutPanel
        Me.pnlGroupDetails = New System.Windows.Forms.Panel
        Me.Label13 = New System.Windows.Forms.Label
        Me.ddl_StuGroup = New CustomComboBox
        Me.ddl_ShiftGroup = New CustomComboBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.chk_GroupDtl = New System.Windows.Forms.CheckBox
        Me.ddl_HolidayGroup = New CustomComboBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.ddl_WeeklyOff_I = New CustomComboBox
        Me.ddl_WeeklyOff_II = New CustomComboBox
        Me.Label84 = New System.Windows.Forms.Label
        Me.pnl_Date = New System.Windows.Forms.Panel
        Me.Label11 = New System.Windows.Forms.Label
        Me.dtp_DOA = New System.Windows.Forms.DateTimePicker
        Me.dtp_DOB = New System.Windows.Forms.DateTimePicker
        Me.chk_DateDetails = New System.Windows.Forms.CheckBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.dtp_Left = New System.Windows.Forms.DateTimePicker
        Me.Label52 = New System.Windows.Forms.Label
        Me.PnlEmergency = New System.Windows.Forms.Panel
        Me.txt_Contactname = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_phone = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_Mobile = New CustomTextBox.CustomTextBox(Me.components)
        Me.chkEmer = New System.Windows.Forms.CheckBox
        Me.Label85 = New System.Windows.Forms.Label
        Me.Label86 = New System.Windows.Forms.Label
        Me.Label87 = New System.Windows.Forms.Label
        Me.tb_Parent_Detail = New System.Windows.Forms.TabPage
        Me.Pnl_BasicInfo = New System.Windows.Forms.Panel
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.ddlGdepartment = New CustomComboBox
        Me.ddlGcity = New CustomComboBox
        Me.ddlGuardian_marital_status = New CustomComboBox
        Me.Label83 = New System.Windows.Forms.Label
        Me.ddlMother_Marital_Status = New CustomComboBox
        Me.Label82 = New System.Windows.Forms.Label
        Me.ddlG_Father_MStatus = New CustomComboBox
        Me.Label81 = New System.Windows.Forms.Label
        Me.btnGarundClear = New System.Windows.Forms.Button
        Me.linkGuardians = New System.Windows.Forms.LinkLabel
        Me.picGuardians = New System.Windows.Forms.PictureBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtGannualIncome = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtGEmail = New CustomTextBox.CustomTextBox(Me.components)
        Me.txtGphone = New CustomTextBox.CustomTextBox(Me.components)
        Me.ddlGoccuption = New CustomComboBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.ddlGstate = New CustomComboBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtGpin = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label51 = New System.Windows.Forms.Label
        Me.ddlGDesignation = New CustomComboBox
        Me.ddlGQualifiction = New CustomComboBox
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label74 = New System.Windows.Forms.Label
        Me.Label76 = New System.Windows.Forms.Label
        Me.txtGaddress = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label77 = New System.Windows.Forms.Label
        Me.Label78 = New System.Windows.Forms.Label
        Me.Label79 = New System.Windows.Forms.Label
        Me.ddlGCountry = New CustomComboBox
        Me.txtGmobile = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label80 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.ddlMdepartment = New CustomComboBox
        Me.ddlMcity = New CustomComboBox
        Me.btnClearMother = New System.Windows.Forms.Button
        Me.linkMphoto = New System.Windows.Forms.LinkLabel
        Me.picMother = New System.Windows.Forms.PictureBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.txtMannual = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label48 = New System.Windows.Forms.Label
        Me.txtMemail = New CustomTextBox.CustomTextBox(Me.components)
        Me.txtMPhone = New CustomTextBox.CustomTextBox(Me.components)
        Me.ddlMOccupation = New CustomComboBox
        Me.Occupation = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.DDlMstate = New CustomComboBox
        Me.Label59 = New System.Windows.Forms.Label
        Me.txtMpin = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label60 = New System.Windows.Forms.Label
        Me.ddlMdesignation = New CustomComboBox
        Me.ddlMqualification = New CustomComboBox
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.txtMaddress = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.ddlMcountry = New CustomComboBox
        Me.txtMMobile = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label72 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ddlFDepartment = New CustomComboBox
        Me.ddlFcity = New CustomComboBox
        Me.btnclearFather = New System.Windows.Forms.Button
        Me.inkpicfather = New System.Windows.Forms.LinkLabel
        Me.picFather = New System.Windows.Forms.PictureBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.txtFannualIcome = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label58 = New System.Windows.Forms.Label
        Me.txtFEmail = New CustomTextBox.CustomTextBox(Me.components)
        Me.txtFPhone = New CustomTextBox.CustomTextBox(Me.components)
        Me.ddlFOccupation = New CustomComboBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.ddlFstate = New CustomComboBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.txtFpinCode = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label39 = New System.Windows.Forms.Label
        Me.ddlFDesignatin = New CustomComboBox
        Me.ddlFQualification = New CustomComboBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.txtFAddress = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.ddlFCountry = New CustomComboBox
        Me.txtfMobile = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label38 = New System.Windows.Forms.Label
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.PanelEmergency = New System.Windows.Forms.Panel
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.ChkEmergency = New System.Windows.Forms.CheckBox
        Me.pnl_GroupDtl = New System.Windows.Forms.Panel
        Me.Label57 = New System.Windows.Forms.Label
        Me.pnl_Header.SuspendLayout()
        Me.tc_EmpDetails.SuspendLayout()
        Me.Tb_Personal_Info.SuspendLayout()
        CType(Me.pic_EmpImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanelMenu4.SuspendLayout()
        Me.pnlGroupDetails.SuspendLayout()
        Me.pnl_Date.SuspendLayout()
        Me.PnlEmergency.SuspendLayout()
        Me.tb_Parent_Detail.SuspendLayout()
        Me.Pnl_BasicInfo.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.picGuardians, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.picMother, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.picFather, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Controls.Add(Me.lbl_SelectedEmpLbl)
        Me.pnl_Header.Controls.Add(Me.lbl_SelectesEmp)
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Controls.Add(Me.btn_Save)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(947, 32)
        Me.pnl_Header.TabIndex = 7
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(3, 5)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(114, 19)
        Me.lbl_Header.TabIndex = 92
        Me.lbl_Header.Text = "Student Master"
        '
        'lbl_SelectedEmpLbl
        '
        Me.lbl_SelectedEmpLbl.AutoSize = True
        Me.lbl_SelectedEmpLbl.BackColor = System.Drawing.Color.Transparent
        Me.lbl_SelectedEmpLbl.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SelectedEmpLbl.ForeColor = System.Drawing.Color.White
        Me.lbl_SelectedEmpLbl.Location = New System.Drawing.Point(348, 8)
        Me.lbl_SelectedEmpLbl.Name = "lbl_SelectedEmpLbl"
        Me.lbl_SelectedEmpLbl.Size = New System.Drawing.Size(114, 16)
        Me.lbl_SelectedEmpLbl.TabIndex = 91
        Me.lbl_SelectedEmpLbl.Text = "Selected Student :"
        Me.lbl_SelectedEmpLbl.Visible = False
        '
        'lbl_SelectesEmp
        '
        Me.lbl_SelectesEmp.AutoSize = True
        Me.lbl_SelectesEmp.BackColor = System.Drawing.Color.Transparent
        Me.lbl_SelectesEmp.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SelectesEmp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_SelectesEmp.Location = New System.Drawing.Point(460, 8)
        Me.lbl_SelectesEmp.Name = "lbl_SelectesEmp"
        Me.lbl_SelectesEmp.Size = New System.Drawing.Size(58, 16)
        Me.lbl_SelectesEmp.TabIndex = 90
        Me.lbl_SelectesEmp.Text = "stuName"
        Me.lbl_SelectesEmp.Visible = False
        '
        'btn_Exit
        '
        Me.btn_Exit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Exit.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Exit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Exit.ForeColor = System.Drawing.Color.White
        Me.btn_Exit.Image = Global.Ixdador.My.Resources.Resources.close
        Me.btn_Exit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Exit.Location = New System.Drawing.Point(865, 0)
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
        Me.btn_Save.Image = Global.Ixdador.My.Resources.Resources.Save_icon
        Me.btn_Save.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Save.Location = New System.Drawing.Point(783, 0)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(80, 30)
        Me.btn_Save.TabIndex = 0
        Me.btn_Save.Text = "&Save"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'tc_EmpDetails
        '
        Me.tc_EmpDetails.Controls.Add(Me.Tb_Personal_Info)
        Me.tc_EmpDetails.Controls.Add(Me.tb_Parent_Detail)
        Me.tc_EmpDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tc_EmpDetails.Location = New System.Drawing.Point(1, 32)
        Me.tc_EmpDetails.Name = "tc_EmpDetails"
        Me.tc_EmpDetails.SelectedIndex = 0
        Me.tc_EmpDetails.ShowToolTips = True
        Me.tc_EmpDetails.Size = New System.Drawing.Size(946, 618)
        Me.tc_EmpDetails.TabIndex = 0
        '
        'Tb_Personal_Info
        '
        Me.Tb_Personal_Info.BackColor = System.Drawing.Color.Transparent
        Me.Tb_Personal_Info.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Tb_Personal_Info.Controls.Add(Me.Label90)
        Me.Tb_Personal_Info.Controls.Add(Me.Label89)
        Me.Tb_Personal_Info.Controls.Add(Me.Label88)
        Me.Tb_Personal_Info.Controls.Add(Me.ddl_Gender)
        Me.Tb_Personal_Info.Controls.Add(Me.Label49)
        Me.Tb_Personal_Info.Controls.Add(Me.ddl_School)
        Me.Tb_Personal_Info.Controls.Add(Me.lblSchoolName)
        Me.Tb_Personal_Info.Controls.Add(Me.ChkEmailAlert)
        Me.Tb_Personal_Info.Controls.Add(Me.chksmsAlert)
        Me.Tb_Personal_Info.Controls.Add(Me.chk_AllTabs)
        Me.Tb_Personal_Info.Controls.Add(Me.ddl_ShiftEmp)
        Me.Tb_Personal_Info.Controls.Add(Me.ddl_Reglion)
        Me.Tb_Personal_Info.Controls.Add(Me.ddl_session)
        Me.Tb_Personal_Info.Controls.Add(Me.txtRemarks)
        Me.Tb_Personal_Info.Controls.Add(Me.lblRemarks)
        Me.Tb_Personal_Info.Controls.Add(Me.DDLSTRUCKOFF)
        Me.Tb_Personal_Info.Controls.Add(Me.lblstruckoff)
        Me.Tb_Personal_Info.Controls.Add(Me.ddl_Living)
        Me.Tb_Personal_Info.Controls.Add(Me.ddlNationality)
        Me.Tb_Personal_Info.Controls.Add(Me.Label45)
        Me.Tb_Personal_Info.Controls.Add(Me.ddl_BloodGroup)
        Me.Tb_Personal_Info.Controls.Add(Me.Label30)
        Me.Tb_Personal_Info.Controls.Add(Me.Label31)
        Me.Tb_Personal_Info.Controls.Add(Me.txt_Birth)
        Me.Tb_Personal_Info.Controls.Add(Me.Label33)
        Me.Tb_Personal_Info.Controls.Add(Me.ddlPhysical)
        Me.Tb_Personal_Info.Controls.Add(Me.Label35)
        Me.Tb_Personal_Info.Controls.Add(Me.Label40)
        Me.Tb_Personal_Info.Controls.Add(Me.Label41)
        Me.Tb_Personal_Info.Controls.Add(Me.Label42)
        Me.Tb_Personal_Info.Controls.Add(Me.ddlSocial)
        Me.Tb_Personal_Info.Controls.Add(Me.txt_Family)
        Me.Tb_Personal_Info.Controls.Add(Me.Label43)
        Me.Tb_Personal_Info.Controls.Add(Me.txt_nickName)
        Me.Tb_Personal_Info.Controls.Add(Me.Label24)
        Me.Tb_Personal_Info.Controls.Add(Me.txt_tegistration)
        Me.Tb_Personal_Info.Controls.Add(Me.txt_Guardian)
        Me.Tb_Personal_Info.Controls.Add(Me.txt_Fathers)
        Me.Tb_Personal_Info.Controls.Add(Me.txt_mother)
        Me.Tb_Personal_Info.Controls.Add(Me.Label17)
        Me.Tb_Personal_Info.Controls.Add(Me.Label18)
        Me.Tb_Personal_Info.Controls.Add(Me.Label19)
        Me.Tb_Personal_Info.Controls.Add(Me.txt_RollNo)
        Me.Tb_Personal_Info.Controls.Add(Me.Label22)
        Me.Tb_Personal_Info.Controls.Add(Me.txt_att_card)
        Me.Tb_Personal_Info.Controls.Add(Me.Label16)
        Me.Tb_Personal_Info.Controls.Add(Me.ddl_Class)
        Me.Tb_Personal_Info.Controls.Add(Me.btn_ClearLogo)
        Me.Tb_Personal_Info.Controls.Add(Me.Label75)
        Me.Tb_Personal_Info.Controls.Add(Me.Label70)
        Me.Tb_Personal_Info.Controls.Add(Me.Label62)
        Me.Tb_Personal_Info.Controls.Add(Me.Label68)
        Me.Tb_Personal_Info.Controls.Add(Me.Label9)
        Me.Tb_Personal_Info.Controls.Add(Me.Label65)
        Me.Tb_Personal_Info.Controls.Add(Me.LinkLbl_EMPImage)
        Me.Tb_Personal_Info.Controls.Add(Me.Label1)
        Me.Tb_Personal_Info.Controls.Add(Me.Label2)
        Me.Tb_Personal_Info.Controls.Add(Me.Label3)
        Me.Tb_Personal_Info.Controls.Add(Me.Label4)
        Me.Tb_Personal_Info.Controls.Add(Me.Label5)
        Me.Tb_Personal_Info.Controls.Add(Me.Label6)
        Me.Tb_Personal_Info.Controls.Add(Me.ddl_Branch)
        Me.Tb_Personal_Info.Controls.Add(Me.Label10)
        Me.Tb_Personal_Info.Controls.Add(Me.txt_Aadhaar)
        Me.Tb_Personal_Info.Controls.Add(Me.txt_Admission)
        Me.Tb_Personal_Info.Controls.Add(Me.Label54)
        Me.Tb_Personal_Info.Controls.Add(Me.txt_stuFName)
        Me.Tb_Personal_Info.Controls.Add(Me.txt_StuLName_2)
        Me.Tb_Personal_Info.Controls.Add(Me.pic_EmpImage)
        Me.Tb_Personal_Info.Controls.Add(Me.FlowLayoutPanelMenu4)
        Me.Tb_Personal_Info.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_Personal_Info.Location = New System.Drawing.Point(4, 22)
        Me.Tb_Personal_Info.Name = "Tb_Personal_Info"
        Me.Tb_Personal_Info.Padding = New System.Windows.Forms.Padding(3)
        Me.Tb_Personal_Info.Size = New System.Drawing.Size(938, 592)
        Me.Tb_Personal_Info.TabIndex = 4
        Me.Tb_Personal_Info.Text = "Student Information"
        Me.Tb_Personal_Info.ToolTipText = "Employee General Information"
        Me.Tb_Personal_Info.UseVisualStyleBackColor = True
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.ForeColor = System.Drawing.Color.Red
        Me.Label90.Location = New System.Drawing.Point(163, 127)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(15, 14)
        Me.Label90.TabIndex = 161
        Me.Label90.Text = "*"
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label89.ForeColor = System.Drawing.Color.Red
        Me.Label89.Location = New System.Drawing.Point(163, 69)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(15, 14)
        Me.Label89.TabIndex = 160
        Me.Label89.Text = "*"
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.ForeColor = System.Drawing.Color.Red
        Me.Label88.Location = New System.Drawing.Point(163, 41)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(15, 14)
        Me.Label88.TabIndex = 159
        Me.Label88.Text = "*"
        '
        'ddl_Gender
        '
        Me.ddl_Gender.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_Gender.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_Gender.BindedControl = CType(resources.GetObject("ddl_Gender.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_Gender.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_Gender.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Gender.ColumnNum = CType(2, Long)
        Me.ddl_Gender.ColumnWidth = "121;0"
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
        Me.ddl_Gender.LoadingType = CustomComboBox.CaricamentoCombo.Manual
        Me.ddl_Gender.Location = New System.Drawing.Point(179, 374)
        Me.ddl_Gender.ManagingFastMouseMoving = True
        Me.ddl_Gender.ManagingFastMouseMovingInterval = 30
        Me.ddl_Gender.MaxLength = 100
        Me.ddl_Gender.Name = "ddl_Gender"
        Me.ddl_Gender.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Gender.SelectedItem = Nothing
        Me.ddl_Gender.SelectedValue = Nothing
        Me.ddl_Gender.Size = New System.Drawing.Size(197, 23)
        Me.ddl_Gender.TabIndex = 14
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.Red
        Me.Label49.Location = New System.Drawing.Point(163, 294)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(15, 14)
        Me.Label49.TabIndex = 158
        Me.Label49.Text = "*"
        '
        'ddl_School
        '
        Me.ddl_School.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_School.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_School.BindedControl = CType(resources.GetObject("ddl_School.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_School.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_School.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_School.ColumnNum = CType(2, Long)
        Me.ddl_School.ColumnWidth = "121;0"
        Me.ddl_School.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_School.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_School.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_School.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_School.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_School.DisplayMember = "Text"
        Me.ddl_School.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_School.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_School.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_School.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_School.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_School.DropDownWidth = 141
        Me.ddl_School.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_School.GridLineHorizontal = False
        Me.ddl_School.GridLineVertical = False
        Me.ddl_School.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_School.HighlightBorderOnMouseEvents = True
        Me.ddl_School.LoadingType = CustomComboBox.CaricamentoCombo.Manual
        Me.ddl_School.Location = New System.Drawing.Point(179, 35)
        Me.ddl_School.ManagingFastMouseMoving = True
        Me.ddl_School.ManagingFastMouseMovingInterval = 30
        Me.ddl_School.MaxLength = 100
        Me.ddl_School.Name = "ddl_School"
        Me.ddl_School.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_School.SelectedItem = Nothing
        Me.ddl_School.SelectedValue = Nothing
        Me.ddl_School.Size = New System.Drawing.Size(197, 23)
        Me.ddl_School.TabIndex = 2
        '
        'lblSchoolName
        '
        Me.lblSchoolName.AutoSize = True
        Me.lblSchoolName.Location = New System.Drawing.Point(68, 38)
        Me.lblSchoolName.Name = "lblSchoolName"
        Me.lblSchoolName.Size = New System.Drawing.Size(47, 14)
        Me.lblSchoolName.TabIndex = 156
        Me.lblSchoolName.Text = "School "
        '
        'ChkEmailAlert
        '
        Me.ChkEmailAlert.AutoSize = True
        Me.ChkEmailAlert.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkEmailAlert.ForeColor = System.Drawing.Color.Black
        Me.ChkEmailAlert.Location = New System.Drawing.Point(285, 543)
        Me.ChkEmailAlert.Name = "ChkEmailAlert"
        Me.ChkEmailAlert.Size = New System.Drawing.Size(91, 18)
        Me.ChkEmailAlert.TabIndex = 21
        Me.ChkEmailAlert.Text = "Email Alert"
        Me.ChkEmailAlert.UseVisualStyleBackColor = True
        '
        'chksmsAlert
        '
        Me.chksmsAlert.AutoSize = True
        Me.chksmsAlert.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chksmsAlert.ForeColor = System.Drawing.Color.Black
        Me.chksmsAlert.Location = New System.Drawing.Point(179, 543)
        Me.chksmsAlert.Name = "chksmsAlert"
        Me.chksmsAlert.Size = New System.Drawing.Size(87, 18)
        Me.chksmsAlert.TabIndex = 20
        Me.chksmsAlert.Text = "SMS Alert"
        Me.chksmsAlert.UseVisualStyleBackColor = True
        '
        'chk_AllTabs
        '
        Me.chk_AllTabs.AutoSize = True
        Me.chk_AllTabs.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_AllTabs.ForeColor = System.Drawing.Color.Green
        Me.chk_AllTabs.Location = New System.Drawing.Point(68, 561)
        Me.chk_AllTabs.Name = "chk_AllTabs"
        Me.chk_AllTabs.Size = New System.Drawing.Size(112, 18)
        Me.chk_AllTabs.TabIndex = 153
        Me.chk_AllTabs.Text = "Show All Tabs"
        Me.chk_AllTabs.UseVisualStyleBackColor = True
        '
        'ddl_ShiftEmp
        '
        Me.ddl_ShiftEmp.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_ShiftEmp.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_ShiftEmp.BindedControl = CType(resources.GetObject("ddl_ShiftEmp.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_ShiftEmp.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_ShiftEmp.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_ShiftEmp.ColumnNum = CType(2, Long)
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
        Me.ddl_ShiftEmp.LoadingType = CustomComboBox.CaricamentoCombo.Manual
        Me.ddl_ShiftEmp.Location = New System.Drawing.Point(179, 402)
        Me.ddl_ShiftEmp.ManagingFastMouseMoving = True
        Me.ddl_ShiftEmp.ManagingFastMouseMovingInterval = 30
        Me.ddl_ShiftEmp.MaxLength = 100
        Me.ddl_ShiftEmp.Name = "ddl_ShiftEmp"
        Me.ddl_ShiftEmp.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_ShiftEmp.SelectedItem = Nothing
        Me.ddl_ShiftEmp.SelectedValue = Nothing
        Me.ddl_ShiftEmp.Size = New System.Drawing.Size(197, 23)
        Me.ddl_ShiftEmp.TabIndex = 15
        '
        'ddl_Reglion
        '
        Me.ddl_Reglion.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_Reglion.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_Reglion.BindedControl = CType(resources.GetObject("ddl_Reglion.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_Reglion.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_Reglion.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Reglion.ColumnNum = CType(2, Long)
        Me.ddl_Reglion.ColumnWidth = "121;0"
        Me.ddl_Reglion.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Reglion.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Reglion.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_Reglion.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_Reglion.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_Reglion.DisplayMember = "Text"
        Me.ddl_Reglion.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Reglion.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Reglion.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Reglion.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Reglion.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_Reglion.DropDownWidth = 141
        Me.ddl_Reglion.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Reglion.GridLineHorizontal = False
        Me.ddl_Reglion.GridLineVertical = False
        Me.ddl_Reglion.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Reglion.HighlightBorderOnMouseEvents = True
        Me.ddl_Reglion.LoadingType = CustomComboBox.CaricamentoCombo.Manual
        Me.ddl_Reglion.Location = New System.Drawing.Point(565, 6)
        Me.ddl_Reglion.ManagingFastMouseMoving = True
        Me.ddl_Reglion.ManagingFastMouseMovingInterval = 30
        Me.ddl_Reglion.MaxLength = 100
        Me.ddl_Reglion.Name = "ddl_Reglion"
        Me.ddl_Reglion.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Reglion.SelectedItem = Nothing
        Me.ddl_Reglion.SelectedValue = Nothing
        Me.ddl_Reglion.Size = New System.Drawing.Size(197, 23)
        Me.ddl_Reglion.TabIndex = 22
        '
        'ddl_session
        '
        Me.ddl_session.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_session.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_session.BindedControl = CType(resources.GetObject("ddl_session.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_session.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_session.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_session.ColumnNum = CType(2, Long)
        Me.ddl_session.ColumnWidth = "121;0"
        Me.ddl_session.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_session.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_session.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_session.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_session.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_session.DisplayMember = "Text"
        Me.ddl_session.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_session.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_session.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_session.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_session.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_session.DropDownWidth = 141
        Me.ddl_session.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_session.GridLineHorizontal = False
        Me.ddl_session.GridLineVertical = False
        Me.ddl_session.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_session.HighlightBorderOnMouseEvents = True
        Me.ddl_session.LoadingType = CustomComboBox.CaricamentoCombo.Manual
        Me.ddl_session.Location = New System.Drawing.Point(179, 6)
        Me.ddl_session.ManagingFastMouseMoving = True
        Me.ddl_session.ManagingFastMouseMovingInterval = 30
        Me.ddl_session.MaxLength = 100
        Me.ddl_session.Name = "ddl_session"
        Me.ddl_session.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_session.SelectedItem = Nothing
        Me.ddl_session.SelectedValue = Nothing
        Me.ddl_session.Size = New System.Drawing.Size(197, 23)
        Me.ddl_session.TabIndex = 1
        '
        'txtRemarks
        '
        Me.txtRemarks.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txtRemarks.CustomInputTypeString = Nothing
        Me.txtRemarks.DisabledBackColor = System.Drawing.Color.White
        Me.txtRemarks.DisabledForeColor = System.Drawing.Color.Black
        Me.txtRemarks.EnterFocusColor = System.Drawing.Color.Empty
        Me.txtRemarks.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_ALPHANUMERIC
        Me.txtRemarks.IsValidated = False
        Me.txtRemarks.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtRemarks.Location = New System.Drawing.Point(179, 517)
        Me.txtRemarks.MandatoryColor = System.Drawing.Color.Empty
        Me.txtRemarks.MandatoryField = False
        Me.txtRemarks.MaxLength = 50
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_NONE
        Me.txtRemarks.RegularExpression = Nothing
        Me.txtRemarks.RegularExpressionErrorMessage = Nothing
        Me.txtRemarks.ShowMessage = True
        Me.txtRemarks.Size = New System.Drawing.Size(197, 22)
        Me.txtRemarks.TabIndex = 19
        Me.txtRemarks.Visible = False
        '
        'lblRemarks
        '
        Me.lblRemarks.AutoSize = True
        Me.lblRemarks.Location = New System.Drawing.Point(68, 517)
        Me.lblRemarks.Name = "lblRemarks"
        Me.lblRemarks.Size = New System.Drawing.Size(52, 14)
        Me.lblRemarks.TabIndex = 148
        Me.lblRemarks.Text = "Remarks"
        '
        'DDLSTRUCKOFF
        '
        Me.DDLSTRUCKOFF.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.DDLSTRUCKOFF.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DDLSTRUCKOFF.BindedControl = CType(resources.GetObject("DDLSTRUCKOFF.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.DDLSTRUCKOFF.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.DDLSTRUCKOFF.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.DDLSTRUCKOFF.ColumnNum = CType(2, Long)
        Me.DDLSTRUCKOFF.ColumnWidth = "121;0"
        Me.DDLSTRUCKOFF.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.DDLSTRUCKOFF.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.DDLSTRUCKOFF.DisabledBackColor = System.Drawing.Color.White
        Me.DDLSTRUCKOFF.DisabledBorderColor = System.Drawing.Color.Black
        Me.DDLSTRUCKOFF.DisabledForeColor = System.Drawing.Color.Black
        Me.DDLSTRUCKOFF.DisplayMember = "Text"
        Me.DDLSTRUCKOFF.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.DDLSTRUCKOFF.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.DDLSTRUCKOFF.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.DDLSTRUCKOFF.DropDownForeColor = System.Drawing.Color.Black
        Me.DDLSTRUCKOFF.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.DDLSTRUCKOFF.DropDownWidth = 141
        Me.DDLSTRUCKOFF.GridLineColor = System.Drawing.Color.LightGray
        Me.DDLSTRUCKOFF.GridLineHorizontal = False
        Me.DDLSTRUCKOFF.GridLineVertical = False
        Me.DDLSTRUCKOFF.HighlightBorderColor = System.Drawing.Color.Blue
        Me.DDLSTRUCKOFF.HighlightBorderOnMouseEvents = True
        Me.DDLSTRUCKOFF.LoadingType = CustomComboBox.CaricamentoCombo.Manual
        Me.DDLSTRUCKOFF.Location = New System.Drawing.Point(179, 488)
        Me.DDLSTRUCKOFF.ManagingFastMouseMoving = True
        Me.DDLSTRUCKOFF.ManagingFastMouseMovingInterval = 30
        Me.DDLSTRUCKOFF.MaxLength = 100
        Me.DDLSTRUCKOFF.Name = "DDLSTRUCKOFF"
        Me.DDLSTRUCKOFF.NormalBorderColor = System.Drawing.Color.Black
        Me.DDLSTRUCKOFF.SelectedItem = Nothing
        Me.DDLSTRUCKOFF.SelectedValue = Nothing
        Me.DDLSTRUCKOFF.Size = New System.Drawing.Size(197, 23)
        Me.DDLSTRUCKOFF.TabIndex = 18
        Me.DDLSTRUCKOFF.Visible = False
        '
        'lblstruckoff
        '
        Me.lblstruckoff.AutoSize = True
        Me.lblstruckoff.Location = New System.Drawing.Point(68, 489)
        Me.lblstruckoff.Name = "lblstruckoff"
        Me.lblstruckoff.Size = New System.Drawing.Size(61, 14)
        Me.lblstruckoff.TabIndex = 146
        Me.lblstruckoff.Text = "Struck off"
        '
        'ddl_Living
        '
        Me.ddl_Living.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_Living.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_Living.BindedControl = CType(resources.GetObject("ddl_Living.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_Living.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_Living.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Living.ColumnNum = CType(2, Long)
        Me.ddl_Living.ColumnWidth = "121;0"
        Me.ddl_Living.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Living.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Living.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_Living.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_Living.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_Living.DisplayMember = "Text"
        Me.ddl_Living.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Living.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Living.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Living.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Living.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_Living.DropDownWidth = 141
        Me.ddl_Living.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Living.GridLineHorizontal = False
        Me.ddl_Living.GridLineVertical = False
        Me.ddl_Living.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Living.HighlightBorderOnMouseEvents = True
        Me.ddl_Living.LoadingType = CustomComboBox.CaricamentoCombo.Manual
        Me.ddl_Living.Location = New System.Drawing.Point(565, 117)
        Me.ddl_Living.ManagingFastMouseMoving = True
        Me.ddl_Living.ManagingFastMouseMovingInterval = 30
        Me.ddl_Living.MaxLength = 100
        Me.ddl_Living.Name = "ddl_Living"
        Me.ddl_Living.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Living.SelectedItem = Nothing
        Me.ddl_Living.SelectedValue = Nothing
        Me.ddl_Living.Size = New System.Drawing.Size(197, 23)
        Me.ddl_Living.TabIndex = 26
        '
        'ddlNationality
        '
        Me.ddlNationality.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddlNationality.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddlNationality.BindedControl = CType(resources.GetObject("ddlNationality.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddlNationality.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddlNationality.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddlNationality.ColumnNum = CType(2, Long)
        Me.ddlNationality.ColumnWidth = "121;0"
        Me.ddlNationality.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddlNationality.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddlNationality.DisabledBackColor = System.Drawing.Color.White
        Me.ddlNationality.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddlNationality.DisabledForeColor = System.Drawing.Color.Black
        Me.ddlNationality.DisplayMember = "Text"
        Me.ddlNationality.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddlNationality.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddlNationality.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddlNationality.DropDownForeColor = System.Drawing.Color.Black
        Me.ddlNationality.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddlNationality.DropDownWidth = 141
        Me.ddlNationality.GridLineColor = System.Drawing.Color.LightGray
        Me.ddlNationality.GridLineHorizontal = False
        Me.ddlNationality.GridLineVertical = False
        Me.ddlNationality.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddlNationality.HighlightBorderOnMouseEvents = True
        Me.ddlNationality.LoadingType = CustomComboBox.CaricamentoCombo.Manual
        Me.ddlNationality.Location = New System.Drawing.Point(565, 61)
        Me.ddlNationality.ManagingFastMouseMoving = True
        Me.ddlNationality.ManagingFastMouseMovingInterval = 30
        Me.ddlNationality.MaxLength = 100
        Me.ddlNationality.Name = "ddlNationality"
        Me.ddlNationality.NormalBorderColor = System.Drawing.Color.Black
        Me.ddlNationality.SelectedItem = Nothing
        Me.ddlNationality.SelectedValue = Nothing
        Me.ddlNationality.Size = New System.Drawing.Size(197, 23)
        Me.ddlNationality.TabIndex = 24
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(68, 461)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(74, 14)
        Me.Label45.TabIndex = 141
        Me.Label45.Text = "Blood Group"
        '
        'ddl_BloodGroup
        '
        Me.ddl_BloodGroup.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_BloodGroup.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_BloodGroup.BindedControl = CType(resources.GetObject("ddl_BloodGroup.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_BloodGroup.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_BloodGroup.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_BloodGroup.ColumnNum = CType(2, Long)
        Me.ddl_BloodGroup.ColumnWidth = "121;0"
        Me.ddl_BloodGroup.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_BloodGroup.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_BloodGroup.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_BloodGroup.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_BloodGroup.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_BloodGroup.DisplayMember = "Text"
        Me.ddl_BloodGroup.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_BloodGroup.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_BloodGroup.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_BloodGroup.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_BloodGroup.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_BloodGroup.DropDownWidth = 141
        Me.ddl_BloodGroup.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_BloodGroup.GridLineHorizontal = False
        Me.ddl_BloodGroup.GridLineVertical = False
        Me.ddl_BloodGroup.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_BloodGroup.HighlightBorderOnMouseEvents = True
        Me.ddl_BloodGroup.LoadingType = CustomComboBox.CaricamentoCombo.Manual
        Me.ddl_BloodGroup.Location = New System.Drawing.Point(179, 459)
        Me.ddl_BloodGroup.ManagingFastMouseMoving = True
        Me.ddl_BloodGroup.ManagingFastMouseMovingInterval = 30
        Me.ddl_BloodGroup.MaxLength = 100
        Me.ddl_BloodGroup.Name = "ddl_BloodGroup"
        Me.ddl_BloodGroup.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_BloodGroup.SelectedItem = Nothing
        Me.ddl_BloodGroup.SelectedValue = Nothing
        Me.ddl_BloodGroup.Size = New System.Drawing.Size(197, 23)
        Me.ddl_BloodGroup.TabIndex = 17
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(470, 151)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(64, 14)
        Me.Label30.TabIndex = 136
        Me.Label30.Text = "Birth Place"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(470, 123)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(67, 14)
        Me.Label31.TabIndex = 137
        Me.Label31.Text = "Living With"
        '
        'txt_Birth
        '
        Me.txt_Birth.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_Birth.CustomInputTypeString = Nothing
        Me.txt_Birth.DisabledBackColor = System.Drawing.Color.White
        Me.txt_Birth.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_Birth.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Birth.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_ALPHANUMERIC
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
    End Sub
#End Region
End Class
