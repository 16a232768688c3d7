Partial Class Frm_ReportCallerStudentWithBatch
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_ReportCallerStudentWithBatch))
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.Lbl_Header = New System.Windows.Forms.Label()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_Generate = New System.Windows.Forms.Button()
        Me.TC_Filteration = New System.Windows.Forms.TabControl()
        Me.tp_Main = New System.Windows.Forms.TabPage()
        Me.rbtn_BatchWise = New System.Windows.Forms.RadioButton()
        Me.rbtn_StudentWiseInOutPunch = New System.Windows.Forms.RadioButton()
        Me.rbtn_InOutPunch = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ddl_FilterBy = New System.Windows.Forms.ComboBox()
        Me.Lbl_FilterBy = New System.Windows.Forms.Label()
        Me.dtp_From = New System.Windows.Forms.DateTimePicker()
        Me.Lbl_DateTill = New System.Windows.Forms.Label()
        Me.dtp_Till = New System.Windows.Forms.DateTimePicker()
        Me.Lbl_FromDate = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.RectangleShape2 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.tp_school = New System.Windows.Forms.TabPage()
        Me.Lbl_SearchSchool = New System.Windows.Forms.Label()
        Me.btn_ClearSchool = New System.Windows.Forms.Button()
        Me.txt_SearchSchool = New CustomTextBox.CustomTextBox(Me.components)
        Me.chk_AllSchool = New System.Windows.Forms.CheckBox()
        Me.dgv_school = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.Pnl_Company = New System.Windows.Forms.Panel()
        Me.Chk_PrintOptionComp = New System.Windows.Forms.CheckBox()
        Me.ddl_CompAlign = New System.Windows.Forms.ComboBox()
        Me.chk_CompNew_Page = New System.Windows.Forms.CheckBox()
        Me.Lbl_CompAlign = New System.Windows.Forms.Label()
        Me.chk_CompAddress = New System.Windows.Forms.CheckBox()
        Me.tp_Branch = New System.Windows.Forms.TabPage()
        Me.Lbl_SearchBranch = New System.Windows.Forms.Label()
        Me.btn_ClearBranch = New System.Windows.Forms.Button()
        Me.txt_SearchBranch = New CustomTextBox.CustomTextBox(Me.components)
        Me.chk_AllBranch = New System.Windows.Forms.CheckBox()
        Me.dgv_Branch = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.tp_Class = New System.Windows.Forms.TabPage()
        Me.Lbl_Searchclass = New System.Windows.Forms.Label()
        Me.btn_ClearClass = New System.Windows.Forms.Button()
        Me.txt_Searchclass = New CustomTextBox.CustomTextBox(Me.components)
        Me.chk_Allclass = New System.Windows.Forms.CheckBox()
        Me.dgv_Class = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.tp_Batch = New System.Windows.Forms.TabPage()
        Me.chk_AllBatch = New System.Windows.Forms.CheckBox()
        Me.lbtotbatch = New System.Windows.Forms.Label()
        Me.lblSearchbatch = New System.Windows.Forms.Label()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.txt_SearchBatch = New CustomTextBox.CustomTextBox(Me.components)
        Me.dgv_Batch = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.tp_Student = New System.Windows.Forms.TabPage()
        Me.chk_AllStudent = New System.Windows.Forms.CheckBox()
        Me.lblNoOfStudent = New System.Windows.Forms.Label()
        Me.Lbl_SearchStudent = New System.Windows.Forms.Label()
        Me.btn_ClearStudent = New System.Windows.Forms.Button()
        Me.txt_SearchStudent = New CustomTextBox.CustomTextBox(Me.components)
        Me.dgv_Student = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.RectangleShape1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.RectangleShape3 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.ddl_Session = New CustomComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.RectangleShape4 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.CustomTextBox1 = New CustomTextBox.CustomTextBox(Me.components)
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CustomGridView1 = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.CustomTextBox2 = New CustomTextBox.CustomTextBox(Me.components)
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CustomGridView2 = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.CustomTextBox3 = New CustomTextBox.CustomTextBox(Me.components)
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CustomGridView3 = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.CustomTextBox4 = New CustomTextBox.CustomTextBox(Me.components)
        Me.CustomGridView4 = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.CustomTextBox5 = New CustomTextBox.CustomTextBox(Me.components)
        Me.pnl_Header.SuspendLayout()
        Me.TC_Filteration.SuspendLayout()
        Me.tp_Main.SuspendLayout()
        Me.tp_school.SuspendLayout()
        CType(Me.dgv_school, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pnl_Company.SuspendLayout()
        Me.tp_Branch.SuspendLayout()
        CType(Me.dgv_Branch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tp_Class.SuspendLayout()
        CType(Me.dgv_Class, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tp_Batch.SuspendLayout()
        CType(Me.dgv_Batch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tp_Student.SuspendLayout()
        CType(Me.dgv_Student, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.CustomGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.CustomGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.CustomGridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        CType(Me.CustomGridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.pnl_Header.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.Lbl_Header)
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Controls.Add(Me.btn_Generate)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(689, 36)
        Me.pnl_Header.TabIndex = 3
        '
        'Lbl_Header
        '
        Me.Lbl_Header.AutoSize = True
        Me.Lbl_Header.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Header.ForeColor = System.Drawing.Color.White
        Me.Lbl_Header.Location = New System.Drawing.Point(5, 7)
        Me.Lbl_Header.Name = "Lbl_Header"
        Me.Lbl_Header.Size = New System.Drawing.Size(56, 19)
        Me.Lbl_Header.TabIndex = 12
        Me.Lbl_Header.Text = "Report"
        '
        'btn_Exit
        '
        Me.btn_Exit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Exit.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.btn_Exit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Exit.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Exit.ForeColor = System.Drawing.Color.White
        Me.btn_Exit.Image = My.Resources.Resources.close
        Me.btn_Exit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Exit.Location = New System.Drawing.Point(595, 1)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.Size = New System.Drawing.Size(90, 30)
        Me.btn_Exit.TabIndex = 1
        Me.btn_Exit.Text = "E&xit"
        Me.btn_Exit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Exit.UseVisualStyleBackColor = False
        '
        'btn_Generate
        '
        Me.btn_Generate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Generate.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.btn_Generate.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Generate.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Generate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Generate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Generate.ForeColor = System.Drawing.Color.White
        Me.btn_Generate.Image = My.Resources.Resources.Save_icon
        Me.btn_Generate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Generate.Location = New System.Drawing.Point(504, 1)
        Me.btn_Generate.Name = "btn_Generate"
        Me.btn_Generate.Size = New System.Drawing.Size(90, 30)
        Me.btn_Generate.TabIndex = 0
        Me.btn_Generate.Text = "&Generate"
        Me.btn_Generate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Generate.UseVisualStyleBackColor = False
        '
        'TC_Filteration
        '
        Me.TC_Filteration.Controls.Add(Me.tp_Main)
        Me.TC_Filteration.Controls.Add(Me.tp_school)
        Me.TC_Filteration.Controls.Add(Me.tp_Branch)
        Me.TC_Filteration.Controls.Add(Me.tp_Class)
        Me.TC_Filteration.Controls.Add(Me.tp_Batch)
        Me.TC_Filteration.Controls.Add(Me.tp_Student)
        Me.TC_Filteration.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TC_Filteration.Location = New System.Drawing.Point(2, 68)
        Me.TC_Filteration.Name = "TC_Filteration"
        Me.TC_Filteration.SelectedIndex = 0
        Me.TC_Filteration.Size = New System.Drawing.Size(687, 395)
        Me.TC_Filteration.TabIndex = 4
        '
        'tp_Main
        '
        Me.tp_Main.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_Main.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp_Main.Controls.Add(Me.rbtn_BatchWise)
        Me.tp_Main.Controls.Add(Me.rbtn_StudentWiseInOutPunch)
        Me.tp_Main.Controls.Add(Me.rbtn_InOutPunch)
        Me.tp_Main.Controls.Add(Me.Label2)
        Me.tp_Main.Controls.Add(Me.ddl_FilterBy)
        Me.tp_Main.Controls.Add(Me.Lbl_FilterBy)
        Me.tp_Main.Controls.Add(Me.dtp_From)
        Me.tp_Main.Controls.Add(Me.Lbl_DateTill)
        Me.tp_Main.Controls.Add(Me.dtp_Till)
        Me.tp_Main.Controls.Add(Me.Lbl_FromDate)
        Me.tp_Main.Controls.Add(Me.ShapeContainer1)
        Me.tp_Main.Location = New System.Drawing.Point(4, 23)
        Me.tp_Main.Name = "tp_Main"
        Me.tp_Main.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_Main.Size = New System.Drawing.Size(679, 368)
        Me.tp_Main.TabIndex = 0
        Me.tp_Main.Text = " Report Selection"
        '
        'rbtn_BatchWise
        '
        Me.rbtn_BatchWise.AutoSize = True
        Me.rbtn_BatchWise.BackColor = System.Drawing.Color.Black
        Me.rbtn_BatchWise.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_BatchWise.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_BatchWise.ForeColor = System.Drawing.Color.White
        Me.rbtn_BatchWise.Location = New System.Drawing.Point(26, 189)
        Me.rbtn_BatchWise.Name = "rbtn_BatchWise"
        Me.rbtn_BatchWise.Size = New System.Drawing.Size(202, 18)
        Me.rbtn_BatchWise.TabIndex = 50
        Me.rbtn_BatchWise.Text = "Batch wise Student Attendance"
        Me.rbtn_BatchWise.UseVisualStyleBackColor = False
        '
        'rbtn_StudentWiseInOutPunch
        '
        Me.rbtn_StudentWiseInOutPunch.AutoSize = True
        Me.rbtn_StudentWiseInOutPunch.BackColor = System.Drawing.Color.Black
        Me.rbtn_StudentWiseInOutPunch.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_StudentWiseInOutPunch.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_StudentWiseInOutPunch.ForeColor = System.Drawing.Color.White
        Me.rbtn_StudentWiseInOutPunch.Location = New System.Drawing.Point(26, 164)
        Me.rbtn_StudentWiseInOutPunch.Name = "rbtn_StudentWiseInOutPunch"
        Me.rbtn_StudentWiseInOutPunch.Size = New System.Drawing.Size(208, 18)
        Me.rbtn_StudentWiseInOutPunch.TabIndex = 49
        Me.rbtn_StudentWiseInOutPunch.Text = "Student wise Attendance Report"
        Me.rbtn_StudentWiseInOutPunch.UseVisualStyleBackColor = False
        '
        'rbtn_InOutPunch
        '
        Me.rbtn_InOutPunch.AutoSize = True
        Me.rbtn_InOutPunch.BackColor = System.Drawing.Color.Black
        Me.rbtn_InOutPunch.Checked = True
        Me.rbtn_InOutPunch.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_InOutPunch.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_InOutPunch.ForeColor = System.Drawing.Color.White
        Me.rbtn_InOutPunch.Location = New System.Drawing.Point(26, 140)
        Me.rbtn_InOutPunch.Name = "rbtn_InOutPunch"
        Me.rbtn_InOutPunch.Size = New System.Drawing.Size(179, 18)
        Me.rbtn_InOutPunch.TabIndex = 48
        Me.rbtn_InOutPunch.TabStop = True
        Me.rbtn_InOutPunch.Text = "Student wise In-Out Report"
        Me.rbtn_InOutPunch.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Black
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label2.Location = New System.Drawing.Point(25, 101)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(128, 16)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "General Reports "
        '
        'ddl_FilterBy
        '
        Me.ddl_FilterBy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddl_FilterBy.BackColor = System.Drawing.Color.White
        Me.ddl_FilterBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddl_FilterBy.FormattingEnabled = True
        Me.ddl_FilterBy.Location = New System.Drawing.Point(87, 5)
        Me.ddl_FilterBy.Name = "ddl_FilterBy"
        Me.ddl_FilterBy.Size = New System.Drawing.Size(180, 22)
        Me.ddl_FilterBy.TabIndex = 11
        '
        'Lbl_FilterBy
        '
        Me.Lbl_FilterBy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_FilterBy.AutoSize = True
        Me.Lbl_FilterBy.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_FilterBy.ForeColor = System.Drawing.Color.White
        Me.Lbl_FilterBy.Location = New System.Drawing.Point(11, 8)
        Me.Lbl_FilterBy.Name = "Lbl_FilterBy"
        Me.Lbl_FilterBy.Size = New System.Drawing.Size(50, 14)
        Me.Lbl_FilterBy.TabIndex = 10
        Me.Lbl_FilterBy.Text = "Filter By"
        '
        'dtp_From
        '
        Me.dtp_From.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtp_From.CustomFormat = "dd/MM/yyyy"
        Me.dtp_From.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_From.Location = New System.Drawing.Point(386, 6)
        Me.dtp_From.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_From.Name = "dtp_From"
        Me.dtp_From.Size = New System.Drawing.Size(104, 22)
        Me.dtp_From.TabIndex = 4
        Me.dtp_From.Value = New Date(2015, 8, 22, 14, 44, 31, 0)
        '
        'Lbl_DateTill
        '
        Me.Lbl_DateTill.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_DateTill.AutoSize = True
        Me.Lbl_DateTill.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_DateTill.ForeColor = System.Drawing.Color.White
        Me.Lbl_DateTill.Location = New System.Drawing.Point(506, 9)
        Me.Lbl_DateTill.Name = "Lbl_DateTill"
        Me.Lbl_DateTill.Size = New System.Drawing.Size(51, 14)
        Me.Lbl_DateTill.TabIndex = 7
        Me.Lbl_DateTill.Text = "Till Date"
        '
        'dtp_Till
        '
        Me.dtp_Till.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtp_Till.CustomFormat = "dd/MM/yyyy"
        Me.dtp_Till.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_Till.Location = New System.Drawing.Point(563, 6)
        Me.dtp_Till.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_Till.Name = "dtp_Till"
        Me.dtp_Till.Size = New System.Drawing.Size(109, 22)
        Me.dtp_Till.TabIndex = 5
        '
        'Lbl_FromDate
        '
        Me.Lbl_FromDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_FromDate.AutoSize = True
        Me.Lbl_FromDate.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_FromDate.ForeColor = System.Drawing.Color.White
        Me.Lbl_FromDate.Location = New System.Drawing.Point(309, 9)
        Me.Lbl_FromDate.Name = "Lbl_FromDate"
        Me.Lbl_FromDate.Size = New System.Drawing.Size(64, 14)
        Me.Lbl_FromDate.TabIndex = 6
        Me.Lbl_FromDate.Text = "Date From"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape2, Me.RectangleShape2})
        Me.ShapeContainer1.Size = New System.Drawing.Size(671, 360)
        Me.ShapeContainer1.TabIndex = 28
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape2
        '
        Me.LineShape2.BorderColor = System.Drawing.SystemColors.ButtonHighlight
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 9
        Me.LineShape2.X2 = 655
        Me.LineShape2.Y1 = 123
        Me.LineShape2.Y2 = 123
        '
        'RectangleShape2
        '
        Me.RectangleShape2.BackColor = System.Drawing.Color.Black
        Me.RectangleShape2.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RectangleShape2.BorderColor = System.Drawing.SystemColors.ButtonHighlight
        Me.RectangleShape2.CornerRadius = 20
        Me.RectangleShape2.Location = New System.Drawing.Point(0, 84)
        Me.RectangleShape2.Name = "RectangleShape2"
        Me.RectangleShape2.Size = New System.Drawing.Size(667, 272)
        '
        'tp_school
        '
        Me.tp_school.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_school.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp_school.Controls.Add(Me.Lbl_SearchSchool)
        Me.tp_school.Controls.Add(Me.btn_ClearSchool)
        Me.tp_school.Controls.Add(Me.txt_SearchSchool)
        Me.tp_school.Controls.Add(Me.chk_AllSchool)
        Me.tp_school.Controls.Add(Me.dgv_school)
        Me.tp_school.Controls.Add(Me.Pnl_Company)
        Me.tp_school.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tp_school.Location = New System.Drawing.Point(4, 23)
        Me.tp_school.Name = "tp_school"
        Me.tp_school.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_school.Size = New System.Drawing.Size(679, 368)
        Me.tp_school.TabIndex = 1
        Me.tp_school.Text = "   School    "
        Me.tp_school.ToolTipText = "Select Company"
        '
        'Lbl_SearchSchool
        '
        Me.Lbl_SearchSchool.AutoSize = True
        Me.Lbl_SearchSchool.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_SearchSchool.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SearchSchool.ForeColor = System.Drawing.Color.White
        Me.Lbl_SearchSchool.Location = New System.Drawing.Point(190, 9)
        Me.Lbl_SearchSchool.Name = "Lbl_SearchSchool"
        Me.Lbl_SearchSchool.Size = New System.Drawing.Size(44, 14)
        Me.Lbl_SearchSchool.TabIndex = 30
        Me.Lbl_SearchSchool.Text = "Search"
        Me.Lbl_SearchSchool.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_ClearSchool
        '
        Me.btn_ClearSchool.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_ClearSchool.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ClearSchool.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClearSchool.ForeColor = System.Drawing.Color.White
        Me.btn_ClearSchool.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClearSchool.Location = New System.Drawing.Point(2, 7)
        Me.btn_ClearSchool.Name = "btn_ClearSchool"
        Me.btn_ClearSchool.Size = New System.Drawing.Size(26, 20)
        Me.btn_ClearSchool.TabIndex = 29
        Me.btn_ClearSchool.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearSchool.UseVisualStyleBackColor = False
        '
        'txt_SearchSchool
        '
        Me.txt_SearchSchool.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE
        Me.txt_SearchSchool.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchSchool.CustomInputTypeString = Nothing
        Me.txt_SearchSchool.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchSchool.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchSchool.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchSchool.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchSchool.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AlphaNumeric
        Me.txt_SearchSchool.IsValidated = False
        Me.txt_SearchSchool.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchSchool.Location = New System.Drawing.Point(29, 6)
        Me.txt_SearchSchool.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchSchool.MandatoryField = False
        Me.txt_SearchSchool.MaxLength = 20
        Me.txt_SearchSchool.Name = "txt_SearchSchool"
        Me.txt_SearchSchool.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NONE
        Me.txt_SearchSchool.RegularExpression = Nothing
        Me.txt_SearchSchool.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchSchool.ShowMessage = True
        Me.txt_SearchSchool.Size = New System.Drawing.Size(155, 22)
        Me.txt_SearchSchool.TabIndex = 28
        '
        'chk_AllSchool
        '
        Me.chk_AllSchool.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllSchool.Checked = True
        Me.chk_AllSchool.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllSchool.ForeColor = System.Drawing.Color.Black
        Me.chk_AllSchool.Location = New System.Drawing.Point(9, 35)
        Me.chk_AllSchool.Name = "chk_AllSchool"
        Me.chk_AllSchool.Size = New System.Drawing.Size(15, 18)
        Me.chk_AllSchool.TabIndex = 18
        Me.chk_AllSchool.UseVisualStyleBackColor = False
        '
        'dgv_school
        '
        Me.dgv_school.AllowUserToAddRows = False
        Me.dgv_school.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_school.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_school.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_school.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_school.CellForeColor = System.Drawing.Color.Black
        Me.dgv_school.GridDateFormat = Nothing
        Me.dgv_school.Location = New System.Drawing.Point(-1, 31)
        Me.dgv_school.Name = "dgv_school"
        Me.dgv_school.RowHeadersVisible = False
        Me.dgv_school.Size = New System.Drawing.Size(680, 337)
        Me.dgv_school.TabIndex = 17
        '
        'Pnl_Company
        '
        Me.Pnl_Company.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_Company.Controls.Add(Me.Chk_PrintOptionComp)
        Me.Pnl_Company.Controls.Add(Me.ddl_CompAlign)
        Me.Pnl_Company.Controls.Add(Me.chk_CompNew_Page)
        Me.Pnl_Company.Controls.Add(Me.Lbl_CompAlign)
        Me.Pnl_Company.Controls.Add(Me.chk_CompAddress)
        Me.Pnl_Company.Location = New System.Drawing.Point(5, 319)
        Me.Pnl_Company.Name = "Pnl_Company"
        Me.Pnl_Company.Size = New System.Drawing.Size(119, 35)
        Me.Pnl_Company.TabIndex = 31
        Me.Pnl_Company.Visible = False
        '
        'Chk_PrintOptionComp
        '
        Me.Chk_PrintOptionComp.Appearance = System.Windows.Forms.Appearance.Button
        Me.Chk_PrintOptionComp.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Chk_PrintOptionComp.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Highlight
        Me.Chk_PrintOptionComp.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Chk_PrintOptionComp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Chk_PrintOptionComp.ForeColor = System.Drawing.Color.White
        Me.Chk_PrintOptionComp.Location = New System.Drawing.Point(0, 0)
        Me.Chk_PrintOptionComp.Name = "Chk_PrintOptionComp"
        Me.Chk_PrintOptionComp.Size = New System.Drawing.Size(116, 33)
        Me.Chk_PrintOptionComp.TabIndex = 34
        Me.Chk_PrintOptionComp.Text = "Print Option (>>)"
        Me.Chk_PrintOptionComp.UseVisualStyleBackColor = False
        '
        'ddl_CompAlign
        '
        Me.ddl_CompAlign.FormattingEnabled = True
        Me.ddl_CompAlign.Items.AddRange(New Object() {"Left", "Right", "Center"})
        Me.ddl_CompAlign.Location = New System.Drawing.Point(510, 19)
        Me.ddl_CompAlign.Name = "ddl_CompAlign"
        Me.ddl_CompAlign.Size = New System.Drawing.Size(83, 22)
        Me.ddl_CompAlign.TabIndex = 32
        '
        'chk_CompNew_Page
        '
        Me.chk_CompNew_Page.AutoSize = True
        Me.chk_CompNew_Page.Location = New System.Drawing.Point(289, 1)
        Me.chk_CompNew_Page.Name = "chk_CompNew_Page"
        Me.chk_CompNew_Page.Size = New System.Drawing.Size(184, 18)
        Me.chk_CompNew_Page.TabIndex = 0
        Me.chk_CompNew_Page.Text = "Each Company on New Page"
        Me.chk_CompNew_Page.UseVisualStyleBackColor = True
        '
        'Lbl_CompAlign
        '
        Me.Lbl_CompAlign.AutoSize = True
        Me.Lbl_CompAlign.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_CompAlign.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_CompAlign.ForeColor = System.Drawing.Color.Black
        Me.Lbl_CompAlign.Location = New System.Drawing.Point(507, 3)
        Me.Lbl_CompAlign.Name = "Lbl_CompAlign"
        Me.Lbl_CompAlign.Size = New System.Drawing.Size(119, 14)
        Me.Lbl_CompAlign.TabIndex = 31
        Me.Lbl_CompAlign.Text = "Horizontal Alignment"
        Me.Lbl_CompAlign.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chk_CompAddress
        '
        Me.chk_CompAddress.AutoSize = True
        Me.chk_CompAddress.Location = New System.Drawing.Point(289, 21)
        Me.chk_CompAddress.Name = "chk_CompAddress"
        Me.chk_CompAddress.Size = New System.Drawing.Size(172, 18)
        Me.chk_CompAddress.TabIndex = 1
        Me.chk_CompAddress.Text = "Print Communication Detail"
        Me.chk_CompAddress.UseVisualStyleBackColor = True
        '
        'tp_Branch
        '
        Me.tp_Branch.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_Branch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp_Branch.Controls.Add(Me.Lbl_SearchBranch)
        Me.tp_Branch.Controls.Add(Me.btn_ClearBranch)
        Me.tp_Branch.Controls.Add(Me.txt_SearchBranch)
        Me.tp_Branch.Controls.Add(Me.chk_AllBranch)
        Me.tp_Branch.Controls.Add(Me.dgv_Branch)
        Me.tp_Branch.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tp_Branch.Location = New System.Drawing.Point(4, 23)
        Me.tp_Branch.Name = "tp_Branch"
        Me.tp_Branch.Size = New System.Drawing.Size(679, 368)
        Me.tp_Branch.TabIndex = 2
        Me.tp_Branch.Text = "    Branch    "
        Me.tp_Branch.ToolTipText = "Select Location/Branch"
        '
        'Lbl_SearchBranch
        '
        Me.Lbl_SearchBranch.AutoSize = True
        Me.Lbl_SearchBranch.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_SearchBranch.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SearchBranch.ForeColor = System.Drawing.Color.White
        Me.Lbl_SearchBranch.Location = New System.Drawing.Point(190, 9)
        Me.Lbl_SearchBranch.Name = "Lbl_SearchBranch"
        Me.Lbl_SearchBranch.Size = New System.Drawing.Size(44, 14)
        Me.Lbl_SearchBranch.TabIndex = 33
        Me.Lbl_SearchBranch.Text = "Search"
        Me.Lbl_SearchBranch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_ClearBranch
        '
        Me.btn_ClearBranch.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_ClearBranch.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ClearBranch.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClearBranch.ForeColor = System.Drawing.Color.White
        Me.btn_ClearBranch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClearBranch.Location = New System.Drawing.Point(2, 7)
        Me.btn_ClearBranch.Name = "btn_ClearBranch"
        Me.btn_ClearBranch.Size = New System.Drawing.Size(26, 20)
        Me.btn_ClearBranch.TabIndex = 32
        Me.btn_ClearBranch.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearBranch.UseVisualStyleBackColor = False
        '
        'txt_SearchBranch
        '
        Me.txt_SearchBranch.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE
        Me.txt_SearchBranch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchBranch.CustomInputTypeString = Nothing
        Me.txt_SearchBranch.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchBranch.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchBranch.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchBranch.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchBranch.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AlphaNumeric
        Me.txt_SearchBranch.IsValidated = False
        Me.txt_SearchBranch.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchBranch.Location = New System.Drawing.Point(29, 6)
        Me.txt_SearchBranch.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchBranch.MandatoryField = False
        Me.txt_SearchBranch.MaxLength = 20
        Me.txt_SearchBranch.Name = "txt_SearchBranch"
        Me.txt_SearchBranch.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NONE
        Me.txt_SearchBranch.RegularExpression = Nothing
        Me.txt_SearchBranch.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchBranch.ShowMessage = True
        Me.txt_SearchBranch.Size = New System.Drawing.Size(155, 22)
        Me.txt_SearchBranch.TabIndex = 31
        '
        'chk_AllBranch
        '
        Me.chk_AllBranch.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllBranch.Checked = True
        Me.chk_AllBranch.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllBranch.ForeColor = System.Drawing.Color.Black
        Me.chk_AllBranch.Location = New System.Drawing.Point(9, 35)
        Me.chk_AllBranch.Name = "chk_AllBranch"
        Me.chk_AllBranch.Size = New System.Drawing.Size(15, 18)
        Me.chk_AllBranch.TabIndex = 16
        Me.chk_AllBranch.UseVisualStyleBackColor = False
        '
        'dgv_Branch
        '
        Me.dgv_Branch.AllowUserToAddRows = False
        Me.dgv_Branch.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Branch.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Branch.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_Branch.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_Branch.CellForeColor = System.Drawing.Color.Black
        Me.dgv_Branch.GridDateFormat = Nothing
        Me.dgv_Branch.Location = New System.Drawing.Point(-1, 32)
        Me.dgv_Branch.Name = "dgv_Branch"
        Me.dgv_Branch.RowHeadersVisible = False
        Me.dgv_Branch.Size = New System.Drawing.Size(680, 339)
        Me.dgv_Branch.TabIndex = 15
        '
        'tp_Class
        '
        Me.tp_Class.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_Class.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp_Class.Controls.Add(Me.Lbl_Searchclass)
        Me.tp_Class.Controls.Add(Me.btn_ClearClass)
        Me.tp_Class.Controls.Add(Me.txt_Searchclass)
        Me.tp_Class.Controls.Add(Me.chk_Allclass)
        Me.tp_Class.Controls.Add(Me.dgv_Class)
        Me.tp_Class.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tp_Class.Location = New System.Drawing.Point(4, 23)
        Me.tp_Class.Name = "tp_Class"
        Me.tp_Class.Size = New System.Drawing.Size(679, 368)
        Me.tp_Class.TabIndex = 3
        Me.tp_Class.Text = "    Class    "
        Me.tp_Class.ToolTipText = "Select Department"
        '
        'Lbl_Searchclass
        '
        Me.Lbl_Searchclass.AutoSize = True
        Me.Lbl_Searchclass.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Searchclass.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Searchclass.ForeColor = System.Drawing.Color.White
        Me.Lbl_Searchclass.Location = New System.Drawing.Point(190, 9)
        Me.Lbl_Searchclass.Name = "Lbl_Searchclass"
        Me.Lbl_Searchclass.Size = New System.Drawing.Size(44, 14)
        Me.Lbl_Searchclass.TabIndex = 33
        Me.Lbl_Searchclass.Text = "Search"
        Me.Lbl_Searchclass.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_ClearClass
        '
        Me.btn_ClearClass.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_ClearClass.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ClearClass.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClearClass.ForeColor = System.Drawing.Color.White
        Me.btn_ClearClass.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClearClass.Location = New System.Drawing.Point(2, 7)
        Me.btn_ClearClass.Name = "btn_ClearClass"
        Me.btn_ClearClass.Size = New System.Drawing.Size(26, 20)
        Me.btn_ClearClass.TabIndex = 32
        Me.btn_ClearClass.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearClass.UseVisualStyleBackColor = False
        '
        'txt_Searchclass
        '
        Me.txt_Searchclass.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE
        Me.txt_Searchclass.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Searchclass.CustomInputTypeString = Nothing
        Me.txt_Searchclass.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Searchclass.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Searchclass.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Searchclass.ForeColor = System.Drawing.Color.Black
        Me.txt_Searchclass.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AlphaNumeric
        Me.txt_Searchclass.IsValidated = False
        Me.txt_Searchclass.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Searchclass.Location = New System.Drawing.Point(29, 6)
        Me.txt_Searchclass.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Searchclass.MandatoryField = False
        Me.txt_Searchclass.MaxLength = 20
        Me.txt_Searchclass.Name = "txt_Searchclass"
        Me.txt_Searchclass.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NONE
        Me.txt_Searchclass.RegularExpression = Nothing
        Me.txt_Searchclass.RegularExpressionErrorMessage = Nothing
        Me.txt_Searchclass.ShowMessage = True
        Me.txt_Searchclass.Size = New System.Drawing.Size(155, 22)
        Me.txt_Searchclass.TabIndex = 31
        '
        'chk_Allclass
        '
        Me.chk_Allclass.BackColor = System.Drawing.SystemColors.Control
        Me.chk_Allclass.Checked = True
        Me.chk_Allclass.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_Allclass.ForeColor = System.Drawing.Color.Black
        Me.chk_Allclass.Location = New System.Drawing.Point(9, 35)
        Me.chk_Allclass.Name = "chk_Allclass"
        Me.chk_Allclass.Size = New System.Drawing.Size(15, 18)
        Me.chk_Allclass.TabIndex = 17
        Me.chk_Allclass.UseVisualStyleBackColor = False
        '
        'dgv_Class
        '
        Me.dgv_Class.AllowUserToAddRows = False
        Me.dgv_Class.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Class.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Class.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_Class.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_Class.CellForeColor = System.Drawing.Color.Black
        Me.dgv_Class.GridDateFormat = Nothing
        Me.dgv_Class.Location = New System.Drawing.Point(-1, 31)
        Me.dgv_Class.Name = "dgv_Class"
        Me.dgv_Class.RowHeadersVisible = False
        Me.dgv_Class.Size = New System.Drawing.Size(679, 339)
        Me.dgv_Class.TabIndex = 16
        '
        'tp_Batch
        '
        Me.tp_Batch.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_Batch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp_Batch.Controls.Add(Me.chk_AllBatch)
        Me.tp_Batch.Controls.Add(Me.lbtotbatch)
        Me.tp_Batch.Controls.Add(Me.lblSearchbatch)
        Me.tp_Batch.Controls.Add(Me.Button6)
        Me.tp_Batch.Controls.Add(Me.txt_SearchBatch)
        Me.tp_Batch.Controls.Add(Me.dgv_Batch)
        Me.tp_Batch.Location = New System.Drawing.Point(4, 23)
        Me.tp_Batch.Name = "tp_Batch"
        Me.tp_Batch.Size = New System.Drawing.Size(679, 368)
        Me.tp_Batch.TabIndex = 5
        Me.tp_Batch.Text = "Batch"
        '
        'chk_AllBatch
        '
        Me.chk_AllBatch.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllBatch.Checked = True
        Me.chk_AllBatch.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllBatch.ForeColor = System.Drawing.Color.Black
        Me.chk_AllBatch.Location = New System.Drawing.Point(9, 32)
        Me.chk_AllBatch.Name = "chk_AllBatch"
        Me.chk_AllBatch.Size = New System.Drawing.Size(16, 19)
        Me.chk_AllBatch.TabIndex = 47
        Me.chk_AllBatch.UseVisualStyleBackColor = False
        '
        'lbtotbatch
        '
        Me.lbtotbatch.AutoSize = True
        Me.lbtotbatch.BackColor = System.Drawing.Color.Transparent
        Me.lbtotbatch.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbtotbatch.ForeColor = System.Drawing.Color.White
        Me.lbtotbatch.Location = New System.Drawing.Point(498, 3)
        Me.lbtotbatch.Name = "lbtotbatch"
        Me.lbtotbatch.Size = New System.Drawing.Size(65, 14)
        Me.lbtotbatch.TabIndex = 46
        Me.lbtotbatch.Text = "Tot_Batch"
        Me.lbtotbatch.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblSearchbatch
        '
        Me.lblSearchbatch.AutoSize = True
        Me.lblSearchbatch.BackColor = System.Drawing.Color.Transparent
        Me.lblSearchbatch.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSearchbatch.ForeColor = System.Drawing.Color.White
        Me.lblSearchbatch.Location = New System.Drawing.Point(186, 4)
        Me.lblSearchbatch.Name = "lblSearchbatch"
        Me.lblSearchbatch.Size = New System.Drawing.Size(44, 14)
        Me.lblSearchbatch.TabIndex = 45
        Me.lblSearchbatch.Text = "Search"
        Me.lblSearchbatch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.White
        Me.Button6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button6.Location = New System.Drawing.Point(-2, 2)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(26, 20)
        Me.Button6.TabIndex = 44
        Me.Button6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button6.UseVisualStyleBackColor = False
        '
        'txt_SearchBatch
        '
        Me.txt_SearchBatch.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE
        Me.txt_SearchBatch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchBatch.CustomInputTypeString = Nothing
        Me.txt_SearchBatch.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchBatch.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchBatch.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchBatch.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchBatch.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AlphaNumeric
        Me.txt_SearchBatch.IsValidated = False
        Me.txt_SearchBatch.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchBatch.Location = New System.Drawing.Point(25, 1)
        Me.txt_SearchBatch.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchBatch.MandatoryField = False
        Me.txt_SearchBatch.MaxLength = 20
        Me.txt_SearchBatch.Name = "txt_SearchBatch"
        Me.txt_SearchBatch.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NONE
        Me.txt_SearchBatch.RegularExpression = Nothing
        Me.txt_SearchBatch.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchBatch.ShowMessage = True
        Me.txt_SearchBatch.Size = New System.Drawing.Size(155, 22)
        Me.txt_SearchBatch.TabIndex = 43
        '
        'dgv_Batch
        '
        Me.dgv_Batch.AllowUserToAddRows = False
        Me.dgv_Batch.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Batch.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Batch.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_Batch.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_Batch.CellForeColor = System.Drawing.Color.Black
        Me.dgv_Batch.GridDateFormat = Nothing
        Me.dgv_Batch.Location = New System.Drawing.Point(-2, 27)
        Me.dgv_Batch.Name = "dgv_Batch"
        Me.dgv_Batch.RowHeadersVisible = False
        Me.dgv_Batch.Size = New System.Drawing.Size(680, 339)
        Me.dgv_Batch.TabIndex = 42
        '
        'tp_Student
        '
        Me.tp_Student.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_Student.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp_Student.Controls.Add(Me.chk_AllStudent)
        Me.tp_Student.Controls.Add(Me.lblNoOfStudent)
        Me.tp_Student.Controls.Add(Me.Lbl_SearchStudent)
        Me.tp_Student.Controls.Add(Me.btn_ClearStudent)
        Me.tp_Student.Controls.Add(Me.txt_SearchStudent)
        Me.tp_Student.Controls.Add(Me.dgv_Student)
        Me.tp_Student.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tp_Student.Location = New System.Drawing.Point(4, 23)
        Me.tp_Student.Name = "tp_Student"
        Me.tp_Student.Size = New System.Drawing.Size(679, 368)
        Me.tp_Student.TabIndex = 4
        Me.tp_Student.Text = "   Student   "
        Me.tp_Student.ToolTipText = "Select Designation"
        '
        'chk_AllStudent
        '
        Me.chk_AllStudent.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllStudent.Checked = True
        Me.chk_AllStudent.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllStudent.ForeColor = System.Drawing.Color.Black
        Me.chk_AllStudent.Location = New System.Drawing.Point(331, 9)
        Me.chk_AllStudent.Name = "chk_AllStudent"
        Me.chk_AllStudent.Size = New System.Drawing.Size(16, 19)
        Me.chk_AllStudent.TabIndex = 41
        Me.chk_AllStudent.UseVisualStyleBackColor = False
        '
        'lblNoOfStudent
        '
        Me.lblNoOfStudent.AutoSize = True
        Me.lblNoOfStudent.BackColor = System.Drawing.Color.Transparent
        Me.lblNoOfStudent.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNoOfStudent.ForeColor = System.Drawing.Color.White
        Me.lblNoOfStudent.Location = New System.Drawing.Point(502, 8)
        Me.lblNoOfStudent.Name = "lblNoOfStudent"
        Me.lblNoOfStudent.Size = New System.Drawing.Size(79, 14)
        Me.lblNoOfStudent.TabIndex = 40
        Me.lblNoOfStudent.Text = "Tot_Student"
        Me.lblNoOfStudent.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Lbl_SearchStudent
        '
        Me.Lbl_SearchStudent.AutoSize = True
        Me.Lbl_SearchStudent.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_SearchStudent.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SearchStudent.ForeColor = System.Drawing.Color.White
        Me.Lbl_SearchStudent.Location = New System.Drawing.Point(190, 9)
        Me.Lbl_SearchStudent.Name = "Lbl_SearchStudent"
        Me.Lbl_SearchStudent.Size = New System.Drawing.Size(44, 14)
        Me.Lbl_SearchStudent.TabIndex = 38
        Me.Lbl_SearchStudent.Text = "Search"
        Me.Lbl_SearchStudent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_ClearStudent
        '
        Me.btn_ClearStudent.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_ClearStudent.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ClearStudent.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClearStudent.ForeColor = System.Drawing.Color.White
        Me.btn_ClearStudent.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClearStudent.Location = New System.Drawing.Point(2, 7)
        Me.btn_ClearStudent.Name = "btn_ClearStudent"
        Me.btn_ClearStudent.Size = New System.Drawing.Size(26, 20)
        Me.btn_ClearStudent.TabIndex = 37
        Me.btn_ClearStudent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearStudent.UseVisualStyleBackColor = False
        '
        'txt_SearchStudent
        '
        Me.txt_SearchStudent.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE
        Me.txt_SearchStudent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchStudent.CustomInputTypeString = Nothing
        Me.txt_SearchStudent.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchStudent.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchStudent.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchStudent.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchStudent.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AlphaNumeric
        Me.txt_SearchStudent.IsValidated = False
        Me.txt_SearchStudent.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchStudent.Location = New System.Drawing.Point(29, 6)
        Me.txt_SearchStudent.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchStudent.MandatoryField = False
        Me.txt_SearchStudent.MaxLength = 20
        Me.txt_SearchStudent.Name = "txt_SearchStudent"
        Me.txt_SearchStudent.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NONE
        Me.txt_SearchStudent.RegularExpression = Nothing
        Me.txt_SearchStudent.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchStudent.ShowMessage = True
        Me.txt_SearchStudent.Size = New System.Drawing.Size(155, 22)
        Me.txt_SearchStudent.TabIndex = 36
        '
        'dgv_Student
        '
        Me.dgv_Student.AllowUserToAddRows = False
        Me.dgv_Student.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Student.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Student.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_Student.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_Student.CellForeColor = System.Drawing.Color.Black
        Me.dgv_Student.GridDateFormat = Nothing
        Me.dgv_Student.Location = New System.Drawing.Point(2, 32)
        Me.dgv_Student.Name = "dgv_Student"
        Me.dgv_Student.RowHeadersVisible = False
        Me.dgv_Student.Size = New System.Drawing.Size(680, 339)
        Me.dgv_Student.TabIndex = 34
        '
        'LineShape1
        '
        Me.LineShape1.BorderColor = System.Drawing.SystemColors.ButtonHighlight
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 2
        Me.LineShape1.X2 = 650
        Me.LineShape1.Y1 = 35
        Me.LineShape1.Y2 = 35
        '
        'RectangleShape1
        '
        Me.RectangleShape1.BackColor = System.Drawing.Color.Black
        Me.RectangleShape1.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RectangleShape1.BorderColor = System.Drawing.SystemColors.ButtonHighlight
        Me.RectangleShape1.CornerRadius = 10
        Me.RectangleShape1.Location = New System.Drawing.Point(0, 5)
        Me.RectangleShape1.Name = "RectangleShape1"
        Me.RectangleShape1.Size = New System.Drawing.Size(650, 251)
        '
        'LineShape3
        '
        Me.LineShape3.BorderColor = System.Drawing.SystemColors.ButtonHighlight
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 7
        Me.LineShape3.X2 = 654
        Me.LineShape3.Y1 = 34
        Me.LineShape3.Y2 = 34
        '
        'RectangleShape3
        '
        Me.RectangleShape3.BackColor = System.Drawing.Color.Black
        Me.RectangleShape3.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RectangleShape3.BorderColor = System.Drawing.SystemColors.ButtonHighlight
        Me.RectangleShape3.CornerRadius = 10
        Me.RectangleShape3.Location = New System.Drawing.Point(4, 2)
        Me.RectangleShape3.Name = "RectangleShape3"
        Me.RectangleShape3.Size = New System.Drawing.Size(652, 255)
        '
        'ddl_Session
        '
        Me.ddl_Session.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddl_Session.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Session.ArrowColor = System.Drawing.Color.Black
        Me.ddl_Session.BindedControl = CType(resources.GetObject("ddl_Session.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_Session.BorderStyle = CustomComboBox.TipiBordi.Flat
        Me.ddl_Session.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Session.ColumnNum = 2
        Me.ddl_Session.ColumnWidth = "121;0"
        Me.ddl_Session.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Session.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Session.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_Session.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ddl_Session.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_Session.DisplayMember = "Text"
        Me.ddl_Session.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Session.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Session.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Session.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Session.DropDownStyle = CustomComboBox.CustomDropDownStyle.Classic
        Me.ddl_Session.DropDownWidth = 141
        Me.ddl_Session.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddl_Session.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Session.GridLineHorizontal = False
        Me.ddl_Session.GridLineVertical = False
        Me.ddl_Session.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Session.HighlightBorderOnMouseEvents = True
        Me.ddl_Session.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_Session.Location = New System.Drawing.Point(177, 41)
        Me.ddl_Session.ManagingFastMouseMoving = True
        Me.ddl_Session.ManagingFastMouseMovingInterval = 30
        Me.ddl_Session.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ddl_Session.Name = "ddl_Session"
        Me.ddl_Session.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Session.SelectedItem = Nothing
        Me.ddl_Session.SelectedValue = Nothing
        Me.ddl_Session.Size = New System.Drawing.Size(314, 23)
        Me.ddl_Session.TabIndex = 43
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(91, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 14)
        Me.Label1.TabIndex = 42
        Me.Label1.Text = "Select Session"
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TabPage1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage1.Controls.Add(Me.RadioButton1)
        Me.TabPage1.Controls.Add(Me.RadioButton2)
        Me.TabPage1.Controls.Add(Me.RadioButton3)
        Me.TabPage1.Controls.Add(Me.RadioButton4)
        Me.TabPage1.Controls.Add(Me.RadioButton5)
        Me.TabPage1.Controls.Add(Me.RadioButton6)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.ComboBox1)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.DateTimePicker1)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.DateTimePicker2)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.ShapeContainer2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(679, 368)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = " Report Selection"
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.BackColor = System.Drawing.Color.Black
        Me.RadioButton1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.RadioButton1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.RadioButton1.ForeColor = System.Drawing.Color.White
        Me.RadioButton1.Location = New System.Drawing.Point(26, 259)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(133, 17)
        Me.RadioButton1.TabIndex = 47
        Me.RadioButton1.Text = "Student Absent Report"
        Me.RadioButton1.UseVisualStyleBackColor = False
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.BackColor = System.Drawing.Color.Black
        Me.RadioButton2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.RadioButton2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.RadioButton2.ForeColor = System.Drawing.Color.White
        Me.RadioButton2.Location = New System.Drawing.Point(26, 235)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(223, 17)
        Me.RadioButton2.TabIndex = 46
        Me.RadioButton2.Text = "Student Wise Day Attendance Summmary"
        Me.RadioButton2.UseVisualStyleBackColor = False
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.BackColor = System.Drawing.Color.Black
        Me.RadioButton3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.RadioButton3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.RadioButton3.ForeColor = System.Drawing.Color.White
        Me.RadioButton3.Location = New System.Drawing.Point(27, 211)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(136, 17)
        Me.RadioButton3.TabIndex = 45
        Me.RadioButton3.Text = "Student Present Report"
        Me.RadioButton3.UseVisualStyleBackColor = False
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.BackColor = System.Drawing.Color.Black
        Me.RadioButton4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.RadioButton4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.RadioButton4.ForeColor = System.Drawing.Color.White
        Me.RadioButton4.Location = New System.Drawing.Point(27, 187)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(173, 17)
        Me.RadioButton4.TabIndex = 44
        Me.RadioButton4.Text = "Student Wise Daily Attendance"
        Me.RadioButton4.UseVisualStyleBackColor = False
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.BackColor = System.Drawing.Color.Black
        Me.RadioButton5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.RadioButton5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.RadioButton5.ForeColor = System.Drawing.Color.White
        Me.RadioButton5.Location = New System.Drawing.Point(27, 164)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(91, 17)
        Me.RadioButton5.TabIndex = 43
        Me.RadioButton5.Text = "Punch Details"
        Me.RadioButton5.UseVisualStyleBackColor = False
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.BackColor = System.Drawing.Color.Black
        Me.RadioButton6.Checked = True
        Me.RadioButton6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.RadioButton6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.RadioButton6.ForeColor = System.Drawing.Color.White
        Me.RadioButton6.Location = New System.Drawing.Point(28, 139)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(205, 17)
        Me.RadioButton6.TabIndex = 42
        Me.RadioButton6.TabStop = True
        Me.RadioButton6.Text = "Student Wise Attendence Percentage"
        Me.RadioButton6.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Black
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label3.Location = New System.Drawing.Point(25, 101)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(128, 16)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "General Reports "
        '
        'ComboBox1
        '
        Me.ComboBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox1.BackColor = System.Drawing.Color.White
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(87, 5)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(180, 21)
        Me.ComboBox1.TabIndex = 11
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(11, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(44, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Filter By"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DateTimePicker1.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(386, 6)
        Me.DateTimePicker1.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(104, 20)
        Me.DateTimePicker1.TabIndex = 4
        Me.DateTimePicker1.Value = New Date(2015, 8, 22, 14, 44, 31, 0)
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(506, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(46, 13)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Till Date"
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DateTimePicker2.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker2.Location = New System.Drawing.Point(563, 6)
        Me.DateTimePicker2.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(109, 20)
        Me.DateTimePicker2.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(309, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Date From"
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape4, Me.RectangleShape4})
        Me.ShapeContainer2.Size = New System.Drawing.Size(671, 360)
        Me.ShapeContainer2.TabIndex = 28
        Me.ShapeContainer2.TabStop = False
        '
        'LineShape4
        '
        Me.LineShape4.BorderColor = System.Drawing.SystemColors.ButtonHighlight
        Me.LineShape4.Name = "LineShape2"
        Me.LineShape4.X1 = 9
        Me.LineShape4.X2 = 655
        Me.LineShape4.Y1 = 123
        Me.LineShape4.Y2 = 123
        '
        'RectangleShape4
        '
        Me.RectangleShape4.BackColor = System.Drawing.Color.Black
        Me.RectangleShape4.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RectangleShape4.BorderColor = System.Drawing.SystemColors.ButtonHighlight
        Me.RectangleShape4.CornerRadius = 20
        Me.RectangleShape4.Location = New System.Drawing.Point(0, 84)
        Me.RectangleShape4.Name = "RectangleShape2"
        Me.RectangleShape4.Size = New System.Drawing.Size(667, 272)
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TabPage2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.Button1)
        Me.TabPage2.Controls.Add(Me.CustomTextBox1)
        Me.TabPage2.Controls.Add(Me.CheckBox1)
        Me.TabPage2.Controls.Add(Me.CustomGridView1)
        Me.TabPage2.Controls.Add(Me.Panel1)
        Me.TabPage2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(679, 368)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "   School    "
        Me.TabPage2.ToolTipText = "Select Company"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(190, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(44, 14)
        Me.Label7.TabIndex = 30
        Me.Label7.Text = "Search"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(2, 7)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(26, 20)
        Me.Button1.TabIndex = 29
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = False
        '
        'CustomTextBox1
        '
        Me.CustomTextBox1.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE
        Me.CustomTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CustomTextBox1.CustomInputTypeString = Nothing
        Me.CustomTextBox1.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.CustomTextBox1.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.CustomTextBox1.EnterFocusColor = System.Drawing.Color.Empty
        Me.CustomTextBox1.ForeColor = System.Drawing.Color.Black
        Me.CustomTextBox1.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AlphaNumeric
        Me.CustomTextBox1.IsValidated = False
        Me.CustomTextBox1.LeaveFocusColor = System.Drawing.Color.Empty
        Me.CustomTextBox1.Location = New System.Drawing.Point(29, 6)
        Me.CustomTextBox1.MandatoryColor = System.Drawing.Color.Empty
        Me.CustomTextBox1.MandatoryField = False
        Me.CustomTextBox1.MaxLength = 20
        Me.CustomTextBox1.Name = "CustomTextBox1"
        Me.CustomTextBox1.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NONE
        Me.CustomTextBox1.RegularExpression = Nothing
        Me.CustomTextBox1.RegularExpressionErrorMessage = Nothing
        Me.CustomTextBox1.ShowMessage = True
        Me.CustomTextBox1.Size = New System.Drawing.Size(155, 22)
        Me.CustomTextBox1.TabIndex = 28
        '
        'CheckBox1
        '
        Me.CheckBox1.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.ForeColor = System.Drawing.Color.Black
        Me.CheckBox1.Location = New System.Drawing.Point(9, 35)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(15, 18)
        Me.CheckBox1.TabIndex = 18
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'CustomGridView1
        '
        Me.CustomGridView1.AllowUserToAddRows = False
        Me.CustomGridView1.BackgroundColor = System.Drawing.Color.SeaShell
        Me.CustomGridView1.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.CustomGridView1.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.CustomGridView1.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.CustomGridView1.CellForeColor = System.Drawing.Color.Black
        Me.CustomGridView1.GridDateFormat = Nothing
        Me.CustomGridView1.Location = New System.Drawing.Point(-1, 31)
        Me.CustomGridView1.Name = "CustomGridView1"
        Me.CustomGridView1.RowHeadersVisible = False
        Me.CustomGridView1.Size = New System.Drawing.Size(680, 337)
        Me.CustomGridView1.TabIndex = 17
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.CheckBox2)
        Me.Panel1.Controls.Add(Me.ComboBox2)
        Me.Panel1.Controls.Add(Me.CheckBox3)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.CheckBox4)
        Me.Panel1.Location = New System.Drawing.Point(5, 319)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(119, 35)
        Me.Panel1.TabIndex = 31
        Me.Panel1.Visible = False
        '
        'CheckBox2
        '
        Me.CheckBox2.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBox2.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Highlight
        Me.CheckBox2.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.CheckBox2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox2.ForeColor = System.Drawing.Color.White
        Me.CheckBox2.Location = New System.Drawing.Point(0, 0)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(116, 33)
        Me.CheckBox2.TabIndex = 34
        Me.CheckBox2.Text = "Print Option (>>)"
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'ComboBox2
        '
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {"Left", "Right", "Center"})
        Me.ComboBox2.Location = New System.Drawing.Point(510, 19)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(83, 21)
        Me.ComboBox2.TabIndex = 32
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(289, 1)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(184, 18)
        Me.CheckBox3.TabIndex = 0
        Me.CheckBox3.Text = "Each Company on New Page"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(507, 3)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(119, 14)
        Me.Label8.TabIndex = 31
        Me.Label8.Text = "Horizontal Alignment"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(289, 21)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(172, 18)
        Me.CheckBox4.TabIndex = 1
        Me.CheckBox4.Text = "Print Communication Detail"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TabPage3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Controls.Add(Me.Button2)
        Me.TabPage3.Controls.Add(Me.CustomTextBox2)
        Me.TabPage3.Controls.Add(Me.CheckBox5)
        Me.TabPage3.Controls.Add(Me.CustomGridView2)
        Me.TabPage3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage3.Location = New System.Drawing.Point(4, 23)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(679, 368)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "    Branch    "
        Me.TabPage3.ToolTipText = "Select Location/Branch"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(190, 9)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(44, 14)
        Me.Label9.TabIndex = 33
        Me.Label9.Text = "Search"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(2, 7)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(26, 20)
        Me.Button2.TabIndex = 32
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.UseVisualStyleBackColor = False
        '
        'CustomTextBox2
        '
        Me.CustomTextBox2.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE
        Me.CustomTextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CustomTextBox2.CustomInputTypeString = Nothing
        Me.CustomTextBox2.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.CustomTextBox2.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.CustomTextBox2.EnterFocusColor = System.Drawing.Color.Empty
        Me.CustomTextBox2.ForeColor = System.Drawing.Color.Black
        Me.CustomTextBox2.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AlphaNumeric
        Me.CustomTextBox2.IsValidated = False
        Me.CustomTextBox2.LeaveFocusColor = System.Drawing.Color.Empty
        Me.CustomTextBox2.Location = New System.Drawing.Point(29, 6)
        Me.CustomTextBox2.MandatoryColor = System.Drawing.Color.Empty
        Me.CustomTextBox2.MandatoryField = False
        Me.CustomTextBox2.MaxLength = 20
        Me.CustomTextBox2.Name = "CustomTextBox2"
        Me.CustomTextBox2.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NONE
        Me.CustomTextBox2.RegularExpression = Nothing
        Me.CustomTextBox2.RegularExpressionErrorMessage = Nothing
        Me.CustomTextBox2.ShowMessage = True
        Me.CustomTextBox2.Size = New System.Drawing.Size(155, 22)
        Me.CustomTextBox2.TabIndex = 31
        '
        'CheckBox5
        '
        Me.CheckBox5.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox5.Checked = True
        Me.CheckBox5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox5.ForeColor = System.Drawing.Color.Black
        Me.CheckBox5.Location = New System.Drawing.Point(9, 35)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(15, 18)
        Me.CheckBox5.TabIndex = 16
        Me.CheckBox5.UseVisualStyleBackColor = False
        '
        'CustomGridView2
        '
        Me.CustomGridView2.AllowUserToAddRows = False
        Me.CustomGridView2.BackgroundColor = System.Drawing.Color.SeaShell
        Me.CustomGridView2.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.CustomGridView2.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.CustomGridView2.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.CustomGridView2.CellForeColor = System.Drawing.Color.Black
        Me.CustomGridView2.GridDateFormat = Nothing
        Me.CustomGridView2.Location = New System.Drawing.Point(-1, 32)
        Me.CustomGridView2.Name = "CustomGridView2"
        Me.CustomGridView2.RowHeadersVisible = False
        Me.CustomGridView2.Size = New System.Drawing.Size(680, 339)
        Me.CustomGridView2.TabIndex = 15
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TabPage4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage4.Controls.Add(Me.Label10)
        Me.TabPage4.Controls.Add(Me.Button3)
        Me.TabPage4.Controls.Add(Me.CustomTextBox3)
        Me.TabPage4.Controls.Add(Me.CheckBox6)
        Me.TabPage4.Controls.Add(Me.CustomGridView3)
        Me.TabPage4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage4.Location = New System.Drawing.Point(4, 23)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(679, 368)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "    Class    "
        Me.TabPage4.ToolTipText = "Select Department"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(190, 9)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(44, 14)
        Me.Label10.TabIndex = 33
        Me.Label10.Text = "Search"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.Location = New System.Drawing.Point(2, 7)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(26, 20)
        Me.Button3.TabIndex = 32
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.UseVisualStyleBackColor = False
        '
        'CustomTextBox3
        '
        Me.CustomTextBox3.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE
        Me.CustomTextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CustomTextBox3.CustomInputTypeString = Nothing
        Me.CustomTextBox3.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.CustomTextBox3.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.CustomTextBox3.EnterFocusColor = System.Drawing.Color.Empty
        Me.CustomTextBox3.ForeColor = System.Drawing.Color.Black
        Me.CustomTextBox3.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AlphaNumeric
        Me.CustomTextBox3.IsValidated = False
        Me.CustomTextBox3.LeaveFocusColor = System.Drawing.Color.Empty
        Me.CustomTextBox3.Location = New System.Drawing.Point(29, 6)
        Me.CustomTextBox3.MandatoryColor = System.Drawing.Color.Empty
        Me.CustomTextBox3.MandatoryField = False
        Me.CustomTextBox3.MaxLength = 20
        Me.CustomTextBox3.Name = "CustomTextBox3"
        Me.CustomTextBox3.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NONE
        Me.CustomTextBox3.RegularExpression = Nothing
        Me.CustomTextBox3.RegularExpressionErrorMessage = Nothing
        Me.CustomTextBox3.ShowMessage = True
        Me.CustomTextBox3.Size = New System.Drawing.Size(155, 22)
        Me.CustomTextBox3.TabIndex = 31
        '
        'CheckBox6
        '
        Me.CheckBox6.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox6.Checked = True
        Me.CheckBox6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox6.ForeColor = System.Drawing.Color.Black
        Me.CheckBox6.Location = New System.Drawing.Point(9, 35)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(15, 18)
        Me.CheckBox6.TabIndex = 17
        Me.CheckBox6.UseVisualStyleBackColor = False
        '
        'CustomGridView3
        '
        Me.CustomGridView3.AllowUserToAddRows = False
        Me.CustomGridView3.BackgroundColor = System.Drawing.Color.SeaShell
        Me.CustomGridView3.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.CustomGridView3.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.CustomGridView3.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.CustomGridView3.CellForeColor = System.Drawing.Color.Black
        Me.CustomGridView3.GridDateFormat = Nothing
        Me.CustomGridView3.Location = New System.Drawing.Point(-1, 31)
        Me.CustomGridView3.Name = "CustomGridView3"
        Me.CustomGridView3.RowHeadersVisible = False
        Me.CustomGridView3.Size = New System.Drawing.Size(679, 339)
        Me.CustomGridView3.TabIndex = 16
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TabPage5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage5.Controls.Add(Me.CheckBox7)
        Me.TabPage5.Controls.Add(Me.Label11)
        Me.TabPage5.Controls.Add(Me.Label12)
        Me.TabPage5.Controls.Add(Me.Button4)
        Me.TabPage5.Controls.Add(Me.CustomTextBox4)
        Me.TabPage5.Controls.Add(Me.CustomGridView4)
        Me.TabPage5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage5.Location = New System.Drawing.Point(4, 23)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(679, 368)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "   Student   "
        Me.TabPage5.ToolTipText = "Select Designation"
        '
        'CheckBox7
        '
        Me.CheckBox7.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox7.Checked = True
        Me.CheckBox7.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox7.ForeColor = System.Drawing.Color.Black
        Me.CheckBox7.Location = New System.Drawing.Point(331, 9)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(16, 19)
        Me.CheckBox7.TabIndex = 41
        Me.CheckBox7.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(502, 8)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(79, 14)
        Me.Label11.TabIndex = 40
        Me.Label11.Text = "Tot_Student"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(190, 9)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(44, 14)
        Me.Label12.TabIndex = 38
        Me.Label12.Text = "Search"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.White
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.Location = New System.Drawing.Point(2, 7)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(26, 20)
        Me.Button4.TabIndex = 37
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button4.UseVisualStyleBackColor = False
        '
        'CustomTextBox4
        '
        Me.CustomTextBox4.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE
        Me.CustomTextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CustomTextBox4.CustomInputTypeString = Nothing
        Me.CustomTextBox4.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.CustomTextBox4.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.CustomTextBox4.EnterFocusColor = System.Drawing.Color.Empty
        Me.CustomTextBox4.ForeColor = System.Drawing.Color.Black
        Me.CustomTextBox4.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AlphaNumeric
        Me.CustomTextBox4.IsValidated = False
        Me.CustomTextBox4.LeaveFocusColor = System.Drawing.Color.Empty
        Me.CustomTextBox4.Location = New System.Drawing.Point(29, 6)
        Me.CustomTextBox4.MandatoryColor = System.Drawing.Color.Empty
        Me.CustomTextBox4.MandatoryField = False
        Me.CustomTextBox4.MaxLength = 20
        Me.CustomTextBox4.Name = "CustomTextBox4"
        Me.CustomTextBox4.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NONE
        Me.CustomTextBox4.RegularExpression = Nothing
        Me.CustomTextBox4.RegularExpressionErrorMessage = Nothing
        Me.CustomTextBox4.ShowMessage = True
        Me.CustomTextBox4.Size = New System.Drawing.Size(155, 22)
        Me.CustomTextBox4.TabIndex = 36
        '
        'CustomGridView4
        '
        Me.CustomGridView4.AllowUserToAddRows = False
        Me.CustomGridView4.BackgroundColor = System.Drawing.Color.SeaShell
        Me.CustomGridView4.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.CustomGridView4.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.CustomGridView4.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.CustomGridView4.CellForeColor = System.Drawing.Color.Black
        Me.CustomGridView4.GridDateFormat = Nothing
        Me.CustomGridView4.Location = New System.Drawing.Point(-1, 31)
        Me.CustomGridView4.Name = "CustomGridView4"
        Me.CustomGridView4.RowHeadersVisible = False
        Me.CustomGridView4.Size = New System.Drawing.Size(680, 339)
        Me.CustomGridView4.TabIndex = 34
        '
        'CheckBox8
        '
        Me.CheckBox8.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox8.Checked = True
        Me.CheckBox8.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox8.ForeColor = System.Drawing.Color.Black
        Me.CheckBox8.Location = New System.Drawing.Point(333, 6)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(16, 19)
        Me.CheckBox8.TabIndex = 46
        Me.CheckBox8.UseVisualStyleBackColor = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(504, 5)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(79, 14)
        Me.Label13.TabIndex = 45
        Me.Label13.Text = "Tot_Student"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(192, 6)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(44, 14)
        Me.Label14.TabIndex = 44
        Me.Label14.Text = "Search"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.White
        Me.Button5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button5.Location = New System.Drawing.Point(4, 4)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(26, 20)
        Me.Button5.TabIndex = 43
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button5.UseVisualStyleBackColor = False
        '
        'CustomTextBox5
        '
        Me.CustomTextBox5.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE
        Me.CustomTextBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CustomTextBox5.CustomInputTypeString = Nothing
        Me.CustomTextBox5.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.CustomTextBox5.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.CustomTextBox5.EnterFocusColor = System.Drawing.Color.Empty
        Me.CustomTextBox5.ForeColor = System.Drawing.Color.Black
        Me.CustomTextBox5.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AlphaNumeric
        Me.CustomTextBox5.IsValidated = False
        Me.CustomTextBox5.LeaveFocusColor = System.Drawing.Color.Empty
        Me.CustomTextBox5.Location = New System.Drawing.Point(31, 3)
        Me.CustomTextBox5.MandatoryColor = System.Drawing.Color.Empty
        Me.CustomTextBox5.MandatoryField = False
        Me.CustomTextBox5.MaxLength = 20
        Me.CustomTextBox5.Name = "CustomTextBox5"
        Me.CustomTextBox5.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NONE
        Me.CustomTextBox5.RegularExpression = Nothing
        Me.CustomTextBox5.RegularExpressionErrorMessage = Nothing
        Me.CustomTextBox5.ShowMessage = True
        Me.CustomTextBox5.Size = New System.Drawing.Size(155, 20)
        Me.CustomTextBox5.TabIndex = 42
        '
        'Frm_ReportCallerStudentWithBatch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(689, 466)
        Me.Controls.Add(Me.ddl_Session)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TC_Filteration)
        Me.Controls.Add(Me.pnl_Header)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Frm_ReportCallerStudentWithBatch"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Frm_ReportCallerStudent"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        Me.TC_Filteration.ResumeLayout(False)
        Me.tp_Main.ResumeLayout(False)
        Me.tp_Main.PerformLayout()
        Me.tp_school.ResumeLayout(False)
        Me.tp_school.PerformLayout()
        CType(Me.dgv_school, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pnl_Company.ResumeLayout(False)
        Me.Pnl_Company.PerformLayout()
        Me.tp_Branch.ResumeLayout(False)
        Me.tp_Branch.PerformLayout()
        CType(Me.dgv_Branch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tp_Class.ResumeLayout(False)
        Me.tp_Class.PerformLayout()
        CType(Me.dgv_Class, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tp_Batch.ResumeLayout(False)
        Me.tp_Batch.PerformLayout()
        CType(Me.dgv_Batch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tp_Student.ResumeLayout(False)
        Me.tp_Student.PerformLayout()
        CType(Me.dgv_Student, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.CustomGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.CustomGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.CustomGridView3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.CustomGridView4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
