<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAssignBatchSubjetcs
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
        Me.components = New System.ComponentModel.Container()
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.Lbl_Batch = New System.Windows.Forms.Label()
        Me.dtp_Start = New System.Windows.Forms.DateTimePicker()
        Me.Lbl_startdate = New System.Windows.Forms.Label()
        Me.dtp_End = New System.Windows.Forms.DateTimePicker()
        Me.Lbl_Enddate = New System.Windows.Forms.Label()
        Me.dgv_subject = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.dgv_daySub = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.dtp_SubMonth = New System.Windows.Forms.DateTimePicker()
        Me.lbl_Month = New System.Windows.Forms.Label()
        Me.txt_batchName = New CustomTextBox.CustomTextBox(Me.components)
        Me.GrpboxSubjects = New System.Windows.Forms.GroupBox()
        Me.GrpBpxAssignSub = New System.Windows.Forms.GroupBox()
        Me.btn_SubMonthPre = New System.Windows.Forms.Button()
        Me.btn_SubMonthNext = New System.Windows.Forms.Button()
        Me.ContextMenuStripSub = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AssignSubToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteSubToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModifyAssignToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnl_Header.SuspendLayout()
        CType(Me.dgv_subject, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv_daySub, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpboxSubjects.SuspendLayout()
        Me.GrpBpxAssignSub.SuspendLayout()
        Me.ContextMenuStripSub.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Controls.Add(Me.btn_Save)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(681, 33)
        Me.pnl_Header.TabIndex = 238
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(1, 6)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(207, 19)
        Me.lbl_Header.TabIndex = 248
        Me.lbl_Header.Text = "Assign Batch Subject Master"
        '
        'btn_Exit
        '
        Me.btn_Exit.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Exit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Exit.ForeColor = System.Drawing.Color.White
        Me.btn_Exit.Image = Global.Ixdador.My.Resources.Resources.close
        Me.btn_Exit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Exit.Location = New System.Drawing.Point(598, 0)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.Size = New System.Drawing.Size(80, 30)
        Me.btn_Exit.TabIndex = 1
        Me.btn_Exit.Text = "E&xit"
        Me.btn_Exit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Exit.UseVisualStyleBackColor = False
        '
        'btn_Save
        '
        Me.btn_Save.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Save.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Save.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Save.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Save.ForeColor = System.Drawing.Color.White
        Me.btn_Save.Image = Global.Ixdador.My.Resources.Resources.Save_icon
        Me.btn_Save.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Save.Location = New System.Drawing.Point(514, 0)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(80, 30)
        Me.btn_Save.TabIndex = 0
        Me.btn_Save.Text = "&Save"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'Lbl_Batch
        '
        Me.Lbl_Batch.AutoSize = True
        Me.Lbl_Batch.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Batch.Location = New System.Drawing.Point(19, 55)
        Me.Lbl_Batch.Name = "Lbl_Batch"
        Me.Lbl_Batch.Size = New System.Drawing.Size(73, 14)
        Me.Lbl_Batch.TabIndex = 244
        Me.Lbl_Batch.Text = "Batch Name"
        '
        'dtp_Start
        '
        Me.dtp_Start.CustomFormat = "dd/MM/yyyy"
        Me.dtp_Start.Enabled = False
        Me.dtp_Start.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_Start.Location = New System.Drawing.Point(344, 51)
        Me.dtp_Start.Name = "dtp_Start"
        Me.dtp_Start.Size = New System.Drawing.Size(100, 20)
        Me.dtp_Start.TabIndex = 240
        '
        'Lbl_startdate
        '
        Me.Lbl_startdate.AutoSize = True
        Me.Lbl_startdate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_startdate.Location = New System.Drawing.Point(277, 54)
        Me.Lbl_startdate.Name = "Lbl_startdate"
        Me.Lbl_startdate.Size = New System.Drawing.Size(64, 14)
        Me.Lbl_startdate.TabIndex = 242
        Me.Lbl_startdate.Text = "Start Date"
        '
        'dtp_End
        '
        Me.dtp_End.CustomFormat = "dd/MM/yyyy"
        Me.dtp_End.Enabled = False
        Me.dtp_End.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_End.Location = New System.Drawing.Point(522, 51)
        Me.dtp_End.Name = "dtp_End"
        Me.dtp_End.Size = New System.Drawing.Size(99, 20)
        Me.dtp_End.TabIndex = 241
        '
        'Lbl_Enddate
        '
        Me.Lbl_Enddate.AutoSize = True
        Me.Lbl_Enddate.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Lbl_Enddate.Location = New System.Drawing.Point(461, 53)
        Me.Lbl_Enddate.Name = "Lbl_Enddate"
        Me.Lbl_Enddate.Size = New System.Drawing.Size(58, 14)
        Me.Lbl_Enddate.TabIndex = 243
        Me.Lbl_Enddate.Text = "End Date"
        '
        'dgv_subject
        '
        Me.dgv_subject.AllowUserToAddRows = False
        Me.dgv_subject.AllowUserToDeleteRows = False
        Me.dgv_subject.AllowUserToResizeRows = False
        Me.dgv_subject.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_subject.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_subject.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_subject.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_subject.CellForeColor = System.Drawing.Color.Black
        Me.dgv_subject.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_subject.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.dgv_subject.GridDateFormat = Nothing
        Me.dgv_subject.Location = New System.Drawing.Point(3, 19)
        Me.dgv_subject.Name = "dgv_subject"
        Me.dgv_subject.RowHeadersVisible = False
        Me.dgv_subject.RowTemplate.Height = 18
        Me.dgv_subject.Size = New System.Drawing.Size(198, 257)
        Me.dgv_subject.TabIndex = 245
        '
        'dgv_daySub
        '
        Me.dgv_daySub.AllowUserToAddRows = False
        Me.dgv_daySub.AllowUserToDeleteRows = False
        Me.dgv_daySub.AllowUserToResizeRows = False
        Me.dgv_daySub.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_daySub.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_daySub.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_daySub.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_daySub.CellForeColor = System.Drawing.Color.Black
        Me.dgv_daySub.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_daySub.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.dgv_daySub.GridDateFormat = Nothing
        Me.dgv_daySub.Location = New System.Drawing.Point(3, 19)
        Me.dgv_daySub.Name = "dgv_daySub"
        Me.dgv_daySub.RowHeadersVisible = False
        Me.dgv_daySub.RowTemplate.Height = 18
        Me.dgv_daySub.Size = New System.Drawing.Size(441, 257)
        Me.dgv_daySub.TabIndex = 246
        '
        'ep
        '
        Me.ep.ContainerControl = Me
        '
        'dtp_SubMonth
        '
        Me.dtp_SubMonth.CustomFormat = "MMM/yyyy"
        Me.dtp_SubMonth.Enabled = False
        Me.dtp_SubMonth.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_SubMonth.Location = New System.Drawing.Point(522, 78)
        Me.dtp_SubMonth.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_SubMonth.Name = "dtp_SubMonth"
        Me.dtp_SubMonth.Size = New System.Drawing.Size(79, 20)
        Me.dtp_SubMonth.TabIndex = 248
        Me.dtp_SubMonth.Visible = False
        '
        'lbl_Month
        '
        Me.lbl_Month.AutoSize = True
        Me.lbl_Month.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lbl_Month.Location = New System.Drawing.Point(461, 81)
        Me.lbl_Month.Name = "lbl_Month"
        Me.lbl_Month.Size = New System.Drawing.Size(42, 14)
        Me.lbl_Month.TabIndex = 247
        Me.lbl_Month.Text = "Month"
        Me.lbl_Month.Visible = False
        '
        'txt_batchName
        '
        Me.txt_batchName.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_batchName.CustomInputTypeString = Nothing
        Me.txt_batchName.DisabledBackColor = System.Drawing.Color.White
        Me.txt_batchName.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_batchName.Enabled = False
        Me.txt_batchName.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_batchName.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AlphaNumericSplChars
        Me.txt_batchName.IsValidated = False
        Me.txt_batchName.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_batchName.Location = New System.Drawing.Point(99, 52)
        Me.txt_batchName.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_batchName.MandatoryField = False
        Me.txt_batchName.MaxLength = 30
        Me.txt_batchName.Name = "txt_batchName"
        Me.txt_batchName.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txt_batchName.RegularExpression = Nothing
        Me.txt_batchName.RegularExpressionErrorMessage = Nothing
        Me.txt_batchName.ShowMessage = True
        Me.txt_batchName.Size = New System.Drawing.Size(159, 20)
        Me.txt_batchName.TabIndex = 251
        '
        'GrpboxSubjects
        '
        Me.GrpboxSubjects.Controls.Add(Me.dgv_subject)
        Me.GrpboxSubjects.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrpboxSubjects.Location = New System.Drawing.Point(12, 98)
        Me.GrpboxSubjects.Name = "GrpboxSubjects"
        Me.GrpboxSubjects.Size = New System.Drawing.Size(204, 279)
        Me.GrpboxSubjects.TabIndex = 252
        Me.GrpboxSubjects.TabStop = False
        Me.GrpboxSubjects.Text = "Select Subjects"
        '
        'GrpBpxAssignSub
        '
        Me.GrpBpxAssignSub.Controls.Add(Me.dgv_daySub)
        Me.GrpBpxAssignSub.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrpBpxAssignSub.Location = New System.Drawing.Point(222, 98)
        Me.GrpBpxAssignSub.Name = "GrpBpxAssignSub"
        Me.GrpBpxAssignSub.Size = New System.Drawing.Size(447, 279)
        Me.GrpBpxAssignSub.TabIndex = 253
        Me.GrpBpxAssignSub.TabStop = False
        Me.GrpBpxAssignSub.Text = "Assign  Subject"
        '
        'btn_SubMonthPre
        '
        Me.btn_SubMonthPre.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_SubMonthPre.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_SubMonthPre.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_SubMonthPre.Image = Global.Ixdador.My.Resources.Resources.Button_Previous_icon__1_
        Me.btn_SubMonthPre.Location = New System.Drawing.Point(607, 77)
        Me.btn_SubMonthPre.Name = "btn_SubMonthPre"
        Me.btn_SubMonthPre.Size = New System.Drawing.Size(24, 21)
        Me.btn_SubMonthPre.TabIndex = 255
        Me.btn_SubMonthPre.UseVisualStyleBackColor = True
        Me.btn_SubMonthPre.Visible = False
        '
        'btn_SubMonthNext
        '
        Me.btn_SubMonthNext.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_SubMonthNext.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_SubMonthNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_SubMonthNext.Image = Global.Ixdador.My.Resources.Resources.Button_Next_icon
        Me.btn_SubMonthNext.Location = New System.Drawing.Point(632, 77)
        Me.btn_SubMonthNext.Name = "btn_SubMonthNext"
        Me.btn_SubMonthNext.Size = New System.Drawing.Size(24, 21)
        Me.btn_SubMonthNext.TabIndex = 254
        Me.btn_SubMonthNext.UseVisualStyleBackColor = True
        Me.btn_SubMonthNext.Visible = False
        '
        'ContextMenuStripSub
        '
        Me.ContextMenuStripSub.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AssignSubToolStripMenuItem, Me.ModifyAssignToolStripMenuItem, Me.DeleteSubToolStripMenuItem})
        Me.ContextMenuStripSub.Name = "ContextMenuStrip1"
        Me.ContextMenuStripSub.Size = New System.Drawing.Size(158, 92)
        '
        'AssignSubToolStripMenuItem
        '
        Me.AssignSubToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AssignSubToolStripMenuItem.Image = Global.Ixdador.My.Resources.Resources.leventry
        Me.AssignSubToolStripMenuItem.Name = "AssignSubToolStripMenuItem"
        Me.AssignSubToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.AssignSubToolStripMenuItem.Text = "Assign Subject"
        '
        'DeleteSubToolStripMenuItem
        '
        Me.DeleteSubToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteSubToolStripMenuItem.Image = Global.Ixdador.My.Resources.Resources.delete
        Me.DeleteSubToolStripMenuItem.Name = "DeleteSubToolStripMenuItem"
        Me.DeleteSubToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.DeleteSubToolStripMenuItem.Text = "Delete Subject"
        '
        'ModifyAssignToolStripMenuItem
        '
        Me.ModifyAssignToolStripMenuItem.Image = Global.Ixdador.My.Resources.Resources.edit
        Me.ModifyAssignToolStripMenuItem.Name = "ModifyAssignToolStripMenuItem"
        Me.ModifyAssignToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.ModifyAssignToolStripMenuItem.Text = "Modify Subject "
        '
        'frmAssignBatchSubjetcs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(681, 400)
        Me.Controls.Add(Me.btn_SubMonthNext)
        Me.Controls.Add(Me.btn_SubMonthPre)
        Me.Controls.Add(Me.GrpBpxAssignSub)
        Me.Controls.Add(Me.GrpboxSubjects)
        Me.Controls.Add(Me.txt_batchName)
        Me.Controls.Add(Me.dtp_SubMonth)
        Me.Controls.Add(Me.lbl_Month)
        Me.Controls.Add(Me.Lbl_Batch)
        Me.Controls.Add(Me.dtp_Start)
        Me.Controls.Add(Me.Lbl_startdate)
        Me.Controls.Add(Me.dtp_End)
        Me.Controls.Add(Me.Lbl_Enddate)
        Me.Controls.Add(Me.pnl_Header)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmAssignBatchSubjetcs"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmAssignBatchSubjetcs"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.dgv_subject, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv_daySub, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpboxSubjects.ResumeLayout(False)
        Me.GrpBpxAssignSub.ResumeLayout(False)
        Me.ContextMenuStripSub.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents Lbl_Batch As System.Windows.Forms.Label
    Friend WithEvents dtp_Start As System.Windows.Forms.DateTimePicker
    Friend WithEvents Lbl_startdate As System.Windows.Forms.Label
    Friend WithEvents dtp_End As System.Windows.Forms.DateTimePicker
    Friend WithEvents Lbl_Enddate As System.Windows.Forms.Label
    Friend WithEvents dgv_subject As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents dgv_daySub As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents ep As System.Windows.Forms.ErrorProvider
    Friend WithEvents dtp_SubMonth As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_Month As System.Windows.Forms.Label
    Friend WithEvents txt_batchName As CustomTextBox.CustomTextBox
    Friend WithEvents GrpboxSubjects As System.Windows.Forms.GroupBox
    Friend WithEvents GrpBpxAssignSub As System.Windows.Forms.GroupBox
    Friend WithEvents btn_SubMonthPre As System.Windows.Forms.Button
    Friend WithEvents btn_SubMonthNext As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStripSub As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AssignSubToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteSubToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModifyAssignToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
