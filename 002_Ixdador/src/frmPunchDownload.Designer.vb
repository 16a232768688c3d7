<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPunchDownload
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
        Me.btn_Download = New System.Windows.Forms.Button()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.lbl_Device = New System.Windows.Forms.Label()
        Me.dgv_Device = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.chk_AllDev = New System.Windows.Forms.CheckBox()
        Me.chk_ClearLog = New System.Windows.Forms.CheckBox()
        Me.lbl_StatusCaption = New System.Windows.Forms.Label()
        Me.lbl_Status = New System.Windows.Forms.Label()
        Me.pnl_Header.SuspendLayout()
        CType(Me.dgv_Device, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Controls.Add(Me.btn_Download)
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(600, 34)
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
        Me.btn_Exit.Location = New System.Drawing.Point(517, 1)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.Size = New System.Drawing.Size(80, 30)
        Me.btn_Exit.TabIndex = 1
        Me.btn_Exit.Text = "E&xit"
        Me.btn_Exit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Exit.UseVisualStyleBackColor = False
        '
        'btn_Download
        '
        Me.btn_Download.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Download.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Download.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Download.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Download.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Download.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Download.ForeColor = System.Drawing.Color.White
        Me.btn_Download.Image = My.Resources.Resources.Save_icon
        Me.btn_Download.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Download.Location = New System.Drawing.Point(422, 1)
        Me.btn_Download.Name = "btn_Download"
        Me.btn_Download.Size = New System.Drawing.Size(94, 30)
        Me.btn_Download.TabIndex = 2
        Me.btn_Download.Text = "&Download"
        Me.btn_Download.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Download.UseVisualStyleBackColor = False
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(1, 5)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(130, 19)
        Me.lbl_Header.TabIndex = 3
        Me.lbl_Header.Text = "Punch Download"
        '
        'lbl_Device
        '
        Me.lbl_Device.AutoSize = True
        Me.lbl_Device.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Device.Location = New System.Drawing.Point(15, 52)
        Me.lbl_Device.Name = "lbl_Device"
        Me.lbl_Device.Size = New System.Drawing.Size(53, 14)
        Me.lbl_Device.TabIndex = 4
        Me.lbl_Device.Text = "Devices"
        '
        'dgv_Device
        '
        Me.dgv_Device.AllowUserToAddRows = False
        Me.dgv_Device.AllowUserToDeleteRows = False
        Me.dgv_Device.AllowUserToResizeRows = False
        Me.dgv_Device.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Device.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_Device.Location = New System.Drawing.Point(15, 70)
        Me.dgv_Device.Name = "dgv_Device"
        Me.dgv_Device.RowHeadersVisible = False
        Me.dgv_Device.Size = New System.Drawing.Size(570, 260)
        Me.dgv_Device.TabIndex = 5
        '
        'chk_AllDev
        '
        Me.chk_AllDev.AutoSize = True
        Me.chk_AllDev.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_AllDev.Location = New System.Drawing.Point(150, 342)
        Me.chk_AllDev.Name = "chk_AllDev"
        Me.chk_AllDev.Size = New System.Drawing.Size(130, 18)
        Me.chk_AllDev.TabIndex = 6
        Me.chk_AllDev.Text = "Select all devices"
        Me.chk_AllDev.UseVisualStyleBackColor = True
        '
        'chk_ClearLog
        '
        Me.chk_ClearLog.AutoSize = True
        Me.chk_ClearLog.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_ClearLog.Location = New System.Drawing.Point(150, 369)
        Me.chk_ClearLog.Name = "chk_ClearLog"
        Me.chk_ClearLog.Size = New System.Drawing.Size(249, 18)
        Me.chk_ClearLog.TabIndex = 7
        Me.chk_ClearLog.Text = "Clear the device log after download"
        Me.chk_ClearLog.UseVisualStyleBackColor = True
        '
        'lbl_StatusCaption
        '
        Me.lbl_StatusCaption.AutoSize = True
        Me.lbl_StatusCaption.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_StatusCaption.Location = New System.Drawing.Point(15, 397)
        Me.lbl_StatusCaption.Name = "lbl_StatusCaption"
        Me.lbl_StatusCaption.Size = New System.Drawing.Size(46, 14)
        Me.lbl_StatusCaption.TabIndex = 8
        Me.lbl_StatusCaption.Text = "Status"
        '
        'lbl_Status
        '
        Me.lbl_Status.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Status.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Status.Location = New System.Drawing.Point(150, 394)
        Me.lbl_Status.Name = "lbl_Status"
        Me.lbl_Status.Size = New System.Drawing.Size(420, 21)
        Me.lbl_Status.TabIndex = 9
        Me.lbl_Status.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmPunchDownload
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(600, 433)
        Me.Controls.Add(Me.lbl_Status)
        Me.Controls.Add(Me.lbl_StatusCaption)
        Me.Controls.Add(Me.chk_ClearLog)
        Me.Controls.Add(Me.chk_AllDev)
        Me.Controls.Add(Me.dgv_Device)
        Me.Controls.Add(Me.lbl_Device)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmPunchDownload"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Punch Download"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.dgv_Device, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Download As System.Windows.Forms.Button
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents lbl_Device As System.Windows.Forms.Label
    Friend WithEvents dgv_Device As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents chk_AllDev As System.Windows.Forms.CheckBox
    Friend WithEvents chk_ClearLog As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_StatusCaption As System.Windows.Forms.Label
    Friend WithEvents lbl_Status As System.Windows.Forms.Label
End Class
