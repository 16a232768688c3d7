<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportEmp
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
        Me.btn_Import = New System.Windows.Forms.Button()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.lbl_FilePath = New System.Windows.Forms.Label()
        Me.txt_FilePath = New CustomTextBox.CustomTextBox(Me.components)
        Me.btn_Browse = New System.Windows.Forms.Button()
        Me.lbl_Import = New System.Windows.Forms.Label()
        Me.dgv_Import = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.pnl_Header.SuspendLayout()
        CType(Me.dgv_Import, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Controls.Add(Me.btn_Import)
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(640, 34)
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
        Me.btn_Exit.Location = New System.Drawing.Point(557, 1)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.Size = New System.Drawing.Size(80, 30)
        Me.btn_Exit.TabIndex = 1
        Me.btn_Exit.Text = "E&xit"
        Me.btn_Exit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Exit.UseVisualStyleBackColor = False
        '
        'btn_Import
        '
        Me.btn_Import.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Import.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Import.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Import.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Import.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Import.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Import.ForeColor = System.Drawing.Color.White
        Me.btn_Import.Image = My.Resources.Resources.Save_icon
        Me.btn_Import.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Import.Location = New System.Drawing.Point(476, 1)
        Me.btn_Import.Name = "btn_Import"
        Me.btn_Import.Size = New System.Drawing.Size(80, 30)
        Me.btn_Import.TabIndex = 2
        Me.btn_Import.Text = "&Import"
        Me.btn_Import.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Import.UseVisualStyleBackColor = False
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
        Me.lbl_Header.Text = "Import Employee"
        '
        'lbl_FilePath
        '
        Me.lbl_FilePath.AutoSize = True
        Me.lbl_FilePath.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_FilePath.Location = New System.Drawing.Point(15, 53)
        Me.lbl_FilePath.Name = "lbl_FilePath"
        Me.lbl_FilePath.Size = New System.Drawing.Size(32, 14)
        Me.lbl_FilePath.TabIndex = 4
        Me.lbl_FilePath.Text = "File"
        '
        'txt_FilePath
        '
        Me.txt_FilePath.Location = New System.Drawing.Point(150, 50)
        Me.txt_FilePath.MaxLength = 260
        Me.txt_FilePath.Name = "txt_FilePath"
        Me.txt_FilePath.Size = New System.Drawing.Size(380, 21)
        Me.txt_FilePath.TabIndex = 5
        '
        'btn_Browse
        '
        Me.btn_Browse.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Browse.Location = New System.Drawing.Point(536, 49)
        Me.btn_Browse.Name = "btn_Browse"
        Me.btn_Browse.Size = New System.Drawing.Size(80, 24)
        Me.btn_Browse.TabIndex = 6
        Me.btn_Browse.Text = "Browse"
        Me.btn_Browse.UseVisualStyleBackColor = True
        '
        'lbl_Import
        '
        Me.lbl_Import.AutoSize = True
        Me.lbl_Import.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Import.Location = New System.Drawing.Point(15, 79)
        Me.lbl_Import.Name = "lbl_Import"
        Me.lbl_Import.Size = New System.Drawing.Size(67, 14)
        Me.lbl_Import.TabIndex = 7
        Me.lbl_Import.Text = "Employees"
        '
        'dgv_Import
        '
        Me.dgv_Import.AllowUserToAddRows = False
        Me.dgv_Import.AllowUserToDeleteRows = False
        Me.dgv_Import.AllowUserToResizeRows = False
        Me.dgv_Import.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Import.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_Import.Location = New System.Drawing.Point(15, 97)
        Me.dgv_Import.Name = "dgv_Import"
        Me.dgv_Import.RowHeadersVisible = False
        Me.dgv_Import.Size = New System.Drawing.Size(610, 300)
        Me.dgv_Import.TabIndex = 8
        '
        'frmImportEmp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 419)
        Me.Controls.Add(Me.dgv_Import)
        Me.Controls.Add(Me.lbl_Import)
        Me.Controls.Add(Me.btn_Browse)
        Me.Controls.Add(Me.txt_FilePath)
        Me.Controls.Add(Me.lbl_FilePath)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmImportEmp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Import Employee"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.dgv_Import, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Import As System.Windows.Forms.Button
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents lbl_FilePath As System.Windows.Forms.Label
    Friend WithEvents txt_FilePath As CustomTextBox.CustomTextBox
    Friend WithEvents btn_Browse As System.Windows.Forms.Button
    Friend WithEvents lbl_Import As System.Windows.Forms.Label
    Friend WithEvents dgv_Import As CustomGridView.CustomGridView.CustomGridView
End Class
