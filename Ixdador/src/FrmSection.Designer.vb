<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSection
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSection))
        Me.lbl_Year_Sem = New System.Windows.Forms.Label()
        Me.dgv_Semester = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.btn_add = New System.Windows.Forms.Button()
        Me.lbl_Name = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.ddl_Year_Semester = New CustomComboBox()
        Me.CMS_Remove = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteAltDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.dgv_Semester, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_Header.SuspendLayout()
        Me.CMS_Remove.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_Year_Sem
        '
        Me.lbl_Year_Sem.AutoSize = True
        Me.lbl_Year_Sem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_Year_Sem.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Year_Sem.Location = New System.Drawing.Point(165, 48)
        Me.lbl_Year_Sem.Name = "lbl_Year_Sem"
        Me.lbl_Year_Sem.Size = New System.Drawing.Size(89, 14)
        Me.lbl_Year_Sem.TabIndex = 122
        Me.lbl_Year_Sem.Text = "Year/Semester"
        Me.lbl_Year_Sem.Visible = False
        '
        'dgv_Semester
        '
        Me.dgv_Semester.AllowUserToAddRows = False
        Me.dgv_Semester.AllowUserToDeleteRows = False
        Me.dgv_Semester.AllowUserToResizeRows = False
        Me.dgv_Semester.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgv_Semester.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Semester.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Semester.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_Semester.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_Semester.CellForeColor = System.Drawing.Color.Black
        Me.dgv_Semester.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_Semester.GridDateFormat = Nothing
        Me.dgv_Semester.Location = New System.Drawing.Point(5, 67)
        Me.dgv_Semester.Name = "dgv_Semester"
        Me.dgv_Semester.RowHeadersVisible = False
        Me.dgv_Semester.Size = New System.Drawing.Size(631, 337)
        Me.dgv_Semester.TabIndex = 121
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.btn_add)
        Me.pnl_Header.Controls.Add(Me.lbl_Name)
        Me.pnl_Header.Controls.Add(Me.Label10)
        Me.pnl_Header.Controls.Add(Me.Label9)
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Controls.Add(Me.btn_Save)
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(643, 34)
        Me.pnl_Header.TabIndex = 120
        '
        'btn_add
        '
        Me.btn_add.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_add.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_add.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_add.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_add.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_add.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_add.ForeColor = System.Drawing.Color.White
        Me.btn_add.Image = My.Resources.Resources.plus
        Me.btn_add.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_add.Location = New System.Drawing.Point(428, 1)
        Me.btn_add.Name = "btn_add"
        Me.btn_add.Size = New System.Drawing.Size(70, 30)
        Me.btn_add.TabIndex = 2
        Me.btn_add.Text = "&Add"
        Me.btn_add.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_add.UseVisualStyleBackColor = False
        '
        'lbl_Name
        '
        Me.lbl_Name.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_Name.Location = New System.Drawing.Point(205, 7)
        Me.lbl_Name.Name = "lbl_Name"
        Me.lbl_Name.Size = New System.Drawing.Size(88, 15)
        Me.lbl_Name.TabIndex = 59
        Me.lbl_Name.Text = "lbl"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(112, 7)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(92, 14)
        Me.Label10.TabIndex = 58
        Me.Label10.Text = "Selected Class :"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(134, 10)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(0, 14)
        Me.Label9.TabIndex = 57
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
        Me.btn_Exit.Image = CType(resources.GetObject("btn_Exit.Image"), System.Drawing.Image)
        Me.btn_Exit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Exit.Location = New System.Drawing.Point(571, 1)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.Size = New System.Drawing.Size(70, 30)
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
        Me.btn_Save.Image = CType(resources.GetObject("btn_Save.Image"), System.Drawing.Image)
        Me.btn_Save.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Save.Location = New System.Drawing.Point(499, 1)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(70, 30)
        Me.btn_Save.TabIndex = 0
        Me.btn_Save.Text = "&Save"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(1, 6)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(104, 18)
        Me.lbl_Header.TabIndex = 52
        Me.lbl_Header.Text = "Section Master"
        '
        'ddl_Year_Semester
        '
        Me.ddl_Year_Semester.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_Year_Semester.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_Year_Semester.BindedControl = CType(resources.GetObject("ddl_Year_Semester.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_Year_Semester.BorderStyle = CustomComboBox.TipiBordi.FlatLikeCustomCombo
        Me.ddl_Year_Semester.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Year_Semester.ColumnNum = 2
        Me.ddl_Year_Semester.ColumnWidth = "121;0"
        Me.ddl_Year_Semester.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Year_Semester.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Year_Semester.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_Year_Semester.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_Year_Semester.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_Year_Semester.DisplayMember = "Text"
        Me.ddl_Year_Semester.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Year_Semester.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Year_Semester.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Year_Semester.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Year_Semester.DropDownStyle = CustomComboBox.CustomDropDownStyle.Permanent
        Me.ddl_Year_Semester.DropDownWidth = 141
        Me.ddl_Year_Semester.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Year_Semester.GridLineHorizontal = False
        Me.ddl_Year_Semester.GridLineVertical = False
        Me.ddl_Year_Semester.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Year_Semester.HighlightBorderOnMouseEvents = True
        Me.ddl_Year_Semester.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_Year_Semester.Location = New System.Drawing.Point(260, 41)
        Me.ddl_Year_Semester.ManagingFastMouseMoving = True
        Me.ddl_Year_Semester.ManagingFastMouseMovingInterval = 30
        Me.ddl_Year_Semester.MaxLength = 100
        Me.ddl_Year_Semester.Name = "ddl_Year_Semester"
        Me.ddl_Year_Semester.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Year_Semester.SelectedItem = Nothing
        Me.ddl_Year_Semester.SelectedValue = Nothing
        Me.ddl_Year_Semester.Size = New System.Drawing.Size(197, 21)
        Me.ddl_Year_Semester.TabIndex = 123
        Me.ddl_Year_Semester.Visible = False
        '
        'CMS_Remove
        '
        Me.CMS_Remove.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteAltDToolStripMenuItem})
        Me.CMS_Remove.Name = "CMS_Master"
        Me.CMS_Remove.Size = New System.Drawing.Size(108, 26)
        '
        'DeleteAltDToolStripMenuItem
        '
        Me.DeleteAltDToolStripMenuItem.Image = CType(resources.GetObject("DeleteAltDToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DeleteAltDToolStripMenuItem.Name = "DeleteAltDToolStripMenuItem"
        Me.DeleteAltDToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.DeleteAltDToolStripMenuItem.Text = "Delete"
        '
        'FrmSection
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(643, 411)
        Me.Controls.Add(Me.lbl_Year_Sem)
        Me.Controls.Add(Me.dgv_Semester)
        Me.Controls.Add(Me.pnl_Header)
        Me.Controls.Add(Me.ddl_Year_Semester)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FrmSection"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmSection"
        CType(Me.dgv_Semester, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        Me.CMS_Remove.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_Year_Sem As System.Windows.Forms.Label
    Friend WithEvents dgv_Semester As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents btn_add As System.Windows.Forms.Button
    Friend WithEvents lbl_Name As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents ddl_Year_Semester As CustomComboBox
    Friend WithEvents CMS_Remove As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteAltDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
