' Declares the designer half of a UserControl. It holds WithEvents fields for a search and filter
' panel, a grid, action buttons, a context menu, and export progress controls with a background
' worker. It also holds the private state fields that the rest of the class reads and writes. None
' of these fields is initialised here, so each keeps its default until the class's other code
' assigns it. Dispose is the only code, and it frees the designer container before handing off to
' the base control.
Imports CustomTextBox.TextValidation
Imports Microsoft.VisualBasic.FileIO
Imports System
Imports System.Net.Mail
Imports System.Management
Imports Microsoft.Office.Interop
Imports Outlook = Microsoft.Office.Interop.Outlook

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class UserControlMain
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call, and managed components should not be
        ' touched on the finalizer path. components stays Nothing when the designer never created
        ' a container, so the check avoids a NullReferenceException.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This runs whether or not the container existed, so the base UserControl still releases
        ' its child controls and window handle.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in the class's other part bind to these controls. Assigning
    ''' a new instance to any of these fields moves those handlers onto the new object.
    ''' </summary>
    Friend WithEvents pnlSearch As System.Windows.Forms.Panel
    Friend WithEvents lblFrmHeader As System.Windows.Forms.Label
    Friend WithEvents DgvMain As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents txt_Search As CustomTextBox.CustomTextBox
    Friend WithEvents btn_View As System.Windows.Forms.Button
    Friend WithEvents btn_Delete As System.Windows.Forms.Button
    Friend WithEvents btn_Modify As System.Windows.Forms.Button
    Friend WithEvents btn_New As System.Windows.Forms.Button
    Friend WithEvents CMS_Master As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents NewAltNToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModifyAltMToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteAltDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewAltVToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btn_Close As System.Windows.Forms.Button
    Friend WithEvents ddl_Location As CustomComboBox
    Friend WithEvents ddl_Department As CustomComboBox
    Friend WithEvents lbl_Department As System.Windows.Forms.Label
    Friend WithEvents lbl_Location As System.Windows.Forms.Label
    Friend WithEvents lbl_Search As System.Windows.Forms.Label
    Friend WithEvents btn_Clear As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lbl_Company As System.Windows.Forms.Label
    Friend WithEvents ddl_Company As CustomComboBox
    Friend WithEvents lbl_Group As System.Windows.Forms.Label
    Friend WithEvents ddl_EmpGroup As CustomComboBox
    Friend WithEvents ExportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lbl_proPer As System.Windows.Forms.Label
    Friend WithEvents pro_Export As System.Windows.Forms.ProgressBar
    Friend WithEvents btn_Export As System.Windows.Forms.Button
    ''' <summary>
    ''' A BackgroundWorker created on the UI thread raises ProgressChanged and RunWorkerCompleted
    ''' back on that thread, so those handlers can update controls such as the progress bar
    ''' directly.
    ''' </summary>
    Friend WithEvents BackgroundWorker_Attendance As System.ComponentModel.BackgroundWorker
    Friend WithEvents btn_Status As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_TotalRecord As System.Windows.Forms.Label
    Friend WithEvents ddl_Show As CustomComboBox
    Friend WithEvents Lbl_Show As System.Windows.Forms.Label
    Friend WithEvents chk_AllDev As System.Windows.Forms.CheckBox
    Friend WithEvents ddl_EmpStatus As CustomComboBox
    Friend WithEvents lbl_EmpStatus As System.Windows.Forms.Label
    Friend WithEvents pnl_Export As System.Windows.Forms.Panel
    Friend WithEvents pnlDev As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ddl_LeaveGroup As CustomComboBox
    Friend WithEvents lbl_LeaveGroup As System.Windows.Forms.Label
    Friend WithEvents btn_LeaveProcess As System.Windows.Forms.Button
    Friend WithEvents RefreshToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' This starts as Nothing, so code that reads its tables must run after the code that fills it.
    ''' </summary>
    Dim objMasterDataSet As DataSet
    Dim strFrmHdr As String
    Dim strFrmTag As String
    Dim strHeaderNm As String
    Dim strFormName As String
    Dim strLabelName As String
    Dim strTagType As String
    Dim strShowMessage As String
    ''' <summary>
    ''' VB gives these Boolean flags False and the Integer ids below 0 until other code assigns
    ''' them. A 0 id can therefore mean either "not yet chosen" or a real zero value.
    ''' </summary>
    Dim blnLoad As Boolean
    Dim blnAssignNot As Boolean
    Dim blnSort As Boolean
    Dim intMaster_Id As Integer
    Dim intMaster_Filter1_Id As Integer
    Dim intMaster_Filter2_Id As Integer
    Dim vCurCelId As Integer
    Dim intCompany_Id As Integer
    Dim intEmp_category_Id As Integer
    Dim int_LeaveGroup As Integer
    Dim df As MyProgress

    'For User_Log
    Dim strFieldNm As String
    Dim strEmpName As String
    ''' <summary>
    ''' Date fields start at DateTime.MinValue rather than Nothing, so an unset date cannot be told
    ''' apart by a null check.
    ''' </summary>
    Dim date_Applicable As DateTime
    Dim date_Left As DateTime
    Dim strDevCode As String
    Dim strDevSortNm As String
    Dim strDevNm As String
    Dim strDevLocation As String
    Dim strDevDirection As String
    Dim strDevCate As String
    Dim strConnType As String
    Dim strIpAddress As String
    Dim strDevVerifyMod As String
    Dim strCompNm As String
    Dim strBrand As String
    Dim strProduct As String
    Dim strCommunication As String
    Dim strDevStatus As String
    Dim strUniqueId As String
    ''' <summary>
    ''' Port, baud rate and id default to 0, and intPassword is a Long holding a number rather than
    ''' text.
    ''' </summary>
    Dim intPortNum As Integer
    Dim intCommPort As Integer
    Dim intbaudRate As Integer
    Dim IntCompId As Integer
    Dim intDevId As Integer
    Dim intPassword As Long
    'End

    Dim strAssigned As String  'this string assign status contains '0' Or '1'

    Dim strLeftDate As String  'for user log

    Dim strLeavePart As String

    Dim strDt As String

    Dim strLeavGroup As String

    ' device
    Dim blnRunning As Boolean

    ''' <summary>
    ''' Both strings start as Nothing, so any use before assignment hands Nothing to whatever
    ''' consumes them.
    ''' </summary>
    Dim strConstring As String
    Dim strDbtype As String
    Dim strDevTag As String
End Class
