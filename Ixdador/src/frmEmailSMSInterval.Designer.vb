<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEmailSMSInterval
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEmailSMSInterval))
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.dtp_InPunchEndTime = New System.Windows.Forms.DateTimePicker()
        Me.dtp_InPunchStartTime = New System.Windows.Forms.DateTimePicker()
        Me.lbl_InPunch_StartTime = New System.Windows.Forms.Label()
        Me.Lbl_InPunch_EndTime = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Lbl_OutPunch_StrtTime = New System.Windows.Forms.Label()
        Me.lbl_OutPunch_EndTime = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtp_OutPunch_startTime = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dtp_OutPunch_EndTime = New System.Windows.Forms.DateTimePicker()
        Me.txt_Minute = New CustomTextBox.CustomTextBox(Me.components)
        Me.Lbl_avoidDuplicate = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ddl_StuGroup = New CustomComboBox()
        Me.pnl_Header.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Controls.Add(Me.btn_Save)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(543, 33)
        Me.pnl_Header.TabIndex = 57
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(5, 8)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(124, 14)
        Me.lbl_Header.TabIndex = 249
        Me.lbl_Header.Text = "Email/SMS Interval"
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
        Me.btn_Exit.Location = New System.Drawing.Point(461, 1)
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
        Me.btn_Save.Location = New System.Drawing.Point(379, 1)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(80, 30)
        Me.btn_Save.TabIndex = 0
        Me.btn_Save.Text = "&Save"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'dtp_InPunchEndTime
        '
        Me.dtp_InPunchEndTime.CustomFormat = "HH:mm"
        Me.dtp_InPunchEndTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_InPunchEndTime.Location = New System.Drawing.Point(411, 86)
        Me.dtp_InPunchEndTime.Name = "dtp_InPunchEndTime"
        Me.dtp_InPunchEndTime.ShowUpDown = True
        Me.dtp_InPunchEndTime.Size = New System.Drawing.Size(60, 20)
        Me.dtp_InPunchEndTime.TabIndex = 224
        Me.dtp_InPunchEndTime.Value = New Date(1900, 1, 1, 10, 30, 0, 0)
        '
        'dtp_InPunchStartTime
        '
        Me.dtp_InPunchStartTime.CustomFormat = "HH:mm"
        Me.dtp_InPunchStartTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_InPunchStartTime.Location = New System.Drawing.Point(146, 86)
        Me.dtp_InPunchStartTime.Name = "dtp_InPunchStartTime"
        Me.dtp_InPunchStartTime.ShowUpDown = True
        Me.dtp_InPunchStartTime.Size = New System.Drawing.Size(60, 20)
        Me.dtp_InPunchStartTime.TabIndex = 223
        Me.dtp_InPunchStartTime.Value = New Date(1900, 1, 1, 10, 30, 0, 0)
        '
        'lbl_InPunch_StartTime
        '
        Me.lbl_InPunch_StartTime.AutoSize = True
        Me.lbl_InPunch_StartTime.BackColor = System.Drawing.Color.Transparent
        Me.lbl_InPunch_StartTime.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_InPunch_StartTime.ForeColor = System.Drawing.Color.Black
        Me.lbl_InPunch_StartTime.Location = New System.Drawing.Point(11, 89)
        Me.lbl_InPunch_StartTime.Name = "lbl_InPunch_StartTime"
        Me.lbl_InPunch_StartTime.Size = New System.Drawing.Size(118, 14)
        Me.lbl_InPunch_StartTime.TabIndex = 225
        Me.lbl_InPunch_StartTime.Text = "In Punch Start Time"
        Me.lbl_InPunch_StartTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_InPunch_EndTime
        '
        Me.Lbl_InPunch_EndTime.AutoSize = True
        Me.Lbl_InPunch_EndTime.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_InPunch_EndTime.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_InPunch_EndTime.ForeColor = System.Drawing.Color.Black
        Me.Lbl_InPunch_EndTime.Location = New System.Drawing.Point(286, 89)
        Me.Lbl_InPunch_EndTime.Name = "Lbl_InPunch_EndTime"
        Me.Lbl_InPunch_EndTime.Size = New System.Drawing.Size(112, 14)
        Me.Lbl_InPunch_EndTime.TabIndex = 226
        Me.Lbl_InPunch_EndTime.Text = "In Punch End Time"
        Me.Lbl_InPunch_EndTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(207, 89)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(57, 14)
        Me.Label6.TabIndex = 235
        Me.Label6.Text = "(HH.mm)"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(473, 89)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 14)
        Me.Label1.TabIndex = 236
        Me.Label1.Text = "(HH.mm)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_OutPunch_StrtTime
        '
        Me.Lbl_OutPunch_StrtTime.AutoSize = True
        Me.Lbl_OutPunch_StrtTime.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_OutPunch_StrtTime.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_OutPunch_StrtTime.ForeColor = System.Drawing.Color.Black
        Me.Lbl_OutPunch_StrtTime.Location = New System.Drawing.Point(11, 119)
        Me.Lbl_OutPunch_StrtTime.Name = "Lbl_OutPunch_StrtTime"
        Me.Lbl_OutPunch_StrtTime.Size = New System.Drawing.Size(128, 14)
        Me.Lbl_OutPunch_StrtTime.TabIndex = 237
        Me.Lbl_OutPunch_StrtTime.Text = "Out Punch Start Time"
        Me.Lbl_OutPunch_StrtTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_OutPunch_EndTime
        '
        Me.lbl_OutPunch_EndTime.AutoSize = True
        Me.lbl_OutPunch_EndTime.BackColor = System.Drawing.Color.Transparent
        Me.lbl_OutPunch_EndTime.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_OutPunch_EndTime.ForeColor = System.Drawing.Color.Black
        Me.lbl_OutPunch_EndTime.Location = New System.Drawing.Point(286, 119)
        Me.lbl_OutPunch_EndTime.Name = "lbl_OutPunch_EndTime"
        Me.lbl_OutPunch_EndTime.Size = New System.Drawing.Size(122, 14)
        Me.lbl_OutPunch_EndTime.TabIndex = 238
        Me.lbl_OutPunch_EndTime.Text = "Out Punch End Time"
        Me.lbl_OutPunch_EndTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(207, 119)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 14)
        Me.Label2.TabIndex = 240
        Me.Label2.Text = "(HH.mm)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtp_OutPunch_startTime
        '
        Me.dtp_OutPunch_startTime.CustomFormat = "HH:mm"
        Me.dtp_OutPunch_startTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_OutPunch_startTime.Location = New System.Drawing.Point(146, 116)
        Me.dtp_OutPunch_startTime.Name = "dtp_OutPunch_startTime"
        Me.dtp_OutPunch_startTime.ShowUpDown = True
        Me.dtp_OutPunch_startTime.Size = New System.Drawing.Size(60, 20)
        Me.dtp_OutPunch_startTime.TabIndex = 225
        Me.dtp_OutPunch_startTime.Value = New Date(1900, 1, 1, 10, 30, 0, 0)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(473, 119)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 14)
        Me.Label3.TabIndex = 242
        Me.Label3.Text = "(HH.mm)"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtp_OutPunch_EndTime
        '
        Me.dtp_OutPunch_EndTime.CustomFormat = "HH:mm"
        Me.dtp_OutPunch_EndTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_OutPunch_EndTime.Location = New System.Drawing.Point(411, 116)
        Me.dtp_OutPunch_EndTime.Name = "dtp_OutPunch_EndTime"
        Me.dtp_OutPunch_EndTime.ShowUpDown = True
        Me.dtp_OutPunch_EndTime.Size = New System.Drawing.Size(60, 20)
        Me.dtp_OutPunch_EndTime.TabIndex = 226
        Me.dtp_OutPunch_EndTime.Value = New Date(1900, 1, 1, 10, 30, 0, 0)
        '
        'txt_Minute
        '
        Me.txt_Minute.AutoFormat = CType(0, CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS)
        Me.txt_Minute.CustomInputTypeString = Nothing
        Me.txt_Minute.DisabledBackColor = System.Drawing.Color.White
        Me.txt_Minute.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_Minute.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Minute.InputType = CType(6, CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS)
        Me.txt_Minute.IsValidated = False
        Me.txt_Minute.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Minute.Location = New System.Drawing.Point(256, 148)
        Me.txt_Minute.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Minute.MandatoryField = False
        Me.txt_Minute.MaxLength = 50
        Me.txt_Minute.Name = "txt_Minute"
        Me.txt_Minute.Precision = CType(0, CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS)
        Me.txt_Minute.RegularExpression = Nothing
        Me.txt_Minute.RegularExpressionErrorMessage = Nothing
        Me.txt_Minute.ShowMessage = True
        Me.txt_Minute.Size = New System.Drawing.Size(46, 20)
        Me.txt_Minute.TabIndex = 227
        '
        'Lbl_avoidDuplicate
        '
        Me.Lbl_avoidDuplicate.AutoSize = True
        Me.Lbl_avoidDuplicate.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_avoidDuplicate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_avoidDuplicate.ForeColor = System.Drawing.Color.Black
        Me.Lbl_avoidDuplicate.Location = New System.Drawing.Point(11, 150)
        Me.Lbl_avoidDuplicate.Name = "Lbl_avoidDuplicate"
        Me.Lbl_avoidDuplicate.Size = New System.Drawing.Size(226, 14)
        Me.Lbl_avoidDuplicate.TabIndex = 244
        Me.Lbl_avoidDuplicate.Text = "Avoid Duplicate Punch Time In (Minute)"
        Me.Lbl_avoidDuplicate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(11, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(89, 14)
        Me.Label4.TabIndex = 245
        Me.Label4.Text = "Student Group"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ddl_StuGroup
        '
        Me.ddl_StuGroup.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_StuGroup.ArrowColor = System.Drawing.Color.Black
        Me.ddl_StuGroup.BindedControl = CType(resources.GetObject("ddl_StuGroup.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_StuGroup.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
        Me.ddl_StuGroup.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_StuGroup.ColumnNum = 1
        Me.ddl_StuGroup.ColumnWidth = "121"
        Me.ddl_StuGroup.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_StuGroup.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_StuGroup.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.ddl_StuGroup.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ddl_StuGroup.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.ddl_StuGroup.DisplayMember = "Text"
        Me.ddl_StuGroup.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_StuGroup.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_StuGroup.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_StuGroup.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_StuGroup.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_StuGroup.DropDownWidth = 141
        Me.ddl_StuGroup.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddl_StuGroup.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_StuGroup.GridLineHorizontal = False
        Me.ddl_StuGroup.GridLineVertical = False
        Me.ddl_StuGroup.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_StuGroup.HighlightBorderOnMouseEvents = True
        Me.ddl_StuGroup.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_StuGroup.Location = New System.Drawing.Point(106, 45)
        Me.ddl_StuGroup.ManagingFastMouseMoving = True
        Me.ddl_StuGroup.ManagingFastMouseMovingInterval = 30
        Me.ddl_StuGroup.Name = "ddl_StuGroup"
        Me.ddl_StuGroup.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_StuGroup.SelectedItem = Nothing
        Me.ddl_StuGroup.SelectedValue = Nothing
        Me.ddl_StuGroup.Size = New System.Drawing.Size(269, 23)
        Me.ddl_StuGroup.TabIndex = 222
        Me.ddl_StuGroup.Text = "Select"
        '
        'frmEmailSMSInterval
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(543, 226)
        Me.Controls.Add(Me.ddl_StuGroup)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txt_Minute)
        Me.Controls.Add(Me.Lbl_avoidDuplicate)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dtp_OutPunch_EndTime)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dtp_OutPunch_startTime)
        Me.Controls.Add(Me.lbl_OutPunch_EndTime)
        Me.Controls.Add(Me.Lbl_OutPunch_StrtTime)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.dtp_InPunchEndTime)
        Me.Controls.Add(Me.dtp_InPunchStartTime)
        Me.Controls.Add(Me.lbl_InPunch_StartTime)
        Me.Controls.Add(Me.Lbl_InPunch_EndTime)
        Me.Controls.Add(Me.pnl_Header)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmEmailSMSInterval"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmEmailSMS_Alert"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents dtp_InPunchEndTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtp_InPunchStartTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_InPunch_StartTime As System.Windows.Forms.Label
    Friend WithEvents Lbl_InPunch_EndTime As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Lbl_OutPunch_StrtTime As System.Windows.Forms.Label
    Friend WithEvents lbl_OutPunch_EndTime As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtp_OutPunch_startTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtp_OutPunch_EndTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents txt_Minute As CustomTextBox.CustomTextBox
    Friend WithEvents Lbl_avoidDuplicate As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ddl_StuGroup As CustomComboBox
End Class
