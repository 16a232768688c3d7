<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportTemplate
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
        Me.lbl_SortName = New System.Windows.Forms.Label()
        Me.txt_SortName = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_ReportType = New System.Windows.Forms.Label()
        Me.ddl_ReportType = New CustomComboBox()
        Me.lbl_ReportHeader = New System.Windows.Forms.Label()
        Me.txt_Header = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_SubHeader = New System.Windows.Forms.Label()
        Me.txt_SubHeader = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_Remarks = New System.Windows.Forms.Label()
        Me.txt_Remarks = New CustomTextBox.CustomTextBox(Me.components)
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
        Me.lbl_Header.Size = New System.Drawing.Size(139, 19)
        Me.lbl_Header.TabIndex = 3
        Me.lbl_Header.Text = "Report Template"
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
        'lbl_SortName
        '
        Me.lbl_SortName.AutoSize = True
        Me.lbl_SortName.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SortName.Location = New System.Drawing.Point(15, 80)
        Me.lbl_SortName.Name = "lbl_SortName"
        Me.lbl_SortName.Size = New System.Drawing.Size(74, 14)
        Me.lbl_SortName.TabIndex = 6
        Me.lbl_SortName.Text = "Short Name"
        '
        'txt_SortName
        '
        Me.txt_SortName.Location = New System.Drawing.Point(150, 77)
        Me.txt_SortName.MaxLength = 20
        Me.txt_SortName.Name = "txt_SortName"
        Me.txt_SortName.Size = New System.Drawing.Size(260, 21)
        Me.txt_SortName.TabIndex = 7
        '
        'lbl_ReportType
        '
        Me.lbl_ReportType.AutoSize = True
        Me.lbl_ReportType.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ReportType.Location = New System.Drawing.Point(15, 107)
        Me.lbl_ReportType.Name = "lbl_ReportType"
        Me.lbl_ReportType.Size = New System.Drawing.Size(81, 14)
        Me.lbl_ReportType.TabIndex = 8
        Me.lbl_ReportType.Text = "Report Type"
        '
        'ddl_ReportType
        '
        Me.ddl_ReportType.ColumnNum = 1
        Me.ddl_ReportType.ColumnWidth = "240"
        Me.ddl_ReportType.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_ReportType.Location = New System.Drawing.Point(150, 104)
        Me.ddl_ReportType.Name = "ddl_ReportType"
        Me.ddl_ReportType.Size = New System.Drawing.Size(260, 22)
        Me.ddl_ReportType.TabIndex = 9
        '
        'lbl_ReportHeader
        '
        Me.lbl_ReportHeader.AutoSize = True
        Me.lbl_ReportHeader.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ReportHeader.Location = New System.Drawing.Point(15, 135)
        Me.lbl_ReportHeader.Name = "lbl_ReportHeader"
        Me.lbl_ReportHeader.Size = New System.Drawing.Size(46, 14)
        Me.lbl_ReportHeader.TabIndex = 10
        Me.lbl_ReportHeader.Text = "Header"
        '
        'txt_Header
        '
        Me.txt_Header.Location = New System.Drawing.Point(150, 132)
        Me.txt_Header.MaxLength = 200
        Me.txt_Header.Name = "txt_Header"
        Me.txt_Header.Size = New System.Drawing.Size(260, 21)
        Me.txt_Header.TabIndex = 11
        '
        'lbl_SubHeader
        '
        Me.lbl_SubHeader.AutoSize = True
        Me.lbl_SubHeader.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SubHeader.Location = New System.Drawing.Point(15, 162)
        Me.lbl_SubHeader.Name = "lbl_SubHeader"
        Me.lbl_SubHeader.Size = New System.Drawing.Size(74, 14)
        Me.lbl_SubHeader.TabIndex = 12
        Me.lbl_SubHeader.Text = "Sub Header"
        '
        'txt_SubHeader
        '
        Me.txt_SubHeader.Location = New System.Drawing.Point(150, 159)
        Me.txt_SubHeader.MaxLength = 200
        Me.txt_SubHeader.Name = "txt_SubHeader"
        Me.txt_SubHeader.Size = New System.Drawing.Size(260, 21)
        Me.txt_SubHeader.TabIndex = 13
        '
        'lbl_Remarks
        '
        Me.lbl_Remarks.AutoSize = True
        Me.lbl_Remarks.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Remarks.Location = New System.Drawing.Point(15, 189)
        Me.lbl_Remarks.Name = "lbl_Remarks"
        Me.lbl_Remarks.Size = New System.Drawing.Size(53, 14)
        Me.lbl_Remarks.TabIndex = 14
        Me.lbl_Remarks.Text = "Remarks"
        '
        'txt_Remarks
        '
        Me.txt_Remarks.Location = New System.Drawing.Point(150, 186)
        Me.txt_Remarks.MaxLength = 100
        Me.txt_Remarks.Name = "txt_Remarks"
        Me.txt_Remarks.Size = New System.Drawing.Size(260, 21)
        Me.txt_Remarks.TabIndex = 15
        '
        'lbl_Fields
        '
        Me.lbl_Fields.AutoSize = True
        Me.lbl_Fields.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Fields.Location = New System.Drawing.Point(15, 215)
        Me.lbl_Fields.Name = "lbl_Fields"
        Me.lbl_Fields.Size = New System.Drawing.Size(53, 14)
        Me.lbl_Fields.TabIndex = 16
        Me.lbl_Fields.Text = "Columns"
        '
        'dgv_Fields
        '
        Me.dgv_Fields.AllowUserToAddRows = False
        Me.dgv_Fields.AllowUserToDeleteRows = False
        Me.dgv_Fields.AllowUserToResizeRows = False
        Me.dgv_Fields.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Fields.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_Fields.Location = New System.Drawing.Point(15, 233)
        Me.dgv_Fields.Name = "dgv_Fields"
        Me.dgv_Fields.RowHeadersVisible = False
        Me.dgv_Fields.Size = New System.Drawing.Size(530, 160)
        Me.dgv_Fields.TabIndex = 17
        '
        'frmReportTemplate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 415)
        Me.Controls.Add(Me.dgv_Fields)
        Me.Controls.Add(Me.lbl_Fields)
        Me.Controls.Add(Me.txt_Remarks)
        Me.Controls.Add(Me.lbl_Remarks)
        Me.Controls.Add(Me.txt_SubHeader)
        Me.Controls.Add(Me.lbl_SubHeader)
        Me.Controls.Add(Me.txt_Header)
        Me.Controls.Add(Me.lbl_ReportHeader)
        Me.Controls.Add(Me.ddl_ReportType)
        Me.Controls.Add(Me.lbl_ReportType)
        Me.Controls.Add(Me.txt_SortName)
        Me.Controls.Add(Me.lbl_SortName)
        Me.Controls.Add(Me.txt_Name)
        Me.Controls.Add(Me.lbl_Name)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmReportTemplate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Report Template"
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
    Friend WithEvents lbl_SortName As System.Windows.Forms.Label
    Friend WithEvents txt_SortName As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_ReportType As System.Windows.Forms.Label
    Friend WithEvents ddl_ReportType As CustomComboBox
    Friend WithEvents lbl_ReportHeader As System.Windows.Forms.Label
    Friend WithEvents txt_Header As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_SubHeader As System.Windows.Forms.Label
    Friend WithEvents txt_SubHeader As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_Remarks As System.Windows.Forms.Label
    Friend WithEvents txt_Remarks As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_Fields As System.Windows.Forms.Label
    Friend WithEvents dgv_Fields As CustomGridView.CustomGridView.CustomGridView
End Class
