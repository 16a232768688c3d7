<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_StudentGroupMaster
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
        Me.components = New System.ComponentModel.Container
        Me.pnl_Header = New System.Windows.Forms.Panel
        Me.lbl_Header = New System.Windows.Forms.Label
        Me.btn_Exit = New System.Windows.Forms.Button
        Me.btn_Save = New System.Windows.Forms.Button
        Me.Grp_Controls = New System.Windows.Forms.GroupBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.ddl_WeeklyOff_II = New System.Windows.Forms.ComboBox
        Me.ddl_WeeklyOff_I = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.dtp_Applicable = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.txt_CategoryName = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label4 = New System.Windows.Forms.Label
        Me.txt_Remarks = New CustomTextBox.CustomTextBox(Me.components)
        Me.dgv_WeeklyII_Status = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.Grp_RuleList = New System.Windows.Forms.GroupBox
        Me.dgv_RulesList = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.pnl_Header.SuspendLayout()
        Me.Grp_Controls.SuspendLayout()
        CType(Me.dgv_WeeklyII_Status, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Grp_RuleList.SuspendLayout()
        CType(Me.dgv_RulesList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.pnl_Header.Size = New System.Drawing.Size(770, 35)
        Me.pnl_Header.TabIndex = 6
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(3, 5)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(168, 19)
        Me.lbl_Header.TabIndex = 53
        Me.lbl_Header.Text = " Student Group Master"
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
        Me.btn_Exit.Location = New System.Drawing.Point(674, 0)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.Size = New System.Drawing.Size(93, 32)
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
        Me.btn_Save.Location = New System.Drawing.Point(579, 0)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(93, 32)
        Me.btn_Save.TabIndex = 0
        Me.btn_Save.Text = "&Save"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'Grp_Controls
        '
        Me.Grp_Controls.Controls.Add(Me.Label9)
        Me.Grp_Controls.Controls.Add(Me.ddl_WeeklyOff_II)
        Me.Grp_Controls.Controls.Add(Me.ddl_WeeklyOff_I)
        Me.Grp_Controls.Controls.Add(Me.Label5)
        Me.Grp_Controls.Controls.Add(Me.Label6)
        Me.Grp_Controls.Controls.Add(Me.Label1)
        Me.Grp_Controls.Controls.Add(Me.dtp_Applicable)
        Me.Grp_Controls.Controls.Add(Me.Label2)
        Me.Grp_Controls.Controls.Add(Me.txt_CategoryName)
        Me.Grp_Controls.Controls.Add(Me.Label4)
        Me.Grp_Controls.Controls.Add(Me.txt_Remarks)
        Me.Grp_Controls.Location = New System.Drawing.Point(5, 41)
        Me.Grp_Controls.Name = "Grp_Controls"
        Me.Grp_Controls.Size = New System.Drawing.Size(569, 86)
        Me.Grp_Controls.TabIndex = 7
        Me.Grp_Controls.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(79, 18)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(15, 14)
        Me.Label9.TabIndex = 88
        Me.Label9.Text = "*"
        '
        'ddl_WeeklyOff_II
        '
        Me.ddl_WeeklyOff_II.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddl_WeeklyOff_II.FormattingEnabled = True
        Me.ddl_WeeklyOff_II.Items.AddRange(New Object() {"Sunday", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "None"})
        Me.ddl_WeeklyOff_II.Location = New System.Drawing.Point(277, 37)
        Me.ddl_WeeklyOff_II.Name = "ddl_WeeklyOff_II"
        Me.ddl_WeeklyOff_II.Size = New System.Drawing.Size(90, 22)
        Me.ddl_WeeklyOff_II.TabIndex = 3
        '
        'ddl_WeeklyOff_I
        '
        Me.ddl_WeeklyOff_I.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddl_WeeklyOff_I.FormattingEnabled = True
        Me.ddl_WeeklyOff_I.Items.AddRange(New Object() {"Sunday", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "None"})
        Me.ddl_WeeklyOff_I.Location = New System.Drawing.Point(95, 37)
        Me.ddl_WeeklyOff_I.Name = "ddl_WeeklyOff_I"
        Me.ddl_WeeklyOff_I.Size = New System.Drawing.Size(90, 22)
        Me.ddl_WeeklyOff_I.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(5, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 14)
        Me.Label5.TabIndex = 28
        Me.Label5.Text = "Weekly Off-I"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(194, 41)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 14)
        Me.Label6.TabIndex = 29
        Me.Label6.Text = "Weekly Off-II"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(369, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 14)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "Applicable Date"
        '
        'dtp_Applicable
        '
        Me.dtp_Applicable.CustomFormat = "dd/MM/yyyy"
        Me.dtp_Applicable.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_Applicable.Location = New System.Drawing.Point(464, 12)
        Me.dtp_Applicable.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_Applicable.Name = "dtp_Applicable"
        Me.dtp_Applicable.Size = New System.Drawing.Size(103, 22)
        Me.dtp_Applicable.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(5, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 14)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "Group Name"
        '
        'txt_CategoryName
        '
        Me.txt_CategoryName.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE
        Me.txt_CategoryName.CustomInputTypeString = Nothing
        Me.txt_CategoryName.DisabledBackColor = System.Drawing.Color.White
        Me.txt_CategoryName.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_CategoryName.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_CategoryName.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.ALPHABETSWITHSPACE
        Me.txt_CategoryName.IsValidated = False
        Me.txt_CategoryName.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_CategoryName.Location = New System.Drawing.Point(95, 12)
        Me.txt_CategoryName.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_CategoryName.MandatoryField = False
        Me.txt_CategoryName.MaxLength = 50
        Me.txt_CategoryName.Name = "txt_CategoryName"
        Me.txt_CategoryName.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NONE
        Me.txt_CategoryName.RegularExpression = Nothing
        Me.txt_CategoryName.RegularExpressionErrorMessage = Nothing
        Me.txt_CategoryName.ShowMessage = True
        Me.txt_CategoryName.Size = New System.Drawing.Size(272, 22)
        Me.txt_CategoryName.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(5, 63)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 14)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "Remarks"
        '
        'txt_Remarks
        '
        Me.txt_Remarks.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE
        Me.txt_Remarks.CustomInputTypeString = Nothing
        Me.txt_Remarks.DisabledBackColor = System.Drawing.Color.White
        Me.txt_Remarks.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_Remarks.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Remarks.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.ALPHABETSWITHSPACE
        Me.txt_Remarks.IsValidated = False
        Me.txt_Remarks.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Remarks.Location = New System.Drawing.Point(95, 61)
        Me.txt_Remarks.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Remarks.MandatoryField = False
        Me.txt_Remarks.MaxLength = 200
        Me.txt_Remarks.Name = "txt_Remarks"
        Me.txt_Remarks.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NONE
        Me.txt_Remarks.RegularExpression = Nothing
        Me.txt_Remarks.RegularExpressionErrorMessage = Nothing
        Me.txt_Remarks.ShowMessage = True
        Me.txt_Remarks.Size = New System.Drawing.Size(272, 22)
        Me.txt_Remarks.TabIndex = 5
        '
        'dgv_WeeklyII_Status
        '
        Me.dgv_WeeklyII_Status.AllowUserToAddRows = False
        Me.dgv_WeeklyII_Status.AllowUserToResizeRows = False
        Me.dgv_WeeklyII_Status.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_WeeklyII_Status.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_WeeklyII_Status.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_WeeklyII_Status.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_WeeklyII_Status.CellForeColor = System.Drawing.Color.Black
        Me.dgv_WeeklyII_Status.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_WeeklyII_Status.GridDateFormat = Nothing
        Me.dgv_WeeklyII_Status.Location = New System.Drawing.Point(578, 41)
        Me.dgv_WeeklyII_Status.Name = "dgv_WeeklyII_Status"
        Me.dgv_WeeklyII_Status.RowHeadersVisible = False
        Me.dgv_WeeklyII_Status.Size = New System.Drawing.Size(190, 153)
        Me.dgv_WeeklyII_Status.TabIndex = 8
        '
        'Grp_RuleList
        '
        Me.Grp_RuleList.Controls.Add(Me.dgv_RulesList)
        Me.Grp_RuleList.Location = New System.Drawing.Point(5, 212)
        Me.Grp_RuleList.Name = "Grp_RuleList"
        Me.Grp_RuleList.Size = New System.Drawing.Size(763, 256)
        Me.Grp_RuleList.TabIndex = 9
        Me.Grp_RuleList.TabStop = False
        Me.Grp_RuleList.Text = "Time School Policy"
        '
        'dgv_RulesList
        '
        Me.dgv_RulesList.AllowUserToResizeRows = False
        Me.dgv_RulesList.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_RulesList.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_RulesList.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_RulesList.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_RulesList.CellForeColor = System.Drawing.Color.Black
        Me.dgv_RulesList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_RulesList.GridDateFormat = Nothing
        Me.dgv_RulesList.Location = New System.Drawing.Point(0, 17)
        Me.dgv_RulesList.Name = "dgv_RulesList"
        Me.dgv_RulesList.RowHeadersVisible = False
        Me.dgv_RulesList.Size = New System.Drawing.Size(763, 236)
        Me.dgv_RulesList.TabIndex = 2
        '
        'ep
        '
        Me.ep.ContainerControl = Me
        '
        'frm_StudentGroupMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(770, 469)
        Me.Controls.Add(Me.Grp_RuleList)
        Me.Controls.Add(Me.dgv_WeeklyII_Status)
        Me.Controls.Add(Me.Grp_Controls)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.Name = "frm_StudentGroupMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_StudentMaster"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        Me.Grp_Controls.ResumeLayout(False)
        Me.Grp_Controls.PerformLayout()
        CType(Me.dgv_WeeklyII_Status, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Grp_RuleList.ResumeLayout(False)
        CType(Me.dgv_RulesList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents Grp_Controls As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ddl_WeeklyOff_II As System.Windows.Forms.ComboBox
    Friend WithEvents ddl_WeeklyOff_I As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtp_Applicable As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_CategoryName As CustomTextBox.CustomTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt_Remarks As CustomTextBox.CustomTextBox
    Friend WithEvents dgv_WeeklyII_Status As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents Grp_RuleList As System.Windows.Forms.GroupBox
    Friend WithEvents dgv_RulesList As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents ep As System.Windows.Forms.ErrorProvider
End Class
