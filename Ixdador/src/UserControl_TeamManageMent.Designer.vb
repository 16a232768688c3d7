<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserControl_TeamManageMent
    Inherits System.Windows.Forms.UserControl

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
        Me.pnlFrmHeader = New System.Windows.Forms.Panel()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.lbl_TotalRecord = New System.Windows.Forms.Label()
        Me.lblFrmHeader = New System.Windows.Forms.Label()
        Me.lbl_Approver = New System.Windows.Forms.Label()
        Me.ddl_Approver = New CustomComboBox()
        Me.lbl_Search = New System.Windows.Forms.Label()
        Me.txt_Search = New CustomTextBox.CustomTextBox(Me.components)
        Me.dgvMain = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.pnlFrmHeader.SuspendLayout()
        CType(Me.dgvMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlFrmHeader
        '
        Me.pnlFrmHeader.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlFrmHeader.BackColor = System.Drawing.SystemColors.ControlText
        Me.pnlFrmHeader.Controls.Add(Me.btn_Close)
        Me.pnlFrmHeader.Controls.Add(Me.btn_Save)
        Me.pnlFrmHeader.Controls.Add(Me.lbl_TotalRecord)
        Me.pnlFrmHeader.Controls.Add(Me.lblFrmHeader)
        Me.pnlFrmHeader.Location = New System.Drawing.Point(3, 2)
        Me.pnlFrmHeader.Name = "pnlFrmHeader"
        Me.pnlFrmHeader.Size = New System.Drawing.Size(845, 30)
        Me.pnlFrmHeader.TabIndex = 0
        '
        'btn_Close
        '
        Me.btn_Close.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Close.BackColor = System.Drawing.Color.Black
        Me.btn_Close.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Close.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Close.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Close.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Close.ForeColor = System.Drawing.Color.White
        Me.btn_Close.Image = My.Resources.Resources.close
        Me.btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Close.Location = New System.Drawing.Point(763, 0)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(80, 30)
        Me.btn_Close.TabIndex = 1
        Me.btn_Close.Text = "&Close"
        Me.btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Close.UseVisualStyleBackColor = False
        '
        'btn_Save
        '
        Me.btn_Save.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Save.BackColor = System.Drawing.Color.Black
        Me.btn_Save.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Save.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Save.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Save.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Save.ForeColor = System.Drawing.Color.White
        Me.btn_Save.Image = My.Resources.Resources.Save_icon
        Me.btn_Save.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Save.Location = New System.Drawing.Point(682, 0)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(80, 30)
        Me.btn_Save.TabIndex = 2
        Me.btn_Save.Text = "&Save"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'lbl_TotalRecord
        '
        Me.lbl_TotalRecord.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_TotalRecord.AutoSize = True
        Me.lbl_TotalRecord.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TotalRecord.ForeColor = System.Drawing.Color.White
        Me.lbl_TotalRecord.Location = New System.Drawing.Point(642, 8)
        Me.lbl_TotalRecord.Name = "lbl_TotalRecord"
        Me.lbl_TotalRecord.Size = New System.Drawing.Size(11, 14)
        Me.lbl_TotalRecord.TabIndex = 3
        Me.lbl_TotalRecord.Text = "0"
        '
        'lblFrmHeader
        '
        Me.lblFrmHeader.AutoSize = True
        Me.lblFrmHeader.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFrmHeader.ForeColor = System.Drawing.Color.White
        Me.lblFrmHeader.Location = New System.Drawing.Point(4, 5)
        Me.lblFrmHeader.Name = "lblFrmHeader"
        Me.lblFrmHeader.Size = New System.Drawing.Size(22, 19)
        Me.lblFrmHeader.TabIndex = 4
        Me.lblFrmHeader.Text = "Me"
        '
        'lbl_Approver
        '
        Me.lbl_Approver.AutoSize = True
        Me.lbl_Approver.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Approver.ForeColor = System.Drawing.Color.White
        Me.lbl_Approver.Location = New System.Drawing.Point(8, 41)
        Me.lbl_Approver.Name = "lbl_Approver"
        Me.lbl_Approver.Size = New System.Drawing.Size(60, 14)
        Me.lbl_Approver.TabIndex = 5
        Me.lbl_Approver.Text = "Approver"
        '
        'ddl_Approver
        '
        Me.ddl_Approver.ColumnNum = 1
        Me.ddl_Approver.ColumnWidth = "180"
        Me.ddl_Approver.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_Approver.Location = New System.Drawing.Point(62, 38)
        Me.ddl_Approver.Name = "ddl_Approver"
        Me.ddl_Approver.Size = New System.Drawing.Size(200, 22)
        Me.ddl_Approver.TabIndex = 6
        '
        'lbl_Search
        '
        Me.lbl_Search.AutoSize = True
        Me.lbl_Search.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Search.ForeColor = System.Drawing.Color.White
        Me.lbl_Search.Location = New System.Drawing.Point(272, 41)
        Me.lbl_Search.Name = "lbl_Search"
        Me.lbl_Search.Size = New System.Drawing.Size(46, 14)
        Me.lbl_Search.TabIndex = 7
        Me.lbl_Search.Text = "Search"
        '
        'txt_Search
        '
        Me.txt_Search.Location = New System.Drawing.Point(314, 38)
        Me.txt_Search.MaxLength = 50
        Me.txt_Search.Name = "txt_Search"
        Me.txt_Search.Size = New System.Drawing.Size(180, 21)
        Me.txt_Search.TabIndex = 8
        '
        'dgvMain
        '
        Me.dgvMain.AllowUserToAddRows = False
        Me.dgvMain.AllowUserToDeleteRows = False
        Me.dgvMain.AllowUserToResizeRows = False
        Me.dgvMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvMain.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgvMain.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMain.Location = New System.Drawing.Point(2, 70)
        Me.dgvMain.Name = "dgvMain"
        Me.dgvMain.RowHeadersVisible = False
        Me.dgvMain.Size = New System.Drawing.Size(844, 428)
        Me.dgvMain.TabIndex = 9
        '
        'UserControl_TeamManageMent
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DimGray
        Me.Controls.Add(Me.pnlFrmHeader)
        Me.Controls.Add(Me.dgvMain)
        Me.Controls.Add(Me.lbl_Approver)
        Me.Controls.Add(Me.ddl_Approver)
        Me.Controls.Add(Me.lbl_Search)
        Me.Controls.Add(Me.txt_Search)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "UserControl_TeamManageMent"
        Me.Size = New System.Drawing.Size(850, 500)
        Me.pnlFrmHeader.ResumeLayout(False)
        Me.pnlFrmHeader.PerformLayout()
        CType(Me.dgvMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlFrmHeader As System.Windows.Forms.Panel
    Friend WithEvents btn_Close As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents lbl_TotalRecord As System.Windows.Forms.Label
    Friend WithEvents lblFrmHeader As System.Windows.Forms.Label
    Friend WithEvents lbl_Approver As System.Windows.Forms.Label
    Friend WithEvents ddl_Approver As CustomComboBox
    Friend WithEvents lbl_Search As System.Windows.Forms.Label
    Friend WithEvents txt_Search As CustomTextBox.CustomTextBox
    Friend WithEvents dgvMain As CustomGridView.CustomGridView.CustomGridView
End Class
