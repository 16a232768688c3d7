<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ClassMaster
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ClassMaster))
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.lbl_Name = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.pnl_year = New System.Windows.Forms.Panel()
        Me.rbtnYearly = New System.Windows.Forms.RadioButton()
        Me.rbtnMonthly = New System.Windows.Forms.RadioButton()
        Me.rbtnSem = New System.Windows.Forms.RadioButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txt_student = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txt_duartion = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txt_year = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txt_seniorityNo = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt_displayname = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_classname = New CustomTextBox.CustomTextBox(Me.components)
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.dgv_Semester = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.pnl_Header.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.pnl_year.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.dgv_Semester, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.lbl_Name)
        Me.pnl_Header.Controls.Add(Me.Label10)
        Me.pnl_Header.Controls.Add(Me.Label9)
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Controls.Add(Me.btn_Save)
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(603, 34)
        Me.pnl_Header.TabIndex = 0
        '
        'lbl_Name
        '
        Me.lbl_Name.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_Name.Location = New System.Drawing.Point(205, 7)
        Me.lbl_Name.Name = "lbl_Name"
        Me.lbl_Name.Size = New System.Drawing.Size(88, 15)
        Me.lbl_Name.TabIndex = 59
        Me.lbl_Name.Text = "lbl"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(112, 7)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(92, 14)
        Me.Label10.TabIndex = 58
        Me.Label10.Text = "Selected Class :"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(134, 10)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(0, 14)
        Me.Label9.TabIndex = 57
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
        Me.btn_Exit.Location = New System.Drawing.Point(527, 1)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.Size = New System.Drawing.Size(70, 30)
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
        Me.btn_Save.Location = New System.Drawing.Point(455, 1)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(70, 30)
        Me.btn_Save.TabIndex = 0
        Me.btn_Save.Text = "&Save"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(1, 6)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(91, 18)
        Me.lbl_Header.TabIndex = 52
        Me.lbl_Header.Text = "Class Master"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.pnl_year)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txt_student)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txt_duartion)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txt_year)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txt_seniorityNo)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txt_displayname)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txt_classname)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(10, 38)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(582, 201)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Red
        Me.Label15.Location = New System.Drawing.Point(110, 130)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(15, 14)
        Me.Label15.TabIndex = 135
        Me.Label15.Text = "*"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Red
        Me.Label14.Location = New System.Drawing.Point(111, 74)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(15, 14)
        Me.Label14.TabIndex = 134
        Me.Label14.Text = "*"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Red
        Me.Label11.Location = New System.Drawing.Point(110, 102)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(15, 14)
        Me.Label11.TabIndex = 133
        Me.Label11.Text = "*"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Red
        Me.Label12.Location = New System.Drawing.Point(111, 48)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(15, 14)
        Me.Label12.TabIndex = 132
        Me.Label12.Text = "*"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Red
        Me.Label13.Location = New System.Drawing.Point(112, 23)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(15, 14)
        Me.Label13.TabIndex = 131
        Me.Label13.Text = "*"
        '
        'pnl_year
        '
        Me.pnl_year.Controls.Add(Me.rbtnYearly)
        Me.pnl_year.Controls.Add(Me.rbtnMonthly)
        Me.pnl_year.Controls.Add(Me.rbtnSem)
        Me.pnl_year.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnl_year.Location = New System.Drawing.Point(128, 93)
        Me.pnl_year.Name = "pnl_year"
        Me.pnl_year.Size = New System.Drawing.Size(330, 29)
        Me.pnl_year.TabIndex = 0
        '
        'rbtnYearly
        '
        Me.rbtnYearly.AutoSize = True
        Me.rbtnYearly.BackColor = System.Drawing.SystemColors.Control
        Me.rbtnYearly.Checked = True
        Me.rbtnYearly.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtnYearly.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtnYearly.ForeColor = System.Drawing.Color.Black
        Me.rbtnYearly.Location = New System.Drawing.Point(8, 4)
        Me.rbtnYearly.Name = "rbtnYearly"
        Me.rbtnYearly.Size = New System.Drawing.Size(58, 18)
        Me.rbtnYearly.TabIndex = 1
        Me.rbtnYearly.TabStop = True
        Me.rbtnYearly.Text = "Yearly"
        Me.rbtnYearly.UseVisualStyleBackColor = False
        '
        'rbtnMonthly
        '
        Me.rbtnMonthly.AutoSize = True
        Me.rbtnMonthly.BackColor = System.Drawing.SystemColors.Control
        Me.rbtnMonthly.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtnMonthly.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtnMonthly.ForeColor = System.Drawing.Color.Black
        Me.rbtnMonthly.Location = New System.Drawing.Point(145, 4)
        Me.rbtnMonthly.Name = "rbtnMonthly"
        Me.rbtnMonthly.Size = New System.Drawing.Size(68, 18)
        Me.rbtnMonthly.TabIndex = 3
        Me.rbtnMonthly.Text = "Monthly"
        Me.rbtnMonthly.UseVisualStyleBackColor = False
        '
        'rbtnSem
        '
        Me.rbtnSem.AutoSize = True
        Me.rbtnSem.BackColor = System.Drawing.SystemColors.Control
        Me.rbtnSem.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtnSem.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtnSem.ForeColor = System.Drawing.Color.Black
        Me.rbtnSem.Location = New System.Drawing.Point(69, 4)
        Me.rbtnSem.Name = "rbtnSem"
        Me.rbtnSem.Size = New System.Drawing.Size(77, 18)
        Me.rbtnSem.TabIndex = 2
        Me.rbtnSem.Text = "Semester"
        Me.rbtnSem.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(195, 154)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 14)
        Me.Label7.TabIndex = 130
        Me.Label7.Text = "(In Months)"
        '
        'txt_student
        '
        Me.txt_student.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.[False]
        Me.txt_student.CustomInputTypeString = Nothing
        Me.txt_student.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_student.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_student.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_student.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_student.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Integer
        Me.txt_student.IsValidated = False
        Me.txt_student.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_student.Location = New System.Drawing.Point(128, 173)
        Me.txt_student.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_student.MandatoryField = False
        Me.txt_student.MaxLength = 4
        Me.txt_student.Name = "txt_student"
        Me.txt_student.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.[False]
        Me.txt_student.RegularExpression = Nothing
        Me.txt_student.RegularExpressionErrorMessage = Nothing
        Me.txt_student.ShowMessage = True
        Me.txt_student.Size = New System.Drawing.Size(68, 22)
        Me.txt_student.TabIndex = 5
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(23, 174)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(84, 14)
        Me.Label8.TabIndex = 128
        Me.Label8.Text = "Total Student"
        '
        'txt_duartion
        '
        Me.txt_duartion.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.[False]
        Me.txt_duartion.CustomInputTypeString = Nothing
        Me.txt_duartion.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_duartion.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_duartion.Enabled = False
        Me.txt_duartion.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_duartion.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_duartion.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.LimitedToString
        Me.txt_duartion.IsValidated = False
        Me.txt_duartion.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_duartion.Location = New System.Drawing.Point(128, 149)
        Me.txt_duartion.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_duartion.MandatoryField = False
        Me.txt_duartion.MaxLength = 6
        Me.txt_duartion.Name = "txt_duartion"
        Me.txt_duartion.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.TwoAfterDecimalPoint
        Me.txt_duartion.RegularExpression = Nothing
        Me.txt_duartion.RegularExpressionErrorMessage = Nothing
        Me.txt_duartion.ShowMessage = True
        Me.txt_duartion.Size = New System.Drawing.Size(68, 22)
        Me.txt_duartion.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(23, 150)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(85, 14)
        Me.Label6.TabIndex = 126
        Me.Label6.Text = "Total Duration"
        '
        'txt_year
        '
        Me.txt_year.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.[False]
        Me.txt_year.CustomInputTypeString = Nothing
        Me.txt_year.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_year.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_year.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_year.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_year.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Integer
        Me.txt_year.IsValidated = False
        Me.txt_year.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_year.Location = New System.Drawing.Point(128, 125)
        Me.txt_year.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_year.MandatoryField = False
        Me.txt_year.MaxLength = 2
        Me.txt_year.Name = "txt_year"
        Me.txt_year.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.TwoAfterDecimalPoint
        Me.txt_year.RegularExpression = Nothing
        Me.txt_year.RegularExpressionErrorMessage = Nothing
        Me.txt_year.ShowMessage = True
        Me.txt_year.Size = New System.Drawing.Size(68, 22)
        Me.txt_year.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(23, 126)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 14)
        Me.Label5.TabIndex = 124
        Me.Label5.Text = "Total Year"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(23, 97)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 14)
        Me.Label4.TabIndex = 123
        Me.Label4.Text = "Class Type"
        '
        'txt_seniorityNo
        '
        Me.txt_seniorityNo.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.[False]
        Me.txt_seniorityNo.CustomInputTypeString = Nothing
        Me.txt_seniorityNo.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_seniorityNo.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_seniorityNo.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_seniorityNo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_seniorityNo.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Integer
        Me.txt_seniorityNo.IsValidated = False
        Me.txt_seniorityNo.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_seniorityNo.Location = New System.Drawing.Point(128, 66)
        Me.txt_seniorityNo.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_seniorityNo.MandatoryField = False
        Me.txt_seniorityNo.MaxLength = 3
        Me.txt_seniorityNo.Name = "txt_seniorityNo"
        Me.txt_seniorityNo.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.[False]
        Me.txt_seniorityNo.RegularExpression = Nothing
        Me.txt_seniorityNo.RegularExpressionErrorMessage = Nothing
        Me.txt_seniorityNo.ShowMessage = True
        Me.txt_seniorityNo.Size = New System.Drawing.Size(76, 22)
        Me.txt_seniorityNo.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(23, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 14)
        Me.Label3.TabIndex = 121
        Me.Label3.Text = "Seniority No"
        '
        'txt_displayname
        '
        Me.txt_displayname.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.[False]
        Me.txt_displayname.CustomInputTypeString = Nothing
        Me.txt_displayname.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_displayname.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_displayname.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_displayname.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_displayname.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.CapsAllFirstString
        Me.txt_displayname.IsValidated = False
        Me.txt_displayname.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_displayname.Location = New System.Drawing.Point(128, 42)
        Me.txt_displayname.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_displayname.MandatoryField = False
        Me.txt_displayname.MaxLength = 50
        Me.txt_displayname.Name = "txt_displayname"
        Me.txt_displayname.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.[False]
        Me.txt_displayname.RegularExpression = Nothing
        Me.txt_displayname.RegularExpressionErrorMessage = Nothing
        Me.txt_displayname.ShowMessage = True
        Me.txt_displayname.Size = New System.Drawing.Size(196, 22)
        Me.txt_displayname.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(23, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 14)
        Me.Label2.TabIndex = 119
        Me.Label2.Text = "Display Name"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(23, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 14)
        Me.Label1.TabIndex = 117
        Me.Label1.Text = "Class Name"
        '
        'txt_classname
        '
        Me.txt_classname.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.[False]
        Me.txt_classname.CustomInputTypeString = Nothing
        Me.txt_classname.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_classname.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_classname.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_classname.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_classname.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.CapsAllFirstString
        Me.txt_classname.IsValidated = False
        Me.txt_classname.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_classname.Location = New System.Drawing.Point(128, 18)
        Me.txt_classname.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_classname.MandatoryField = False
        Me.txt_classname.MaxLength = 50
        Me.txt_classname.Name = "txt_classname"
        Me.txt_classname.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.[False]
        Me.txt_classname.RegularExpression = Nothing
        Me.txt_classname.RegularExpressionErrorMessage = Nothing
        Me.txt_classname.ShowMessage = True
        Me.txt_classname.Size = New System.Drawing.Size(196, 22)
        Me.txt_classname.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.dgv_Semester)
        Me.GroupBox3.Location = New System.Drawing.Point(10, 239)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(584, 176)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        '
        'dgv_Semester
        '
        Me.dgv_Semester.AllowUserToAddRows = False
        Me.dgv_Semester.AllowUserToDeleteRows = False
        Me.dgv_Semester.AllowUserToResizeRows = False
        Me.dgv_Semester.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgv_Semester.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Semester.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Semester.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_Semester.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_Semester.CellForeColor = System.Drawing.Color.Black
        Me.dgv_Semester.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_Semester.GridDateFormat = Nothing
        Me.dgv_Semester.Location = New System.Drawing.Point(0, 6)
        Me.dgv_Semester.Name = "dgv_Semester"
        Me.dgv_Semester.RowHeadersVisible = False
        Me.dgv_Semester.Size = New System.Drawing.Size(581, 170)
        Me.dgv_Semester.TabIndex = 1
        '
        'ep
        '
        Me.ep.ContainerControl = Me
        '
        'frm_ClassMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(603, 424)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.pnl_Header)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_ClassMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_ClassMaster"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.pnl_year.ResumeLayout(False)
        Me.pnl_year.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.dgv_Semester, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lbl_Name As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbtnYearly As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnSem As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnMonthly As System.Windows.Forms.RadioButton
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txt_student As CustomTextBox.CustomTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txt_duartion As CustomTextBox.CustomTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txt_year As CustomTextBox.CustomTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt_seniorityNo As CustomTextBox.CustomTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt_displayname As CustomTextBox.CustomTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_classname As CustomTextBox.CustomTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents dgv_Semester As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents pnl_year As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ep As System.Windows.Forms.ErrorProvider
End Class
