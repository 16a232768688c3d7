<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_EmpStuAttDetail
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_EmpStuAttDetail))
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_Export = New System.Windows.Forms.Button()
        Me.dgv_Main = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.pro_Export = New System.Windows.Forms.ProgressBar()
        Me.lbl_proPer = New System.Windows.Forms.Label()
        Me.pnl_Export = New System.Windows.Forms.Panel()
        Me.pnl_Header.SuspendLayout()
        CType(Me.dgv_Main, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_Export.SuspendLayout()
        Me.SuspendLayout()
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
        Me.pnl_Header.Size = New System.Drawing.Size(690, 35)
        Me.pnl_Header.TabIndex = 6
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(6, 8)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(148, 16)
        Me.lbl_Header.TabIndex = 53
        Me.lbl_Header.Text = "List of Present Employee"
        '
        'btn_Exit
        '
        Me.btn_Exit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Exit.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Exit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Exit.ForeColor = System.Drawing.Color.White
        Me.btn_Exit.Image = CType(resources.GetObject("btn_Exit.Image"), System.Drawing.Image)
        Me.btn_Exit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Exit.Location = New System.Drawing.Point(594, 0)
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
        Me.btn_Export.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Export.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Export.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Export.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Export.ForeColor = System.Drawing.Color.White
        Me.btn_Export.Image = CType(resources.GetObject("btn_Export.Image"), System.Drawing.Image)
        Me.btn_Export.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Export.Location = New System.Drawing.Point(499, 0)
        Me.btn_Export.Name = "btn_Export"
        Me.btn_Export.Size = New System.Drawing.Size(93, 32)
        Me.btn_Export.TabIndex = 0
        Me.btn_Export.Text = "Export"
        Me.btn_Export.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Export.UseVisualStyleBackColor = False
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
        Me.dgv_Main.Location = New System.Drawing.Point(1, 36)
        Me.dgv_Main.Name = "dgv_Main"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_Main.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgv_Main.RowHeadersVisible = False
        Me.dgv_Main.Size = New System.Drawing.Size(688, 425)
        Me.dgv_Main.TabIndex = 122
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
        'pnl_Export
        '
        Me.pnl_Export.Controls.Add(Me.pro_Export)
        Me.pnl_Export.Controls.Add(Me.lbl_proPer)
        Me.pnl_Export.Location = New System.Drawing.Point(155, 206)
        Me.pnl_Export.Name = "pnl_Export"
        Me.pnl_Export.Size = New System.Drawing.Size(354, 51)
        Me.pnl_Export.TabIndex = 123
        Me.pnl_Export.Visible = False
        '
        'frm_EmpStuAttDetail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(690, 462)
        Me.Controls.Add(Me.pnl_Export)
        Me.Controls.Add(Me.dgv_Main)
        Me.Controls.Add(Me.pnl_Header)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_EmpStuAttDetail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_EmpStuAttDetail"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.dgv_Main, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_Export.ResumeLayout(False)
        Me.pnl_Export.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Export As System.Windows.Forms.Button
    Friend WithEvents dgv_Main As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents pro_Export As System.Windows.Forms.ProgressBar
    Friend WithEvents lbl_proPer As System.Windows.Forms.Label
    Friend WithEvents pnl_Export As System.Windows.Forms.Panel
End Class
