<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_TemplateConfiq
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
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.lbl_Name = New System.Windows.Forms.Label()
        Me.txt_Name = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_ShortName = New System.Windows.Forms.Label()
        Me.txt_ShortName = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_Process = New System.Windows.Forms.Label()
        Me.ddl_Process = New CustomComboBox()
        Me.lbl_Type = New System.Windows.Forms.Label()
        Me.ddl_Type = New CustomComboBox()
        Me.lbl_MailHeader = New System.Windows.Forms.Label()
        Me.txt_MailHeader = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_Template = New System.Windows.Forms.Label()
        Me.txt_Template = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_Fields = New System.Windows.Forms.Label()
        Me.dgv_Fields = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.pnl_Header.SuspendLayout()
        CType(Me.dgv_Fields, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Controls.Add(Me.btn_Save)
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(560, 34)
        Me.pnl_Header.TabIndex = 0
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
        Me.btn_Exit.Image = My.Resources.Resources.close
        Me.btn_Exit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Exit.Location = New System.Drawing.Point(477, 1)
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
        Me.btn_Save.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Save.ForeColor = System.Drawing.Color.White
        Me.btn_Save.Image = My.Resources.Resources.Save_icon
        Me.btn_Save.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Save.Location = New System.Drawing.Point(396, 1)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(80, 30)
        Me.btn_Save.TabIndex = 2
        Me.btn_Save.Text = "&Save"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(1, 5)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(166, 19)
        Me.lbl_Header.TabIndex = 3
        Me.lbl_Header.Text = "Email/SMS Template"
        '
        'lbl_Name
        '
        Me.lbl_Name.AutoSize = True
        Me.lbl_Name.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Name.Location = New System.Drawing.Point(15, 53)
        Me.lbl_Name.Name = "lbl_Name"
        Me.lbl_Name.Size = New System.Drawing.Size(95, 14)
        Me.lbl_Name.TabIndex = 4
        Me.lbl_Name.Text = "Template Name"
        '
        'txt_Name
        '
        Me.txt_Name.Location = New System.Drawing.Point(150, 50)
        Me.txt_Name.MaxLength = 50
        Me.txt_Name.Name = "txt_Name"
        Me.txt_Name.Size = New System.Drawing.Size(260, 21)
        Me.txt_Name.TabIndex = 5
        '
        'lbl_ShortName
        '
        Me.lbl_ShortName.AutoSize = True
        Me.lbl_ShortName.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ShortName.Location = New System.Drawing.Point(15, 80)
        Me.lbl_ShortName.Name = "lbl_ShortName"
        Me.lbl_ShortName.Size = New System.Drawing.Size(74, 14)
        Me.lbl_ShortName.TabIndex = 6
        Me.lbl_ShortName.Text = "Short Name"
        '
        'txt_ShortName
        '
        Me.txt_ShortName.Location = New System.Drawing.Point(150, 77)
        Me.txt_ShortName.MaxLength = 20
        Me.txt_ShortName.Name = "txt_ShortName"
        Me.txt_ShortName.Size = New System.Drawing.Size(260, 21)
        Me.txt_ShortName.TabIndex = 7
        '
        'lbl_Process
        '
        Me.lbl_Process.AutoSize = True
        Me.lbl_Process.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Process.Location = New System.Drawing.Point(15, 107)
        Me.lbl_Process.Name = "lbl_Process"
        Me.lbl_Process.Size = New System.Drawing.Size(53, 14)
        Me.lbl_Process.TabIndex = 8
        Me.lbl_Process.Text = "Process For"
        '
        'ddl_Process
        '
        Me.ddl_Process.ColumnNum = 1
        Me.ddl_Process.ColumnWidth = "240"
        Me.ddl_Process.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_Process.Location = New System.Drawing.Point(150, 104)
        Me.ddl_Process.Name = "ddl_Process"
        Me.ddl_Process.Size = New System.Drawing.Size(260, 22)
        Me.ddl_Process.TabIndex = 9
        '
        'lbl_Type
        '
        Me.lbl_Type.AutoSize = True
        Me.lbl_Type.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Type.Location = New System.Drawing.Point(15, 135)
        Me.lbl_Type.Name = "lbl_Type"
        Me.lbl_Type.Size = New System.Drawing.Size(95, 14)
        Me.lbl_Type.TabIndex = 10
        Me.lbl_Type.Text = "Template Type"
        '
        'ddl_Type
        '
        Me.ddl_Type.ColumnNum = 1
        Me.ddl_Type.ColumnWidth = "240"
        Me.ddl_Type.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_Type.Location = New System.Drawing.Point(150, 132)
        Me.ddl_Type.Name = "ddl_Type"
        Me.ddl_Type.Size = New System.Drawing.Size(260, 22)
        Me.ddl_Type.TabIndex = 11
        '
        'lbl_MailHeader
        '
        Me.lbl_MailHeader.AutoSize = True
        Me.lbl_MailHeader.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_MailHeader.Location = New System.Drawing.Point(15, 163)
        Me.lbl_MailHeader.Name = "lbl_MailHeader"
        Me.lbl_MailHeader.Size = New System.Drawing.Size(81, 14)
        Me.lbl_MailHeader.TabIndex = 12
        Me.lbl_MailHeader.Text = "Process Name"
        '
        'txt_MailHeader
        '
        Me.txt_MailHeader.Location = New System.Drawing.Point(150, 160)
        Me.txt_MailHeader.MaxLength = 200
        Me.txt_MailHeader.Name = "txt_MailHeader"
        Me.txt_MailHeader.Size = New System.Drawing.Size(380, 21)
        Me.txt_MailHeader.TabIndex = 13
        '
        'lbl_Template
        '
        Me.lbl_Template.AutoSize = True
        Me.lbl_Template.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Template.Location = New System.Drawing.Point(15, 190)
        Me.lbl_Template.Name = "lbl_Template"
        Me.lbl_Template.Size = New System.Drawing.Size(60, 14)
        Me.lbl_Template.TabIndex = 14
        Me.lbl_Template.Text = "Template"
        '
        'txt_Template
        '
        Me.txt_Template.Location = New System.Drawing.Point(150, 187)
        Me.txt_Template.MaxLength = 4000
        Me.txt_Template.Multiline = True
        Me.txt_Template.Name = "txt_Template"
        Me.txt_Template.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_Template.Size = New System.Drawing.Size(380, 120)
        Me.txt_Template.TabIndex = 15
        '
        'lbl_Fields
        '
        Me.lbl_Fields.AutoSize = True
        Me.lbl_Fields.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Fields.Location = New System.Drawing.Point(15, 315)
        Me.lbl_Fields.Name = "lbl_Fields"
        Me.lbl_Fields.Size = New System.Drawing.Size(46, 14)
        Me.lbl_Fields.TabIndex = 16
        Me.lbl_Fields.Text = "Fields"
        '
        'dgv_Fields
        '
        Me.dgv_Fields.AllowUserToAddRows = False
        Me.dgv_Fields.AllowUserToDeleteRows = False
        Me.dgv_Fields.AllowUserToResizeRows = False
        Me.dgv_Fields.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Fields.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_Fields.Location = New System.Drawing.Point(15, 333)
        Me.dgv_Fields.Name = "dgv_Fields"
        Me.dgv_Fields.RowHeadersVisible = False
        Me.dgv_Fields.Size = New System.Drawing.Size(530, 100)
        Me.dgv_Fields.TabIndex = 17
        '
        'frm_TemplateConfiq
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 455)
        Me.Controls.Add(Me.dgv_Fields)
        Me.Controls.Add(Me.lbl_Fields)
        Me.Controls.Add(Me.txt_Template)
        Me.Controls.Add(Me.lbl_Template)
        Me.Controls.Add(Me.txt_MailHeader)
        Me.Controls.Add(Me.lbl_MailHeader)
        Me.Controls.Add(Me.ddl_Type)
        Me.Controls.Add(Me.lbl_Type)
        Me.Controls.Add(Me.ddl_Process)
        Me.Controls.Add(Me.lbl_Process)
        Me.Controls.Add(Me.txt_ShortName)
        Me.Controls.Add(Me.lbl_ShortName)
        Me.Controls.Add(Me.txt_Name)
        Me.Controls.Add(Me.lbl_Name)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_TemplateConfiq"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Email/SMS Template"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.dgv_Fields, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents lbl_Name As System.Windows.Forms.Label
    Friend WithEvents txt_Name As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_ShortName As System.Windows.Forms.Label
    Friend WithEvents txt_ShortName As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_Process As System.Windows.Forms.Label
    Friend WithEvents ddl_Process As CustomComboBox
    Friend WithEvents lbl_Type As System.Windows.Forms.Label
    Friend WithEvents ddl_Type As CustomComboBox
    Friend WithEvents lbl_MailHeader As System.Windows.Forms.Label
    Friend WithEvents txt_MailHeader As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_Template As System.Windows.Forms.Label
    Friend WithEvents txt_Template As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_Fields As System.Windows.Forms.Label
    Friend WithEvents dgv_Fields As CustomGridView.CustomGridView.CustomGridView
End Class
