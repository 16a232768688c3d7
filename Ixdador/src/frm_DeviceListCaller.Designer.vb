<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_DeviceListCaller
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
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.Lbl_Header = New System.Windows.Forms.Label()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_Generate = New System.Windows.Forms.Button()
        Me.TC_Filteration = New System.Windows.Forms.TabControl()
        Me.tp_Main = New System.Windows.Forms.TabPage()
        Me.dtp_From = New System.Windows.Forms.DateTimePicker()
        Me.ddl_GroupBy = New System.Windows.Forms.ComboBox()
        Me.Lbl_GroupBy = New System.Windows.Forms.Label()
        Me.rbtn1 = New System.Windows.Forms.RadioButton()
        Me.rbtn2 = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ddl_FilterBy = New System.Windows.Forms.ComboBox()
        Me.Lbl_FilterBy = New System.Windows.Forms.Label()
        Me.Lbl_DateTill = New System.Windows.Forms.Label()
        Me.dtp_Till = New System.Windows.Forms.DateTimePicker()
        Me.Lbl_FromDate = New System.Windows.Forms.Label()
        Me.ShapeContainer4 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.RectangleShape2 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.tp_Branch = New System.Windows.Forms.TabPage()
        Me.chk_AllBranch = New System.Windows.Forms.CheckBox()
        Me.Lbl_SearchBranch = New System.Windows.Forms.Label()
        Me.btn_ClearBranch = New System.Windows.Forms.Button()
        Me.txt_SearchBranch = New CustomTextBox.CustomTextBox(Me.components)
        Me.dgv_Branch = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.Pnl_Company = New System.Windows.Forms.Panel()
        Me.Chk_PrintOptionComp = New System.Windows.Forms.CheckBox()
        Me.ddl_CompAlign = New System.Windows.Forms.ComboBox()
        Me.chk_CompNew_Page = New System.Windows.Forms.CheckBox()
        Me.Lbl_CompAlign = New System.Windows.Forms.Label()
        Me.tp_device = New System.Windows.Forms.TabPage()
        Me.lblNoOfEmp = New System.Windows.Forms.Label()
        Me.lbl_Search = New System.Windows.Forms.Label()
        Me.btn_Clear = New System.Windows.Forms.Button()
        Me.txt_DeviceSearch = New CustomTextBox.CustomTextBox(Me.components)
        Me.dgv_Device = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.pnl_Header.SuspendLayout()
        Me.TC_Filteration.SuspendLayout()
        Me.tp_Main.SuspendLayout()
        Me.tp_Branch.SuspendLayout()
        CType(Me.dgv_Branch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pnl_Company.SuspendLayout()
        Me.tp_device.SuspendLayout()
        CType(Me.dgv_Device, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.pnl_Header.Size = New System.Drawing.Size(898, 36)
        Me.pnl_Header.TabIndex = 4
        '
        'Lbl_Header
        '
        Me.Lbl_Header.AutoSize = True
        Me.Lbl_Header.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Header.ForeColor = System.Drawing.Color.White
        Me.Lbl_Header.Location = New System.Drawing.Point(5, 7)
        Me.Lbl_Header.Name = "Lbl_Header"
        Me.Lbl_Header.Size = New System.Drawing.Size(61, 19)
        Me.Lbl_Header.TabIndex = 12
        Me.Lbl_Header.Text = " Report"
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
        Me.btn_Exit.Location = New System.Drawing.Point(805, 1)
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
        Me.btn_Generate.Location = New System.Drawing.Point(712, 1)
        Me.btn_Generate.Name = "btn_Generate"
        Me.btn_Generate.Size = New System.Drawing.Size(90, 30)
        Me.btn_Generate.TabIndex = 0
        Me.btn_Generate.Text = "&Generate"
        Me.btn_Generate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Generate.UseVisualStyleBackColor = False
        '
        'TC_Filteration
        '
        Me.TC_Filteration.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TC_Filteration.Controls.Add(Me.tp_Main)
        Me.TC_Filteration.Controls.Add(Me.tp_Branch)
        Me.TC_Filteration.Controls.Add(Me.tp_device)
        Me.TC_Filteration.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TC_Filteration.ItemSize = New System.Drawing.Size(107, 25)
        Me.TC_Filteration.Location = New System.Drawing.Point(0, 42)
        Me.TC_Filteration.Name = "TC_Filteration"
        Me.TC_Filteration.SelectedIndex = 0
        Me.TC_Filteration.Size = New System.Drawing.Size(897, 431)
        Me.TC_Filteration.TabIndex = 43
        '
        'tp_Main
        '
        Me.tp_Main.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_Main.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp_Main.Controls.Add(Me.dtp_From)
        Me.tp_Main.Controls.Add(Me.ddl_GroupBy)
        Me.tp_Main.Controls.Add(Me.Lbl_GroupBy)
        Me.tp_Main.Controls.Add(Me.rbtn1)
        Me.tp_Main.Controls.Add(Me.rbtn2)
        Me.tp_Main.Controls.Add(Me.Label2)
        Me.tp_Main.Controls.Add(Me.ddl_FilterBy)
        Me.tp_Main.Controls.Add(Me.Lbl_FilterBy)
        Me.tp_Main.Controls.Add(Me.Lbl_DateTill)
        Me.tp_Main.Controls.Add(Me.dtp_Till)
        Me.tp_Main.Controls.Add(Me.Lbl_FromDate)
        Me.tp_Main.Controls.Add(Me.ShapeContainer4)
        Me.tp_Main.Location = New System.Drawing.Point(4, 29)
        Me.tp_Main.Name = "tp_Main"
        Me.tp_Main.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_Main.Size = New System.Drawing.Size(889, 398)
        Me.tp_Main.TabIndex = 0
        Me.tp_Main.Text = " Report Selection   "
        '
        'dtp_From
        '
        Me.dtp_From.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtp_From.CustomFormat = "dd/MM/yyyy"
        Me.dtp_From.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_From.Location = New System.Drawing.Point(401, 6)
        Me.dtp_From.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_From.Name = "dtp_From"
        Me.dtp_From.Size = New System.Drawing.Size(104, 22)
        Me.dtp_From.TabIndex = 48
        '
        'ddl_GroupBy
        '
        Me.ddl_GroupBy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddl_GroupBy.BackColor = System.Drawing.Color.White
        Me.ddl_GroupBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddl_GroupBy.FormattingEnabled = True
        Me.ddl_GroupBy.Location = New System.Drawing.Point(121, 37)
        Me.ddl_GroupBy.Name = "ddl_GroupBy"
        Me.ddl_GroupBy.Size = New System.Drawing.Size(180, 22)
        Me.ddl_GroupBy.TabIndex = 47
        '
        'Lbl_GroupBy
        '
        Me.Lbl_GroupBy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_GroupBy.AutoSize = True
        Me.Lbl_GroupBy.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_GroupBy.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_GroupBy.ForeColor = System.Drawing.Color.White
        Me.Lbl_GroupBy.Location = New System.Drawing.Point(50, 42)
        Me.Lbl_GroupBy.Name = "Lbl_GroupBy"
        Me.Lbl_GroupBy.Size = New System.Drawing.Size(57, 14)
        Me.Lbl_GroupBy.TabIndex = 46
        Me.Lbl_GroupBy.Text = "Group By"
        '
        'rbtn1
        '
        Me.rbtn1.AutoSize = True
        Me.rbtn1.BackColor = System.Drawing.Color.Black
        Me.rbtn1.Checked = True
        Me.rbtn1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn1.ForeColor = System.Drawing.Color.White
        Me.rbtn1.Location = New System.Drawing.Point(48, 138)
        Me.rbtn1.Name = "rbtn1"
        Me.rbtn1.Size = New System.Drawing.Size(169, 20)
        Me.rbtn1.TabIndex = 41
        Me.rbtn1.TabStop = True
        Me.rbtn1.Text = "Device, Punch downloaded"
        Me.rbtn1.UseCompatibleTextRendering = True
        Me.rbtn1.UseVisualStyleBackColor = False
        '
        'rbtn2
        '
        Me.rbtn2.AutoSize = True
        Me.rbtn2.BackColor = System.Drawing.Color.Black
        Me.rbtn2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn2.ForeColor = System.Drawing.Color.White
        Me.rbtn2.Location = New System.Drawing.Point(46, 176)
        Me.rbtn2.Name = "rbtn2"
        Me.rbtn2.Size = New System.Drawing.Size(197, 18)
        Me.rbtn2.TabIndex = 42
        Me.rbtn2.Text = "Device, Punch not downloaded"
        Me.rbtn2.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Black
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label2.Location = New System.Drawing.Point(48, 93)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(128, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "General Reports "
        '
        'ddl_FilterBy
        '
        Me.ddl_FilterBy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddl_FilterBy.BackColor = System.Drawing.Color.White
        Me.ddl_FilterBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddl_FilterBy.Enabled = False
        Me.ddl_FilterBy.FormattingEnabled = True
        Me.ddl_FilterBy.Location = New System.Drawing.Point(122, 5)
        Me.ddl_FilterBy.Name = "ddl_FilterBy"
        Me.ddl_FilterBy.Size = New System.Drawing.Size(180, 22)
        Me.ddl_FilterBy.TabIndex = 11
        '
        'Lbl_FilterBy
        '
        Me.Lbl_FilterBy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_FilterBy.AutoSize = True
        Me.Lbl_FilterBy.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_FilterBy.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_FilterBy.ForeColor = System.Drawing.Color.White
        Me.Lbl_FilterBy.Location = New System.Drawing.Point(51, 8)
        Me.Lbl_FilterBy.Name = "Lbl_FilterBy"
        Me.Lbl_FilterBy.Size = New System.Drawing.Size(50, 14)
        Me.Lbl_FilterBy.TabIndex = 10
        Me.Lbl_FilterBy.Text = "Filter By"
        '
        'Lbl_DateTill
        '
        Me.Lbl_DateTill.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_DateTill.AutoSize = True
        Me.Lbl_DateTill.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_DateTill.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_DateTill.ForeColor = System.Drawing.Color.White
        Me.Lbl_DateTill.Location = New System.Drawing.Point(536, 9)
        Me.Lbl_DateTill.Name = "Lbl_DateTill"
        Me.Lbl_DateTill.Size = New System.Drawing.Size(51, 14)
        Me.Lbl_DateTill.TabIndex = 7
        Me.Lbl_DateTill.Text = "Till Date"
        Me.Lbl_DateTill.Visible = False
        '
        'dtp_Till
        '
        Me.dtp_Till.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtp_Till.CustomFormat = "dd/MM/yyyy"
        Me.dtp_Till.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_Till.Location = New System.Drawing.Point(593, 6)
        Me.dtp_Till.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_Till.Name = "dtp_Till"
        Me.dtp_Till.Size = New System.Drawing.Size(109, 22)
        Me.dtp_Till.TabIndex = 5
        Me.dtp_Till.Visible = False
        '
        'Lbl_FromDate
        '
        Me.Lbl_FromDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_FromDate.AutoSize = True
        Me.Lbl_FromDate.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_FromDate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_FromDate.ForeColor = System.Drawing.Color.White
        Me.Lbl_FromDate.Location = New System.Drawing.Point(333, 9)
        Me.Lbl_FromDate.Name = "Lbl_FromDate"
        Me.Lbl_FromDate.Size = New System.Drawing.Size(64, 14)
        Me.Lbl_FromDate.TabIndex = 6
        Me.Lbl_FromDate.Text = "Date From"
        '
        'ShapeContainer4
        '
        Me.ShapeContainer4.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer4.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer4.Name = "ShapeContainer4"
        Me.ShapeContainer4.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape2, Me.RectangleShape2, Me.LineShape4})
        Me.ShapeContainer4.Size = New System.Drawing.Size(881, 390)
        Me.ShapeContainer4.TabIndex = 43
        Me.ShapeContainer4.TabStop = False
        '
        'LineShape2
        '
        Me.LineShape2.BorderColor = System.Drawing.SystemColors.ButtonHighlight
        Me.LineShape2.BorderWidth = 2
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 15
        Me.LineShape2.X2 = 850
        Me.LineShape2.Y1 = 115
        Me.LineShape2.Y2 = 115
        '
        'RectangleShape2
        '
        Me.RectangleShape2.BackColor = System.Drawing.Color.Black
        Me.RectangleShape2.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RectangleShape2.BorderColor = System.Drawing.SystemColors.ButtonHighlight
        Me.RectangleShape2.CornerRadius = 20
        Me.RectangleShape2.Location = New System.Drawing.Point(13, 77)
        Me.RectangleShape2.Name = "RectangleShape2"
        Me.RectangleShape2.Size = New System.Drawing.Size(847, 304)
        '
        'LineShape4
        '
        Me.LineShape4.BorderColor = System.Drawing.Color.White
        Me.LineShape4.Name = "LineShape4"
        Me.LineShape4.X1 = -3
        Me.LineShape4.X2 = 889
        Me.LineShape4.Y1 = 64
        Me.LineShape4.Y2 = 64
        '
        'tp_Branch
        '
        Me.tp_Branch.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_Branch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp_Branch.Controls.Add(Me.chk_AllBranch)
        Me.tp_Branch.Controls.Add(Me.Lbl_SearchBranch)
        Me.tp_Branch.Controls.Add(Me.btn_ClearBranch)
        Me.tp_Branch.Controls.Add(Me.txt_SearchBranch)
        Me.tp_Branch.Controls.Add(Me.dgv_Branch)
        Me.tp_Branch.Controls.Add(Me.Pnl_Company)
        Me.tp_Branch.Location = New System.Drawing.Point(4, 29)
        Me.tp_Branch.Name = "tp_Branch"
        Me.tp_Branch.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_Branch.Size = New System.Drawing.Size(889, 398)
        Me.tp_Branch.TabIndex = 1
        Me.tp_Branch.Text = " Branch     "
        Me.tp_Branch.ToolTipText = "Select Company"
        '
        'chk_AllBranch
        '
        Me.chk_AllBranch.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllBranch.Checked = True
        Me.chk_AllBranch.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllBranch.ForeColor = System.Drawing.Color.Black
        Me.chk_AllBranch.Location = New System.Drawing.Point(9, 29)
        Me.chk_AllBranch.Name = "chk_AllBranch"
        Me.chk_AllBranch.Size = New System.Drawing.Size(15, 18)
        Me.chk_AllBranch.TabIndex = 32
        Me.chk_AllBranch.UseVisualStyleBackColor = False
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
        Me.Lbl_SearchBranch.TabIndex = 30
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
        Me.btn_ClearBranch.Location = New System.Drawing.Point(2, 6)
        Me.btn_ClearBranch.Name = "btn_ClearBranch"
        Me.btn_ClearBranch.Size = New System.Drawing.Size(26, 20)
        Me.btn_ClearBranch.TabIndex = 29
        Me.btn_ClearBranch.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearBranch.UseVisualStyleBackColor = False
        '
        'txt_SearchBranch
        '
        Me.txt_SearchBranch.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_SearchBranch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchBranch.CustomInputTypeString = Nothing
        Me.txt_SearchBranch.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchBranch.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchBranch.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchBranch.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchBranch.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_CUSTOM2
        Me.txt_SearchBranch.IsValidated = False
        Me.txt_SearchBranch.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchBranch.Location = New System.Drawing.Point(29, 5)
        Me.txt_SearchBranch.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchBranch.MandatoryField = False
        Me.txt_SearchBranch.MaxLength = 20
        Me.txt_SearchBranch.Name = "txt_SearchBranch"
        Me.txt_SearchBranch.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION14_2
        Me.txt_SearchBranch.RegularExpression = Nothing
        Me.txt_SearchBranch.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchBranch.ShowMessage = True
        Me.txt_SearchBranch.Size = New System.Drawing.Size(155, 22)
        Me.txt_SearchBranch.TabIndex = 28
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
        Me.dgv_Branch.Location = New System.Drawing.Point(-1, 26)
        Me.dgv_Branch.Name = "dgv_Branch"
        Me.dgv_Branch.RowHeadersVisible = False
        Me.dgv_Branch.Size = New System.Drawing.Size(886, 371)
        Me.dgv_Branch.TabIndex = 17
        '
        'Pnl_Company
        '
        Me.Pnl_Company.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_Company.Controls.Add(Me.Chk_PrintOptionComp)
        Me.Pnl_Company.Controls.Add(Me.ddl_CompAlign)
        Me.Pnl_Company.Controls.Add(Me.chk_CompNew_Page)
        Me.Pnl_Company.Controls.Add(Me.Lbl_CompAlign)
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
        Me.Chk_PrintOptionComp.Location = New System.Drawing.Point(1, 3)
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
        'tp_device
        '
        Me.tp_device.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_device.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp_device.Controls.Add(Me.lblNoOfEmp)
        Me.tp_device.Controls.Add(Me.lbl_Search)
        Me.tp_device.Controls.Add(Me.btn_Clear)
        Me.tp_device.Controls.Add(Me.txt_DeviceSearch)
        Me.tp_device.Controls.Add(Me.dgv_Device)
        Me.tp_device.Location = New System.Drawing.Point(4, 29)
        Me.tp_device.Name = "tp_device"
        Me.tp_device.Size = New System.Drawing.Size(889, 398)
        Me.tp_device.TabIndex = 7
        Me.tp_device.Text = " Device List         "
        Me.tp_device.ToolTipText = "Select Employee"
        '
        'lblNoOfEmp
        '
        Me.lblNoOfEmp.AutoSize = True
        Me.lblNoOfEmp.BackColor = System.Drawing.Color.Transparent
        Me.lblNoOfEmp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNoOfEmp.ForeColor = System.Drawing.Color.White
        Me.lblNoOfEmp.Location = New System.Drawing.Point(669, 6)
        Me.lblNoOfEmp.Name = "lblNoOfEmp"
        Me.lblNoOfEmp.Size = New System.Drawing.Size(0, 14)
        Me.lblNoOfEmp.TabIndex = 29
        Me.lblNoOfEmp.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_Search
        '
        Me.lbl_Search.AutoSize = True
        Me.lbl_Search.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Search.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Search.ForeColor = System.Drawing.Color.White
        Me.lbl_Search.Location = New System.Drawing.Point(184, 9)
        Me.lbl_Search.Name = "lbl_Search"
        Me.lbl_Search.Size = New System.Drawing.Size(44, 14)
        Me.lbl_Search.TabIndex = 27
        Me.lbl_Search.Text = "Search"
        Me.lbl_Search.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btn_Clear
        '
        Me.btn_Clear.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Clear.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_Clear.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Clear.ForeColor = System.Drawing.Color.White
        Me.btn_Clear.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Clear.Location = New System.Drawing.Point(5, 6)
        Me.btn_Clear.Name = "btn_Clear"
        Me.btn_Clear.Size = New System.Drawing.Size(26, 20)
        Me.btn_Clear.TabIndex = 25
        Me.btn_Clear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Clear.UseVisualStyleBackColor = False
        '
        'txt_DeviceSearch
        '
        Me.txt_DeviceSearch.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_DeviceSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_DeviceSearch.CustomInputTypeString = Nothing
        Me.txt_DeviceSearch.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_DeviceSearch.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_DeviceSearch.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_DeviceSearch.ForeColor = System.Drawing.Color.Black
        Me.txt_DeviceSearch.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_CUSTOM2
        Me.txt_DeviceSearch.IsValidated = False
        Me.txt_DeviceSearch.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_DeviceSearch.Location = New System.Drawing.Point(32, 5)
        Me.txt_DeviceSearch.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_DeviceSearch.MandatoryField = False
        Me.txt_DeviceSearch.MaxLength = 20
        Me.txt_DeviceSearch.Name = "txt_DeviceSearch"
        Me.txt_DeviceSearch.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION14_2
        Me.txt_DeviceSearch.RegularExpression = Nothing
        Me.txt_DeviceSearch.RegularExpressionErrorMessage = Nothing
        Me.txt_DeviceSearch.ShowMessage = True
        Me.txt_DeviceSearch.Size = New System.Drawing.Size(149, 22)
        Me.txt_DeviceSearch.TabIndex = 24
        '
        'dgv_Device
        '
        Me.dgv_Device.AllowUserToAddRows = False
        Me.dgv_Device.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgv_Device.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Device.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Device.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_Device.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_Device.CellForeColor = System.Drawing.Color.Black
        Me.dgv_Device.GridDateFormat = Nothing
        Me.dgv_Device.Location = New System.Drawing.Point(-2, 32)
        Me.dgv_Device.Name = "dgv_Device"
        Me.dgv_Device.RowHeadersVisible = False
        Me.dgv_Device.Size = New System.Drawing.Size(893, 374)
        Me.dgv_Device.TabIndex = 23
        '
        'frm_DeviceListCaller
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(898, 475)
        Me.Controls.Add(Me.TC_Filteration)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_DeviceListCaller"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_DeviceListCaller"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        Me.TC_Filteration.ResumeLayout(False)
        Me.tp_Main.ResumeLayout(False)
        Me.tp_Main.PerformLayout()
        Me.tp_Branch.ResumeLayout(False)
        Me.tp_Branch.PerformLayout()
        CType(Me.dgv_Branch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pnl_Company.ResumeLayout(False)
        Me.Pnl_Company.PerformLayout()
        Me.tp_device.ResumeLayout(False)
        Me.tp_device.PerformLayout()
        CType(Me.dgv_Device, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents Lbl_Header As System.Windows.Forms.Label
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Generate As System.Windows.Forms.Button
    Friend WithEvents TC_Filteration As System.Windows.Forms.TabControl
    Friend WithEvents tp_Main As System.Windows.Forms.TabPage
    Friend WithEvents rbtn1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtn2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ddl_FilterBy As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_FilterBy As System.Windows.Forms.Label
    Friend WithEvents Lbl_DateTill As System.Windows.Forms.Label
    Friend WithEvents dtp_Till As System.Windows.Forms.DateTimePicker
    Friend WithEvents Lbl_FromDate As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer4 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents RectangleShape2 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents LineShape4 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents tp_Branch As System.Windows.Forms.TabPage
    Friend WithEvents Lbl_SearchBranch As System.Windows.Forms.Label
    Friend WithEvents btn_ClearBranch As System.Windows.Forms.Button
    Friend WithEvents txt_SearchBranch As CustomTextBox.CustomTextBox
    Friend WithEvents dgv_Branch As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents Pnl_Company As System.Windows.Forms.Panel
    Friend WithEvents Chk_PrintOptionComp As System.Windows.Forms.CheckBox
    Friend WithEvents ddl_CompAlign As System.Windows.Forms.ComboBox
    Friend WithEvents chk_CompNew_Page As System.Windows.Forms.CheckBox
    Friend WithEvents Lbl_CompAlign As System.Windows.Forms.Label
    Friend WithEvents tp_device As System.Windows.Forms.TabPage
    Friend WithEvents lbl_Search As System.Windows.Forms.Label
    Friend WithEvents btn_Clear As System.Windows.Forms.Button
    Friend WithEvents txt_DeviceSearch As CustomTextBox.CustomTextBox
    Friend WithEvents dgv_Device As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents ddl_GroupBy As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_GroupBy As System.Windows.Forms.Label
    Friend WithEvents lblNoOfEmp As System.Windows.Forms.Label
    Friend WithEvents chk_AllBranch As System.Windows.Forms.CheckBox
    Friend WithEvents dtp_From As System.Windows.Forms.DateTimePicker
End Class
