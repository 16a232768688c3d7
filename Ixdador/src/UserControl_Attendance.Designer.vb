<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserControl_Attendance
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.dtp_From = New System.Windows.Forms.DateTimePicker()
        Me.lbl_Month = New System.Windows.Forms.Label()
        Me.dtp_Month = New System.Windows.Forms.DateTimePicker()
        Me.btn_MonthPre = New System.Windows.Forms.Button()
        Me.btn_MonthNext = New System.Windows.Forms.Button()
        Me.dtp_To = New System.Windows.Forms.DateTimePicker()
        Me.lbl_From = New System.Windows.Forms.Label()
        Me.lblTo = New System.Windows.Forms.Label()
        Me.lbl_FilterPunch = New System.Windows.Forms.Label()
        Me.ddl_punchType = New System.Windows.Forms.ComboBox()
        Me.btn_Clear = New System.Windows.Forms.Button()
        Me.lbl_Search = New System.Windows.Forms.Label()
        Me.txt_Search = New CustomTextBox.CustomTextBox(Me.components)
        Me.pnlFrmHeader = New System.Windows.Forms.Panel()
        Me.btn_Delete = New System.Windows.Forms.Button()
        Me.btn_CalculateAtt = New System.Windows.Forms.Button()
        Me.lbl_TotalRecord = New System.Windows.Forms.Label()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btn_View = New System.Windows.Forms.Button()
        Me.btn_Modify = New System.Windows.Forms.Button()
        Me.lblFrmHeader = New System.Windows.Forms.Label()
        Me.dgvMain = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.pnlSearch = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ddl_EmpGroup = New CustomComboBox()
        Me.lbl_Company = New System.Windows.Forms.Label()
        Me.ddl_Company = New CustomComboBox()
        Me.lbl_Master_2 = New System.Windows.Forms.Label()
        Me.lbl_Maste_1 = New System.Windows.Forms.Label()
        Me.ddl_Department = New CustomComboBox()
        Me.ddl_Branch = New CustomComboBox()
        Me.ddl_Master_1 = New CustomComboBox()
        Me.chk_All = New System.Windows.Forms.CheckBox()
        Me.Panel1.SuspendLayout()
        Me.pnlFrmHeader.SuspendLayout()
        CType(Me.dgvMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSearch.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.dtp_From)
        Me.Panel1.Controls.Add(Me.lbl_Month)
        Me.Panel1.Controls.Add(Me.dtp_Month)
        Me.Panel1.Controls.Add(Me.btn_MonthPre)
        Me.Panel1.Controls.Add(Me.btn_MonthNext)
        Me.Panel1.Controls.Add(Me.dtp_To)
        Me.Panel1.Controls.Add(Me.lbl_From)
        Me.Panel1.Controls.Add(Me.lblTo)
        Me.Panel1.Controls.Add(Me.lbl_FilterPunch)
        Me.Panel1.Controls.Add(Me.ddl_punchType)
        Me.Panel1.Controls.Add(Me.btn_Clear)
        Me.Panel1.Controls.Add(Me.lbl_Search)
        Me.Panel1.Controls.Add(Me.txt_Search)
        Me.Panel1.Location = New System.Drawing.Point(3, 59)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(846, 25)
        Me.Panel1.TabIndex = 25
        '
        'dtp_From
        '
        Me.dtp_From.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtp_From.CustomFormat = "dd/MM/yyyy"
        Me.dtp_From.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_From.Location = New System.Drawing.Point(423, 1)
        Me.dtp_From.Name = "dtp_From"
        Me.dtp_From.Size = New System.Drawing.Size(93, 21)
        Me.dtp_From.TabIndex = 26
        Me.dtp_From.Value = New Date(1900, 1, 1, 10, 17, 0, 0)
        '
        'lbl_Month
        '
        Me.lbl_Month.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Month.AutoSize = True
        Me.lbl_Month.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Month.ForeColor = System.Drawing.Color.DodgerBlue
        Me.lbl_Month.Location = New System.Drawing.Point(240, 3)
        Me.lbl_Month.Name = "lbl_Month"
        Me.lbl_Month.Size = New System.Drawing.Size(43, 16)
        Me.lbl_Month.TabIndex = 50
        Me.lbl_Month.Text = "Month"
        Me.lbl_Month.Visible = False
        '
        'dtp_Month
        '
        Me.dtp_Month.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtp_Month.CustomFormat = "MMM/yyyy"
        Me.dtp_Month.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_Month.Location = New System.Drawing.Point(284, 1)
        Me.dtp_Month.Name = "dtp_Month"
        Me.dtp_Month.Size = New System.Drawing.Size(93, 21)
        Me.dtp_Month.TabIndex = 49
        Me.dtp_Month.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_Month.Visible = False
        '
        'btn_MonthPre
        '
        Me.btn_MonthPre.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_MonthPre.BackColor = System.Drawing.Color.Transparent
        Me.btn_MonthPre.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_MonthPre.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_MonthPre.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_MonthPre.Image = My.Resources.Resources.Button_Previous_icon__1_
        Me.btn_MonthPre.Location = New System.Drawing.Point(645, 1)
        Me.btn_MonthPre.Name = "btn_MonthPre"
        Me.btn_MonthPre.Size = New System.Drawing.Size(26, 22)
        Me.btn_MonthPre.TabIndex = 46
        Me.btn_MonthPre.UseVisualStyleBackColor = False
        Me.btn_MonthPre.Visible = False
        '
        'btn_MonthNext
        '
        Me.btn_MonthNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_MonthNext.BackColor = System.Drawing.Color.Transparent
        Me.btn_MonthNext.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_MonthNext.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_MonthNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_MonthNext.Image = My.Resources.Resources.Button_Next_icon
        Me.btn_MonthNext.Location = New System.Drawing.Point(672, 1)
        Me.btn_MonthNext.Name = "btn_MonthNext"
        Me.btn_MonthNext.Size = New System.Drawing.Size(26, 22)
        Me.btn_MonthNext.TabIndex = 45
        Me.btn_MonthNext.UseVisualStyleBackColor = False
        Me.btn_MonthNext.Visible = False
        '
        'dtp_To
        '
        Me.dtp_To.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtp_To.CustomFormat = "dd/MM/yyyy"
        Me.dtp_To.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_To.Location = New System.Drawing.Point(549, 1)
        Me.dtp_To.Name = "dtp_To"
        Me.dtp_To.Size = New System.Drawing.Size(94, 21)
        Me.dtp_To.TabIndex = 28
        Me.dtp_To.Value = New Date(1900, 1, 1, 10, 17, 0, 0)
        '
        'lbl_From
        '
        Me.lbl_From.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_From.AutoSize = True
        Me.lbl_From.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_From.ForeColor = System.Drawing.Color.DodgerBlue
        Me.lbl_From.Location = New System.Drawing.Point(380, 3)
        Me.lbl_From.Name = "lbl_From"
        Me.lbl_From.Size = New System.Drawing.Size(38, 16)
        Me.lbl_From.TabIndex = 23
        Me.lbl_From.Text = "From"
        '
        'lblTo
        '
        Me.lblTo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTo.AutoSize = True
        Me.lblTo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTo.ForeColor = System.Drawing.Color.DodgerBlue
        Me.lblTo.Location = New System.Drawing.Point(518, 4)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(23, 16)
        Me.lblTo.TabIndex = 27
        Me.lblTo.Text = "To"
        '
        'lbl_FilterPunch
        '
        Me.lbl_FilterPunch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_FilterPunch.AutoSize = True
        Me.lbl_FilterPunch.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_FilterPunch.ForeColor = System.Drawing.Color.DodgerBlue
        Me.lbl_FilterPunch.Location = New System.Drawing.Point(645, 3)
        Me.lbl_FilterPunch.Name = "lbl_FilterPunch"
        Me.lbl_FilterPunch.Size = New System.Drawing.Size(86, 16)
        Me.lbl_FilterPunch.TabIndex = 22
        Me.lbl_FilterPunch.Text = "Employee For"
        '
        'ddl_punchType
        '
        Me.ddl_punchType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddl_punchType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddl_punchType.FormattingEnabled = True
        Me.ddl_punchType.Items.AddRange(New Object() {"All Punch", "Missed Punch", "Complete Punch"})
        Me.ddl_punchType.Location = New System.Drawing.Point(733, 0)
        Me.ddl_punchType.Name = "ddl_punchType"
        Me.ddl_punchType.Size = New System.Drawing.Size(108, 21)
        Me.ddl_punchType.TabIndex = 21
        '
        'btn_Clear
        '
        Me.btn_Clear.BackColor = System.Drawing.Color.Black
        Me.btn_Clear.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_Clear.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Clear.ForeColor = System.Drawing.Color.White
        Me.btn_Clear.Image = My.Resources.Resources.cross_script
        Me.btn_Clear.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Clear.Location = New System.Drawing.Point(0, 4)
        Me.btn_Clear.Name = "btn_Clear"
        Me.btn_Clear.Size = New System.Drawing.Size(26, 20)
        Me.btn_Clear.TabIndex = 20
        Me.btn_Clear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Clear.UseVisualStyleBackColor = False
        '
        'lbl_Search
        '
        Me.lbl_Search.AutoSize = True
        Me.lbl_Search.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Search.ForeColor = System.Drawing.Color.DodgerBlue
        Me.lbl_Search.Location = New System.Drawing.Point(172, 6)
        Me.lbl_Search.Name = "lbl_Search"
        Me.lbl_Search.Size = New System.Drawing.Size(55, 16)
        Me.lbl_Search.TabIndex = 19
        Me.lbl_Search.Text = "Location"
        '
        'txt_Search
        '
        Me.txt_Search.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_Search.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Search.CustomInputTypeString = Nothing
        Me.txt_Search.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Search.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Search.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Search.ForeColor = System.Drawing.Color.Black
        Me.txt_Search.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_STRING
        Me.txt_Search.IsValidated = False
        Me.txt_Search.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Search.Location = New System.Drawing.Point(27, 2)
        Me.txt_Search.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Search.MandatoryField = False
        Me.txt_Search.MaxLength = 20
        Me.txt_Search.Name = "txt_Search"
        Me.txt_Search.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_0_PLACES
        Me.txt_Search.RegularExpression = Nothing
        Me.txt_Search.RegularExpressionErrorMessage = Nothing
        Me.txt_Search.ShowMessage = True
        Me.txt_Search.Size = New System.Drawing.Size(139, 21)
        Me.txt_Search.TabIndex = 14
        '
        'pnlFrmHeader
        '
        Me.pnlFrmHeader.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlFrmHeader.BackColor = System.Drawing.SystemColors.ControlText
        Me.pnlFrmHeader.Controls.Add(Me.btn_Delete)
        Me.pnlFrmHeader.Controls.Add(Me.btn_CalculateAtt)
        Me.pnlFrmHeader.Controls.Add(Me.lbl_TotalRecord)
        Me.pnlFrmHeader.Controls.Add(Me.btn_Close)
        Me.pnlFrmHeader.Controls.Add(Me.Label3)
        Me.pnlFrmHeader.Controls.Add(Me.btn_View)
        Me.pnlFrmHeader.Controls.Add(Me.btn_Modify)
        Me.pnlFrmHeader.Controls.Add(Me.lblFrmHeader)
        Me.pnlFrmHeader.Location = New System.Drawing.Point(3, 2)
        Me.pnlFrmHeader.Name = "pnlFrmHeader"
        Me.pnlFrmHeader.Size = New System.Drawing.Size(845, 30)
        Me.pnlFrmHeader.TabIndex = 24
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
        Me.btn_Delete.Location = New System.Drawing.Point(462, 0)
        Me.btn_Delete.Name = "btn_Delete"
        Me.btn_Delete.Size = New System.Drawing.Size(80, 30)
        Me.btn_Delete.TabIndex = 5
        Me.btn_Delete.Text = "&Delete"
        Me.btn_Delete.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Delete.UseVisualStyleBackColor = False
        Me.btn_Delete.Visible = False
        '
        'btn_CalculateAtt
        '
        Me.btn_CalculateAtt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_CalculateAtt.BackColor = System.Drawing.Color.Black
        Me.btn_CalculateAtt.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_CalculateAtt.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_CalculateAtt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_CalculateAtt.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_CalculateAtt.ForeColor = System.Drawing.Color.White
        Me.btn_CalculateAtt.Image = My.Resources.Resources.daily
        Me.btn_CalculateAtt.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_CalculateAtt.Location = New System.Drawing.Point(383, 0)
        Me.btn_CalculateAtt.Name = "btn_CalculateAtt"
        Me.btn_CalculateAtt.Size = New System.Drawing.Size(159, 30)
        Me.btn_CalculateAtt.TabIndex = 5
        Me.btn_CalculateAtt.Text = "&Calculate Attendance"
        Me.btn_CalculateAtt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_CalculateAtt.UseVisualStyleBackColor = False
        '
        'lbl_TotalRecord
        '
        Me.lbl_TotalRecord.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_TotalRecord.AutoSize = True
        Me.lbl_TotalRecord.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TotalRecord.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_TotalRecord.Location = New System.Drawing.Point(418, 7)
        Me.lbl_TotalRecord.Name = "lbl_TotalRecord"
        Me.lbl_TotalRecord.Size = New System.Drawing.Size(57, 16)
        Me.lbl_TotalRecord.TabIndex = 26
        Me.lbl_TotalRecord.Text = "1234567"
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
        Me.btn_Close.Location = New System.Drawing.Point(763, 0)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(80, 30)
        Me.btn_Close.TabIndex = 4
        Me.btn_Close.Text = "&Close"
        Me.btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Close.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Yellow
        Me.Label3.Location = New System.Drawing.Point(332, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 16)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = "Total Record :"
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
        Me.btn_View.Location = New System.Drawing.Point(681, 0)
        Me.btn_View.Name = "btn_View"
        Me.btn_View.Size = New System.Drawing.Size(80, 30)
        Me.btn_View.TabIndex = 3
        Me.btn_View.Text = "&View"
        Me.btn_View.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_View.UseVisualStyleBackColor = False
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
        Me.btn_Modify.Location = New System.Drawing.Point(544, 0)
        Me.btn_Modify.Name = "btn_Modify"
        Me.btn_Modify.Size = New System.Drawing.Size(135, 30)
        Me.btn_Modify.TabIndex = 1
        Me.btn_Modify.Text = "&Add/Modify Punch"
        Me.btn_Modify.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Modify.UseVisualStyleBackColor = False
        '
        'lblFrmHeader
        '
        Me.lblFrmHeader.AutoSize = True
        Me.lblFrmHeader.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFrmHeader.ForeColor = System.Drawing.Color.White
        Me.lblFrmHeader.Location = New System.Drawing.Point(4, 5)
        Me.lblFrmHeader.Name = "lblFrmHeader"
        Me.lblFrmHeader.Size = New System.Drawing.Size(33, 19)
        Me.lblFrmHeader.TabIndex = 2
        Me.lblFrmHeader.Text = "Me"
        '
        'dgvMain
        '
        Me.dgvMain.AllowUserToAddRows = False
        Me.dgvMain.AllowUserToDeleteRows = False
        Me.dgvMain.AllowUserToResizeRows = False
        Me.dgvMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvMain.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgvMain.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgvMain.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgvMain.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgvMain.CellForeColor = System.Drawing.Color.Black
        Me.dgvMain.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMain.GridDateFormat = Nothing
        Me.dgvMain.Location = New System.Drawing.Point(2, 85)
        Me.dgvMain.Name = "dgvMain"
        Me.dgvMain.RowHeadersVisible = False
        Me.dgvMain.Size = New System.Drawing.Size(844, 414)
        Me.dgvMain.TabIndex = 23
        '
        'pnlSearch
        '
        Me.pnlSearch.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlSearch.Controls.Add(Me.Label2)
        Me.pnlSearch.Controls.Add(Me.ddl_EmpGroup)
        Me.pnlSearch.Controls.Add(Me.lbl_Company)
        Me.pnlSearch.Controls.Add(Me.ddl_Company)
        Me.pnlSearch.Controls.Add(Me.lbl_Master_2)
        Me.pnlSearch.Controls.Add(Me.lbl_Maste_1)
        Me.pnlSearch.Controls.Add(Me.ddl_Department)
        Me.pnlSearch.Controls.Add(Me.ddl_Branch)
        Me.pnlSearch.Location = New System.Drawing.Point(2, 33)
        Me.pnlSearch.Name = "pnlSearch"
        Me.pnlSearch.Size = New System.Drawing.Size(846, 25)
        Me.pnlSearch.TabIndex = 22
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(574, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 16)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "Group"
        '
        'ddl_EmpGroup
        '
        Me.ddl_EmpGroup.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_EmpGroup.ArrowColor = System.Drawing.Color.Green
        Me.ddl_EmpGroup.BindedControl = Nothing
        Me.ddl_EmpGroup.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_EmpGroup.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_EmpGroup.ColumnNum = 1
        Me.ddl_EmpGroup.ColumnWidth = "121"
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
        Me.ddl_EmpGroup.DropDownStyle = CustomComboBox.CustomDropDownStyle.ForzaSelezione
        Me.ddl_EmpGroup.DropDownWidth = 141
        Me.ddl_EmpGroup.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_EmpGroup.GridLineHorizontal = False
        Me.ddl_EmpGroup.GridLineVertical = False
        Me.ddl_EmpGroup.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_EmpGroup.HighlightBorderOnMouseEvents = True
        Me.ddl_EmpGroup.LoadingType = CustomComboBox.CaricamentoCombo.Stringa
        Me.ddl_EmpGroup.Location = New System.Drawing.Point(617, 1)
        Me.ddl_EmpGroup.ManagingFastMouseMoving = True
        Me.ddl_EmpGroup.ManagingFastMouseMovingInterval = 30
        Me.ddl_EmpGroup.Name = "ddl_EmpGroup"
        Me.ddl_EmpGroup.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_EmpGroup.SelectedItem = Nothing
        Me.ddl_EmpGroup.SelectedValue = Nothing
        Me.ddl_EmpGroup.Size = New System.Drawing.Size(111, 22)
        Me.ddl_EmpGroup.TabIndex = 21
        '
        'lbl_Company
        '
        Me.lbl_Company.AutoSize = True
        Me.lbl_Company.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Company.ForeColor = System.Drawing.Color.White
        Me.lbl_Company.Location = New System.Drawing.Point(2, 4)
        Me.lbl_Company.Name = "lbl_Company"
        Me.lbl_Company.Size = New System.Drawing.Size(61, 16)
        Me.lbl_Company.TabIndex = 20
        Me.lbl_Company.Text = "Company"
        '
        'ddl_Company
        '
        Me.ddl_Company.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_Company.ArrowColor = System.Drawing.Color.Green
        Me.ddl_Company.BackColor = System.Drawing.Color.White
        Me.ddl_Company.BindedControl = Nothing
        Me.ddl_Company.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_Company.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Company.ColumnNum = 1
        Me.ddl_Company.ColumnWidth = "121"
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
        Me.ddl_Company.DropDownStyle = CustomComboBox.CustomDropDownStyle.ForzaSelezione
        Me.ddl_Company.DropDownWidth = 141
        Me.ddl_Company.ForeColor = System.Drawing.Color.Black
        Me.ddl_Company.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Company.GridLineHorizontal = False
        Me.ddl_Company.GridLineVertical = False
        Me.ddl_Company.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Company.HighlightBorderOnMouseEvents = True
        Me.ddl_Company.LoadingType = CustomComboBox.CaricamentoCombo.Stringa
        Me.ddl_Company.Location = New System.Drawing.Point(63, 2)
        Me.ddl_Company.ManagingFastMouseMoving = True
        Me.ddl_Company.ManagingFastMouseMovingInterval = 30
        Me.ddl_Company.Name = "ddl_Company"
        Me.ddl_Company.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Company.SelectedItem = Nothing
        Me.ddl_Company.SelectedValue = Nothing
        Me.ddl_Company.Size = New System.Drawing.Size(119, 22)
        Me.ddl_Company.TabIndex = 19
        '
        'lbl_Master_2
        '
        Me.lbl_Master_2.AutoSize = True
        Me.lbl_Master_2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Master_2.ForeColor = System.Drawing.Color.White
        Me.lbl_Master_2.Location = New System.Drawing.Point(370, 6)
        Me.lbl_Master_2.Name = "lbl_Master_2"
        Me.lbl_Master_2.Size = New System.Drawing.Size(75, 16)
        Me.lbl_Master_2.TabIndex = 18
        Me.lbl_Master_2.Text = "Department"
        '
        'lbl_Maste_1
        '
        Me.lbl_Maste_1.AutoSize = True
        Me.lbl_Maste_1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Maste_1.ForeColor = System.Drawing.Color.White
        Me.lbl_Maste_1.Location = New System.Drawing.Point(185, 6)
        Me.lbl_Maste_1.Name = "lbl_Maste_1"
        Me.lbl_Maste_1.Size = New System.Drawing.Size(55, 16)
        Me.lbl_Maste_1.TabIndex = 17
        Me.lbl_Maste_1.Text = "Location"
        '
        'ddl_Department
        '
        Me.ddl_Department.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_Department.ArrowColor = System.Drawing.Color.Green
        Me.ddl_Department.BindedControl = Nothing
        Me.ddl_Department.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_Department.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Department.ColumnNum = 1
        Me.ddl_Department.ColumnWidth = "121"
        Me.ddl_Department.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Department.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Department.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_Department.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_Department.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_Department.DisplayMember = "Text"
        Me.ddl_Department.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Department.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Department.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Department.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Department.DropDownStyle = CustomComboBox.CustomDropDownStyle.ForzaSelezione
        Me.ddl_Department.DropDownWidth = 141
        Me.ddl_Department.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Department.GridLineHorizontal = False
        Me.ddl_Department.GridLineVertical = False
        Me.ddl_Department.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Department.HighlightBorderOnMouseEvents = True
        Me.ddl_Department.LoadingType = CustomComboBox.CaricamentoCombo.Stringa
        Me.ddl_Department.Location = New System.Drawing.Point(445, 2)
        Me.ddl_Department.ManagingFastMouseMoving = True
        Me.ddl_Department.ManagingFastMouseMovingInterval = 30
        Me.ddl_Department.Name = "ddl_Department"
        Me.ddl_Department.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Department.SelectedItem = Nothing
        Me.ddl_Department.SelectedValue = Nothing
        Me.ddl_Department.Size = New System.Drawing.Size(124, 22)
        Me.ddl_Department.TabIndex = 16
        '
        'ddl_Branch
        '
        Me.ddl_Branch.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_Branch.ArrowColor = System.Drawing.Color.Green
        Me.ddl_Branch.BindedControl = Nothing
        Me.ddl_Branch.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_Branch.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Branch.ColumnNum = 1
        Me.ddl_Branch.ColumnWidth = "121"
        Me.ddl_Branch.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Branch.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Branch.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_Branch.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_Branch.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_Branch.DisplayMember = "Text"
        Me.ddl_Branch.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Branch.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Branch.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Branch.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Branch.DropDownStyle = CustomComboBox.CustomDropDownStyle.ForzaSelezione
        Me.ddl_Branch.DropDownWidth = 141
        Me.ddl_Branch.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Branch.GridLineHorizontal = False
        Me.ddl_Branch.GridLineVertical = False
        Me.ddl_Branch.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Branch.HighlightBorderOnMouseEvents = True
        Me.ddl_Branch.LoadingType = CustomComboBox.CaricamentoCombo.Stringa
        Me.ddl_Branch.Location = New System.Drawing.Point(239, 2)
        Me.ddl_Branch.ManagingFastMouseMoving = True
        Me.ddl_Branch.ManagingFastMouseMovingInterval = 30
        Me.ddl_Branch.Name = "ddl_Branch"
        Me.ddl_Branch.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Branch.SelectedItem = Nothing
        Me.ddl_Branch.SelectedValue = Nothing
        Me.ddl_Branch.Size = New System.Drawing.Size(129, 22)
        Me.ddl_Branch.TabIndex = 15
        '
        'ddl_Master_1
        '
        Me.ddl_Master_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddl_Master_1.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_Master_1.ArrowColor = System.Drawing.Color.Green
        Me.ddl_Master_1.BindedControl = Nothing
        Me.ddl_Master_1.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_Master_1.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Master_1.ColumnNum = 1
        Me.ddl_Master_1.ColumnWidth = "121"
        Me.ddl_Master_1.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Master_1.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Master_1.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_Master_1.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_Master_1.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_Master_1.DisplayMember = "Text"
        Me.ddl_Master_1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Master_1.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Master_1.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Master_1.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Master_1.DropDownStyle = CustomComboBox.CustomDropDownStyle.ForzaSelezione
        Me.ddl_Master_1.DropDownWidth = 141
        Me.ddl_Master_1.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Master_1.GridLineHorizontal = False
        Me.ddl_Master_1.GridLineVertical = False
        Me.ddl_Master_1.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Master_1.HighlightBorderOnMouseEvents = True
        Me.ddl_Master_1.LoadingType = CustomComboBox.CaricamentoCombo.Stringa
        Me.ddl_Master_1.Location = New System.Drawing.Point(320, 2)
        Me.ddl_Master_1.ManagingFastMouseMoving = True
        Me.ddl_Master_1.ManagingFastMouseMovingInterval = 30
        Me.ddl_Master_1.Name = "ddl_Master_1"
        Me.ddl_Master_1.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Master_1.SelectedItem = Nothing
        Me.ddl_Master_1.SelectedValue = Nothing
        Me.ddl_Master_1.Size = New System.Drawing.Size(147, 21)
        Me.ddl_Master_1.TabIndex = 15
        '
        'chk_All
        '
        Me.chk_All.AutoSize = True
        Me.chk_All.BackColor = System.Drawing.Color.Black
        Me.chk_All.ForeColor = System.Drawing.Color.White
        Me.chk_All.Location = New System.Drawing.Point(333, 113)
        Me.chk_All.Name = "chk_All"
        Me.chk_All.Size = New System.Drawing.Size(37, 17)
        Me.chk_All.TabIndex = 27
        Me.chk_All.Text = "All"
        Me.chk_All.UseVisualStyleBackColor = False
        Me.chk_All.Visible = False
        '
        'UserControl_Attendance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DimGray
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlFrmHeader)
        Me.Controls.Add(Me.dgvMain)
        Me.Controls.Add(Me.pnlSearch)
        Me.Controls.Add(Me.chk_All)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "UserControl_Attendance"
        Me.Size = New System.Drawing.Size(850, 500)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlFrmHeader.ResumeLayout(False)
        Me.pnlFrmHeader.PerformLayout()
        CType(Me.dgvMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSearch.ResumeLayout(False)
        Me.pnlSearch.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btn_Clear As System.Windows.Forms.Button
    Friend WithEvents lbl_Search As System.Windows.Forms.Label
    Friend WithEvents txt_Search As CustomTextBox.CustomTextBox
    Private WithEvents pnlFrmHeader As System.Windows.Forms.Panel
    Friend WithEvents btn_Close As System.Windows.Forms.Button
    Friend WithEvents btn_View As System.Windows.Forms.Button
    Friend WithEvents btn_Modify As System.Windows.Forms.Button
    Friend WithEvents lblFrmHeader As System.Windows.Forms.Label
    Friend WithEvents dgvMain As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents pnlSearch As System.Windows.Forms.Panel
    Friend WithEvents lbl_Company As System.Windows.Forms.Label
    Friend WithEvents ddl_Company As CustomComboBox
    Friend WithEvents lbl_Master_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_Maste_1 As System.Windows.Forms.Label
    Friend WithEvents ddl_Department As CustomComboBox
    Friend WithEvents ddl_Branch As CustomComboBox
    Friend WithEvents ddl_Master_1 As CustomComboBox
    Friend WithEvents ddl_punchType As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_FilterPunch As System.Windows.Forms.Label
    Friend WithEvents dtp_From As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_From As System.Windows.Forms.Label
    Friend WithEvents dtp_To As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents chk_All As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ddl_EmpGroup As CustomComboBox
    Friend WithEvents btn_CalculateAtt As System.Windows.Forms.Button
    Friend WithEvents btn_MonthPre As System.Windows.Forms.Button
    Friend WithEvents btn_MonthNext As System.Windows.Forms.Button
    Friend WithEvents lbl_TotalRecord As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btn_Delete As System.Windows.Forms.Button
    Friend WithEvents lbl_Month As System.Windows.Forms.Label
    Friend WithEvents dtp_Month As System.Windows.Forms.DateTimePicker

End Class
