<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_SubjectMaster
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_SubjectMaster))
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.txt_name = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_disp_name = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ddl_SubjectType = New CustomComboBox()
        Me.txt_remarks = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.chk_isdiscriptive = New System.Windows.Forms.CheckBox()
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.pnl_Header.SuspendLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.pnl_Header.Size = New System.Drawing.Size(416, 34)
        Me.pnl_Header.TabIndex = 60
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
        Me.btn_Exit.Location = New System.Drawing.Point(333, 1)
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
        Me.btn_Save.Image = CType(resources.GetObject("btn_Save.Image"), System.Drawing.Image)
        Me.btn_Save.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Save.Location = New System.Drawing.Point(252, 1)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(80, 30)
        Me.btn_Save.TabIndex = 0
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
        Me.lbl_Header.Size = New System.Drawing.Size(112, 19)
        Me.lbl_Header.TabIndex = 52
        Me.lbl_Header.Text = "Subject Master"
        '
        'txt_name
        '
        Me.txt_name.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_DEFAULT
        Me.txt_name.CustomInputTypeString = Nothing
        Me.txt_name.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_name.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_name.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_name.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_ANY_CHAR
        Me.txt_name.IsValidated = False
        Me.txt_name.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_name.Location = New System.Drawing.Point(111, 51)
        Me.txt_name.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_name.MandatoryField = False
        Me.txt_name.MaxLength = 50
        Me.txt_name.Name = "txt_name"
        Me.txt_name.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_ANY_CHARS
        Me.txt_name.RegularExpression = Nothing
        Me.txt_name.RegularExpressionErrorMessage = Nothing
        Me.txt_name.ShowMessage = True
        Me.txt_name.Size = New System.Drawing.Size(271, 21)
        Me.txt_name.TabIndex = 61
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(20, 54)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 14)
        Me.Label1.TabIndex = 62
        Me.Label1.Text = "Name"
        '
        'txt_disp_name
        '
        Me.txt_disp_name.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_DEFAULT
        Me.txt_disp_name.CustomInputTypeString = Nothing
        Me.txt_disp_name.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_disp_name.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_disp_name.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_disp_name.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_ANY_CHAR
        Me.txt_disp_name.IsValidated = False
        Me.txt_disp_name.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_disp_name.Location = New System.Drawing.Point(111, 78)
        Me.txt_disp_name.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_disp_name.MandatoryField = False
        Me.txt_disp_name.MaxLength = 30
        Me.txt_disp_name.Name = "txt_disp_name"
        Me.txt_disp_name.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_ANY_CHARS
        Me.txt_disp_name.RegularExpression = Nothing
        Me.txt_disp_name.RegularExpressionErrorMessage = Nothing
        Me.txt_disp_name.ShowMessage = True
        Me.txt_disp_name.Size = New System.Drawing.Size(270, 21)
        Me.txt_disp_name.TabIndex = 63
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(20, 81)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 14)
        Me.Label2.TabIndex = 64
        Me.Label2.Text = "Short Name"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(20, 108)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 14)
        Me.Label3.TabIndex = 65
        Me.Label3.Text = "Subject Type"
        '
        'ddl_SubjectType
        '
        Me.ddl_SubjectType.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_SubjectType.ArrowColor = System.Drawing.Color.Black
        Me.ddl_SubjectType.BindedControl = CType(resources.GetObject("ddl_SubjectType.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_SubjectType.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_SubjectType.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_SubjectType.ColumnNum = 1
        Me.ddl_SubjectType.ColumnWidth = "121"
        Me.ddl_SubjectType.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_SubjectType.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_SubjectType.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.ddl_SubjectType.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ddl_SubjectType.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.ddl_SubjectType.DisplayMember = "Text"
        Me.ddl_SubjectType.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_SubjectType.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_SubjectType.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_SubjectType.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_SubjectType.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_SubjectType.DropDownWidth = 141
        Me.ddl_SubjectType.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_SubjectType.GridLineHorizontal = False
        Me.ddl_SubjectType.GridLineVertical = False
        Me.ddl_SubjectType.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_SubjectType.HighlightBorderOnMouseEvents = True
        Me.ddl_SubjectType.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_SubjectType.Location = New System.Drawing.Point(111, 105)
        Me.ddl_SubjectType.ManagingFastMouseMoving = True
        Me.ddl_SubjectType.ManagingFastMouseMovingInterval = 30
        Me.ddl_SubjectType.Name = "ddl_SubjectType"
        Me.ddl_SubjectType.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_SubjectType.SelectedItem = Nothing
        Me.ddl_SubjectType.SelectedValue = Nothing
        Me.ddl_SubjectType.Size = New System.Drawing.Size(270, 22)
        Me.ddl_SubjectType.TabIndex = 66
        '
        'txt_remarks
        '
        Me.txt_remarks.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_DEFAULT
        Me.txt_remarks.CustomInputTypeString = Nothing
        Me.txt_remarks.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_remarks.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_remarks.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_remarks.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_ANY_CHAR
        Me.txt_remarks.IsValidated = False
        Me.txt_remarks.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_remarks.Location = New System.Drawing.Point(111, 135)
        Me.txt_remarks.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_remarks.MandatoryField = False
        Me.txt_remarks.MaxLength = 100
        Me.txt_remarks.Name = "txt_remarks"
        Me.txt_remarks.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_ANY_CHARS
        Me.txt_remarks.RegularExpression = Nothing
        Me.txt_remarks.RegularExpressionErrorMessage = Nothing
        Me.txt_remarks.ShowMessage = True
        Me.txt_remarks.Size = New System.Drawing.Size(270, 21)
        Me.txt_remarks.TabIndex = 67
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(20, 138)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 14)
        Me.Label4.TabIndex = 68
        Me.Label4.Text = "Remarks"
        '
        'chk_isdiscriptive
        '
        Me.chk_isdiscriptive.AutoSize = True
        Me.chk_isdiscriptive.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_isdiscriptive.Location = New System.Drawing.Point(111, 161)
        Me.chk_isdiscriptive.Name = "chk_isdiscriptive"
        Me.chk_isdiscriptive.Size = New System.Drawing.Size(271, 18)
        Me.chk_isdiscriptive.TabIndex = 69
        Me.chk_isdiscriptive.Text = "Is Discriptive message allow for this subject ?"
        Me.chk_isdiscriptive.UseVisualStyleBackColor = True
        '
        'ep
        '
        Me.ep.ContainerControl = Me
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(90, 54)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(15, 14)
        Me.Label9.TabIndex = 89
        Me.Label9.Text = "*"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(90, 81)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(15, 14)
        Me.Label5.TabIndex = 90
        Me.Label5.Text = "*"
        '
        'frm_SubjectMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(416, 189)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.chk_isdiscriptive)
        Me.Controls.Add(Me.txt_remarks)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ddl_SubjectType)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txt_disp_name)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txt_name)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_SubjectMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "."
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents txt_name As CustomTextBox.CustomTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_disp_name As CustomTextBox.CustomTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ddl_SubjectType As CustomComboBox
    Friend WithEvents txt_remarks As CustomTextBox.CustomTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chk_isdiscriptive As System.Windows.Forms.CheckBox
    Friend WithEvents ep As System.Windows.Forms.ErrorProvider
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
End Class
