<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ImportStudent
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
        Me.btnOperation = New System.Windows.Forms.Button
        Me.txtPath = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label1 = New System.Windows.Forms.Label
        Me.ddlSession = New CustomComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tpExcel = New System.Windows.Forms.TabPage
        Me.dgvDisp = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.tpDup = New System.Windows.Forms.TabPage
        Me.dgvDup = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.pnl_Header = New System.Windows.Forms.Panel
        Me.btn_Template_Down = New System.Windows.Forms.Button
        Me.lbl_Header = New System.Windows.Forms.Label
        Me.btnExit = New System.Windows.Forms.Button
        Me.TabControl1.SuspendLayout()
        Me.tpExcel.SuspendLayout()
        CType(Me.dgvDisp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpDup.SuspendLayout()
        CType(Me.dgvDup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_Header.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOperation
        '
        Me.btnOperation.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnOperation.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btnOperation.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btnOperation.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOperation.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOperation.ForeColor = System.Drawing.Color.White
        Me.btnOperation.Image = My.Resources.Resources.import
        Me.btnOperation.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOperation.Location = New System.Drawing.Point(492, 38)
        Me.btnOperation.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnOperation.Name = "btnOperation"
        Me.btnOperation.Size = New System.Drawing.Size(89, 30)
        Me.btnOperation.TabIndex = 61
        Me.btnOperation.Text = "&Browse"
        Me.btnOperation.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOperation.UseVisualStyleBackColor = False
        '
        'txtPath
        '
        Me.txtPath.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_NO
        Me.txtPath.CustomInputTypeString = Nothing
        Me.txtPath.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txtPath.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txtPath.EnterFocusColor = System.Drawing.Color.Empty
        Me.txtPath.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_ALL
        Me.txtPath.IsValidated = False
        Me.txtPath.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtPath.Location = New System.Drawing.Point(73, 37)
        Me.txtPath.MandatoryColor = System.Drawing.Color.Empty
        Me.txtPath.MandatoryField = False
        Me.txtPath.Multiline = True
        Me.txtPath.Name = "txtPath"
        Me.txtPath.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_NO_DECIMAL
        Me.txtPath.ReadOnly = True
        Me.txtPath.RegularExpression = Nothing
        Me.txtPath.RegularExpressionErrorMessage = Nothing
        Me.txtPath.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPath.ShowMessage = True
        Me.txtPath.Size = New System.Drawing.Size(413, 29)
        Me.txtPath.TabIndex = 63
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(7, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 14)
        Me.Label1.TabIndex = 62
        Me.Label1.Text = "File Name"
        '
        'ddlSession
        '
        Me.ddlSession.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddlSession.ArrowColor = System.Drawing.Color.Green
        Me.ddlSession.BindedControl = Nothing
        Me.ddlSession.BorderStyle = CustomComboBox.TipiBordi.FlatPopup
        Me.ddlSession.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddlSession.ColumnNum = 1
        Me.ddlSession.ColumnWidth = "121"
        Me.ddlSession.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddlSession.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddlSession.DisabledBackColor = System.Drawing.Color.White
        Me.ddlSession.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddlSession.DisabledForeColor = System.Drawing.Color.Black
        Me.ddlSession.DisplayMember = "Text"
        Me.ddlSession.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddlSession.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddlSession.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddlSession.DropDownForeColor = System.Drawing.Color.Black
        Me.ddlSession.DropDownStyle = CustomComboBox.CustomDropDownStyle.Standard
        Me.ddlSession.DropDownWidth = 141
        Me.ddlSession.GridLineColor = System.Drawing.Color.LightGray
        Me.ddlSession.GridLineHorizontal = False
        Me.ddlSession.GridLineVertical = False
        Me.ddlSession.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddlSession.HighlightBorderOnMouseEvents = True
        Me.ddlSession.LoadingType = CustomComboBox.CaricamentoCombo.NoLoading
        Me.ddlSession.Location = New System.Drawing.Point(726, 42)
        Me.ddlSession.ManagingFastMouseMoving = True
        Me.ddlSession.ManagingFastMouseMovingInterval = 30
        Me.ddlSession.Name = "ddlSession"
        Me.ddlSession.NormalBorderColor = System.Drawing.Color.Black
        Me.ddlSession.SelectedItem = Nothing
        Me.ddlSession.SelectedValue = Nothing
        Me.ddlSession.Size = New System.Drawing.Size(198, 21)
        Me.ddlSession.TabIndex = 65
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(668, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 16)
        Me.Label2.TabIndex = 64
        Me.Label2.Text = "Session"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tpExcel)
        Me.TabControl1.Controls.Add(Me.tpDup)
        Me.TabControl1.Location = New System.Drawing.Point(2, 66)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1001, 499)
        Me.TabControl1.TabIndex = 67
        '
        'tpExcel
        '
        Me.tpExcel.Controls.Add(Me.dgvDisp)
        Me.tpExcel.Location = New System.Drawing.Point(4, 22)
        Me.tpExcel.Name = "tpExcel"
        Me.tpExcel.Padding = New System.Windows.Forms.Padding(3)
        Me.tpExcel.Size = New System.Drawing.Size(993, 473)
        Me.tpExcel.TabIndex = 0
        Me.tpExcel.Text = "Distinct Student Record"
        Me.tpExcel.UseVisualStyleBackColor = True
        '
        'dgvDisp
        '
        Me.dgvDisp.AllowUserToAddRows = False
        Me.dgvDisp.AllowUserToDeleteRows = False
        Me.dgvDisp.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgvDisp.CellBackgroundColor = System.Drawing.Color.RoyalBlue
        Me.dgvDisp.CellEditColorAfter = System.Drawing.Color.DarkGray
        Me.dgvDisp.CellEditColorBegin = System.Drawing.Color.Chocolate
        Me.dgvDisp.CellForeColor = System.Drawing.Color.White
        Me.dgvDisp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDisp.GridDateFormat = Nothing
        Me.dgvDisp.Location = New System.Drawing.Point(6, 0)
        Me.dgvDisp.Name = "dgvDisp"
        Me.dgvDisp.ReadOnly = True
        Me.dgvDisp.RowHeadersVisible = False
        Me.dgvDisp.Size = New System.Drawing.Size(993, 470)
        Me.dgvDisp.TabIndex = 62
        '
        'tpDup
        '
        Me.tpDup.Controls.Add(Me.dgvDup)
        Me.tpDup.Location = New System.Drawing.Point(4, 22)
        Me.tpDup.Name = "tpDup"
        Me.tpDup.Padding = New System.Windows.Forms.Padding(3)
        Me.tpDup.Size = New System.Drawing.Size(993, 473)
        Me.tpDup.TabIndex = 1
        Me.tpDup.Text = "Invalid/Duplicate Student Record"
        Me.tpDup.UseVisualStyleBackColor = True
        '
        'dgvDup
        '
        Me.dgvDup.AllowUserToAddRows = False
        Me.dgvDup.AllowUserToDeleteRows = False
        Me.dgvDup.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgvDup.CellBackgroundColor = System.Drawing.Color.RoyalBlue
        Me.dgvDup.CellEditColorAfter = System.Drawing.Color.DarkGray
        Me.dgvDup.CellEditColorBegin = System.Drawing.Color.Chocolate
        Me.dgvDup.CellForeColor = System.Drawing.Color.White
        Me.dgvDup.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDup.GridDateFormat = Nothing
        Me.dgvDup.Location = New System.Drawing.Point(1, 2)
        Me.dgvDup.Name = "dgvDup"
        Me.dgvDup.ReadOnly = True
        Me.dgvDup.RowHeadersVisible = False
        Me.dgvDup.Size = New System.Drawing.Size(992, 470)
        Me.dgvDup.TabIndex = 63
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.btn_Template_Down)
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Controls.Add(Me.btnExit)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(1006, 34)
        Me.pnl_Header.TabIndex = 68
        '
        'btn_Template_Down
        '
        Me.btn_Template_Down.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Template_Down.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Template_Down.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Template_Down.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Template_Down.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Template_Down.ForeColor = System.Drawing.Color.White
        Me.btn_Template_Down.Image = My.Resources.Resources.Button_Download_icon
        Me.btn_Template_Down.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Template_Down.Location = New System.Drawing.Point(794, 1)
        Me.btn_Template_Down.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btn_Template_Down.Name = "btn_Template_Down"
        Me.btn_Template_Down.Size = New System.Drawing.Size(126, 30)
        Me.btn_Template_Down.TabIndex = 245
        Me.btn_Template_Down.Text = "Down. Template"
        Me.btn_Template_Down.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Template_Down.UseVisualStyleBackColor = False
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(3, 7)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(117, 19)
        Me.lbl_Header.TabIndex = 244
        Me.lbl_Header.Text = "Import Student"
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnExit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btnExit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExit.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.ForeColor = System.Drawing.Color.White
        Me.btnExit.Image = My.Resources.Resources.close
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExit.Location = New System.Drawing.Point(922, 1)
        Me.btnExit.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(80, 30)
        Me.btnExit.TabIndex = 4
        Me.btnExit.Text = "E&xit"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'frm_ImportStudent
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1006, 568)
        Me.Controls.Add(Me.pnl_Header)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ddlSession)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnOperation)
        Me.Controls.Add(Me.txtPath)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_ImportStudent"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_ImportStudent"
        Me.TabControl1.ResumeLayout(False)
        Me.tpExcel.ResumeLayout(False)
        CType(Me.dgvDisp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpDup.ResumeLayout(False)
        CType(Me.dgvDup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOperation As System.Windows.Forms.Button
    Friend WithEvents txtPath As CustomTextBox.CustomTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ddlSession As CustomComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tpExcel As System.Windows.Forms.TabPage
    Friend WithEvents dgvDisp As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents tpDup As System.Windows.Forms.TabPage
    Friend WithEvents dgvDup As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btn_Template_Down As System.Windows.Forms.Button
End Class
