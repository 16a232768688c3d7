<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBackUpFingre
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBackUpFingre))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btn_UpdateSNO = New System.Windows.Forms.Button()
        Me.btn_VideoHelp = New System.Windows.Forms.Button()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.btnDeleteAdminPassword = New System.Windows.Forms.Button()
        Me.btnSetCompanyName = New System.Windows.Forms.Button()
        Me.btnSetDeviceTime = New System.Windows.Forms.Button()
        Me.cmdBackUp = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.Device = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.MyProgress = New System.Windows.Forms.ProgressBar()
        Me.chkAll = New System.Windows.Forms.CheckBox()
        Me.dgvDev = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.dgvBackupFailedDevice = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btn_Clear = New System.Windows.Forms.Button()
        Me.txt_Search = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_Search = New System.Windows.Forms.Label()
        Me.Timer_VidoHelp = New System.Windows.Forms.Timer(Me.components)
        Me.btn_ClearLog = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.Device.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.dgvDev, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.dgvBackupFailedDevice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btn_ClearLog)
        Me.Panel1.Controls.Add(Me.btn_UpdateSNO)
        Me.Panel1.Controls.Add(Me.btn_VideoHelp)
        Me.Panel1.Controls.Add(Me.lbl_Header)
        Me.Panel1.Controls.Add(Me.btnDeleteAdminPassword)
        Me.Panel1.Controls.Add(Me.btnSetCompanyName)
        Me.Panel1.Controls.Add(Me.btnSetDeviceTime)
        Me.Panel1.Controls.Add(Me.cmdBackUp)
        Me.Panel1.Controls.Add(Me.btnExit)
        Me.Panel1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(1, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(985, 34)
        Me.Panel1.TabIndex = 57
        '
        'btn_UpdateSNO
        '
        Me.btn_UpdateSNO.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_UpdateSNO.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_UpdateSNO.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_UpdateSNO.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_UpdateSNO.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_UpdateSNO.ForeColor = System.Drawing.Color.White
        Me.btn_UpdateSNO.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_UpdateSNO.Location = New System.Drawing.Point(372, 1)
        Me.btn_UpdateSNO.Name = "btn_UpdateSNO"
        Me.btn_UpdateSNO.Size = New System.Drawing.Size(107, 30)
        Me.btn_UpdateSNO.TabIndex = 71
        Me.btn_UpdateSNO.Text = "&Update Dev Sno"
        Me.btn_UpdateSNO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_UpdateSNO.UseVisualStyleBackColor = False
        '
        'btn_VideoHelp
        '
        Me.btn_VideoHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_VideoHelp.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_VideoHelp.FlatAppearance.BorderSize = 0
        Me.btn_VideoHelp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_VideoHelp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_VideoHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_VideoHelp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_VideoHelp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn_VideoHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_VideoHelp.Location = New System.Drawing.Point(287, 0)
        Me.btn_VideoHelp.Name = "btn_VideoHelp"
        Me.btn_VideoHelp.Size = New System.Drawing.Size(80, 30)
        Me.btn_VideoHelp.TabIndex = 70
        Me.btn_VideoHelp.Text = "Video Help"
        Me.btn_VideoHelp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_VideoHelp.UseVisualStyleBackColor = False
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(6, 8)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(111, 14)
        Me.lbl_Header.TabIndex = 69
        Me.lbl_Header.Text = "Device Operation"
        '
        'btnDeleteAdminPassword
        '
        Me.btnDeleteAdminPassword.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteAdminPassword.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnDeleteAdminPassword.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btnDeleteAdminPassword.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btnDeleteAdminPassword.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteAdminPassword.ForeColor = System.Drawing.Color.White
        Me.btnDeleteAdminPassword.Image = My.Resources.Resources.delete
        Me.btnDeleteAdminPassword.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDeleteAdminPassword.Location = New System.Drawing.Point(186, 1)
        Me.btnDeleteAdminPassword.Name = "btnDeleteAdminPassword"
        Me.btnDeleteAdminPassword.Size = New System.Drawing.Size(65, 30)
        Me.btnDeleteAdminPassword.TabIndex = 68
        Me.btnDeleteAdminPassword.Text = "&Delete Admin Password"
        Me.btnDeleteAdminPassword.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDeleteAdminPassword.UseVisualStyleBackColor = False
        Me.btnDeleteAdminPassword.Visible = False
        '
        'btnSetCompanyName
        '
        Me.btnSetCompanyName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSetCompanyName.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnSetCompanyName.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btnSetCompanyName.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btnSetCompanyName.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSetCompanyName.ForeColor = System.Drawing.Color.White
        Me.btnSetCompanyName.Image = My.Resources.Resources.agency_icon
        Me.btnSetCompanyName.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSetCompanyName.Location = New System.Drawing.Point(691, 1)
        Me.btnSetCompanyName.Name = "btnSetCompanyName"
        Me.btnSetCompanyName.Size = New System.Drawing.Size(147, 30)
        Me.btnSetCompanyName.TabIndex = 67
        Me.btnSetCompanyName.Text = "&Set Company Name"
        Me.btnSetCompanyName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSetCompanyName.UseVisualStyleBackColor = False
        '
        'btnSetDeviceTime
        '
        Me.btnSetDeviceTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSetDeviceTime.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnSetDeviceTime.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btnSetDeviceTime.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btnSetDeviceTime.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSetDeviceTime.ForeColor = System.Drawing.Color.White
        Me.btnSetDeviceTime.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSetDeviceTime.Location = New System.Drawing.Point(581, 1)
        Me.btnSetDeviceTime.Name = "btnSetDeviceTime"
        Me.btnSetDeviceTime.Size = New System.Drawing.Size(108, 30)
        Me.btnSetDeviceTime.TabIndex = 66
        Me.btnSetDeviceTime.Text = "&Set Device Time"
        Me.btnSetDeviceTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSetDeviceTime.UseVisualStyleBackColor = False
        '
        'cmdBackUp
        '
        Me.cmdBackUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdBackUp.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdBackUp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.cmdBackUp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.cmdBackUp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBackUp.ForeColor = System.Drawing.Color.White
        Me.cmdBackUp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdBackUp.Location = New System.Drawing.Point(840, 1)
        Me.cmdBackUp.Name = "cmdBackUp"
        Me.cmdBackUp.Size = New System.Drawing.Size(60, 30)
        Me.cmdBackUp.TabIndex = 65
        Me.cmdBackUp.Text = "&BackUp"
        Me.cmdBackUp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdBackUp.UseVisualStyleBackColor = False
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnExit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btnExit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExit.ForeColor = System.Drawing.Color.White
        Me.btnExit.Image = My.Resources.Resources.close
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExit.Location = New System.Drawing.Point(902, 1)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(80, 30)
        Me.btnExit.TabIndex = 64
        Me.btnExit.Text = "&Exit"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'Device
        '
        Me.Device.Controls.Add(Me.TabPage1)
        Me.Device.Controls.Add(Me.TabPage2)
        Me.Device.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Device.Location = New System.Drawing.Point(3, 48)
        Me.Device.Name = "Device"
        Me.Device.SelectedIndex = 0
        Me.Device.Size = New System.Drawing.Size(984, 552)
        Me.Device.TabIndex = 65
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.lblStatus)
        Me.TabPage1.Controls.Add(Me.MyProgress)
        Me.TabPage1.Controls.Add(Me.chkAll)
        Me.TabPage1.Controls.Add(Me.dgvDev)
        Me.TabPage1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(976, 525)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Devices For Backup "
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.Blue
        Me.lblStatus.Location = New System.Drawing.Point(9, 478)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(51, 16)
        Me.lblStatus.TabIndex = 68
        Me.lblStatus.Text = "Status"
        '
        'MyProgress
        '
        Me.MyProgress.Location = New System.Drawing.Point(4, 498)
        Me.MyProgress.Name = "MyProgress"
        Me.MyProgress.Size = New System.Drawing.Size(970, 23)
        Me.MyProgress.TabIndex = 67
        '
        'chkAll
        '
        Me.chkAll.AutoSize = True
        Me.chkAll.Location = New System.Drawing.Point(18, 10)
        Me.chkAll.Name = "chkAll"
        Me.chkAll.Size = New System.Drawing.Size(15, 14)
        Me.chkAll.TabIndex = 66
        Me.chkAll.UseVisualStyleBackColor = True
        '
        'dgvDev
        '
        Me.dgvDev.AllowUserToAddRows = False
        Me.dgvDev.AllowUserToDeleteRows = False
        Me.dgvDev.AllowUserToResizeRows = False
        Me.dgvDev.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvDev.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgvDev.CellBackgroundColor = System.Drawing.Color.RoyalBlue
        Me.dgvDev.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgvDev.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgvDev.CellForeColor = System.Drawing.Color.White
        Me.dgvDev.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDev.GridDateFormat = Nothing
        Me.dgvDev.Location = New System.Drawing.Point(3, 3)
        Me.dgvDev.Name = "dgvDev"
        Me.dgvDev.RowHeadersVisible = False
        Me.dgvDev.Size = New System.Drawing.Size(969, 472)
        Me.dgvDev.TabIndex = 65
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.dgvBackupFailedDevice)
        Me.TabPage2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(976, 525)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Backup Failed Device"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'dgvBackupFailedDevice
        '
        Me.dgvBackupFailedDevice.AllowUserToAddRows = False
        Me.dgvBackupFailedDevice.AllowUserToDeleteRows = False
        Me.dgvBackupFailedDevice.AllowUserToResizeRows = False
        Me.dgvBackupFailedDevice.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvBackupFailedDevice.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgvBackupFailedDevice.CellBackgroundColor = System.Drawing.Color.RoyalBlue
        Me.dgvBackupFailedDevice.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgvBackupFailedDevice.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgvBackupFailedDevice.CellForeColor = System.Drawing.Color.White
        Me.dgvBackupFailedDevice.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvBackupFailedDevice.GridDateFormat = Nothing
        Me.dgvBackupFailedDevice.Location = New System.Drawing.Point(4, 4)
        Me.dgvBackupFailedDevice.Name = "dgvBackupFailedDevice"
        Me.dgvBackupFailedDevice.RowHeadersVisible = False
        Me.dgvBackupFailedDevice.Size = New System.Drawing.Size(969, 511)
        Me.dgvBackupFailedDevice.TabIndex = 66
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btn_Clear)
        Me.Panel2.Controls.Add(Me.txt_Search)
        Me.Panel2.Controls.Add(Me.lbl_Search)
        Me.Panel2.Location = New System.Drawing.Point(357, 43)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(628, 27)
        Me.Panel2.TabIndex = 70
        '
        'btn_Clear
        '
        Me.btn_Clear.BackColor = System.Drawing.Color.Transparent
        Me.btn_Clear.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_Clear.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Clear.ForeColor = System.Drawing.Color.White
        Me.btn_Clear.Image = My.Resources.Resources.cross_script
        Me.btn_Clear.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Clear.Location = New System.Drawing.Point(3, 4)
        Me.btn_Clear.Name = "btn_Clear"
        Me.btn_Clear.Size = New System.Drawing.Size(23, 20)
        Me.btn_Clear.TabIndex = 28
        Me.btn_Clear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Clear.UseVisualStyleBackColor = False
        '
        'txt_Search
        '
        Me.txt_Search.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_SETTINGS_NONE
        Me.txt_Search.CustomInputTypeString = Nothing
        Me.txt_Search.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Search.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Search.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Search.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Search.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPES_SETTINGS_ANY
        Me.txt_Search.IsValidated = False
        Me.txt_Search.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Search.Location = New System.Drawing.Point(29, 2)
        Me.txt_Search.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Search.MandatoryField = False
        Me.txt_Search.Name = "txt_Search"
        Me.txt_Search.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_SETTINGS_NONE
        Me.txt_Search.RegularExpression = Nothing
        Me.txt_Search.RegularExpressionErrorMessage = Nothing
        Me.txt_Search.ShowMessage = True
        Me.txt_Search.Size = New System.Drawing.Size(202, 22)
        Me.txt_Search.TabIndex = 1
        '
        'lbl_Search
        '
        Me.lbl_Search.AutoSize = True
        Me.lbl_Search.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Search.Location = New System.Drawing.Point(237, 7)
        Me.lbl_Search.Name = "lbl_Search"
        Me.lbl_Search.Size = New System.Drawing.Size(42, 14)
        Me.lbl_Search.TabIndex = 0
        Me.lbl_Search.Text = "Label1"
        '
        'Timer_VidoHelp
        '
        Me.Timer_VidoHelp.Enabled = True
        Me.Timer_VidoHelp.Interval = 700
        '
        'btn_ClearLog
        '
        Me.btn_ClearLog.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_ClearLog.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_ClearLog.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_ClearLog.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_ClearLog.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_ClearLog.ForeColor = System.Drawing.Color.White
        Me.btn_ClearLog.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClearLog.Location = New System.Drawing.Point(481, 1)
        Me.btn_ClearLog.Name = "btn_ClearLog"
        Me.btn_ClearLog.Size = New System.Drawing.Size(98, 30)
        Me.btn_ClearLog.TabIndex = 72
        Me.btn_ClearLog.Text = "&Empty Att Log"
        Me.btn_ClearLog.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearLog.UseVisualStyleBackColor = False
        '
        'frmBackUpFingre
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(985, 600)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Device)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmBackUpFingre"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Download punch from connected device"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Device.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.dgvDev, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.dgvBackupFailedDevice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdBackUp As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnSetCompanyName As System.Windows.Forms.Button
    Friend WithEvents btnSetDeviceTime As System.Windows.Forms.Button
    Friend WithEvents btnDeleteAdminPassword As System.Windows.Forms.Button
    Friend WithEvents Device As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents MyProgress As System.Windows.Forms.ProgressBar
    Friend WithEvents dgvDev As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents dgvBackupFailedDevice As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents chkAll As System.Windows.Forms.CheckBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txt_Search As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_Search As System.Windows.Forms.Label
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents btn_VideoHelp As System.Windows.Forms.Button
    Friend WithEvents btn_Clear As System.Windows.Forms.Button
    Friend WithEvents Timer_VidoHelp As System.Windows.Forms.Timer
    Friend WithEvents btn_UpdateSNO As System.Windows.Forms.Button
    Friend WithEvents btn_ClearLog As System.Windows.Forms.Button
End Class
