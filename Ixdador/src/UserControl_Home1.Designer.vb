<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserControl_Home1
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UserControl_Home1))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.EmpChart = New AxMSChart20Lib.AxMSChart()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.StuChart = New AxMSChart20Lib.AxMSChart()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.lbl_Leave_Stu = New System.Windows.Forms.Label()
        Me.lbl_Leave_Emp = New System.Windows.Forms.Label()
        Me.lbl_OnDuty_Emp = New System.Windows.Forms.Label()
        Me.lbl_Live_Emp = New System.Windows.Forms.Label()
        Me.lbl_Live_Stu = New System.Windows.Forms.Label()
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Email_Log = New System.Windows.Forms.Label()
        Me.SMS_Log = New System.Windows.Forms.Label()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.lbl_Stu_Absent = New System.Windows.Forms.Label()
        Me.lbl_Emp_Absent = New System.Windows.Forms.Label()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.lbl_Emp_BDay = New System.Windows.Forms.Label()
        Me.lbl_Stu_BDay = New System.Windows.Forms.Label()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.lbl_Emp_Present = New System.Windows.Forms.Label()
        Me.lbl_Stu_Present = New System.Windows.Forms.Label()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.EmpChart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        CType(Me.StuChart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel9.SuspendLayout()
        Me.TableLayoutPanel8.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.TableLayoutPanel6)
        Me.Panel1.Controls.Add(Me.TableLayoutPanel8)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(981, 574)
        Me.Panel1.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = Global.Ixdador.My.Resources.main_bannerCampus
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(981, 192)
        Me.PictureBox1.TabIndex = 271
        Me.PictureBox1.TabStop = False
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel6.ColumnCount = 2
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 75.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.TableLayoutPanel5, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.Panel9, 1, 0)
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(3, 309)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 1
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(974, 262)
        Me.TableLayoutPanel6.TabIndex = 270
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TableLayoutPanel5.ColumnCount = 2
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.Panel3, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Panel8, 1, 0)
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 1
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(724, 256)
        Me.TableLayoutPanel5.TabIndex = 1
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.EmpChart)
        Me.Panel3.Location = New System.Drawing.Point(3, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(356, 250)
        Me.Panel3.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(91, 215)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(161, 16)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Employee's Attendance"
        '
        'EmpChart
        '
        Me.EmpChart.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EmpChart.DataSource = Nothing
        Me.EmpChart.Location = New System.Drawing.Point(0, 3)
        Me.EmpChart.Name = "EmpChart"
        Me.EmpChart.OcxState = CType(resources.GetObject("EmpChart.OcxState"), System.Windows.Forms.AxHost.State)
        Me.EmpChart.Size = New System.Drawing.Size(353, 244)
        Me.EmpChart.TabIndex = 2
        '
        'Panel8
        '
        Me.Panel8.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel8.Controls.Add(Me.Label4)
        Me.Panel8.Controls.Add(Me.StuChart)
        Me.Panel8.Location = New System.Drawing.Point(365, 3)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(356, 250)
        Me.Panel8.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(99, 214)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(152, 16)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Student's Attendance"
        '
        'StuChart
        '
        Me.StuChart.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StuChart.DataSource = Nothing
        Me.StuChart.Location = New System.Drawing.Point(6, 3)
        Me.StuChart.Name = "StuChart"
        Me.StuChart.OcxState = CType(resources.GetObject("StuChart.OcxState"), System.Windows.Forms.AxHost.State)
        Me.StuChart.Size = New System.Drawing.Size(345, 242)
        Me.StuChart.TabIndex = 3
        '
        'Panel9
        '
        Me.Panel9.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel9.BackgroundImage = Global.Ixdador.My.Resources.todays_report
        Me.Panel9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel9.Controls.Add(Me.lbl_Leave_Stu)
        Me.Panel9.Controls.Add(Me.lbl_Leave_Emp)
        Me.Panel9.Controls.Add(Me.lbl_OnDuty_Emp)
        Me.Panel9.Controls.Add(Me.lbl_Live_Emp)
        Me.Panel9.Controls.Add(Me.lbl_Live_Stu)
        Me.Panel9.Location = New System.Drawing.Point(733, 3)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(238, 256)
        Me.Panel9.TabIndex = 2
        '
        'lbl_Leave_Stu
        '
        Me.lbl_Leave_Stu.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Leave_Stu.AutoSize = True
        Me.lbl_Leave_Stu.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Leave_Stu.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Leave_Stu.ForeColor = System.Drawing.Color.Black
        Me.lbl_Leave_Stu.Location = New System.Drawing.Point(45, 218)
        Me.lbl_Leave_Stu.Name = "lbl_Leave_Stu"
        Me.lbl_Leave_Stu.Size = New System.Drawing.Size(15, 14)
        Me.lbl_Leave_Stu.TabIndex = 4
        Me.lbl_Leave_Stu.Text = "0"
        '
        'lbl_Leave_Emp
        '
        Me.lbl_Leave_Emp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Leave_Emp.AutoSize = True
        Me.lbl_Leave_Emp.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Leave_Emp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Leave_Emp.ForeColor = System.Drawing.Color.Black
        Me.lbl_Leave_Emp.Location = New System.Drawing.Point(45, 179)
        Me.lbl_Leave_Emp.Name = "lbl_Leave_Emp"
        Me.lbl_Leave_Emp.Size = New System.Drawing.Size(15, 14)
        Me.lbl_Leave_Emp.TabIndex = 3
        Me.lbl_Leave_Emp.Text = "0"
        '
        'lbl_OnDuty_Emp
        '
        Me.lbl_OnDuty_Emp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_OnDuty_Emp.AutoSize = True
        Me.lbl_OnDuty_Emp.BackColor = System.Drawing.Color.Transparent
        Me.lbl_OnDuty_Emp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_OnDuty_Emp.ForeColor = System.Drawing.Color.Black
        Me.lbl_OnDuty_Emp.Location = New System.Drawing.Point(45, 135)
        Me.lbl_OnDuty_Emp.Name = "lbl_OnDuty_Emp"
        Me.lbl_OnDuty_Emp.Size = New System.Drawing.Size(15, 14)
        Me.lbl_OnDuty_Emp.TabIndex = 2
        Me.lbl_OnDuty_Emp.Text = "0"
        '
        'lbl_Live_Emp
        '
        Me.lbl_Live_Emp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Live_Emp.AutoSize = True
        Me.lbl_Live_Emp.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Live_Emp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Live_Emp.ForeColor = System.Drawing.Color.Black
        Me.lbl_Live_Emp.Location = New System.Drawing.Point(45, 91)
        Me.lbl_Live_Emp.Name = "lbl_Live_Emp"
        Me.lbl_Live_Emp.Size = New System.Drawing.Size(15, 14)
        Me.lbl_Live_Emp.TabIndex = 1
        Me.lbl_Live_Emp.Text = "0"
        '
        'lbl_Live_Stu
        '
        Me.lbl_Live_Stu.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Live_Stu.AutoSize = True
        Me.lbl_Live_Stu.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Live_Stu.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Live_Stu.ForeColor = System.Drawing.Color.Black
        Me.lbl_Live_Stu.Location = New System.Drawing.Point(45, 51)
        Me.lbl_Live_Stu.Name = "lbl_Live_Stu"
        Me.lbl_Live_Stu.Size = New System.Drawing.Size(15, 14)
        Me.lbl_Live_Stu.TabIndex = 0
        Me.lbl_Live_Stu.Text = "0"
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel8.ColumnCount = 4
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel8.Controls.Add(Me.Panel11, 3, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.Panel10, 1, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.Panel13, 2, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.Panel12, 0, 0)
        Me.TableLayoutPanel8.Location = New System.Drawing.Point(4, 195)
        Me.TableLayoutPanel8.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.RowCount = 1
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel8.Size = New System.Drawing.Size(973, 112)
        Me.TableLayoutPanel8.TabIndex = 268
        '
        'Panel11
        '
        Me.Panel11.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel11.BackgroundImage = Global.Ixdador.My.Resources.alert_log_btn
        Me.Panel11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel11.Controls.Add(Me.Email_Log)
        Me.Panel11.Controls.Add(Me.SMS_Log)
        Me.Panel11.Location = New System.Drawing.Point(732, 3)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(238, 106)
        Me.Panel11.TabIndex = 7
        '
        'Email_Log
        '
        Me.Email_Log.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Email_Log.AutoSize = True
        Me.Email_Log.BackColor = System.Drawing.Color.Transparent
        Me.Email_Log.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Email_Log.Location = New System.Drawing.Point(204, 79)
        Me.Email_Log.Name = "Email_Log"
        Me.Email_Log.Size = New System.Drawing.Size(18, 18)
        Me.Email_Log.TabIndex = 1
        Me.Email_Log.Text = "0"
        '
        'SMS_Log
        '
        Me.SMS_Log.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.SMS_Log.AutoSize = True
        Me.SMS_Log.BackColor = System.Drawing.Color.Transparent
        Me.SMS_Log.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SMS_Log.Location = New System.Drawing.Point(35, 79)
        Me.SMS_Log.Name = "SMS_Log"
        Me.SMS_Log.Size = New System.Drawing.Size(18, 18)
        Me.SMS_Log.TabIndex = 0
        Me.SMS_Log.Text = "0"
        '
        'Panel10
        '
        Me.Panel10.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel10.BackgroundImage = Global.Ixdador.My.Resources.absent_btn
        Me.Panel10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel10.Controls.Add(Me.lbl_Stu_Absent)
        Me.Panel10.Controls.Add(Me.lbl_Emp_Absent)
        Me.Panel10.Location = New System.Drawing.Point(246, 3)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(237, 106)
        Me.Panel10.TabIndex = 5
        '
        'lbl_Stu_Absent
        '
        Me.lbl_Stu_Absent.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.lbl_Stu_Absent.AutoSize = True
        Me.lbl_Stu_Absent.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Stu_Absent.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Stu_Absent.Location = New System.Drawing.Point(51, 79)
        Me.lbl_Stu_Absent.Name = "lbl_Stu_Absent"
        Me.lbl_Stu_Absent.Size = New System.Drawing.Size(18, 18)
        Me.lbl_Stu_Absent.TabIndex = 2
        Me.lbl_Stu_Absent.Text = "0"
        '
        'lbl_Emp_Absent
        '
        Me.lbl_Emp_Absent.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.lbl_Emp_Absent.AutoSize = True
        Me.lbl_Emp_Absent.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Emp_Absent.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Emp_Absent.Location = New System.Drawing.Point(216, 79)
        Me.lbl_Emp_Absent.Name = "lbl_Emp_Absent"
        Me.lbl_Emp_Absent.Size = New System.Drawing.Size(18, 18)
        Me.lbl_Emp_Absent.TabIndex = 1
        Me.lbl_Emp_Absent.Text = "0"
        '
        'Panel13
        '
        Me.Panel13.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel13.BackgroundImage = Global.Ixdador.My.Resources.bday_btn
        Me.Panel13.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel13.Controls.Add(Me.lbl_Emp_BDay)
        Me.Panel13.Controls.Add(Me.lbl_Stu_BDay)
        Me.Panel13.Location = New System.Drawing.Point(489, 3)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(237, 106)
        Me.Panel13.TabIndex = 6
        '
        'lbl_Emp_BDay
        '
        Me.lbl_Emp_BDay.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.lbl_Emp_BDay.AutoSize = True
        Me.lbl_Emp_BDay.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Emp_BDay.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Emp_BDay.Location = New System.Drawing.Point(211, 79)
        Me.lbl_Emp_BDay.Name = "lbl_Emp_BDay"
        Me.lbl_Emp_BDay.Size = New System.Drawing.Size(18, 18)
        Me.lbl_Emp_BDay.TabIndex = 1
        Me.lbl_Emp_BDay.Text = "0"
        '
        'lbl_Stu_BDay
        '
        Me.lbl_Stu_BDay.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.lbl_Stu_BDay.AutoSize = True
        Me.lbl_Stu_BDay.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Stu_BDay.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Stu_BDay.Location = New System.Drawing.Point(47, 79)
        Me.lbl_Stu_BDay.Name = "lbl_Stu_BDay"
        Me.lbl_Stu_BDay.Size = New System.Drawing.Size(18, 18)
        Me.lbl_Stu_BDay.TabIndex = 0
        Me.lbl_Stu_BDay.Text = "0"
        '
        'Panel12
        '
        Me.Panel12.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel12.BackgroundImage = Global.Ixdador.My.Resources.present_btn
        Me.Panel12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel12.Controls.Add(Me.lbl_Emp_Present)
        Me.Panel12.Controls.Add(Me.lbl_Stu_Present)
        Me.Panel12.Location = New System.Drawing.Point(3, 3)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(237, 106)
        Me.Panel12.TabIndex = 4
        '
        'lbl_Emp_Present
        '
        Me.lbl_Emp_Present.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.lbl_Emp_Present.AutoSize = True
        Me.lbl_Emp_Present.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Emp_Present.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Emp_Present.Location = New System.Drawing.Point(209, 79)
        Me.lbl_Emp_Present.Name = "lbl_Emp_Present"
        Me.lbl_Emp_Present.Size = New System.Drawing.Size(18, 18)
        Me.lbl_Emp_Present.TabIndex = 1
        Me.lbl_Emp_Present.Text = "0"
        '
        'lbl_Stu_Present
        '
        Me.lbl_Stu_Present.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.lbl_Stu_Present.AutoSize = True
        Me.lbl_Stu_Present.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Stu_Present.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Stu_Present.Location = New System.Drawing.Point(49, 79)
        Me.lbl_Stu_Present.Name = "lbl_Stu_Present"
        Me.lbl_Stu_Present.Size = New System.Drawing.Size(18, 18)
        Me.lbl_Stu_Present.TabIndex = 0
        Me.lbl_Stu_Present.Text = "0"
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.Panel6, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Panel7, 1, 0)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(743, 258)
        Me.TableLayoutPanel4.TabIndex = 1
        '
        'Panel6
        '
        Me.Panel6.Location = New System.Drawing.Point(3, 3)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(200, 100)
        Me.Panel6.TabIndex = 0
        '
        'Panel7
        '
        Me.Panel7.Location = New System.Drawing.Point(374, 3)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(200, 100)
        Me.Panel7.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(133, 218)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(152, 16)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Student's Attendance"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(112, 218)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(161, 16)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Employee's Attendance"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 75.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel4, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel5, 1, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(69, 301)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(999, 264)
        Me.TableLayoutPanel2.TabIndex = 270
        '
        'Panel5
        '
        Me.Panel5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel5.BackgroundImage = Global.Ixdador.My.Resources.todays_report
        Me.Panel5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel5.Location = New System.Drawing.Point(752, 3)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(244, 258)
        Me.Panel5.TabIndex = 2
        '
        'Panel2
        '
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(200, 100)
        Me.Panel2.TabIndex = 0
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel4, 3, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(200, 100)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.BackgroundImage = Global.Ixdador.My.Resources.alert_log_btn
        Me.Panel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel4.Location = New System.Drawing.Point(153, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(44, 94)
        Me.Panel4.TabIndex = 7
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel3.BackgroundImage = Global.Ixdador.My.Resources.main_banner
        Me.TableLayoutPanel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(77, -3)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 193.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(989, 193)
        Me.TableLayoutPanel3.TabIndex = 269
        '
        'UserControl_Home1
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Controls.Add(Me.Panel1)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.SystemColors.Control
        Me.Name = "UserControl_Home1"
        Me.Size = New System.Drawing.Size(981, 574)
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.EmpChart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        CType(Me.StuChart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.TableLayoutPanel8.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents EmpChart As AxMSChart20Lib.AxMSChart
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents StuChart As AxMSChart20Lib.AxMSChart
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents lbl_Leave_Stu As System.Windows.Forms.Label
    Friend WithEvents lbl_Leave_Emp As System.Windows.Forms.Label
    Friend WithEvents lbl_OnDuty_Emp As System.Windows.Forms.Label
    Friend WithEvents lbl_Live_Emp As System.Windows.Forms.Label
    Friend WithEvents lbl_Live_Stu As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel8 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Email_Log As System.Windows.Forms.Label
    Friend WithEvents SMS_Log As System.Windows.Forms.Label
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents lbl_Emp_Absent As System.Windows.Forms.Label
    Friend WithEvents lbl_Stu_Present As System.Windows.Forms.Label
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents lbl_Stu_BDay As System.Windows.Forms.Label
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents lbl_Emp_Present As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lbl_Stu_Absent As System.Windows.Forms.Label
    Friend WithEvents lbl_Emp_BDay As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

End Class
