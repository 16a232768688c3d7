<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_BatchMaster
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
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.CustomTextBox1 = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.CustomTextBox3 = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.CustomTextBox5 = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label27 = New System.Windows.Forms.Label()
        Me.CustomTextBox9 = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbl_EndDate = New System.Windows.Forms.Label()
        Me.lbl_StartDate = New System.Windows.Forms.Label()
        Me.lbl_batchCode = New System.Windows.Forms.Label()
        Me.lbl_BatchName = New System.Windows.Forms.Label()
        Me.txt_BatchCode = New CustomTextBox.CustomTextBox(Me.components)
        Me.lblRemarks = New System.Windows.Forms.Label()
        Me.txt_BatchName = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_remarks = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker()
        Me.dtpend_date = New System.Windows.Forms.DateTimePicker()
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.dtp_EndTime = New System.Windows.Forms.DateTimePicker()
        Me.dtp_StartTime = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Chk_IsActive = New System.Windows.Forms.CheckBox()
        Me.chk_SmsReq = New System.Windows.Forms.CheckBox()
        Me.pnl_Header.SuspendLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.CustomTextBox1)
        Me.pnl_Header.Controls.Add(Me.Label17)
        Me.pnl_Header.Controls.Add(Me.Label19)
        Me.pnl_Header.Controls.Add(Me.Label15)
        Me.pnl_Header.Controls.Add(Me.Label20)
        Me.pnl_Header.Controls.Add(Me.CustomTextBox3)
        Me.pnl_Header.Controls.Add(Me.Label21)
        Me.pnl_Header.Controls.Add(Me.Label22)
        Me.pnl_Header.Controls.Add(Me.Label26)
        Me.pnl_Header.Controls.Add(Me.CustomTextBox5)
        Me.pnl_Header.Controls.Add(Me.Label27)
        Me.pnl_Header.Controls.Add(Me.CustomTextBox9)
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Controls.Add(Me.btn_Save)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(663, 33)
        Me.pnl_Header.TabIndex = 5
        '
        'CustomTextBox1
        '
        Me.CustomTextBox1.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.[NONE]
        Me.CustomTextBox1.CustomInputTypeString = Nothing
        Me.CustomTextBox1.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.CustomTextBox1.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.CustomTextBox1.EnterFocusColor = System.Drawing.Color.Empty
        Me.CustomTextBox1.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AMOUNT
        Me.CustomTextBox1.IsValidated = False
        Me.CustomTextBox1.LeaveFocusColor = System.Drawing.Color.Empty
        Me.CustomTextBox1.Location = New System.Drawing.Point(409, 99)
        Me.CustomTextBox1.MandatoryColor = System.Drawing.Color.Empty
        Me.CustomTextBox1.MandatoryField = False
        Me.CustomTextBox1.MaxLength = 20
        Me.CustomTextBox1.Name = "CustomTextBox1"
        Me.CustomTextBox1.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.[NONE]
        Me.CustomTextBox1.RegularExpression = Nothing
        Me.CustomTextBox1.RegularExpressionErrorMessage = Nothing
        Me.CustomTextBox1.ShowMessage = True
        Me.CustomTextBox1.Size = New System.Drawing.Size(200, 22)
        Me.CustomTextBox1.TabIndex = 117
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Red
        Me.Label17.Location = New System.Drawing.Point(86, 102)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(15, 14)
        Me.Label17.TabIndex = 125
        Me.Label17.Text = "*"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Red
        Me.Label19.Location = New System.Drawing.Point(393, 71)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(15, 14)
        Me.Label19.TabIndex = 124
        Me.Label19.Text = "*"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(322, 99)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(72, 14)
        Me.Label15.TabIndex = 123
        Me.Label15.Text = "Account No"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(21, 101)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(63, 14)
        Me.Label20.TabIndex = 122
        Me.Label20.Text = "IFSC Code"
        '
        'CustomTextBox3
        '
        Me.CustomTextBox3.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.[NONE]
        Me.CustomTextBox3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CustomTextBox3.CustomInputTypeString = Nothing
        Me.CustomTextBox3.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.CustomTextBox3.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.CustomTextBox3.EnterFocusColor = System.Drawing.Color.Empty
        Me.CustomTextBox3.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.ALPHANUMERIC
        Me.CustomTextBox3.IsValidated = False
        Me.CustomTextBox3.LeaveFocusColor = System.Drawing.Color.Empty
        Me.CustomTextBox3.Location = New System.Drawing.Point(101, 98)
        Me.CustomTextBox3.MandatoryColor = System.Drawing.Color.Empty
        Me.CustomTextBox3.MandatoryField = False
        Me.CustomTextBox3.MaxLength = 20
        Me.CustomTextBox3.Name = "CustomTextBox3"
        Me.CustomTextBox3.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.[NONE]
        Me.CustomTextBox3.RegularExpression = Nothing
        Me.CustomTextBox3.RegularExpressionErrorMessage = Nothing
        Me.CustomTextBox3.ShowMessage = True
        Me.CustomTextBox3.Size = New System.Drawing.Size(200, 22)
        Me.CustomTextBox3.TabIndex = 116
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(322, 70)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(72, 14)
        Me.Label21.TabIndex = 121
        Me.Label21.Text = "Short Name"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(21, 73)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(68, 14)
        Me.Label22.TabIndex = 118
        Me.Label22.Text = "Bank Name"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Red
        Me.Label26.Location = New System.Drawing.Point(86, 74)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(15, 14)
        Me.Label26.TabIndex = 120
        Me.Label26.Text = "*"
        '
        'CustomTextBox5
        '
        Me.CustomTextBox5.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.[NONE]
        Me.CustomTextBox5.CustomInputTypeString = Nothing
        Me.CustomTextBox5.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.CustomTextBox5.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.CustomTextBox5.EnterFocusColor = System.Drawing.Color.Empty
        Me.CustomTextBox5.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.ALPHANUMERIC
        Me.CustomTextBox5.IsValidated = False
        Me.CustomTextBox5.LeaveFocusColor = System.Drawing.Color.Empty
        Me.CustomTextBox5.Location = New System.Drawing.Point(409, 67)
        Me.CustomTextBox5.MandatoryColor = System.Drawing.Color.Empty
        Me.CustomTextBox5.MandatoryField = False
        Me.CustomTextBox5.MaxLength = 50
        Me.CustomTextBox5.Name = "CustomTextBox5"
        Me.CustomTextBox5.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.[NONE]
        Me.CustomTextBox5.RegularExpression = Nothing
        Me.CustomTextBox5.RegularExpressionErrorMessage = Nothing
        Me.CustomTextBox5.ShowMessage = True
        Me.CustomTextBox5.Size = New System.Drawing.Size(200, 22)
        Me.CustomTextBox5.TabIndex = 115
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(21, 126)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(50, 14)
        Me.Label27.TabIndex = 119
        Me.Label27.Text = "Address"
        '
        'CustomTextBox9
        '
        Me.CustomTextBox9.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.[NONE]
        Me.CustomTextBox9.CustomInputTypeString = Nothing
        Me.CustomTextBox9.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.CustomTextBox9.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.CustomTextBox9.EnterFocusColor = System.Drawing.Color.Empty
        Me.CustomTextBox9.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.ALPHANUMERIC
        Me.CustomTextBox9.IsValidated = False
        Me.CustomTextBox9.LeaveFocusColor = System.Drawing.Color.Empty
        Me.CustomTextBox9.Location = New System.Drawing.Point(101, 70)
        Me.CustomTextBox9.MandatoryColor = System.Drawing.Color.Empty
        Me.CustomTextBox9.MandatoryField = False
        Me.CustomTextBox9.MaxLength = 100
        Me.CustomTextBox9.Name = "CustomTextBox9"
        Me.CustomTextBox9.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.[NONE]
        Me.CustomTextBox9.RegularExpression = Nothing
        Me.CustomTextBox9.RegularExpressionErrorMessage = Nothing
        Me.CustomTextBox9.ShowMessage = True
        Me.CustomTextBox9.Size = New System.Drawing.Size(200, 22)
        Me.CustomTextBox9.TabIndex = 114
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(11, 8)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(98, 19)
        Me.lbl_Header.TabIndex = 53
        Me.lbl_Header.Text = "Batch Master"
        '
        'btn_Exit
        '
        Me.btn_Exit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Exit.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Exit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Exit.ForeColor = System.Drawing.Color.White
        Me.btn_Exit.Image = My.Resources.Resources.close
        Me.btn_Exit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Exit.Location = New System.Drawing.Point(580, 0)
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
        Me.btn_Save.Image = My.Resources.Resources.Save_icon
        Me.btn_Save.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Save.Location = New System.Drawing.Point(499, 0)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(80, 30)
        Me.btn_Save.TabIndex = 0
        Me.btn_Save.Text = "&Save"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(408, 63)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(15, 14)
        Me.Label2.TabIndex = 124
        Me.Label2.Text = "*"
        '
        'lbl_EndDate
        '
        Me.lbl_EndDate.AutoSize = True
        Me.lbl_EndDate.Location = New System.Drawing.Point(337, 91)
        Me.lbl_EndDate.Name = "lbl_EndDate"
        Me.lbl_EndDate.Size = New System.Drawing.Size(58, 14)
        Me.lbl_EndDate.TabIndex = 123
        Me.lbl_EndDate.Text = "End Date"
        '
        'lbl_StartDate
        '
        Me.lbl_StartDate.AutoSize = True
        Me.lbl_StartDate.Location = New System.Drawing.Point(36, 93)
        Me.lbl_StartDate.Name = "lbl_StartDate"
        Me.lbl_StartDate.Size = New System.Drawing.Size(64, 14)
        Me.lbl_StartDate.TabIndex = 122
        Me.lbl_StartDate.Text = "Start Date"
        '
        'lbl_batchCode
        '
        Me.lbl_batchCode.AutoSize = True
        Me.lbl_batchCode.Location = New System.Drawing.Point(337, 62)
        Me.lbl_batchCode.Name = "lbl_batchCode"
        Me.lbl_batchCode.Size = New System.Drawing.Size(73, 14)
        Me.lbl_batchCode.TabIndex = 121
        Me.lbl_batchCode.Text = "Batch Name"
        '
        'lbl_BatchName
        '
        Me.lbl_BatchName.AutoSize = True
        Me.lbl_BatchName.Location = New System.Drawing.Point(36, 64)
        Me.lbl_BatchName.Name = "lbl_BatchName"
        Me.lbl_BatchName.Size = New System.Drawing.Size(70, 14)
        Me.lbl_BatchName.TabIndex = 118
        Me.lbl_BatchName.Text = "Batch Code"
        '
        'txt_BatchCode
        '
        Me.txt_BatchCode.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.[NONE]
        Me.txt_BatchCode.CustomInputTypeString = Nothing
        Me.txt_BatchCode.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_BatchCode.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_BatchCode.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_BatchCode.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.ALPHANUMERIC
        Me.txt_BatchCode.IsValidated = False
        Me.txt_BatchCode.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_BatchCode.Location = New System.Drawing.Point(126, 60)
        Me.txt_BatchCode.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_BatchCode.MandatoryField = False
        Me.txt_BatchCode.MaxLength = 30
        Me.txt_BatchCode.Name = "txt_BatchCode"
        Me.txt_BatchCode.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.[NONE]
        Me.txt_BatchCode.RegularExpression = Nothing
        Me.txt_BatchCode.RegularExpressionErrorMessage = Nothing
        Me.txt_BatchCode.ShowMessage = True
        Me.txt_BatchCode.Size = New System.Drawing.Size(200, 22)
        Me.txt_BatchCode.TabIndex = 115
        '
        'lblRemarks
        '
        Me.lblRemarks.AutoSize = True
        Me.lblRemarks.Location = New System.Drawing.Point(36, 154)
        Me.lblRemarks.Name = "lblRemarks"
        Me.lblRemarks.Size = New System.Drawing.Size(52, 14)
        Me.lblRemarks.TabIndex = 119
        Me.lblRemarks.Text = "Remarks"
        '
        'txt_BatchName
        '
        Me.txt_BatchName.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.[NONE]
        Me.txt_BatchName.CustomInputTypeString = Nothing
        Me.txt_BatchName.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_BatchName.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_BatchName.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_BatchName.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.ALPHANUMERIC
        Me.txt_BatchName.IsValidated = False
        Me.txt_BatchName.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_BatchName.Location = New System.Drawing.Point(424, 60)
        Me.txt_BatchName.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_BatchName.MandatoryField = False
        Me.txt_BatchName.MaxLength = 100
        Me.txt_BatchName.Name = "txt_BatchName"
        Me.txt_BatchName.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.[NONE]
        Me.txt_BatchName.RegularExpression = Nothing
        Me.txt_BatchName.RegularExpressionErrorMessage = Nothing
        Me.txt_BatchName.ShowMessage = True
        Me.txt_BatchName.Size = New System.Drawing.Size(200, 22)
        Me.txt_BatchName.TabIndex = 116
        '
        'txt_remarks
        '
        Me.txt_remarks.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.[NONE]
        Me.txt_remarks.CustomInputTypeString = Nothing
        Me.txt_remarks.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_remarks.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_remarks.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_remarks.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.ALPHANUMERIC
        Me.txt_remarks.IsValidated = False
        Me.txt_remarks.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_remarks.Location = New System.Drawing.Point(126, 152)
        Me.txt_remarks.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_remarks.MandatoryField = False
        Me.txt_remarks.MaxLength = 300
        Me.txt_remarks.Name = "txt_remarks"
        Me.txt_remarks.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.[NONE]
        Me.txt_remarks.RegularExpression = Nothing
        Me.txt_remarks.RegularExpressionErrorMessage = Nothing
        Me.txt_remarks.ShowMessage = True
        Me.txt_remarks.Size = New System.Drawing.Size(498, 22)
        Me.txt_remarks.TabIndex = 121
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(109, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(15, 14)
        Me.Label1.TabIndex = 128
        Me.Label1.Text = "*"
        '
        'dtpFrom
        '
        Me.dtpFrom.CustomFormat = "dd/MM/yyyy"
        Me.dtpFrom.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFrom.Location = New System.Drawing.Point(126, 88)
        Me.dtpFrom.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Size = New System.Drawing.Size(103, 22)
        Me.dtpFrom.TabIndex = 117
        '
        'dtpend_date
        '
        Me.dtpend_date.CustomFormat = "dd/MM/yyyy"
        Me.dtpend_date.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpend_date.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpend_date.Location = New System.Drawing.Point(424, 87)
        Me.dtpend_date.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpend_date.Name = "dtpend_date"
        Me.dtpend_date.Size = New System.Drawing.Size(103, 22)
        Me.dtpend_date.TabIndex = 118
        '
        'ep
        '
        Me.ep.ContainerControl = Me
        '
        'dtp_EndTime
        '
        Me.dtp_EndTime.CustomFormat = "HH:mm"
        Me.dtp_EndTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_EndTime.Location = New System.Drawing.Point(424, 118)
        Me.dtp_EndTime.Name = "dtp_EndTime"
        Me.dtp_EndTime.ShowUpDown = True
        Me.dtp_EndTime.Size = New System.Drawing.Size(60, 22)
        Me.dtp_EndTime.TabIndex = 120
        Me.dtp_EndTime.Value = New Date(1900, 1, 1, 10, 30, 0, 0)
        '
        'dtp_StartTime
        '
        Me.dtp_StartTime.CustomFormat = "HH:mm"
        Me.dtp_StartTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_StartTime.Location = New System.Drawing.Point(126, 118)
        Me.dtp_StartTime.Name = "dtp_StartTime"
        Me.dtp_StartTime.ShowUpDown = True
        Me.dtp_StartTime.Size = New System.Drawing.Size(60, 22)
        Me.dtp_StartTime.TabIndex = 119
        Me.dtp_StartTime.Value = New Date(1900, 1, 1, 10, 30, 0, 0)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(36, 121)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 14)
        Me.Label4.TabIndex = 225
        Me.Label4.Text = "Start Time"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(337, 121)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 14)
        Me.Label5.TabIndex = 226
        Me.Label5.Text = "End Time"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Chk_IsActive
        '
        Me.Chk_IsActive.AutoSize = True
        Me.Chk_IsActive.Checked = True
        Me.Chk_IsActive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_IsActive.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_IsActive.Location = New System.Drawing.Point(337, 187)
        Me.Chk_IsActive.Name = "Chk_IsActive"
        Me.Chk_IsActive.Size = New System.Drawing.Size(86, 18)
        Me.Chk_IsActive.TabIndex = 227
        Me.Chk_IsActive.Text = "Is Active?"
        Me.Chk_IsActive.UseVisualStyleBackColor = True
        '
        'chk_SmsReq
        '
        Me.chk_SmsReq.AutoSize = True
        Me.chk_SmsReq.Checked = True
        Me.chk_SmsReq.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_SmsReq.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_SmsReq.Location = New System.Drawing.Point(126, 187)
        Me.chk_SmsReq.Name = "chk_SmsReq"
        Me.chk_SmsReq.Size = New System.Drawing.Size(119, 18)
        Me.chk_SmsReq.TabIndex = 228
        Me.chk_SmsReq.Text = "SMS Required?"
        Me.chk_SmsReq.UseVisualStyleBackColor = True
        '
        'frm_BatchMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(663, 239)
        Me.Controls.Add(Me.chk_SmsReq)
        Me.Controls.Add(Me.Chk_IsActive)
        Me.Controls.Add(Me.dtp_EndTime)
        Me.Controls.Add(Me.dtp_StartTime)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.dtpend_date)
        Me.Controls.Add(Me.dtpFrom)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txt_remarks)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lbl_EndDate)
        Me.Controls.Add(Me.lbl_StartDate)
        Me.Controls.Add(Me.lbl_batchCode)
        Me.Controls.Add(Me.lbl_BatchName)
        Me.Controls.Add(Me.txt_BatchCode)
        Me.Controls.Add(Me.lblRemarks)
        Me.Controls.Add(Me.txt_BatchName)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_BatchMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Batch"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents CustomTextBox1 As CustomTextBox.CustomTextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents CustomTextBox3 As CustomTextBox.CustomTextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents CustomTextBox5 As CustomTextBox.CustomTextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents CustomTextBox9 As CustomTextBox.CustomTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbl_EndDate As System.Windows.Forms.Label
    Friend WithEvents lbl_StartDate As System.Windows.Forms.Label
    Friend WithEvents lbl_batchCode As System.Windows.Forms.Label
    Friend WithEvents lbl_BatchName As System.Windows.Forms.Label
    Friend WithEvents txt_BatchCode As CustomTextBox.CustomTextBox
    Friend WithEvents lblRemarks As System.Windows.Forms.Label
    Friend WithEvents txt_BatchName As CustomTextBox.CustomTextBox
    Friend WithEvents txt_remarks As CustomTextBox.CustomTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpend_date As System.Windows.Forms.DateTimePicker
    Friend WithEvents ep As System.Windows.Forms.ErrorProvider
    Friend WithEvents dtp_EndTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtp_StartTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Chk_IsActive As System.Windows.Forms.CheckBox
    Friend WithEvents chk_SmsReq As System.Windows.Forms.CheckBox
End Class
