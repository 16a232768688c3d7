<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCalCulateStuAtt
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
        Me.components = New System.ComponentModel.Container
        Me.pnl_Header = New System.Windows.Forms.Panel
        Me.lbl_Header = New System.Windows.Forms.Label
        Me.btn_Exit = New System.Windows.Forms.Button
        Me.btn_CalculateAtt = New System.Windows.Forms.Button
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.dtp_CalcMonth = New System.Windows.Forms.DateTimePicker
        Me.Grp_SelectMonth = New System.Windows.Forms.GroupBox
        Me.txt_SessionName = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label1 = New System.Windows.Forms.Label
        Me.lbl_Select = New System.Windows.Forms.Label
        Me.pnl_Header.SuspendLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Grp_SelectMonth.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Controls.Add(Me.btn_CalculateAtt)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(771, 34)
        Me.pnl_Header.TabIndex = 3
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(2, 7)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(186, 16)
        Me.lbl_Header.TabIndex = 52
        Me.lbl_Header.Text = "Student Attendance Calculation"
        '
        'btn_Exit
        '
        Me.btn_Exit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Exit.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Exit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Exit.ForeColor = System.Drawing.Color.White
        Me.btn_Exit.Image = Global.Ixdador.My.Resources.Resources.close
        Me.btn_Exit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Exit.Location = New System.Drawing.Point(688, 1)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.Size = New System.Drawing.Size(80, 30)
        Me.btn_Exit.TabIndex = 1
        Me.btn_Exit.Text = "E&xit"
        Me.btn_Exit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Exit.UseVisualStyleBackColor = False
        '
        'btn_CalculateAtt
        '
        Me.btn_CalculateAtt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_CalculateAtt.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_CalculateAtt.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_CalculateAtt.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_CalculateAtt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_CalculateAtt.ForeColor = System.Drawing.Color.White
        Me.btn_CalculateAtt.Image = Global.Ixdador.My.Resources.Resources.daily
        Me.btn_CalculateAtt.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_CalculateAtt.Location = New System.Drawing.Point(522, 1)
        Me.btn_CalculateAtt.Name = "btn_CalculateAtt"
        Me.btn_CalculateAtt.Size = New System.Drawing.Size(164, 30)
        Me.btn_CalculateAtt.TabIndex = 0
        Me.btn_CalculateAtt.Text = "&Calculate Attendance"
        Me.btn_CalculateAtt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_CalculateAtt.UseVisualStyleBackColor = False
        '
        'ep
        '
        Me.ep.ContainerControl = Me
        '
        'dtp_CalcMonth
        '
        Me.dtp_CalcMonth.CalendarFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtp_CalcMonth.CustomFormat = "MMM/yyyy"
        Me.dtp_CalcMonth.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtp_CalcMonth.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_CalcMonth.Location = New System.Drawing.Point(358, 133)
        Me.dtp_CalcMonth.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_CalcMonth.Name = "dtp_CalcMonth"
        Me.dtp_CalcMonth.Size = New System.Drawing.Size(109, 27)
        Me.dtp_CalcMonth.TabIndex = 5
        '
        'Grp_SelectMonth
        '
        Me.Grp_SelectMonth.Controls.Add(Me.txt_SessionName)
        Me.Grp_SelectMonth.Controls.Add(Me.Label1)
        Me.Grp_SelectMonth.Controls.Add(Me.lbl_Select)
        Me.Grp_SelectMonth.Controls.Add(Me.dtp_CalcMonth)
        Me.Grp_SelectMonth.Location = New System.Drawing.Point(73, 85)
        Me.Grp_SelectMonth.Name = "Grp_SelectMonth"
        Me.Grp_SelectMonth.Size = New System.Drawing.Size(570, 258)
        Me.Grp_SelectMonth.TabIndex = 17
        Me.Grp_SelectMonth.TabStop = False
        '
        'txt_SessionName
        '
        Me.txt_SessionName.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_SETTINGS_NONE
        Me.txt_SessionName.CustomInputTypeString = Nothing
        Me.txt_SessionName.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SessionName.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SessionName.Enabled = False
        Me.txt_SessionName.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SessionName.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPES_SETTINGS_STRING_ONLY
        Me.txt_SessionName.IsValidated = False
        Me.txt_SessionName.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SessionName.Location = New System.Drawing.Point(165, 87)
        Me.txt_SessionName.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SessionName.MandatoryField = False
        Me.txt_SessionName.MaxLength = 100
        Me.txt_SessionName.Name = "txt_SessionName"
        Me.txt_SessionName.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_SETTINGS_ZERO
        Me.txt_SessionName.RegularExpression = Nothing
        Me.txt_SessionName.RegularExpressionErrorMessage = Nothing
        Me.txt_SessionName.ShowMessage = True
        Me.txt_SessionName.Size = New System.Drawing.Size(290, 22)
        Me.txt_SessionName.TabIndex = 18
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(62, 89)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(99, 16)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Current Session"
        '
        'lbl_Select
        '
        Me.lbl_Select.AutoSize = True
        Me.lbl_Select.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Select.Location = New System.Drawing.Point(62, 137)
        Me.lbl_Select.Name = "lbl_Select"
        Me.lbl_Select.Size = New System.Drawing.Size(290, 19)
        Me.lbl_Select.TabIndex = 16
        Me.lbl_Select.Text = "Select Month for Attendance Calculation"
        '
        'frmCalCulateStuAtt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(771, 425)
        Me.Controls.Add(Me.Grp_SelectMonth)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.Name = "frmCalCulateStuAtt"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Master Creation"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Grp_SelectMonth.ResumeLayout(False)
        Me.Grp_SelectMonth.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_CalculateAtt As System.Windows.Forms.Button
    Friend WithEvents ep As System.Windows.Forms.ErrorProvider
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents dtp_CalcMonth As System.Windows.Forms.DateTimePicker
    Friend WithEvents Grp_SelectMonth As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_Select As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_SessionName As CustomTextBox.CustomTextBox
End Class
