<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_ReportCallerStudent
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_ReportCallerStudent))
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.Lbl_Header = New System.Windows.Forms.Label()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_Generate = New System.Windows.Forms.Button()
        Me.TC_Filteration = New System.Windows.Forms.TabControl()
        Me.tp_Main = New System.Windows.Forms.TabPage()
        Me.rbtn_stuAbsent = New System.Windows.Forms.RadioButton()
        Me.rbtn_studayAttsummary = New System.Windows.Forms.RadioButton()
        Me.rbtn_stuPresent = New System.Windows.Forms.RadioButton()
        Me.rbtn_studailyAtt = New System.Windows.Forms.RadioButton()
        Me.rbtn_PunchDetail = New System.Windows.Forms.RadioButton()
        Me.rbtn_studentAttPercent = New System.Windows.Forms.RadioButton()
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
        Me.tp_Student.SuspendLayout()
        CType(Me.dgv_Student, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Lbl_Header.Location = New System.Drawing.Point(5, 9)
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
        Me.btn_Exit.ForeColor = System.Drawing.Color.White
        Me.btn_Exit.Image = My.Resources.Resources.close
        Me.btn_Exit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Exit.Location = New System.Drawing.Point(594, 3)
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
        Me.btn_Generate.ForeColor = System.Drawing.Color.White
        Me.btn_Generate.Image = My.Resources.Resources.Save_icon
        Me.btn_Generate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Generate.Location = New System.Drawing.Point(503, 2)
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
        Me.TC_Filteration.Controls.Add(Me.tp_Student)
        Me.TC_Filteration.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TC_Filteration.Location = New System.Drawing.Point(1, 68)
        Me.TC_Filteration.Name = "TC_Filteration"
        Me.TC_Filteration.SelectedIndex = 0
        Me.TC_Filteration.Size = New System.Drawing.Size(687, 395)
        Me.TC_Filteration.TabIndex = 4
        '
        'tp_Main
        '
        Me.tp_Main.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_Main.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp_Main.Controls.Add(Me.rbtn_stuAbsent)
        Me.tp_Main.Controls.Add(Me.rbtn_studayAttsummary)
        Me.tp_Main.Controls.Add(Me.rbtn_stuPresent)
        Me.tp_Main.Controls.Add(Me.rbtn_studailyAtt)
        Me.tp_Main.Controls.Add(Me.rbtn_PunchDetail)
        Me.tp_Main.Controls.Add(Me.rbtn_studentAttPercent)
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
        'rbtn_stuAbsent
        '
        Me.rbtn_stuAbsent.AutoSize = True
        Me.rbtn_stuAbsent.BackColor = System.Drawing.Color.Black
        Me.rbtn_stuAbsent.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_stuAbsent.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_stuAbsent.ForeColor = System.Drawing.Color.White
        Me.rbtn_stuAbsent.Location = New System.Drawing.Point(26, 259)
        Me.rbtn_stuAbsent.Name = "rbtn_stuAbsent"
        Me.rbtn_stuAbsent.Size = New System.Drawing.Size(154, 18)
        Me.rbtn_stuAbsent.TabIndex = 47
        Me.rbtn_stuAbsent.Text = "Student Absent Report"
        Me.rbtn_stuAbsent.UseVisualStyleBackColor = False
        '
        'rbtn_studayAttsummary
        '
        Me.rbtn_studayAttsummary.AutoSize = True
        Me.rbtn_studayAttsummary.BackColor = System.Drawing.Color.Black
        Me.rbtn_studayAttsummary.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_studayAttsummary.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_studayAttsummary.ForeColor = System.Drawing.Color.White
        Me.rbtn_studayAttsummary.Location = New System.Drawing.Point(26, 235)
        Me.rbtn_studayAttsummary.Name = "rbtn_studayAttsummary"
        Me.rbtn_studayAttsummary.Size = New System.Drawing.Size(257, 18)
        Me.rbtn_studayAttsummary.TabIndex = 46
        Me.rbtn_studayAttsummary.Text = "Student Wise Day Attendance Summmary"
        Me.rbtn_studayAttsummary.UseVisualStyleBackColor = False
        '
        'rbtn_stuPresent
        '
        Me.rbtn_stuPresent.AutoSize = True
        Me.rbtn_stuPresent.BackColor = System.Drawing.Color.Black
        Me.rbtn_stuPresent.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_stuPresent.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_stuPresent.ForeColor = System.Drawing.Color.White
        Me.rbtn_stuPresent.Location = New System.Drawing.Point(27, 211)
        Me.rbtn_stuPresent.Name = "rbtn_stuPresent"
        Me.rbtn_stuPresent.Size = New System.Drawing.Size(157, 18)
        Me.rbtn_stuPresent.TabIndex = 45
        Me.rbtn_stuPresent.Text = "Student Present Report"
        Me.rbtn_stuPresent.UseVisualStyleBackColor = False
        '
        'rbtn_studailyAtt
        '
        Me.rbtn_studailyAtt.AutoSize = True
        Me.rbtn_studailyAtt.BackColor = System.Drawing.Color.Black
        Me.rbtn_studailyAtt.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_studailyAtt.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_studailyAtt.ForeColor = System.Drawing.Color.White
        Me.rbtn_studailyAtt.Location = New System.Drawing.Point(27, 187)
        Me.rbtn_studailyAtt.Name = "rbtn_studailyAtt"
        Me.rbtn_studailyAtt.Size = New System.Drawing.Size(197, 18)
        Me.rbtn_studailyAtt.TabIndex = 44
        Me.rbtn_studailyAtt.Text = "Student Wise Daily Attendance"
        Me.rbtn_studailyAtt.UseVisualStyleBackColor = False
        '
        'rbtn_PunchDetail
        '
        Me.rbtn_PunchDetail.AutoSize = True
        Me.rbtn_PunchDetail.BackColor = System.Drawing.Color.Black
        Me.rbtn_PunchDetail.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_PunchDetail.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_PunchDetail.ForeColor = System.Drawing.Color.White
        Me.rbtn_PunchDetail.Location = New System.Drawing.Point(27, 164)
        Me.rbtn_PunchDetail.Name = "rbtn_PunchDetail"
        Me.rbtn_PunchDetail.Size = New System.Drawing.Size(98, 18)
        Me.rbtn_PunchDetail.TabIndex = 43
        Me.rbtn_PunchDetail.Text = "Punch Details"
        Me.rbtn_PunchDetail.UseVisualStyleBackColor = False
        '
        'rbtn_studentAttPercent
        '
        Me.rbtn_studentAttPercent.AutoSize = True
        Me.rbtn_studentAttPercent.BackColor = System.Drawing.Color.Black
        Me.rbtn_studentAttPercent.Checked = True
        Me.rbtn_studentAttPercent.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_studentAttPercent.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_studentAttPercent.ForeColor = System.Drawing.Color.White
        Me.rbtn_studentAttPercent.Location = New System.Drawing.Point(28, 139)
        Me.rbtn_studentAttPercent.Name = "rbtn_studentAttPercent"
        Me.rbtn_studentAttPercent.Size = New System.Drawing.Size(237, 18)
        Me.rbtn_studentAttPercent.TabIndex = 42
        Me.rbtn_studentAttPercent.TabStop = True
        Me.rbtn_studentAttPercent.Text = "Student Wise Attendence Percentage"
        Me.rbtn_studentAttPercent.UseVisualStyleBackColor = False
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
        Me.btn_ClearSchool.Image = My.Resources.Resources.cross_script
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
        Me.txt_SearchSchool.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_None
        Me.txt_SearchSchool.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchSchool.CustomInputTypeString = Nothing
        Me.txt_SearchSchool.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchSchool.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchSchool.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchSchool.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchSchool.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_IDENTIFIER
        Me.txt_SearchSchool.IsValidated = False
        Me.txt_SearchSchool.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchSchool.Location = New System.Drawing.Point(29, 6)
        Me.txt_SearchSchool.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchSchool.MandatoryField = False
        Me.txt_SearchSchool.MaxLength = 20
        Me.txt_SearchSchool.Name = "txt_SearchSchool"
        Me.txt_SearchSchool.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_None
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
        Me.btn_ClearBranch.Image = My.Resources.Resources.cross_script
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
        Me.txt_SearchBranch.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_None
        Me.txt_SearchBranch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchBranch.CustomInputTypeString = Nothing
        Me.txt_SearchBranch.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchBranch.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchBranch.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchBranch.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchBranch.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_IDENTIFIER
        Me.txt_SearchBranch.IsValidated = False
        Me.txt_SearchBranch.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchBranch.Location = New System.Drawing.Point(29, 6)
        Me.txt_SearchBranch.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchBranch.MandatoryField = False
        Me.txt_SearchBranch.MaxLength = 20
        Me.txt_SearchBranch.Name = "txt_SearchBranch"
        Me.txt_SearchBranch.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_None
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
        Me.btn_ClearClass.Image = My.Resources.Resources.cross_script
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
        Me.txt_Searchclass.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_None
        Me.txt_Searchclass.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Searchclass.CustomInputTypeString = Nothing
        Me.txt_Searchclass.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Searchclass.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Searchclass.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Searchclass.ForeColor = System.Drawing.Color.Black
        Me.txt_Searchclass.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_IDENTIFIER
        Me.txt_Searchclass.IsValidated = False
        Me.txt_Searchclass.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Searchclass.Location = New System.Drawing.Point(29, 6)
        Me.txt_Searchclass.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Searchclass.MandatoryField = False
        Me.txt_Searchclass.MaxLength = 20
        Me.txt_Searchclass.Name = "txt_Searchclass"
        Me.txt_Searchclass.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_None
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
        Me.btn_ClearStudent.Image = My.Resources.Resources.cross_script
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
        Me.txt_SearchStudent.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_None
        Me.txt_SearchStudent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchStudent.CustomInputTypeString = Nothing
        Me.txt_SearchStudent.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchStudent.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchStudent.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchStudent.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchStudent.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_IDENTIFIER
        Me.txt_SearchStudent.IsValidated = False
        Me.txt_SearchStudent.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchStudent.Location = New System.Drawing.Point(29, 6)
        Me.txt_SearchStudent.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchStudent.MandatoryField = False
        Me.txt_SearchStudent.MaxLength = 20
        Me.txt_SearchStudent.Name = "txt_SearchStudent"
        Me.txt_SearchStudent.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_None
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
        Me.dgv_Student.Location = New System.Drawing.Point(-1, 31)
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
        Me.ddl_Session.BorderStyle = CustomComboBox.TipiBordi.Solid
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
        Me.ddl_Session.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDown
        Me.ddl_Session.DropDownWidth = 141
        Me.ddl_Session.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddl_Session.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Session.GridLineHorizontal = False
        Me.ddl_Session.GridLineVertical = False
        Me.ddl_Session.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Session.HighlightBorderOnMouseEvents = True
        Me.ddl_Session.LoadingType = CustomComboBox.CaricamentoCombo.ComboBoxItem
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
        'Frm_ReportCallerStudent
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
        Me.Name = "Frm_ReportCallerStudent"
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
        Me.tp_Student.ResumeLayout(False)
        Me.tp_Student.PerformLayout()
        CType(Me.dgv_Student, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents Lbl_Header As System.Windows.Forms.Label
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Generate As System.Windows.Forms.Button
    Friend WithEvents TC_Filteration As System.Windows.Forms.TabControl
    Friend WithEvents tp_Main As System.Windows.Forms.TabPage
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents RectangleShape1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents LineShape3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents RectangleShape3 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents ddl_FilterBy As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_FilterBy As System.Windows.Forms.Label
    Friend WithEvents dtp_From As System.Windows.Forms.DateTimePicker
    Friend WithEvents Lbl_DateTill As System.Windows.Forms.Label
    Friend WithEvents dtp_Till As System.Windows.Forms.DateTimePicker
    Friend WithEvents Lbl_FromDate As System.Windows.Forms.Label
    Friend WithEvents tp_school As System.Windows.Forms.TabPage
    Friend WithEvents Lbl_SearchSchool As System.Windows.Forms.Label
    Friend WithEvents btn_ClearSchool As System.Windows.Forms.Button
    Friend WithEvents txt_SearchSchool As CustomTextBox.CustomTextBox
    Friend WithEvents chk_AllSchool As System.Windows.Forms.CheckBox
    Friend WithEvents dgv_school As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents Pnl_Company As System.Windows.Forms.Panel
    Friend WithEvents Chk_PrintOptionComp As System.Windows.Forms.CheckBox
    Friend WithEvents ddl_CompAlign As System.Windows.Forms.ComboBox
    Friend WithEvents chk_CompNew_Page As System.Windows.Forms.CheckBox
    Friend WithEvents Lbl_CompAlign As System.Windows.Forms.Label
    Friend WithEvents chk_CompAddress As System.Windows.Forms.CheckBox
    Friend WithEvents tp_Branch As System.Windows.Forms.TabPage
    Friend WithEvents Lbl_SearchBranch As System.Windows.Forms.Label
    Friend WithEvents btn_ClearBranch As System.Windows.Forms.Button
    Friend WithEvents txt_SearchBranch As CustomTextBox.CustomTextBox
    Friend WithEvents chk_AllBranch As System.Windows.Forms.CheckBox
    Friend WithEvents dgv_Branch As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents tp_Class As System.Windows.Forms.TabPage
    Friend WithEvents Lbl_Searchclass As System.Windows.Forms.Label
    Friend WithEvents btn_ClearClass As System.Windows.Forms.Button
    Friend WithEvents txt_Searchclass As CustomTextBox.CustomTextBox
    Friend WithEvents chk_Allclass As System.Windows.Forms.CheckBox
    Friend WithEvents dgv_Class As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents tp_Student As System.Windows.Forms.TabPage
    Friend WithEvents Lbl_SearchStudent As System.Windows.Forms.Label
    Friend WithEvents btn_ClearStudent As System.Windows.Forms.Button
    Friend WithEvents txt_SearchStudent As CustomTextBox.CustomTextBox
    Friend WithEvents dgv_Student As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents RectangleShape2 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents rbtn_studentAttPercent As System.Windows.Forms.RadioButton
    Friend WithEvents rbtn_PunchDetail As System.Windows.Forms.RadioButton
    Friend WithEvents ddl_Session As CustomComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblNoOfStudent As System.Windows.Forms.Label
    Friend WithEvents rbtn_stuAbsent As System.Windows.Forms.RadioButton
    Friend WithEvents rbtn_studayAttsummary As System.Windows.Forms.RadioButton
    Friend WithEvents rbtn_stuPresent As System.Windows.Forms.RadioButton
    Friend WithEvents rbtn_studailyAtt As System.Windows.Forms.RadioButton
    Friend WithEvents chk_AllStudent As System.Windows.Forms.CheckBox
End Class
