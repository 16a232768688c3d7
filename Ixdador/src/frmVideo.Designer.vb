Imports BL

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVideo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVideo))
        Me.VPlayer = New AxWMPLib.AxWindowsMediaPlayer()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dgv_disp = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.ddl_ModuleType = New CustomComboBox()
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.btn_Maximize = New System.Windows.Forms.Button()
        Me.btn_Minimize = New System.Windows.Forms.Button()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.pnl_Select = New System.Windows.Forms.Panel()
        Me.txt_Search = New CustomTextBox.CustomTextBox(Me.components)
        Me.btn_Clear = New System.Windows.Forms.Button()
        CType(Me.VPlayer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv_disp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_Header.SuspendLayout()
        Me.pnl_Select.SuspendLayout()
        Me.SuspendLayout()
        '
        'VPlayer
        '
        Me.VPlayer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.VPlayer.Enabled = True
        Me.VPlayer.Location = New System.Drawing.Point(279, 26)
        Me.VPlayer.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.VPlayer.Name = "VPlayer"
        Me.VPlayer.OcxState = CType(resources.GetObject("VPlayer.OcxState"), System.Windows.Forms.AxHost.State)
        Me.VPlayer.Size = New System.Drawing.Size(721, 572)
        Me.VPlayer.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 11)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 14)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Select Module"
        '
        'dgv_disp
        '
        Me.dgv_disp.AllowUserToAddRows = False
        Me.dgv_disp.AllowUserToDeleteRows = False
        Me.dgv_disp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dgv_disp.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_disp.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_disp.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_disp.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_disp.CellForeColor = System.Drawing.Color.Black
        Me.dgv_disp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_disp.GridDateFormat = Nothing
        Me.dgv_disp.Location = New System.Drawing.Point(0, 71)
        Me.dgv_disp.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dgv_disp.Name = "dgv_disp"
        Me.dgv_disp.RowHeadersVisible = False
        Me.dgv_disp.Size = New System.Drawing.Size(271, 494)
        Me.dgv_disp.TabIndex = 6
        '
        'ddl_ModuleType
        '
        Me.ddl_ModuleType.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_ModuleType.ArrowColor = System.Drawing.Color.Black
        Me.ddl_ModuleType.BindedControl = Nothing
        Me.ddl_ModuleType.BorderStyle = CustomComboBox.TipiBordi.FlatLook
        Me.ddl_ModuleType.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_ModuleType.ColumnNum = 1
        Me.ddl_ModuleType.ColumnWidth = "121"
        Me.ddl_ModuleType.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_ModuleType.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_ModuleType.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_ModuleType.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_ModuleType.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_ModuleType.DisplayMember = "Text"
        Me.ddl_ModuleType.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_ModuleType.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_ModuleType.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_ModuleType.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_ModuleType.DropDownStyle = CustomComboBox.CustomDropDownStyle.ComboList
        Me.ddl_ModuleType.DropDownWidth = 141
        Me.ddl_ModuleType.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddl_ModuleType.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_ModuleType.GridLineHorizontal = False
        Me.ddl_ModuleType.GridLineVertical = False
        Me.ddl_ModuleType.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_ModuleType.HighlightBorderOnMouseEvents = True
        Me.ddl_ModuleType.IntegralHeight = False
        Me.ddl_ModuleType.ItemHeight = 17
        Me.ddl_ModuleType.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_ModuleType.Location = New System.Drawing.Point(92, 10)
        Me.ddl_ModuleType.ManagingFastMouseMoving = True
        Me.ddl_ModuleType.ManagingFastMouseMovingInterval = 30
        Me.ddl_ModuleType.Margin = New System.Windows.Forms.Padding(4, 2, 4, 2)
        Me.ddl_ModuleType.MaxDropDownItems = 15
        Me.ddl_ModuleType.Name = "ddl_ModuleType"
        Me.ddl_ModuleType.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_ModuleType.SelectedItem = Nothing
        Me.ddl_ModuleType.SelectedValue = Nothing
        Me.ddl_ModuleType.Size = New System.Drawing.Size(176, 23)
        Me.ddl_ModuleType.TabIndex = 7
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.btn_Maximize)
        Me.pnl_Header.Controls.Add(Me.btn_Minimize)
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(1000, 26)
        Me.pnl_Header.TabIndex = 57
        '
        'btn_Maximize
        '
        Me.btn_Maximize.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Maximize.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Maximize.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Maximize.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Maximize.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Maximize.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Maximize.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Maximize.Image = CType(resources.GetObject("btn_Maximize.Image"), System.Drawing.Image)
        Me.btn_Maximize.Location = New System.Drawing.Point(947, 0)
        Me.btn_Maximize.Name = "btn_Maximize"
        Me.btn_Maximize.Size = New System.Drawing.Size(24, 24)
        Me.btn_Maximize.TabIndex = 251
        Me.btn_Maximize.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Maximize.UseVisualStyleBackColor = False
        '
        'btn_Minimize
        '
        Me.btn_Minimize.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Minimize.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Minimize.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Minimize.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Minimize.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Minimize.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Minimize.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Minimize.Image = CType(resources.GetObject("btn_Minimize.Image"), System.Drawing.Image)
        Me.btn_Minimize.Location = New System.Drawing.Point(921, 0)
        Me.btn_Minimize.Name = "btn_Minimize"
        Me.btn_Minimize.Size = New System.Drawing.Size(24, 24)
        Me.btn_Minimize.TabIndex = 250
        Me.btn_Minimize.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Minimize.UseVisualStyleBackColor = False
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(3, 5)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(32, 14)
        Me.lbl_Header.TabIndex = 249
        Me.lbl_Header.Text = "Play"
        '
        'btn_Exit
        '
        Me.btn_Exit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Exit.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Exit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Exit.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Exit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Exit.Image = CType(resources.GetObject("btn_Exit.Image"), System.Drawing.Image)
        Me.btn_Exit.Location = New System.Drawing.Point(973, 0)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.Size = New System.Drawing.Size(24, 24)
        Me.btn_Exit.TabIndex = 1
        Me.btn_Exit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Exit.UseVisualStyleBackColor = False
        '
        'pnl_Select
        '
        Me.pnl_Select.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnl_Select.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Select.Controls.Add(Me.txt_Search)
        Me.pnl_Select.Controls.Add(Me.btn_Clear)
        Me.pnl_Select.Controls.Add(Me.dgv_disp)
        Me.pnl_Select.Controls.Add(Me.ddl_ModuleType)
        Me.pnl_Select.Controls.Add(Me.Label1)
        Me.pnl_Select.Location = New System.Drawing.Point(3, 30)
        Me.pnl_Select.Name = "pnl_Select"
        Me.pnl_Select.Size = New System.Drawing.Size(273, 568)
        Me.pnl_Select.TabIndex = 58
        '
        'txt_Search
        '
        Me.txt_Search.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AF_NONE
        Me.txt_Search.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Search.CustomInputTypeString = Nothing
        Me.txt_Search.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Search.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Search.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Search.ForeColor = System.Drawing.Color.Black
        Me.txt_Search.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_IT_TEXT
        Me.txt_Search.IsValidated = False
        Me.txt_Search.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Search.Location = New System.Drawing.Point(38, 45)
        Me.txt_Search.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Search.MandatoryField = False
        Me.txt_Search.MaxLength = 20
        Me.txt_Search.Name = "txt_Search"
        Me.txt_Search.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_P_NONE
        Me.txt_Search.RegularExpression = Nothing
        Me.txt_Search.RegularExpressionErrorMessage = Nothing
        Me.txt_Search.ShowMessage = True
        Me.txt_Search.Size = New System.Drawing.Size(230, 22)
        Me.txt_Search.TabIndex = 26
        '
        'btn_Clear
        '
        Me.btn_Clear.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Clear.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_Clear.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Clear.ForeColor = System.Drawing.Color.White
        Me.btn_Clear.Image = My.Resources.Resources.cross_script
        Me.btn_Clear.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Clear.Location = New System.Drawing.Point(10, 45)
        Me.btn_Clear.Name = "btn_Clear"
        Me.btn_Clear.Size = New System.Drawing.Size(23, 20)
        Me.btn_Clear.TabIndex = 27
        Me.btn_Clear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Clear.UseVisualStyleBackColor = False
        '
        'frmVideo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 600)
        Me.Controls.Add(Me.VPlayer)
        Me.Controls.Add(Me.pnl_Select)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frmVideo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ixdador Video Help"
        CType(Me.VPlayer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv_disp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        Me.pnl_Select.ResumeLayout(False)
        Me.pnl_Select.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents VPlayer As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dgv_disp As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents ddl_ModuleType As CustomComboBox
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Minimize As System.Windows.Forms.Button
    Friend WithEvents pnl_Select As System.Windows.Forms.Panel
    Friend WithEvents txt_Search As CustomTextBox.CustomTextBox
    Friend WithEvents btn_Clear As System.Windows.Forms.Button
    Friend WithEvents btn_Maximize As System.Windows.Forms.Button
End Class
