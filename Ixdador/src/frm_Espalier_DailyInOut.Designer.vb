<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Espalier_DailyInOut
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
        Me.TC_Filteration = New System.Windows.Forms.TabControl()
        Me.tp_Employee = New System.Windows.Forms.TabPage()
        Me.lbl_noemp = New System.Windows.Forms.Label()
        Me.chk_AllEmp = New System.Windows.Forms.CheckBox()
        Me.lblNoOfEmp = New System.Windows.Forms.Label()
        Me.lbl_Search = New System.Windows.Forms.Label()
        Me.btn_Clear = New System.Windows.Forms.Button()
        Me.txt_Search = New CustomTextBox.CustomTextBox(Me.components)
        Me.dgv_EmpList = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.tb_spalier = New System.Windows.Forms.TabPage()
        Me.Lbl_TotRec = New System.Windows.Forms.Label()
        Me.dgv_spalier = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.Lbl_Header = New System.Windows.Forms.Label()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_Generate = New System.Windows.Forms.Button()
        Me.dtp_From = New System.Windows.Forms.DateTimePicker()
        Me.Lbl_DateTill = New System.Windows.Forms.Label()
        Me.dtp_Till = New System.Windows.Forms.DateTimePicker()
        Me.Lbl_FromDate = New System.Windows.Forms.Label()
        Me.Grp_Selection = New System.Windows.Forms.GroupBox()
        Me.chk_Hrms = New System.Windows.Forms.CheckBox()
        Me.chk_Darwinbox = New System.Windows.Forms.CheckBox()
        Me.chk_Dashboard = New System.Windows.Forms.CheckBox()
        Me.TC_Filteration.SuspendLayout()
        Me.tp_Employee.SuspendLayout()
        CType(Me.dgv_EmpList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tb_spalier.SuspendLayout()
        CType(Me.dgv_spalier, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_Header.SuspendLayout()
        Me.Grp_Selection.SuspendLayout()
        Me.SuspendLayout()
        '
        'TC_Filteration
        '
        Me.TC_Filteration.Controls.Add(Me.tp_Employee)
        Me.TC_Filteration.Controls.Add(Me.tb_spalier)
        Me.TC_Filteration.Location = New System.Drawing.Point(3, 82)
        Me.TC_Filteration.Name = "TC_Filteration"
        Me.TC_Filteration.SelectedIndex = 0
        Me.TC_Filteration.Size = New System.Drawing.Size(679, 390)
        Me.TC_Filteration.TabIndex = 0
        '
        'tp_Employee
        '
        Me.tp_Employee.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_Employee.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp_Employee.Controls.Add(Me.lbl_noemp)
        Me.tp_Employee.Controls.Add(Me.chk_AllEmp)
        Me.tp_Employee.Controls.Add(Me.lblNoOfEmp)
        Me.tp_Employee.Controls.Add(Me.lbl_Search)
        Me.tp_Employee.Controls.Add(Me.btn_Clear)
        Me.tp_Employee.Controls.Add(Me.txt_Search)
        Me.tp_Employee.Controls.Add(Me.dgv_EmpList)
        Me.tp_Employee.Location = New System.Drawing.Point(4, 23)
        Me.tp_Employee.Name = "tp_Employee"
        Me.tp_Employee.Size = New System.Drawing.Size(671, 363)
        Me.tp_Employee.TabIndex = 7
        Me.tp_Employee.Text = " Employee            "
        Me.tp_Employee.ToolTipText = "Select Employee"
        Me.tp_Employee.UseVisualStyleBackColor = True
        '
        'lbl_noemp
        '
        Me.lbl_noemp.AutoSize = True
        Me.lbl_noemp.BackColor = System.Drawing.Color.Transparent
        Me.lbl_noemp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_noemp.ForeColor = System.Drawing.Color.White
        Me.lbl_noemp.Location = New System.Drawing.Point(550, 10)
        Me.lbl_noemp.Name = "lbl_noemp"
        Me.lbl_noemp.Size = New System.Drawing.Size(35, 14)
        Me.lbl_noemp.TabIndex = 30
        Me.lbl_noemp.Text = "Total"
        Me.lbl_noemp.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chk_AllEmp
        '
        Me.chk_AllEmp.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllEmp.Checked = True
        Me.chk_AllEmp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllEmp.ForeColor = System.Drawing.Color.Black
        Me.chk_AllEmp.Location = New System.Drawing.Point(296, 6)
        Me.chk_AllEmp.Name = "chk_AllEmp"
        Me.chk_AllEmp.Size = New System.Drawing.Size(17, 19)
        Me.chk_AllEmp.TabIndex = 29
        Me.chk_AllEmp.UseVisualStyleBackColor = False
        '
        'lblNoOfEmp
        '
        Me.lblNoOfEmp.AutoSize = True
        Me.lblNoOfEmp.BackColor = System.Drawing.Color.Transparent
        Me.lblNoOfEmp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNoOfEmp.ForeColor = System.Drawing.Color.White
        Me.lblNoOfEmp.Location = New System.Drawing.Point(500, 10)
        Me.lblNoOfEmp.Name = "lblNoOfEmp"
        Me.lblNoOfEmp.Size = New System.Drawing.Size(43, 14)
        Me.lblNoOfEmp.TabIndex = 28
        Me.lblNoOfEmp.Text = "Total :"
        Me.lblNoOfEmp.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_Search
        '
        Me.lbl_Search.AutoSize = True
        Me.lbl_Search.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Search.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Search.ForeColor = System.Drawing.Color.White
        Me.lbl_Search.Location = New System.Drawing.Point(180, 11)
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
        Me.btn_Clear.Location = New System.Drawing.Point(2, 7)
        Me.btn_Clear.Name = "btn_Clear"
        Me.btn_Clear.Size = New System.Drawing.Size(26, 20)
        Me.btn_Clear.TabIndex = 25
        Me.btn_Clear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Clear.UseVisualStyleBackColor = False
        '
        'txt_Search
        '
        Me.txt_Search.AutoFormat = CType(0, CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS)
        Me.txt_Search.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Search.CustomInputTypeString = Nothing
        Me.txt_Search.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Search.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Search.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Search.ForeColor = System.Drawing.Color.Black
        Me.txt_Search.InputType = CType(7, CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS)
        Me.txt_Search.IsValidated = False
        Me.txt_Search.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Search.Location = New System.Drawing.Point(29, 6)
        Me.txt_Search.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Search.MandatoryField = False
        Me.txt_Search.MaxLength = 20
        Me.txt_Search.Name = "txt_Search"
        Me.txt_Search.Precision = CType(0, CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS)
        Me.txt_Search.RegularExpression = Nothing
        Me.txt_Search.RegularExpressionErrorMessage = Nothing
        Me.txt_Search.ShowMessage = True
        Me.txt_Search.Size = New System.Drawing.Size(149, 22)
        Me.txt_Search.TabIndex = 24
        '
        'dgv_EmpList
        '
        Me.dgv_EmpList.AllowUserToAddRows = False
        Me.dgv_EmpList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgv_EmpList.BackgroundColor = System.Drawing.Color.White
        Me.dgv_EmpList.CellBackgroundColor = System.Drawing.Color.White
        Me.dgv_EmpList.CellEditColorAfter = System.Drawing.Color.White
        Me.dgv_EmpList.CellEditColorBegin = System.Drawing.Color.White
        Me.dgv_EmpList.CellForeColor = System.Drawing.Color.Black
        Me.dgv_EmpList.GridDateFormat = Nothing
        Me.dgv_EmpList.Location = New System.Drawing.Point(-1, 31)
        Me.dgv_EmpList.Name = "dgv_EmpList"
        Me.dgv_EmpList.RowHeadersVisible = False
        Me.dgv_EmpList.Size = New System.Drawing.Size(672, 334)
        Me.dgv_EmpList.TabIndex = 23
        '
        'tb_spalier
        '
        Me.tb_spalier.Controls.Add(Me.Lbl_TotRec)
        Me.tb_spalier.Controls.Add(Me.dgv_spalier)
        Me.tb_spalier.Location = New System.Drawing.Point(4, 23)
        Me.tb_spalier.Name = "tb_spalier"
        Me.tb_spalier.Size = New System.Drawing.Size(671, 363)
        Me.tb_spalier.TabIndex = 8
        Me.tb_spalier.Text = "Punch Detail         "
        Me.tb_spalier.UseVisualStyleBackColor = True
        '
        'Lbl_TotRec
        '
        Me.Lbl_TotRec.AutoSize = True
        Me.Lbl_TotRec.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_TotRec.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_TotRec.ForeColor = System.Drawing.Color.Black
        Me.Lbl_TotRec.Location = New System.Drawing.Point(461, 3)
        Me.Lbl_TotRec.Name = "Lbl_TotRec"
        Me.Lbl_TotRec.Size = New System.Drawing.Size(35, 14)
        Me.Lbl_TotRec.TabIndex = 31
        Me.Lbl_TotRec.Text = "Total"
        Me.Lbl_TotRec.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'dgv_spalier
        '
        Me.dgv_spalier.AllowUserToAddRows = False
        Me.dgv_spalier.AllowUserToDeleteRows = False
        Me.dgv_spalier.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgv_spalier.BackgroundColor = System.Drawing.Color.White
        Me.dgv_spalier.CellBackgroundColor = System.Drawing.Color.White
        Me.dgv_spalier.CellEditColorAfter = System.Drawing.Color.White
        Me.dgv_spalier.CellEditColorBegin = System.Drawing.Color.White
        Me.dgv_spalier.CellForeColor = System.Drawing.Color.Black
        Me.dgv_spalier.GridDateFormat = Nothing
        Me.dgv_spalier.Location = New System.Drawing.Point(-1, 22)
        Me.dgv_spalier.Name = "dgv_spalier"
        Me.dgv_spalier.ReadOnly = True
        Me.dgv_spalier.RowHeadersVisible = False
        Me.dgv_spalier.Size = New System.Drawing.Size(672, 342)
        Me.dgv_spalier.TabIndex = 24
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.pnl_Header.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.btn_Save)
        Me.pnl_Header.Controls.Add(Me.Lbl_Header)
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Controls.Add(Me.btn_Generate)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(689, 34)
        Me.pnl_Header.TabIndex = 2
        '
        'btn_Save
        '
        Me.btn_Save.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Save.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.btn_Save.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Save.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Save.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Save.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Save.ForeColor = System.Drawing.Color.White
        Me.btn_Save.Image = My.Resources.Resources.Save_icon
        Me.btn_Save.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Save.Location = New System.Drawing.Point(523, 1)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(80, 30)
        Me.btn_Save.TabIndex = 13
        Me.btn_Save.Text = "&Save"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'Lbl_Header
        '
        Me.Lbl_Header.AutoSize = True
        Me.Lbl_Header.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Header.ForeColor = System.Drawing.Color.White
        Me.Lbl_Header.Location = New System.Drawing.Point(5, 9)
        Me.Lbl_Header.Name = "Lbl_Header"
        Me.Lbl_Header.Size = New System.Drawing.Size(46, 16)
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
        Me.btn_Exit.Location = New System.Drawing.Point(605, 1)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.Size = New System.Drawing.Size(80, 30)
        Me.btn_Exit.TabIndex = 1
        Me.btn_Exit.Text = "E&xit"
        Me.btn_Exit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Exit.UseVisualStyleBackColor = False
        '
        'btn_Generate
        '
        Me.btn_Generate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Generate.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.btn_Generate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_Generate.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Generate.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Generate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Generate.ForeColor = System.Drawing.Color.White
        Me.btn_Generate.Image = My.Resources.Resources.Save_icon
        Me.btn_Generate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Generate.Location = New System.Drawing.Point(441, 1)
        Me.btn_Generate.Name = "btn_Generate"
        Me.btn_Generate.Size = New System.Drawing.Size(80, 30)
        Me.btn_Generate.TabIndex = 0
        Me.btn_Generate.Text = "&Get Data"
        Me.btn_Generate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Generate.UseVisualStyleBackColor = False
        '
        'dtp_From
        '
        Me.dtp_From.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtp_From.CustomFormat = "dd/MM/yyyy"
        Me.dtp_From.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_From.Location = New System.Drawing.Point(89, 49)
        Me.dtp_From.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_From.Name = "dtp_From"
        Me.dtp_From.Size = New System.Drawing.Size(104, 22)
        Me.dtp_From.TabIndex = 41
        '
        'Lbl_DateTill
        '
        Me.Lbl_DateTill.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_DateTill.AutoSize = True
        Me.Lbl_DateTill.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_DateTill.ForeColor = System.Drawing.Color.White
        Me.Lbl_DateTill.Location = New System.Drawing.Point(209, 52)
        Me.Lbl_DateTill.Name = "Lbl_DateTill"
        Me.Lbl_DateTill.Size = New System.Drawing.Size(51, 14)
        Me.Lbl_DateTill.TabIndex = 44
        Me.Lbl_DateTill.Text = "Till Date"
        '
        'dtp_Till
        '
        Me.dtp_Till.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtp_Till.CustomFormat = "dd/MM/yyyy"
        Me.dtp_Till.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_Till.Location = New System.Drawing.Point(266, 49)
        Me.dtp_Till.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_Till.Name = "dtp_Till"
        Me.dtp_Till.Size = New System.Drawing.Size(109, 22)
        Me.dtp_Till.TabIndex = 42
        '
        'Lbl_FromDate
        '
        Me.Lbl_FromDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_FromDate.AutoSize = True
        Me.Lbl_FromDate.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_FromDate.ForeColor = System.Drawing.Color.White
        Me.Lbl_FromDate.Location = New System.Drawing.Point(12, 52)
        Me.Lbl_FromDate.Name = "Lbl_FromDate"
        Me.Lbl_FromDate.Size = New System.Drawing.Size(64, 14)
        Me.Lbl_FromDate.TabIndex = 43
        Me.Lbl_FromDate.Text = "Date From"
        '
        'Grp_Selection
        '
        Me.Grp_Selection.Controls.Add(Me.chk_Hrms)
        Me.Grp_Selection.Controls.Add(Me.chk_Darwinbox)
        Me.Grp_Selection.Controls.Add(Me.chk_Dashboard)
        Me.Grp_Selection.ForeColor = System.Drawing.Color.White
        Me.Grp_Selection.Location = New System.Drawing.Point(394, 38)
        Me.Grp_Selection.Name = "Grp_Selection"
        Me.Grp_Selection.Size = New System.Drawing.Size(292, 37)
        Me.Grp_Selection.TabIndex = 50
        Me.Grp_Selection.TabStop = False
        Me.Grp_Selection.Text = "Save For"
        Me.Grp_Selection.Visible = False
        '
        'chk_Hrms
        '
        Me.chk_Hrms.AutoSize = True
        Me.chk_Hrms.Checked = True
        Me.chk_Hrms.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_Hrms.ForeColor = System.Drawing.Color.White
        Me.chk_Hrms.Location = New System.Drawing.Point(51, 14)
        Me.chk_Hrms.Name = "chk_Hrms"
        Me.chk_Hrms.Size = New System.Drawing.Size(57, 18)
        Me.chk_Hrms.TabIndex = 45
        Me.chk_Hrms.Text = "HRMS"
        Me.chk_Hrms.UseVisualStyleBackColor = True
        '
        'chk_Darwinbox
        '
        Me.chk_Darwinbox.AutoSize = True
        Me.chk_Darwinbox.Checked = True
        Me.chk_Darwinbox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_Darwinbox.ForeColor = System.Drawing.Color.White
        Me.chk_Darwinbox.Location = New System.Drawing.Point(203, 14)
        Me.chk_Darwinbox.Name = "chk_Darwinbox"
        Me.chk_Darwinbox.Size = New System.Drawing.Size(83, 18)
        Me.chk_Darwinbox.TabIndex = 47
        Me.chk_Darwinbox.Text = "Darwinbox"
        Me.chk_Darwinbox.UseVisualStyleBackColor = True
        '
        'chk_Dashboard
        '
        Me.chk_Dashboard.AutoSize = True
        Me.chk_Dashboard.Checked = True
        Me.chk_Dashboard.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_Dashboard.ForeColor = System.Drawing.Color.White
        Me.chk_Dashboard.Location = New System.Drawing.Point(114, 14)
        Me.chk_Dashboard.Name = "chk_Dashboard"
        Me.chk_Dashboard.Size = New System.Drawing.Size(83, 18)
        Me.chk_Dashboard.TabIndex = 46
        Me.chk_Dashboard.Text = "Dashboard"
        Me.chk_Dashboard.UseVisualStyleBackColor = True
        '
        'frm_Espalier_DailyInOut
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(689, 475)
        Me.Controls.Add(Me.Grp_Selection)
        Me.Controls.Add(Me.dtp_From)
        Me.Controls.Add(Me.Lbl_DateTill)
        Me.Controls.Add(Me.dtp_Till)
        Me.Controls.Add(Me.Lbl_FromDate)
        Me.Controls.Add(Me.pnl_Header)
        Me.Controls.Add(Me.TC_Filteration)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_Espalier_DailyInOut"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TC_Filteration.ResumeLayout(False)
        Me.tp_Employee.ResumeLayout(False)
        Me.tp_Employee.PerformLayout()
        CType(Me.dgv_EmpList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tb_spalier.ResumeLayout(False)
        Me.tb_spalier.PerformLayout()
        CType(Me.dgv_spalier, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        Me.Grp_Selection.ResumeLayout(False)
        Me.Grp_Selection.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TC_Filteration As System.Windows.Forms.TabControl
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Generate As System.Windows.Forms.Button
    Friend WithEvents Lbl_Header As System.Windows.Forms.Label
    Friend WithEvents tp_Employee As System.Windows.Forms.TabPage
    Friend WithEvents dgv_EmpList As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents lbl_Search As System.Windows.Forms.Label
    Friend WithEvents btn_Clear As System.Windows.Forms.Button
    Friend WithEvents txt_Search As CustomTextBox.CustomTextBox
    Friend WithEvents lblNoOfEmp As System.Windows.Forms.Label
    Friend WithEvents chk_AllEmp As System.Windows.Forms.CheckBox
    Friend WithEvents dtp_From As System.Windows.Forms.DateTimePicker
    Friend WithEvents Lbl_DateTill As System.Windows.Forms.Label
    Friend WithEvents dtp_Till As System.Windows.Forms.DateTimePicker
    Friend WithEvents Lbl_FromDate As System.Windows.Forms.Label
    Friend WithEvents tb_spalier As System.Windows.Forms.TabPage
    Friend WithEvents dgv_spalier As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents lbl_noemp As System.Windows.Forms.Label
    Friend WithEvents Lbl_TotRec As System.Windows.Forms.Label
    Friend WithEvents Grp_Selection As System.Windows.Forms.GroupBox
    Friend WithEvents chk_Hrms As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Darwinbox As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Dashboard As System.Windows.Forms.CheckBox
End Class
