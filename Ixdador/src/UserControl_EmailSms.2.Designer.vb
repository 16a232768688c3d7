Partial Class UserControl_EmailSms
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents lblFrmHeader As System.Windows.Forms.Label
    Friend WithEvents btn_send As System.Windows.Forms.Button
    Friend WithEvents btn_Change As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btn_View As System.Windows.Forms.Button
    Friend WithEvents lbl_TotalRecord As System.Windows.Forms.Label
    Private WithEvents pnlFrmHeader As System.Windows.Forms.Panel
    Friend WithEvents btn_Common As System.Windows.Forms.Button
    Friend WithEvents DgvMain As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents chk_All As System.Windows.Forms.CheckBox
    Friend WithEvents Panel As System.Windows.Forms.Panel
    Friend WithEvents ddl_class As Ixdador.CustomComboBox
    Friend WithEvents Lbl_class As System.Windows.Forms.Label
    Friend WithEvents lbl_Maste_1 As System.Windows.Forms.Label
    Friend WithEvents ddl_template As Ixdador.CustomComboBox
    Friend WithEvents Lbl_Template As System.Windows.Forms.Label
    Friend WithEvents rb_Email As System.Windows.Forms.RadioButton
    Friend WithEvents rb_sms As System.Windows.Forms.RadioButton
    Friend WithEvents btn_exit As System.Windows.Forms.Button
    Friend WithEvents lbl_Search As System.Windows.Forms.Label
    Friend WithEvents txt_Search As CustomTextBox.CustomTextBox
    Friend WithEvents btn_Clear As System.Windows.Forms.Button
    Friend WithEvents ddl_dept As Ixdador.CustomComboBox
    Friend WithEvents Lbl_dept As System.Windows.Forms.Label
    Friend WithEvents ddl_SelectUser As Ixdador.CustomComboBox
    Friend WithEvents lbl_Selectuser As System.Windows.Forms.Label
    Friend WithEvents Lbl_Session As System.Windows.Forms.Label
    Friend WithEvents ddlSession As Ixdador.CustomComboBox
    Friend WithEvents lbl_Status As System.Windows.Forms.Label
    Friend WithEvents ddl_StuStatus As Ixdador.CustomComboBox
    Friend WithEvents ddl_branch As Ixdador.CustomComboBox
    Friend WithEvents Lbl_branch As System.Windows.Forms.Label
    Friend WithEvents lbl_From As System.Windows.Forms.Label
    Friend WithEvents dtp_From As System.Windows.Forms.DateTimePicker
    Friend WithEvents pnl1 As System.Windows.Forms.Panel
    Friend WithEvents btn_Refresh As System.Windows.Forms.Button
    Friend WithEvents pnl_Export As System.Windows.Forms.Panel
    Friend WithEvents pro_Export As System.Windows.Forms.ProgressBar
    Friend WithEvents lbl_proPer As System.Windows.Forms.Label
    Friend WithEvents btn_Export As System.Windows.Forms.Button
    Friend WithEvents lbl_To As System.Windows.Forms.Label
    Friend WithEvents dtp_To As System.Windows.Forms.DateTimePicker
End Class
