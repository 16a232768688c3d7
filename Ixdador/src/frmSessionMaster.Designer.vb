<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSessionMaster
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSessionMaster))
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.lbl_Name = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txt_duartion = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.chk_default = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txt_Remark = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_Session_name = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.dtp_SessionEnd = New System.Windows.Forms.DateTimePicker()
        Me.dtp_SessionStart = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.chk_All = New System.Windows.Forms.CheckBox()
        Me.dgv_Session = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.lblValidation = New System.Windows.Forms.Label()
        Me.lblval = New System.Windows.Forms.Label()
        Me.pnl_Header.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgv_Session, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.pnl_Header.Size = New System.Drawing.Size(605, 34)
        Me.pnl_Header.TabIndex = 1
        '
        'lbl_Name
        '
        Me.lbl_Name.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_Name.Location = New System.Drawing.Point(220, 7)
        Me.lbl_Name.Name = "lbl_Name"
        Me.lbl_Name.Size = New System.Drawing.Size(231, 17)
        Me.lbl_Name.TabIndex = 59
        Me.lbl_Name.Text = "lbl"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(112, 7)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(107, 14)
        Me.Label10.TabIndex = 58
        Me.Label10.Text = "Selected Session :"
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
        Me.btn_Exit.Location = New System.Drawing.Point(529, 1)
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
        Me.btn_Save.Location = New System.Drawing.Point(457, 1)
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
        Me.lbl_Header.Size = New System.Drawing.Size(106, 18)
        Me.lbl_Header.TabIndex = 52
        Me.lbl_Header.Text = "Session Master"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(339, 58)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 14)
        Me.Label6.TabIndex = 126
        Me.Label6.Text = "Duration"
        '
        'txt_duartion
        '
        Me.txt_duartion.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_JUSTLEAVE
        Me.txt_duartion.CustomInputTypeString = Nothing
        Me.txt_duartion.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_duartion.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_duartion.Enabled = False
        Me.txt_duartion.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_duartion.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_duartion.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_NUMERIC
        Me.txt_duartion.IsValidated = False
        Me.txt_duartion.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_duartion.Location = New System.Drawing.Point(414, 54)
        Me.txt_duartion.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_duartion.MandatoryField = False
        Me.txt_duartion.MaxLength = 6
        Me.txt_duartion.Name = "txt_duartion"
        Me.txt_duartion.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_DECIMAL
        Me.txt_duartion.RegularExpression = Nothing
        Me.txt_duartion.RegularExpressionErrorMessage = Nothing
        Me.txt_duartion.ShowMessage = True
        Me.txt_duartion.Size = New System.Drawing.Size(68, 22)
        Me.txt_duartion.TabIndex = 4
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(485, 58)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 14)
        Me.Label7.TabIndex = 130
        Me.Label7.Text = "(In Months)"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.chk_default)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.txt_Remark)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txt_Session_name)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.dtp_SessionEnd)
        Me.GroupBox1.Controls.Add(Me.dtp_SessionStart)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txt_duartion)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(5, 40)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(595, 122)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(513, 91)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(59, 14)
        Me.Label12.TabIndex = 143
        Me.Label12.Text = "Is Default"
        '
        'chk_default
        '
        Me.chk_default.BackColor = System.Drawing.SystemColors.Control
        Me.chk_default.ForeColor = System.Drawing.Color.Black
        Me.chk_default.Location = New System.Drawing.Point(495, 90)
        Me.chk_default.Name = "chk_default"
        Me.chk_default.Size = New System.Drawing.Size(15, 18)
        Me.chk_default.TabIndex = 144
        Me.chk_default.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(398, 59)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(15, 14)
        Me.Label5.TabIndex = 142
        Me.Label5.Text = "*"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(85, 59)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(15, 14)
        Me.Label4.TabIndex = 141
        Me.Label4.Text = "*"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(398, 30)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(15, 14)
        Me.Label3.TabIndex = 140
        Me.Label3.Text = "*"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Red
        Me.Label13.Location = New System.Drawing.Point(83, 32)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(15, 14)
        Me.Label13.TabIndex = 139
        Me.Label13.Text = "*"
        '
        'txt_Remark
        '
        Me.txt_Remark.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_JUSTLEAVE
        Me.txt_Remark.CustomInputTypeString = Nothing
        Me.txt_Remark.DisabledBackColor = System.Drawing.Color.White
        Me.txt_Remark.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_Remark.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Remark.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_ALPHA_WHIT_SPC
        Me.txt_Remark.IsValidated = False
        Me.txt_Remark.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Remark.Location = New System.Drawing.Point(99, 87)
        Me.txt_Remark.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Remark.MandatoryField = False
        Me.txt_Remark.MaxLength = 50
        Me.txt_Remark.Name = "txt_Remark"
        Me.txt_Remark.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_NUMERIC
        Me.txt_Remark.RegularExpression = Nothing
        Me.txt_Remark.RegularExpressionErrorMessage = Nothing
        Me.txt_Remark.ShowMessage = True
        Me.txt_Remark.Size = New System.Drawing.Size(383, 21)
        Me.txt_Remark.TabIndex = 138
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label2.Location = New System.Drawing.Point(41, 89)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 14)
        Me.Label2.TabIndex = 137
        Me.Label2.Text = "Remark"
        '
        'txt_Session_name
        '
        Me.txt_Session_name.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_JUSTLEAVE
        Me.txt_Session_name.CustomInputTypeString = Nothing
        Me.txt_Session_name.DisabledBackColor = System.Drawing.Color.White
        Me.txt_Session_name.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_Session_name.Enabled = False
        Me.txt_Session_name.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Session_name.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_ALPHA_WHIT_SPC
        Me.txt_Session_name.IsValidated = False
        Me.txt_Session_name.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Session_name.Location = New System.Drawing.Point(99, 55)
        Me.txt_Session_name.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Session_name.MandatoryField = False
        Me.txt_Session_name.MaxLength = 50
        Me.txt_Session_name.Name = "txt_Session_name"
        Me.txt_Session_name.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_NUMERIC
        Me.txt_Session_name.RegularExpression = Nothing
        Me.txt_Session_name.RegularExpressionErrorMessage = Nothing
        Me.txt_Session_name.ShowMessage = True
        Me.txt_Session_name.Size = New System.Drawing.Size(197, 21)
        Me.txt_Session_name.TabIndex = 136
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label1.Location = New System.Drawing.Point(4, 60)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 14)
        Me.Label1.TabIndex = 135
        Me.Label1.Text = "Session Name"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label11.Location = New System.Drawing.Point(328, 33)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(72, 14)
        Me.Label11.TabIndex = 134
        Me.Label11.Text = "Session End"
        '
        'dtp_SessionEnd
        '
        Me.dtp_SessionEnd.CustomFormat = "dd/MM/yyyy"
        Me.dtp_SessionEnd.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_SessionEnd.Location = New System.Drawing.Point(414, 25)
        Me.dtp_SessionEnd.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_SessionEnd.Name = "dtp_SessionEnd"
        Me.dtp_SessionEnd.Size = New System.Drawing.Size(159, 21)
        Me.dtp_SessionEnd.TabIndex = 132
        '
        'dtp_SessionStart
        '
        Me.dtp_SessionStart.CustomFormat = "dd/MM/yyyy"
        Me.dtp_SessionStart.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_SessionStart.Location = New System.Drawing.Point(99, 28)
        Me.dtp_SessionStart.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_SessionStart.Name = "dtp_SessionStart"
        Me.dtp_SessionStart.Size = New System.Drawing.Size(159, 21)
        Me.dtp_SessionStart.TabIndex = 131
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label8.Location = New System.Drawing.Point(7, 33)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(78, 14)
        Me.Label8.TabIndex = 133
        Me.Label8.Text = "Session Start"
        '
        'ep
        '
        Me.ep.ContainerControl = Me
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.chk_All)
        Me.GroupBox2.Controls.Add(Me.dgv_Session)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(5, 161)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(595, 336)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label14.Location = New System.Drawing.Point(297, 161)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(0, 14)
        Me.Label14.TabIndex = 140
        '
        'chk_All
        '
        Me.chk_All.BackColor = System.Drawing.SystemColors.Control
        Me.chk_All.ForeColor = System.Drawing.Color.Black
        Me.chk_All.Location = New System.Drawing.Point(11, 8)
        Me.chk_All.Name = "chk_All"
        Me.chk_All.Size = New System.Drawing.Size(15, 18)
        Me.chk_All.TabIndex = 139
        Me.chk_All.UseVisualStyleBackColor = False
        '
        'dgv_Session
        '
        Me.dgv_Session.AllowUserToAddRows = False
        Me.dgv_Session.AllowUserToDeleteRows = False
        Me.dgv_Session.AllowUserToResizeRows = False
        Me.dgv_Session.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgv_Session.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Session.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Session.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_Session.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_Session.CellForeColor = System.Drawing.Color.Black
        Me.dgv_Session.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_Session.GridDateFormat = Nothing
        Me.dgv_Session.Location = New System.Drawing.Point(0, 6)
        Me.dgv_Session.Name = "dgv_Session"
        Me.dgv_Session.RowHeadersVisible = False
        Me.dgv_Session.Size = New System.Drawing.Size(593, 328)
        Me.dgv_Session.TabIndex = 2
        '
        'lblValidation
        '
        Me.lblValidation.AutoSize = True
        Me.lblValidation.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblValidation.Location = New System.Drawing.Point(12, 510)
        Me.lblValidation.Name = "lblValidation"
        Me.lblValidation.Size = New System.Drawing.Size(0, 14)
        Me.lblValidation.TabIndex = 138
        '
        'lblval
        '
        Me.lblval.AutoSize = True
        Me.lblval.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblval.Location = New System.Drawing.Point(8, 165)
        Me.lblval.Name = "lblval"
        Me.lblval.Size = New System.Drawing.Size(0, 14)
        Me.lblval.TabIndex = 139
        Me.lblval.Visible = False
        '
        'frmSessionMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(605, 543)
        Me.Controls.Add(Me.lblval)
        Me.Controls.Add(Me.lblValidation)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.pnl_Header)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmSessionMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmSessionMaster"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.dgv_Session, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents lbl_Name As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txt_duartion As CustomTextBox.CustomTextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents dtp_SessionEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtp_SessionStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txt_Remark As CustomTextBox.CustomTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_Session_name As CustomTextBox.CustomTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ep As System.Windows.Forms.ErrorProvider
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents dgv_Session As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents lblValidation As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents chk_default As System.Windows.Forms.CheckBox
    Friend WithEvents chk_All As System.Windows.Forms.CheckBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblval As System.Windows.Forms.Label
End Class
