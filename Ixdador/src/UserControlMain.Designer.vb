Partial Class UserControlMain
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblFrmHeader = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl_TotalRecord = New System.Windows.Forms.Label()
        Me.btn_LeaveProcess = New System.Windows.Forms.Button()
        Me.btn_Status = New System.Windows.Forms.Button()
        Me.btn_New = New System.Windows.Forms.Button()
        Me.btn_Modify = New System.Windows.Forms.Button()
        Me.btn_Delete = New System.Windows.Forms.Button()
        Me.btn_View = New System.Windows.Forms.Button()
        Me.btn_Export = New System.Windows.Forms.Button()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.pnlFrmHeader = New System.Windows.Forms.Panel()
        Me.lbl_Company = New System.Windows.Forms.Label()
        Me.ddl_Company = New CustomComboBox()
        Me.lbl_Location = New System.Windows.Forms.Label()
        Me.ddl_Location = New CustomComboBox()
        Me.lbl_Department = New System.Windows.Forms.Label()
        Me.ddl_Department = New CustomComboBox()
        Me.lbl_Group = New System.Windows.Forms.Label()
        Me.ddl_EmpGroup = New CustomComboBox()
        Me.lbl_LeaveGroup = New System.Windows.Forms.Label()
        Me.ddl_LeaveGroup = New CustomComboBox()
        Me.pnlSearch = New System.Windows.Forms.Panel()
        Me.chk_AllDev = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.pnlDev = New System.Windows.Forms.Panel()
        Me.btn_Clear = New System.Windows.Forms.Button()
        Me.txt_Search = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_Search = New System.Windows.Forms.Label()
        Me.Lbl_Show = New System.Windows.Forms.Label()
        Me.ddl_Show = New CustomComboBox()
        Me.lbl_EmpStatus = New System.Windows.Forms.Label()
        Me.ddl_EmpStatus = New CustomComboBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CMS_Master = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NewAltNToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModifyAltMToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteAltDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewAltVToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RefreshToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DgvMain = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.pro_Export = New System.Windows.Forms.ProgressBar()
        Me.lbl_proPer = New System.Windows.Forms.Label()
        Me.pnl_Export = New System.Windows.Forms.Panel()
        Me.BackgroundWorker_Attendance = New System.ComponentModel.BackgroundWorker()
        Me.pnlFrmHeader.SuspendLayout()
        Me.pnlSearch.SuspendLayout()
        Me.pnlDev.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnl_Export.SuspendLayout()
        Me.CMS_Master.SuspendLayout()
        CType(Me.DgvMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblFrmHeader
        '
        Me.lblFrmHeader.AutoSize = True
        Me.lblFrmHeader.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFrmHeader.ForeColor = System.Drawing.Color.White
        Me.lblFrmHeader.Location = New System.Drawing.Point(4, 5)
        Me.lblFrmHeader.Name = "lblFrmHeader"
        Me.lblFrmHeader.Size = New System.Drawing.Size(18, 16)
        Me.lblFrmHeader.TabIndex = 1
        Me.lblFrmHeader.Text = "Me"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Yellow
        Me.Label1.Location = New System.Drawing.Point(190, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(102, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Total Record :"
        '
        'lbl_TotalRecord
        '
        Me.lbl_TotalRecord.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_TotalRecord.AutoSize = True
        Me.lbl_TotalRecord.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TotalRecord.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_TotalRecord.Location = New System.Drawing.Point(279, 7)
        Me.lbl_TotalRecord.Name = "lbl_TotalRecord"
        Me.lbl_TotalRecord.Size = New System.Drawing.Size(53, 16)
        Me.lbl_TotalRecord.TabIndex = 3
        Me.lbl_TotalRecord.Text = "1234567"
        '
        'btn_LeaveProcess
        '
        Me.btn_LeaveProcess.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_LeaveProcess.BackColor = System.Drawing.Color.Black
        Me.btn_LeaveProcess.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_LeaveProcess.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_LeaveProcess.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_LeaveProcess.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_LeaveProcess.ForeColor = System.Drawing.Color.White
        Me.btn_LeaveProcess.Image = My.Resources.Resources.leventry
        Me.btn_LeaveProcess.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_LeaveProcess.Location = New System.Drawing.Point(353, 0)
        Me.btn_LeaveProcess.Name = "btn_LeaveProcess"
        Me.btn_LeaveProcess.Size = New System.Drawing.Size(100, 30)
        Me.btn_LeaveProcess.TabIndex = 4
        Me.btn_LeaveProcess.Text = "&Leave Process"
        Me.btn_LeaveProcess.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_LeaveProcess.UseVisualStyleBackColor = False
        Me.btn_LeaveProcess.Visible = False
        '
        'btn_Status
        '
        Me.btn_Status.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Status.BackColor = System.Drawing.Color.Black
        Me.btn_Status.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Status.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Status.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Status.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Status.ForeColor = System.Drawing.Color.White
        Me.btn_Status.Image = My.Resources.Resources.connect_creating__1_
        Me.btn_Status.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Status.Location = New System.Drawing.Point(373, 0)
        Me.btn_Status.Name = "btn_Status"
        Me.btn_Status.Size = New System.Drawing.Size(80, 30)
        Me.btn_Status.TabIndex = 5
        Me.btn_Status.Text = "&Status"
        Me.btn_Status.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Status.UseVisualStyleBackColor = False
        Me.btn_Status.Visible = False
        '
        'btn_New
        '
        Me.btn_New.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_New.BackColor = System.Drawing.Color.Black
        Me.btn_New.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_New.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_New.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_New.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_New.ForeColor = System.Drawing.Color.White
        Me.btn_New.Image = My.Resources.Resources.plus
        Me.btn_New.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_New.Location = New System.Drawing.Point(455, 0)
        Me.btn_New.Name = "btn_New"
        Me.btn_New.Size = New System.Drawing.Size(80, 30)
        Me.btn_New.TabIndex = 6
        Me.btn_New.Text = "&New"
        Me.btn_New.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_New.UseVisualStyleBackColor = False
        '
        'btn_Modify
        '
        Me.btn_Modify.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Modify.BackColor = System.Drawing.Color.Black
        Me.btn_Modify.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Modify.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Modify.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Modify.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Modify.ForeColor = System.Drawing.Color.White
        Me.btn_Modify.Image = My.Resources.Resources.edit
        Me.btn_Modify.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Modify.Location = New System.Drawing.Point(537, 0)
        Me.btn_Modify.Name = "btn_Modify"
        Me.btn_Modify.Size = New System.Drawing.Size(80, 30)
        Me.btn_Modify.TabIndex = 7
        Me.btn_Modify.Text = "&Modify"
        Me.btn_Modify.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Modify.UseVisualStyleBackColor = False
        '
        'btn_Delete
        '
        Me.btn_Delete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Delete.BackColor = System.Drawing.Color.Black
        Me.btn_Delete.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Delete.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Delete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Delete.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Delete.ForeColor = System.Drawing.Color.White
        Me.btn_Delete.Image = My.Resources.Resources.delete
        Me.btn_Delete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Delete.Location = New System.Drawing.Point(619, 0)
        Me.btn_Delete.Name = "btn_Delete"
        Me.btn_Delete.Size = New System.Drawing.Size(80, 30)
        Me.btn_Delete.TabIndex = 8
        Me.btn_Delete.Text = "&Delete"
        Me.btn_Delete.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Delete.UseVisualStyleBackColor = False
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
        Me.btn_View.Location = New System.Drawing.Point(701, 0)
        Me.btn_View.Name = "btn_View"
        Me.btn_View.Size = New System.Drawing.Size(80, 30)
        Me.btn_View.TabIndex = 9
        Me.btn_View.Text = "&View"
        Me.btn_View.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_View.UseVisualStyleBackColor = False
        '
        'btn_Export
        '
        Me.btn_Export.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Export.BackColor = System.Drawing.Color.Black
        Me.btn_Export.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Export.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Export.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Export.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Export.ForeColor = System.Drawing.Color.White
        Me.btn_Export.Image = My.Resources.Resources.import_export_icon
        Me.btn_Export.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Export.Location = New System.Drawing.Point(783, 0)
        Me.btn_Export.Name = "btn_Export"
        Me.btn_Export.Size = New System.Drawing.Size(80, 30)
        Me.btn_Export.TabIndex = 10
        Me.btn_Export.Text = "&Export"
        Me.btn_Export.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Export.UseVisualStyleBackColor = False
        '
        'btn_Close
        '
        Me.btn_Close.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Close.BackColor = System.Drawing.Color.Black
        Me.btn_Close.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Close.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Close.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Close.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Close.ForeColor = System.Drawing.Color.White
        Me.btn_Close.Image = My.Resources.Resources.close
        Me.btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Close.Location = New System.Drawing.Point(865, 0)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(80, 30)
        Me.btn_Close.TabIndex = 11
        Me.btn_Close.Text = "&Close"
        Me.btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Close.UseVisualStyleBackColor = False
        '
        'pnlFrmHeader
        '
        Me.pnlFrmHeader.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlFrmHeader.BackColor = System.Drawing.SystemColors.ControlText
        Me.pnlFrmHeader.Controls.Add(Me.lblFrmHeader)
        Me.pnlFrmHeader.Controls.Add(Me.Label1)
        Me.pnlFrmHeader.Controls.Add(Me.lbl_TotalRecord)
        Me.pnlFrmHeader.Controls.Add(Me.btn_LeaveProcess)
        Me.pnlFrmHeader.Controls.Add(Me.btn_Status)
        Me.pnlFrmHeader.Controls.Add(Me.btn_New)
        Me.pnlFrmHeader.Controls.Add(Me.btn_Modify)
        Me.pnlFrmHeader.Controls.Add(Me.btn_Delete)
        Me.pnlFrmHeader.Controls.Add(Me.btn_View)
        Me.pnlFrmHeader.Controls.Add(Me.btn_Export)
        Me.pnlFrmHeader.Controls.Add(Me.btn_Close)
        Me.pnlFrmHeader.Location = New System.Drawing.Point(2, 3)
        Me.pnlFrmHeader.Name = "pnlFrmHeader"
        Me.pnlFrmHeader.Size = New System.Drawing.Size(948, 34)
        Me.pnlFrmHeader.TabIndex = 12
        '
        'lbl_Company
        '
        Me.lbl_Company.AutoSize = True
        Me.lbl_Company.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Company.ForeColor = System.Drawing.Color.White
        Me.lbl_Company.Location = New System.Drawing.Point(2, 4)
        Me.lbl_Company.Name = "lbl_Company"
        Me.lbl_Company.Size = New System.Drawing.Size(53, 16)
        Me.lbl_Company.TabIndex = 13
        Me.lbl_Company.Text = "Company"
        '
        'ddl_Company
        '
        Me.ddl_Company.BackColor = System.Drawing.Color.White
        Me.ddl_Company.ForeColor = System.Drawing.Color.Black
        Me.ddl_Company.LoadingType = CType(0, CustomComboBox.CaricamentoCombo)
        Me.ddl_Company.Location = New System.Drawing.Point(68, 1)
        Me.ddl_Company.Name = "ddl_Company"
        Me.ddl_Company.Size = New System.Drawing.Size(140, 22)
        Me.ddl_Company.TabIndex = 14
        '
        'lbl_Location
        '
        Me.lbl_Location.AutoSize = True
        Me.lbl_Location.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Location.ForeColor = System.Drawing.Color.White
        Me.lbl_Location.Location = New System.Drawing.Point(214, 4)
        Me.lbl_Location.Name = "lbl_Location"
        Me.lbl_Location.Size = New System.Drawing.Size(46, 16)
        Me.lbl_Location.TabIndex = 15
        Me.lbl_Location.Text = "Branch"
        '
        'ddl_Location
        '
        Me.ddl_Location.BackColor = System.Drawing.Color.White
        Me.ddl_Location.ForeColor = System.Drawing.Color.Black
        Me.ddl_Location.LoadingType = CType(0, CustomComboBox.CaricamentoCombo)
        Me.ddl_Location.Location = New System.Drawing.Point(265, 1)
        Me.ddl_Location.Name = "ddl_Location"
        Me.ddl_Location.Size = New System.Drawing.Size(140, 22)
        Me.ddl_Location.TabIndex = 16
        '
        'lbl_Department
        '
        Me.lbl_Department.AutoSize = True
        Me.lbl_Department.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Department.ForeColor = System.Drawing.Color.White
        Me.lbl_Department.Location = New System.Drawing.Point(411, 4)
        Me.lbl_Department.Name = "lbl_Department"
        Me.lbl_Department.Size = New System.Drawing.Size(74, 16)
        Me.lbl_Department.TabIndex = 17
        Me.lbl_Department.Text = "Department"
        '
        'ddl_Department
        '
        Me.ddl_Department.BackColor = System.Drawing.Color.White
        Me.ddl_Department.ForeColor = System.Drawing.Color.Black
        Me.ddl_Department.LoadingType = CType(0, CustomComboBox.CaricamentoCombo)
        Me.ddl_Department.Location = New System.Drawing.Point(490, 1)
        Me.ddl_Department.Name = "ddl_Department"
        Me.ddl_Department.Size = New System.Drawing.Size(140, 22)
        Me.ddl_Department.TabIndex = 18
        '
        'lbl_Group
        '
        Me.lbl_Group.AutoSize = True
        Me.lbl_Group.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Group.ForeColor = System.Drawing.Color.White
        Me.lbl_Group.Location = New System.Drawing.Point(636, 4)
        Me.lbl_Group.Name = "lbl_Group"
        Me.lbl_Group.Size = New System.Drawing.Size(39, 16)
        Me.lbl_Group.TabIndex = 19
        Me.lbl_Group.Text = "Group"
        '
        'ddl_EmpGroup
        '
        Me.ddl_EmpGroup.BackColor = System.Drawing.Color.White
        Me.ddl_EmpGroup.ForeColor = System.Drawing.Color.Black
        Me.ddl_EmpGroup.LoadingType = CType(0, CustomComboBox.CaricamentoCombo)
        Me.ddl_EmpGroup.Location = New System.Drawing.Point(684, 1)
        Me.ddl_EmpGroup.Name = "ddl_EmpGroup"
        Me.ddl_EmpGroup.Size = New System.Drawing.Size(140, 22)
        Me.ddl_EmpGroup.TabIndex = 20
        '
        'lbl_LeaveGroup
        '
        Me.lbl_LeaveGroup.AutoSize = True
        Me.lbl_LeaveGroup.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_LeaveGroup.ForeColor = System.Drawing.Color.White
        Me.lbl_LeaveGroup.Location = New System.Drawing.Point(655, 3)
        Me.lbl_LeaveGroup.Name = "lbl_LeaveGroup"
        Me.lbl_LeaveGroup.Size = New System.Drawing.Size(67, 16)
        Me.lbl_LeaveGroup.TabIndex = 21
        Me.lbl_LeaveGroup.Text = "Leave Grp"
        Me.lbl_LeaveGroup.Visible = False
        '
        'ddl_LeaveGroup
        '
        Me.ddl_LeaveGroup.BackColor = System.Drawing.Color.White
        Me.ddl_LeaveGroup.ForeColor = System.Drawing.Color.Black
        Me.ddl_LeaveGroup.LoadingType = CType(0, CustomComboBox.CaricamentoCombo)
        Me.ddl_LeaveGroup.Location = New System.Drawing.Point(720, 3)
        Me.ddl_LeaveGroup.Name = "ddl_LeaveGroup"
        Me.ddl_LeaveGroup.Size = New System.Drawing.Size(85, 22)
        Me.ddl_LeaveGroup.TabIndex = 22
        Me.ddl_LeaveGroup.Visible = False
        '
        'pnlSearch
        '
        Me.pnlSearch.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSearch.Controls.Add(Me.lbl_Company)
        Me.pnlSearch.Controls.Add(Me.ddl_Company)
        Me.pnlSearch.Controls.Add(Me.lbl_Location)
        Me.pnlSearch.Controls.Add(Me.ddl_Location)
        Me.pnlSearch.Controls.Add(Me.lbl_Department)
        Me.pnlSearch.Controls.Add(Me.ddl_Department)
        Me.pnlSearch.Controls.Add(Me.lbl_Group)
        Me.pnlSearch.Controls.Add(Me.ddl_EmpGroup)
        Me.pnlSearch.Controls.Add(Me.lbl_LeaveGroup)
        Me.pnlSearch.Controls.Add(Me.ddl_LeaveGroup)
        Me.pnlSearch.Location = New System.Drawing.Point(2, 38)
        Me.pnlSearch.Name = "pnlSearch"
        Me.pnlSearch.Size = New System.Drawing.Size(948, 27)
        Me.pnlSearch.TabIndex = 23
        '
        'chk_AllDev
        '
        Me.chk_AllDev.AutoSize = True
        Me.chk_AllDev.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_AllDev.ForeColor = System.Drawing.Color.White
        Me.chk_AllDev.Location = New System.Drawing.Point(4, 3)
        Me.chk_AllDev.Name = "chk_AllDev"
        Me.chk_AllDev.Size = New System.Drawing.Size(92, 20)
        Me.chk_AllDev.TabIndex = 24
        Me.chk_AllDev.Text = "All Devices"
        Me.chk_AllDev.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Green
        Me.Label2.Location = New System.Drawing.Point(150, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(14, 14)
        Me.Label2.TabIndex = 25
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(167, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 16)
        Me.Label3.TabIndex = 26
        Me.Label3.Text = "Connected"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(270, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(14, 14)
        Me.Label4.TabIndex = 27
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(287, 4)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(95, 16)
        Me.Label5.TabIndex = 28
        Me.Label5.Text = "Not Connected"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Yellow
        Me.Label6.Location = New System.Drawing.Point(410, 6)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(14, 14)
        Me.Label6.TabIndex = 29
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(427, 4)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(74, 16)
        Me.Label7.TabIndex = 30
        Me.Label7.Text = "Not Online"
        '
        'pnlDev
        '
        Me.pnlDev.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlDev.Controls.Add(Me.chk_AllDev)
        Me.pnlDev.Controls.Add(Me.Label2)
        Me.pnlDev.Controls.Add(Me.Label3)
        Me.pnlDev.Controls.Add(Me.Label4)
        Me.pnlDev.Controls.Add(Me.Label5)
        Me.pnlDev.Controls.Add(Me.Label6)
        Me.pnlDev.Controls.Add(Me.Label7)
        Me.pnlDev.Location = New System.Drawing.Point(2, 38)
        Me.pnlDev.Name = "pnlDev"
        Me.pnlDev.Size = New System.Drawing.Size(948, 27)
        Me.pnlDev.TabIndex = 31
        Me.pnlDev.Visible = False
        '
        'btn_Clear
        '
        Me.btn_Clear.BackColor = System.Drawing.Color.Black
        Me.btn_Clear.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_Clear.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Clear.ForeColor = System.Drawing.Color.White
        Me.btn_Clear.Image = My.Resources.Resources.cross_script
        Me.btn_Clear.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Clear.Location = New System.Drawing.Point(0, 3)
        Me.btn_Clear.Name = "btn_Clear"
        Me.btn_Clear.Size = New System.Drawing.Size(26, 20)
        Me.btn_Clear.TabIndex = 32
        Me.btn_Clear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Clear.UseVisualStyleBackColor = False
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
        Me.txt_Search.Location = New System.Drawing.Point(27, 2)
        Me.txt_Search.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Search.MandatoryField = False
        Me.txt_Search.MaxLength = 50
        Me.txt_Search.Name = "txt_Search"
        Me.txt_Search.Precision = CType(0, CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS)
        Me.txt_Search.RegularExpression = Nothing
        Me.txt_Search.RegularExpressionErrorMessage = Nothing
        Me.txt_Search.ShowMessage = True
        Me.txt_Search.Size = New System.Drawing.Size(160, 21)
        Me.txt_Search.TabIndex = 33
        '
        'lbl_Search
        '
        Me.lbl_Search.AutoSize = True
        Me.lbl_Search.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Search.ForeColor = System.Drawing.Color.White
        Me.lbl_Search.Location = New System.Drawing.Point(192, 4)
        Me.lbl_Search.Name = "lbl_Search"
        Me.lbl_Search.Size = New System.Drawing.Size(46, 16)
        Me.lbl_Search.TabIndex = 34
        Me.lbl_Search.Text = "Search"
        '
        'Lbl_Show
        '
        Me.Lbl_Show.AutoSize = True
        Me.Lbl_Show.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Show.ForeColor = System.Drawing.Color.White
        Me.Lbl_Show.Location = New System.Drawing.Point(370, 4)
        Me.Lbl_Show.Name = "Lbl_Show"
        Me.Lbl_Show.Size = New System.Drawing.Size(32, 16)
        Me.Lbl_Show.TabIndex = 35
        Me.Lbl_Show.Text = "Show"
        Me.Lbl_Show.Visible = False
        '
        'ddl_Show
        '
        Me.ddl_Show.BackColor = System.Drawing.Color.White
        Me.ddl_Show.ForeColor = System.Drawing.Color.Black
        Me.ddl_Show.LoadingType = CType(0, CustomComboBox.CaricamentoCombo)
        Me.ddl_Show.Location = New System.Drawing.Point(474, 1)
        Me.ddl_Show.Name = "ddl_Show"
        Me.ddl_Show.Size = New System.Drawing.Size(90, 22)
        Me.ddl_Show.TabIndex = 36
        Me.ddl_Show.Visible = False
        '
        'lbl_EmpStatus
        '
        Me.lbl_EmpStatus.AutoSize = True
        Me.lbl_EmpStatus.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_EmpStatus.ForeColor = System.Drawing.Color.White
        Me.lbl_EmpStatus.Location = New System.Drawing.Point(580, 4)
        Me.lbl_EmpStatus.Name = "lbl_EmpStatus"
        Me.lbl_EmpStatus.Size = New System.Drawing.Size(46, 16)
        Me.lbl_EmpStatus.TabIndex = 37
        Me.lbl_EmpStatus.Text = "Status"
        Me.lbl_EmpStatus.Visible = False
        '
        'ddl_EmpStatus
        '
        Me.ddl_EmpStatus.BackColor = System.Drawing.Color.White
        Me.ddl_EmpStatus.ForeColor = System.Drawing.Color.Black
        Me.ddl_EmpStatus.LoadingType = CType(0, CustomComboBox.CaricamentoCombo)
        Me.ddl_EmpStatus.Location = New System.Drawing.Point(628, 1)
        Me.ddl_EmpStatus.Name = "ddl_EmpStatus"
        Me.ddl_EmpStatus.Size = New System.Drawing.Size(100, 22)
        Me.ddl_EmpStatus.TabIndex = 38
        Me.ddl_EmpStatus.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btn_Clear)
        Me.Panel1.Controls.Add(Me.txt_Search)
        Me.Panel1.Controls.Add(Me.lbl_Search)
        Me.Panel1.Controls.Add(Me.Lbl_Show)
        Me.Panel1.Controls.Add(Me.ddl_Show)
        Me.Panel1.Controls.Add(Me.lbl_EmpStatus)
        Me.Panel1.Controls.Add(Me.ddl_EmpStatus)
        Me.Panel1.Location = New System.Drawing.Point(2, 67)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(948, 27)
        Me.Panel1.TabIndex = 39
        '
        'CMS_Master
        '
        Me.CMS_Master.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewAltNToolStripMenuItem, Me.ModifyAltMToolStripMenuItem, Me.DeleteAltDToolStripMenuItem, Me.ViewAltVToolStripMenuItem, Me.ExportToolStripMenuItem, Me.RefreshToolStripMenuItem})
        Me.CMS_Master.Name = "CMS_Master"
        Me.CMS_Master.Size = New System.Drawing.Size(160, 136)
        '
        'NewAltNToolStripMenuItem
        '
        Me.NewAltNToolStripMenuItem.Image = My.Resources.Resources.plus
        Me.NewAltNToolStripMenuItem.Name = "NewAltNToolStripMenuItem"
        Me.NewAltNToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.NewAltNToolStripMenuItem.Text = "New (Alt+N)"
        '
        'ModifyAltMToolStripMenuItem
        '
        Me.ModifyAltMToolStripMenuItem.Image = My.Resources.Resources.edit
        Me.ModifyAltMToolStripMenuItem.Name = "ModifyAltMToolStripMenuItem"
        Me.ModifyAltMToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.ModifyAltMToolStripMenuItem.Text = "Modify (Alt+M)"
        '
        'DeleteAltDToolStripMenuItem
        '
        Me.DeleteAltDToolStripMenuItem.Image = My.Resources.Resources.delete
        Me.DeleteAltDToolStripMenuItem.Name = "DeleteAltDToolStripMenuItem"
        Me.DeleteAltDToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.DeleteAltDToolStripMenuItem.Text = "Delete (Alt+D)"
        '
        'ViewAltVToolStripMenuItem
        '
        Me.ViewAltVToolStripMenuItem.Image = My.Resources.Resources.View
        Me.ViewAltVToolStripMenuItem.Name = "ViewAltVToolStripMenuItem"
        Me.ViewAltVToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.ViewAltVToolStripMenuItem.Text = "View (Alt+V)"
        '
        'ExportToolStripMenuItem
        '
        Me.ExportToolStripMenuItem.Image = My.Resources.Resources.import_export_icon
        Me.ExportToolStripMenuItem.Name = "ExportToolStripMenuItem"
        Me.ExportToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.ExportToolStripMenuItem.Text = "Export"
        '
        'RefreshToolStripMenuItem
        '
        Me.RefreshToolStripMenuItem.Image = My.Resources.Resources.ButtonRefresh
        Me.RefreshToolStripMenuItem.Name = "RefreshToolStripMenuItem"
        Me.RefreshToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.RefreshToolStripMenuItem.Text = "Refresh"
        '
        'DgvMain
        '
        Me.DgvMain.AllowUserToAddRows = False
        Me.DgvMain.AllowUserToDeleteRows = False
        Me.DgvMain.AllowUserToResizeRows = False
        Me.DgvMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DgvMain.BackgroundColor = System.Drawing.Color.SeaShell
        Me.DgvMain.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.DgvMain.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.DgvMain.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.DgvMain.CellForeColor = System.Drawing.Color.Black
        Me.DgvMain.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMain.ContextMenuStrip = Me.CMS_Master
        Me.DgvMain.GridDateFormat = Nothing
        Me.DgvMain.Location = New System.Drawing.Point(2, 96)
        Me.DgvMain.Name = "DgvMain"
        Me.DgvMain.RowHeadersVisible = False
        Me.DgvMain.Size = New System.Drawing.Size(948, 427)
        Me.DgvMain.TabIndex = 40
        '
        'pnl_Export
        '
        Me.pnl_Export.Controls.Add(Me.pro_Export)
        Me.pnl_Export.Controls.Add(Me.lbl_proPer)
        Me.pnl_Export.Location = New System.Drawing.Point(299, 237)
        Me.pnl_Export.Name = "pnl_Export"
        Me.pnl_Export.Size = New System.Drawing.Size(354, 51)
        Me.pnl_Export.TabIndex = 41
        Me.pnl_Export.Visible = False
        '
        'pro_Export
        '
        Me.pro_Export.ForeColor = System.Drawing.Color.Green
        Me.pro_Export.Location = New System.Drawing.Point(54, 16)
        Me.pro_Export.Name = "pro_Export"
        Me.pro_Export.Size = New System.Drawing.Size(229, 19)
        Me.pro_Export.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pro_Export.TabIndex = 42
        '
        'lbl_proPer
        '
        Me.lbl_proPer.AutoSize = True
        Me.lbl_proPer.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_proPer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_proPer.Location = New System.Drawing.Point(290, 17)
        Me.lbl_proPer.Name = "lbl_proPer"
        Me.lbl_proPer.Size = New System.Drawing.Size(20, 16)
        Me.lbl_proPer.TabIndex = 43
        Me.lbl_proPer.Text = "%"
        '
        'UserControlMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DimGray
        Me.Controls.Add(Me.pnl_Export)
        Me.Controls.Add(Me.DgvMain)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlDev)
        Me.Controls.Add(Me.pnlSearch)
        Me.Controls.Add(Me.pnlFrmHeader)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "UserControlMain"
        Me.Size = New System.Drawing.Size(953, 525)
        Me.pnlFrmHeader.ResumeLayout(False)
        Me.pnlFrmHeader.PerformLayout()
        Me.pnlSearch.ResumeLayout(False)
        Me.pnlSearch.PerformLayout()
        Me.pnlDev.ResumeLayout(False)
        Me.pnlDev.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnl_Export.ResumeLayout(False)
        Me.pnl_Export.PerformLayout()
        Me.CMS_Master.ResumeLayout(False)
        CType(Me.DgvMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class

