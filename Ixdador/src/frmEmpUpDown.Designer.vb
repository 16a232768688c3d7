<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEmpUpDown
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEmpUpDown))
        Me.btnExit = New System.Windows.Forms.Button
        Me.pnl_Header = New System.Windows.Forms.Panel
        Me.btnOperation = New System.Windows.Forms.Button
        Me.dgvDisp = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.lblMessage = New System.Windows.Forms.Label
        Me.lblDT = New System.Windows.Forms.Label
        Me.cboDt = New CustomComboBox
        Me.cbAdmin = New System.Windows.Forms.CheckBox
        Me.lbl_Search = New System.Windows.Forms.Label
        Me.txt_Search = New CustomTextBox.CustomTextBox(Me.components)
        Me.btn_Clear = New System.Windows.Forms.Button
        Me.chk_All = New System.Windows.Forms.CheckBox
        Me.pnl_Header.SuspendLayout()
        CType(Me.dgvDisp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnExit
        '
        Me.btnExit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btnExit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExit.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.ForeColor = System.Drawing.Color.White
        Me.btnExit.Image = Global.Ixdador.My.Resources.Resources.close
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExit.Location = New System.Drawing.Point(826, 0)
        Me.btnExit.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(80, 30)
        Me.btnExit.TabIndex = 1
        Me.btnExit.Text = "E&xit"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.btnExit)
        Me.pnl_Header.Controls.Add(Me.btnOperation)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(2, 0)
        Me.pnl_Header.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(911, 33)
        Me.pnl_Header.TabIndex = 4
        '
        'btnOperation
        '
        Me.btnOperation.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btnOperation.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btnOperation.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOperation.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOperation.ForeColor = System.Drawing.Color.White
        Me.btnOperation.Image = Global.Ixdador.My.Resources.Resources.import
        Me.btnOperation.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOperation.Location = New System.Drawing.Point(744, 0)
        Me.btnOperation.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnOperation.Name = "btnOperation"
        Me.btnOperation.Size = New System.Drawing.Size(80, 30)
        Me.btnOperation.TabIndex = 0
        Me.btnOperation.Text = "&Browse"
        Me.btnOperation.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOperation.UseVisualStyleBackColor = True
        '
        'dgvDisp
        '
        Me.dgvDisp.AllowUserToAddRows = False
        Me.dgvDisp.AllowUserToDeleteRows = False
        Me.dgvDisp.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgvDisp.CellBackgroundColor = System.Drawing.Color.RoyalBlue
        Me.dgvDisp.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgvDisp.CellEditColorBegin = System.Drawing.Color.LightYellow
        Me.dgvDisp.CellForeColor = System.Drawing.Color.SeaShell
        Me.dgvDisp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDisp.GridDateFormat = Nothing
        Me.dgvDisp.Location = New System.Drawing.Point(2, 89)
        Me.dgvDisp.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dgvDisp.MultiSelect = False
        Me.dgvDisp.Name = "dgvDisp"
        Me.dgvDisp.RowHeadersVisible = False
        Me.dgvDisp.Size = New System.Drawing.Size(910, 499)
        Me.dgvDisp.TabIndex = 0
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.ForeColor = System.Drawing.Color.Blue
        Me.lblMessage.Location = New System.Drawing.Point(418, 69)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(58, 16)
        Me.lblMessage.TabIndex = 61
        Me.lblMessage.Text = "Message"
        Me.lblMessage.Visible = False
        '
        'lblDT
        '
        Me.lblDT.AutoSize = True
        Me.lblDT.Location = New System.Drawing.Point(634, 67)
        Me.lblDT.Name = "lblDT"
        Me.lblDT.Size = New System.Drawing.Size(117, 16)
        Me.lblDT.TabIndex = 62
        Me.lblDT.Text = "Select backup Date"
        Me.lblDT.Visible = False
        '
        'cboDt
        '
        Me.cboDt.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboDt.ArrowColor = System.Drawing.Color.Black
        Me.cboDt.BindedControl = CType(resources.GetObject("cboDt.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.cboDt.BorderStyle = CustomComboBox.TipiBordi.[Single]
        Me.cboDt.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cboDt.ColumnNum = 1
        Me.cboDt.ColumnWidth = "121"
        Me.cboDt.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboDt.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cboDt.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cboDt.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cboDt.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cboDt.DisplayMember = "Text"
        Me.cboDt.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboDt.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.cboDt.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cboDt.DropDownForeColor = System.Drawing.Color.Black
        Me.cboDt.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.cboDt.DropDownWidth = 141
        Me.cboDt.GridLineColor = System.Drawing.Color.LightGray
        Me.cboDt.GridLineHorizontal = False
        Me.cboDt.GridLineVertical = False
        Me.cboDt.HighlightBorderColor = System.Drawing.Color.Blue
        Me.cboDt.HighlightBorderOnMouseEvents = True
        Me.cboDt.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.cboDt.Location = New System.Drawing.Point(753, 63)
        Me.cboDt.ManagingFastMouseMoving = True
        Me.cboDt.ManagingFastMouseMovingInterval = 30
        Me.cboDt.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cboDt.Name = "cboDt"
        Me.cboDt.NormalBorderColor = System.Drawing.Color.Black
        Me.cboDt.SelectedItem = Nothing
        Me.cboDt.SelectedValue = Nothing
        Me.cboDt.Size = New System.Drawing.Size(160, 24)
        Me.cboDt.TabIndex = 2
        Me.cboDt.Visible = False
        '
        'cbAdmin
        '
        Me.cbAdmin.AutoSize = True
        Me.cbAdmin.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbAdmin.ForeColor = System.Drawing.Color.Red
        Me.cbAdmin.Location = New System.Drawing.Point(747, 37)
        Me.cbAdmin.Name = "cbAdmin"
        Me.cbAdmin.Size = New System.Drawing.Size(169, 20)
        Me.cbAdmin.TabIndex = 3
        Me.cbAdmin.Text = "User as Administrator"
        Me.cbAdmin.UseVisualStyleBackColor = True
        Me.cbAdmin.Visible = False
        '
        'lbl_Search
        '
        Me.lbl_Search.AutoSize = True
        Me.lbl_Search.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Search.ForeColor = System.Drawing.Color.DodgerBlue
        Me.lbl_Search.Location = New System.Drawing.Point(14, 41)
        Me.lbl_Search.Name = "lbl_Search"
        Me.lbl_Search.Size = New System.Drawing.Size(48, 16)
        Me.lbl_Search.TabIndex = 250
        Me.lbl_Search.Text = "Search"
        '
        'txt_Search
        '
        Me.txt_Search.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.AUTOFORMAT_NONE
        Me.txt_Search.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Search.CustomInputTypeString = Nothing
        Me.txt_Search.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Search.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Search.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Search.ForeColor = System.Drawing.Color.Black
        Me.txt_Search.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.INPUT_TYPE_STRING_NONSPACE
        Me.txt_Search.IsValidated = False
        Me.txt_Search.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Search.Location = New System.Drawing.Point(4, 64)
        Me.txt_Search.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Search.MandatoryField = False
        Me.txt_Search.MaxLength = 20
        Me.txt_Search.Name = "txt_Search"
        Me.txt_Search.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.TWO_PRECISION
        Me.txt_Search.RegularExpression = Nothing
        Me.txt_Search.RegularExpressionErrorMessage = Nothing
        Me.txt_Search.ShowMessage = True
        Me.txt_Search.Size = New System.Drawing.Size(177, 23)
        Me.txt_Search.TabIndex = 1
        '
        'btn_Clear
        '
        Me.btn_Clear.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Clear.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_Clear.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Clear.ForeColor = System.Drawing.Color.White
        Me.btn_Clear.Image = Global.Ixdador.My.Resources.Resources.cross_script
        Me.btn_Clear.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Clear.Location = New System.Drawing.Point(183, 64)
        Me.btn_Clear.Name = "btn_Clear"
        Me.btn_Clear.Size = New System.Drawing.Size(26, 23)
        Me.btn_Clear.TabIndex = 5
        Me.btn_Clear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Clear.UseVisualStyleBackColor = False
        '
        'chk_All
        '
        Me.chk_All.AutoSize = True
        Me.chk_All.Location = New System.Drawing.Point(23, 94)
        Me.chk_All.Name = "chk_All"
        Me.chk_All.Size = New System.Drawing.Size(15, 14)
        Me.chk_All.TabIndex = 247
        Me.chk_All.UseVisualStyleBackColor = True
        '
        'frmEmpUpDown
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(915, 590)
        Me.Controls.Add(Me.lbl_Search)
        Me.Controls.Add(Me.txt_Search)
        Me.Controls.Add(Me.btn_Clear)
        Me.Controls.Add(Me.chk_All)
        Me.Controls.Add(Me.cbAdmin)
        Me.Controls.Add(Me.cboDt)
        Me.Controls.Add(Me.lblDT)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.dgvDisp)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.Name = "frmEmpUpDown"
        Me.Padding = New System.Windows.Forms.Padding(2, 0, 2, 2)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmEmpUpDown"
        Me.pnl_Header.ResumeLayout(False)
        CType(Me.dgvDisp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOperation As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents dgvDisp As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents lblDT As System.Windows.Forms.Label
    Friend WithEvents cboDt As CustomComboBox
    Friend WithEvents cbAdmin As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_Search As System.Windows.Forms.Label
    Friend WithEvents txt_Search As CustomTextBox.CustomTextBox
    Friend WithEvents btn_Clear As System.Windows.Forms.Button
    Friend WithEvents chk_All As System.Windows.Forms.CheckBox
End Class
