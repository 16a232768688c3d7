<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserControl_StudentAttendanceList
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
        Me.btn_Delete = New System.Windows.Forms.Button()
        Me.btn_Modify = New System.Windows.Forms.Button()
        Me.btn_View = New System.Windows.Forms.Button()
        Me.lbl_TotalRecord = New System.Windows.Forms.Label()
        Me.lblFrmHeader = New System.Windows.Forms.Label()
        Me.lbl_From = New System.Windows.Forms.Label()
        Me.dtp_From = New System.Windows.Forms.DateTimePicker()
        Me.lbl_To = New System.Windows.Forms.Label()
        Me.dtp_To = New System.Windows.Forms.DateTimePicker()
        Me.lbl_Session = New System.Windows.Forms.Label()
        Me.ddl_Session = New CustomComboBox()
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
        Me.pnlFrmHeader.Controls.Add(Me.btn_Delete)
        Me.pnlFrmHeader.Controls.Add(Me.btn_Modify)
        Me.pnlFrmHeader.Controls.Add(Me.btn_View)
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
        'btn_Delete
        '
        Me.btn_Delete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Delete.BackColor = System.Drawing.Color.Black
        Me.btn_Delete.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Delete.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Delete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Delete.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Delete.ForeColor = System.Drawing.Color.White
        Me.btn_Delete.Image = My.Resources.Resources.delete
        Me.btn_Delete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Delete.Location = New System.Drawing.Point(682, 0)
        Me.btn_Delete.Name = "btn_Delete"
        Me.btn_Delete.Size = New System.Drawing.Size(80, 30)
        Me.btn_Delete.TabIndex = 2
        Me.btn_Delete.Text = "&Delete"
        Me.btn_Delete.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Delete.UseVisualStyleBackColor = False
        '
        'btn_Modify
        '
        Me.btn_Modify.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Modify.BackColor = System.Drawing.Color.Black
        Me.btn_Modify.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Modify.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Modify.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Modify.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Modify.ForeColor = System.Drawing.Color.White
        Me.btn_Modify.Image = My.Resources.Resources.edit
        Me.btn_Modify.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Modify.Location = New System.Drawing.Point(601, 0)
        Me.btn_Modify.Name = "btn_Modify"
        Me.btn_Modify.Size = New System.Drawing.Size(80, 30)
        Me.btn_Modify.TabIndex = 3
        Me.btn_Modify.Text = "&Modify"
        Me.btn_Modify.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Modify.UseVisualStyleBackColor = False
        '
        'btn_View
        '
        Me.btn_View.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_View.BackColor = System.Drawing.Color.Black
        Me.btn_View.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_View.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_View.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_View.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_View.ForeColor = System.Drawing.Color.White
        Me.btn_View.Image = My.Resources.Resources.View
        Me.btn_View.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_View.Location = New System.Drawing.Point(520, 0)
        Me.btn_View.Name = "btn_View"
        Me.btn_View.Size = New System.Drawing.Size(80, 30)
        Me.btn_View.TabIndex = 4
        Me.btn_View.Text = "&View"
        Me.btn_View.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_View.UseVisualStyleBackColor = False
        '
        'lbl_TotalRecord
        '
        Me.lbl_TotalRecord.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_TotalRecord.AutoSize = True
        Me.lbl_TotalRecord.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TotalRecord.ForeColor = System.Drawing.Color.White
        Me.lbl_TotalRecord.Location = New System.Drawing.Point(480, 8)
        Me.lbl_TotalRecord.Name = "lbl_TotalRecord"
        Me.lbl_TotalRecord.Size = New System.Drawing.Size(11, 14)
        Me.lbl_TotalRecord.TabIndex = 5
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
        Me.lblFrmHeader.TabIndex = 6
        Me.lblFrmHeader.Text = "Me"
        '
        'lbl_From
        '
        Me.lbl_From.AutoSize = True
        Me.lbl_From.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_From.ForeColor = System.Drawing.Color.White
        Me.lbl_From.Location = New System.Drawing.Point(8, 41)
        Me.lbl_From.Name = "lbl_From"
        Me.lbl_From.Size = New System.Drawing.Size(32, 14)
        Me.lbl_From.TabIndex = 7
        Me.lbl_From.Text = "From"
        '
        'dtp_From
        '
        Me.dtp_From.CustomFormat = "dd/MM/yyyy"
        Me.dtp_From.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_From.Location = New System.Drawing.Point(38, 38)
        Me.dtp_From.Name = "dtp_From"
        Me.dtp_From.Size = New System.Drawing.Size(95, 21)
        Me.dtp_From.TabIndex = 8
        '
        'lbl_To
        '
        Me.lbl_To.AutoSize = True
        Me.lbl_To.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_To.ForeColor = System.Drawing.Color.White
        Me.lbl_To.Location = New System.Drawing.Point(143, 41)
        Me.lbl_To.Name = "lbl_To"
        Me.lbl_To.Size = New System.Drawing.Size(18, 14)
        Me.lbl_To.TabIndex = 9
        Me.lbl_To.Text = "To"
        '
        'dtp_To
        '
        Me.dtp_To.CustomFormat = "dd/MM/yyyy"
        Me.dtp_To.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_To.Location = New System.Drawing.Point(161, 38)
        Me.dtp_To.Name = "dtp_To"
        Me.dtp_To.Size = New System.Drawing.Size(95, 21)
        Me.dtp_To.TabIndex = 10
        '
        'lbl_Session
        '
        Me.lbl_Session.AutoSize = True
        Me.lbl_Session.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Session.ForeColor = System.Drawing.Color.White
        Me.lbl_Session.Location = New System.Drawing.Point(266, 41)
        Me.lbl_Session.Name = "lbl_Session"
        Me.lbl_Session.Size = New System.Drawing.Size(53, 14)
        Me.lbl_Session.TabIndex = 11
        Me.lbl_Session.Text = "Session"
        '
        'ddl_Session
        '
        Me.ddl_Session.ColumnNum = 1
        Me.ddl_Session.ColumnWidth = "90"
        Me.ddl_Session.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_Session.Location = New System.Drawing.Point(314, 38)
        Me.ddl_Session.Name = "ddl_Session"
        Me.ddl_Session.Size = New System.Drawing.Size(110, 22)
        Me.ddl_Session.TabIndex = 12
        '
        'lbl_Search
        '
        Me.lbl_Search.AutoSize = True
        Me.lbl_Search.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Search.ForeColor = System.Drawing.Color.White
        Me.lbl_Search.Location = New System.Drawing.Point(434, 41)
        Me.lbl_Search.Name = "lbl_Search"
        Me.lbl_Search.Size = New System.Drawing.Size(46, 14)
        Me.lbl_Search.TabIndex = 15
        Me.lbl_Search.Text = "Search"
        '
        'txt_Search
        '
        Me.txt_Search.Location = New System.Drawing.Point(480, 38)
        Me.txt_Search.MaxLength = 50
        Me.txt_Search.Name = "txt_Search"
        Me.txt_Search.Size = New System.Drawing.Size(130, 21)
        Me.txt_Search.TabIndex = 16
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
        Me.dgvMain.TabIndex = 17
        '
        'UserControl_StudentAttendanceList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DimGray
        Me.Controls.Add(Me.pnlFrmHeader)
        Me.Controls.Add(Me.dgvMain)
        Me.Controls.Add(Me.lbl_From)
        Me.Controls.Add(Me.dtp_From)
        Me.Controls.Add(Me.lbl_To)
        Me.Controls.Add(Me.dtp_To)
        Me.Controls.Add(Me.lbl_Session)
        Me.Controls.Add(Me.ddl_Session)
        Me.Controls.Add(Me.lbl_Search)
        Me.Controls.Add(Me.txt_Search)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "UserControl_StudentAttendanceList"
        Me.Size = New System.Drawing.Size(850, 500)
        Me.pnlFrmHeader.ResumeLayout(False)
        Me.pnlFrmHeader.PerformLayout()
        CType(Me.dgvMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlFrmHeader As System.Windows.Forms.Panel
    Friend WithEvents btn_Close As System.Windows.Forms.Button
    Friend WithEvents btn_Delete As System.Windows.Forms.Button
    Friend WithEvents btn_Modify As System.Windows.Forms.Button
    Friend WithEvents btn_View As System.Windows.Forms.Button
    Friend WithEvents lbl_TotalRecord As System.Windows.Forms.Label
    Friend WithEvents lblFrmHeader As System.Windows.Forms.Label
    Friend WithEvents lbl_From As System.Windows.Forms.Label
    Friend WithEvents dtp_From As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_To As System.Windows.Forms.Label
    Friend WithEvents dtp_To As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_Session As System.Windows.Forms.Label
    Friend WithEvents ddl_Session As CustomComboBox
    Friend WithEvents lbl_Search As System.Windows.Forms.Label
    Friend WithEvents txt_Search As CustomTextBox.CustomTextBox
    Friend WithEvents dgvMain As CustomGridView.CustomGridView.CustomGridView
End Class
