<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_AssignSub
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_AssignSub))
        Me.lbl_Header = New System.Windows.Forms.Label
        Me.btn_Save = New System.Windows.Forms.Button
        Me.btn_Exit = New System.Windows.Forms.Button
        Me.pnl_Header = New System.Windows.Forms.Panel
        Me.Lbl_SubName = New System.Windows.Forms.Label
        Me.ddl_sub = New CustomComboBox
        Me.pnl_Header.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(2, 7)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(73, 14)
        Me.lbl_Header.TabIndex = 52
        Me.lbl_Header.Text = "Change Sub"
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
        Me.btn_Save.Location = New System.Drawing.Point(203, 1)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(80, 30)
        Me.btn_Save.TabIndex = 32
        Me.btn_Save.Text = "&Save"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.UseVisualStyleBackColor = False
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
        Me.btn_Exit.Location = New System.Drawing.Point(285, 1)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.Size = New System.Drawing.Size(80, 30)
        Me.btn_Exit.TabIndex = 33
        Me.btn_Exit.Text = "&Cancel"
        Me.btn_Exit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Exit.UseVisualStyleBackColor = False
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Controls.Add(Me.btn_Save)
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(371, 34)
        Me.pnl_Header.TabIndex = 39
        '
        'Lbl_SubName
        '
        Me.Lbl_SubName.AutoSize = True
        Me.Lbl_SubName.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SubName.Location = New System.Drawing.Point(11, 74)
        Me.Lbl_SubName.Name = "Lbl_SubName"
        Me.Lbl_SubName.Size = New System.Drawing.Size(84, 14)
        Me.Lbl_SubName.TabIndex = 41
        Me.Lbl_SubName.Text = "Subject Name"
        '
        'ddl_sub
        '
        Me.ddl_sub.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_sub.ArrowColor = System.Drawing.Color.Green
        Me.ddl_sub.BindedControl = CType(resources.GetObject("ddl_sub.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_sub.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_sub.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_sub.ColumnNum = 1
        Me.ddl_sub.ColumnWidth = "121"
        Me.ddl_sub.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_sub.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_sub.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_sub.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_sub.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_sub.DisplayMember = "Text"
        Me.ddl_sub.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_sub.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_sub.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_sub.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_sub.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_sub.DropDownWidth = 141
        Me.ddl_sub.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_sub.GridLineHorizontal = False
        Me.ddl_sub.GridLineVertical = False
        Me.ddl_sub.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_sub.HighlightBorderOnMouseEvents = True
        Me.ddl_sub.LoadingType = CustomComboBox.CaricamentoCombo.Manual
        Me.ddl_sub.Location = New System.Drawing.Point(102, 75)
        Me.ddl_sub.ManagingFastMouseMoving = True
        Me.ddl_sub.ManagingFastMouseMovingInterval = 30
        Me.ddl_sub.MaxLength = 100
        Me.ddl_sub.Name = "ddl_sub"
        Me.ddl_sub.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_sub.SelectedItem = Nothing
        Me.ddl_sub.SelectedValue = Nothing
        Me.ddl_sub.Size = New System.Drawing.Size(257, 21)
        Me.ddl_sub.TabIndex = 46
        '
        'frm_AssignSub
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(371, 136)
        Me.Controls.Add(Me.ddl_sub)
        Me.Controls.Add(Me.Lbl_SubName)
        Me.Controls.Add(Me.pnl_Header)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_AssignSub"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_AssignSub"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents Lbl_SubName As System.Windows.Forms.Label
    Friend WithEvents ddl_sub As CustomComboBox
End Class
