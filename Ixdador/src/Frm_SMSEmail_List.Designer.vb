<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_SMSEmail_List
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_SMSEmail_List))
        Me.dgv_Main = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.pnl_Header = New System.Windows.Forms.Panel
        Me.lbl_Header = New System.Windows.Forms.Label
        Me.btn_Exit = New System.Windows.Forms.Button
        Me.btn_Export = New System.Windows.Forms.Button
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.lbl_TotalRecord = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lbl_Search = New System.Windows.Forms.Label
        Me.btn_Clear = New System.Windows.Forms.Button
        Me.txt_Search = New CustomTextBox.CustomTextBox(Me.components)
        Me.pnl_Export = New System.Windows.Forms.Panel
        Me.pro_Export = New System.Windows.Forms.ProgressBar
        Me.lbl_proPer = New System.Windows.Forms.Label
        CType(Me.dgv_Main, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_Header.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.pnl_Export.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgv_Main
        '
        Me.dgv_Main.AllowUserToAddRows = False
        Me.dgv_Main.AllowUserToDeleteRows = False
        Me.dgv_Main.AllowUserToResizeRows = False
        Me.dgv_Main.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgv_Main.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Main.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Main.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_Main.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_Main.CellForeColor = System.Drawing.Color.Black
        Me.dgv_Main.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_Main.GridDateFormat = Nothing
        Me.dgv_Main.Location = New System.Drawing.Point(1, 62)
        Me.dgv_Main.Name = "dgv_Main"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_Main.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgv_Main.RowHeadersVisible = False
        Me.dgv_Main.Size = New System.Drawing.Size(712, 385)
        Me.dgv_Main.TabIndex = 124
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.Black
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Controls.Add(Me.btn_Export)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(714, 35)
        Me.pnl_Header.TabIndex = 123
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(8, 8)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(148, 16)
        Me.lbl_Header.TabIndex = 53
        Me.lbl_Header.Text = "List of Present Employee"
        '
        'btn_Exit
        '
        Me.btn_Exit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Exit.BackColor = System.Drawing.Color.Black
        Me.btn_Exit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Exit.ForeColor = System.Drawing.Color.White
        Me.btn_Exit.Image = CType(resources.GetObject("btn_Exit.Image"), System.Drawing.Image)
        Me.btn_Exit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Exit.Location = New System.Drawing.Point(618, 0)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.Size = New System.Drawing.Size(93, 32)
        Me.btn_Exit.TabIndex = 1
        Me.btn_Exit.Text = "E&xit"
        Me.btn_Exit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Exit.UseVisualStyleBackColor = False
        '
        'btn_Export
        '
        Me.btn_Export.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Export.BackColor = System.Drawing.Color.Black
        Me.btn_Export.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Export.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Export.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Export.ForeColor = System.Drawing.Color.White
        Me.btn_Export.Image = CType(resources.GetObject("btn_Export.Image"), System.Drawing.Image)
        Me.btn_Export.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Export.Location = New System.Drawing.Point(523, 0)
        Me.btn_Export.Name = "btn_Export"
        Me.btn_Export.Size = New System.Drawing.Size(93, 32)
        Me.btn_Export.TabIndex = 0
        Me.btn_Export.Text = "Export"
        Me.btn_Export.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Export.UseVisualStyleBackColor = False
        '
        'Panel5
        '
        Me.Panel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel5.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.lbl_TotalRecord)
        Me.Panel5.Controls.Add(Me.Label1)
        Me.Panel5.Controls.Add(Me.lbl_Search)
        Me.Panel5.Controls.Add(Me.btn_Clear)
        Me.Panel5.Controls.Add(Me.txt_Search)
        Me.Panel5.Location = New System.Drawing.Point(1, 35)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(713, 27)
        Me.Panel5.TabIndex = 125
        '
        'lbl_TotalRecord
        '
        Me.lbl_TotalRecord.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_TotalRecord.AutoSize = True
        Me.lbl_TotalRecord.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TotalRecord.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_TotalRecord.Location = New System.Drawing.Point(651, 4)
        Me.lbl_TotalRecord.Name = "lbl_TotalRecord"
        Me.lbl_TotalRecord.Size = New System.Drawing.Size(57, 16)
        Me.lbl_TotalRecord.TabIndex = 26
        Me.lbl_TotalRecord.Text = "1234567"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(604, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 16)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = "Total :"
        '
        'lbl_Search
        '
        Me.lbl_Search.AutoSize = True
        Me.lbl_Search.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Search.ForeColor = System.Drawing.Color.White
        Me.lbl_Search.Location = New System.Drawing.Point(189, 6)
        Me.lbl_Search.Name = "lbl_Search"
        Me.lbl_Search.Size = New System.Drawing.Size(48, 16)
        Me.lbl_Search.TabIndex = 21
        Me.lbl_Search.Text = "Search"
        '
        'btn_Clear
        '
        Me.btn_Clear.BackColor = System.Drawing.Color.Black
        Me.btn_Clear.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_Clear.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Clear.ForeColor = System.Drawing.Color.White
        Me.btn_Clear.Image = CType(resources.GetObject("btn_Clear.Image"), System.Drawing.Image)
        Me.btn_Clear.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Clear.Location = New System.Drawing.Point(2, 2)
        Me.btn_Clear.Name = "btn_Clear"
        Me.btn_Clear.Size = New System.Drawing.Size(26, 20)
        Me.btn_Clear.TabIndex = 20
        Me.btn_Clear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Clear.UseVisualStyleBackColor = False
        '
        'txt_Search
        '
        Me.txt_Search.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.ktbAutoFormatNone
        Me.txt_Search.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Search.CustomInputTypeString = Nothing
        Me.txt_Search.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Search.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Search.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Search.ForeColor = System.Drawing.Color.Black
        Me.txt_Search.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.ktbAllVisibleCharacters
        Me.txt_Search.IsValidated = False
        Me.txt_Search.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Search.Location = New System.Drawing.Point(29, 2)
        Me.txt_Search.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Search.MandatoryField = False
        Me.txt_Search.MaxLength = 20
        Me.txt_Search.Name = "txt_Search"
        Me.txt_Search.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.pNone
        Me.txt_Search.RegularExpression = Nothing
        Me.txt_Search.RegularExpressionErrorMessage = Nothing
        Me.txt_Search.ShowMessage = True
        Me.txt_Search.Size = New System.Drawing.Size(156, 20)
        Me.txt_Search.TabIndex = 14
        '
        'pnl_Export
        '
        Me.pnl_Export.Controls.Add(Me.pro_Export)
        Me.pnl_Export.Controls.Add(Me.lbl_proPer)
        Me.pnl_Export.Location = New System.Drawing.Point(164, 199)
        Me.pnl_Export.Name = "pnl_Export"
        Me.pnl_Export.Size = New System.Drawing.Size(354, 51)
        Me.pnl_Export.TabIndex = 126
        Me.pnl_Export.Visible = False
        '
        'pro_Export
        '
        Me.pro_Export.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pro_Export.ForeColor = System.Drawing.Color.Green
        Me.pro_Export.Location = New System.Drawing.Point(54, 16)
        Me.pro_Export.Name = "pro_Export"
        Me.pro_Export.Size = New System.Drawing.Size(229, 19)
        Me.pro_Export.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pro_Export.TabIndex = 21
        Me.pro_Export.Visible = False
        '
        'lbl_proPer
        '
        Me.lbl_proPer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_proPer.AutoSize = True
        Me.lbl_proPer.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_proPer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_proPer.Location = New System.Drawing.Point(310, 17)
        Me.lbl_proPer.Name = "lbl_proPer"
        Me.lbl_proPer.Size = New System.Drawing.Size(20, 16)
        Me.lbl_proPer.TabIndex = 22
        Me.lbl_proPer.Text = "%"
        Me.lbl_proPer.Visible = False
        '
        'Frm_SMSEmail_List
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(714, 449)
        Me.Controls.Add(Me.pnl_Export)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.dgv_Main)
        Me.Controls.Add(Me.pnl_Header)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Frm_SMSEmail_List"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Frm_SMSEmail_List"
        CType(Me.dgv_Main, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.pnl_Export.ResumeLayout(False)
        Me.pnl_Export.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgv_Main As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Export As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents btn_Clear As System.Windows.Forms.Button
    Friend WithEvents txt_Search As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_Search As System.Windows.Forms.Label
    Friend WithEvents lbl_TotalRecord As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pnl_Export As System.Windows.Forms.Panel
    Friend WithEvents pro_Export As System.Windows.Forms.ProgressBar
    Friend WithEvents lbl_proPer As System.Windows.Forms.Label
End Class
