' Declares the designer-managed members of a Windows Forms user control: the Dispose override,
' references to its panels, filter combo boxes, grid, buttons, context menu, progress bar and
' background worker, plus private fields for selected IDs, lookup tables and connection details.
' Controls are declared WithEvents so Handles clauses can attach to their events. Dispose releases
' the designer's component container before the base control tears down its handle and child
' controls.
Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Data.Common
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Ixdador.ClsMain.Temp

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class StudentUserControlMain
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' A disposing value of True means Dispose was called explicitly, so managed components are
        ' released only then. The Nothing check covers the case where the designer created no
        ' container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on both the explicit and finalizer paths, so the base control always releases its
        ' window handle and children after the container.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pnlSearch As System.Windows.Forms.Panel
    Friend WithEvents lblFrmHeader As System.Windows.Forms.Label
    ''' <summary>
    ''' The grid and search box come from separate custom control assemblies, so their full type
    ''' names are written out.
    ''' </summary>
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
    Friend WithEvents ddl_Session As CustomComboBox
    Friend WithEvents lbl_Department As System.Windows.Forms.Label
    Friend WithEvents lbl_Location As System.Windows.Forms.Label
    Friend WithEvents lbl_Search As System.Windows.Forms.Label
    Friend WithEvents btn_Clear As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lbl_Company As System.Windows.Forms.Label
    Friend WithEvents ddl_School As CustomComboBox
    Friend WithEvents lbl_Group As System.Windows.Forms.Label
    Friend WithEvents ddl_StudentGroup As CustomComboBox
    Friend WithEvents ExportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lbl_proPer As System.Windows.Forms.Label
    Friend WithEvents pro_Export As System.Windows.Forms.ProgressBar
    Friend WithEvents btn_Export As System.Windows.Forms.Button
    ''' <summary>
    ''' WithEvents lets DoWork, ProgressChanged and RunWorkerCompleted handlers bind by name. Only
    ''' the completed and progress events run on the UI thread.
    ''' </summary>
    Friend WithEvents BackgroundWorker_Attendance As System.ComponentModel.BackgroundWorker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_TotalRecord As System.Windows.Forms.Label
    Friend WithEvents ddl_Section As Ixdador.CustomComboBox
    Friend WithEvents Lbl_Show As System.Windows.Forms.Label
    Friend WithEvents chk_AllDev As System.Windows.Forms.CheckBox
    Friend WithEvents ddl_StuStatus As Ixdador.CustomComboBox
    Friend WithEvents lbl_EmpStatus As System.Windows.Forms.Label
    Friend WithEvents pnl_Export As System.Windows.Forms.Panel
    Friend WithEvents ddl_Class As CustomComboBox
    Friend WithEvents lbl_LeaveGroup As System.Windows.Forms.Label
    Friend WithEvents RefreshToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

#Region "Variable"

    ''' <summary>
    ''' Fields declared with Dim in a class are Private, so this state is visible only inside
    ''' StudentUserControlMain.
    ''' </summary>
    Dim objMasterDataSet As DataSet
    Dim strFrmHdr As String
    Dim strFrmTag As String
    Dim strHeaderNm As String
    Dim strFormName As String
    Dim strLabelName As String
    Dim strTagType As String
    Dim strShowMessage As String
    Dim blnLoad As Boolean
    Dim blnAssignNot As Boolean
    Dim blnSort As Boolean

    ''' <summary>
    ''' Integer IDs start at 0 until something assigns them, so 0 is the "nothing selected yet"
    ''' value.
    ''' </summary>
    Dim intMaster_Id As Integer
    Dim intBranchId As Integer
    Dim intSessionId As Integer
    Dim vCurCelId As Integer
    Dim intSchool_Id As Integer
    Dim intStuGrpId As Integer
    Dim int_LeaveGroup As Integer
    Dim intClassId As Integer
    Dim intSectionId As Integer

    Dim df As MyProgress

    ''' <summary>
    ''' Declared but not created here, so each table is Nothing until code assigns it.
    ''' </summary>
    Dim Dt_Session As DataTable
    Dim Dt_StudentGroup As DataTable
    Dim Dt_Class As DataTable
    Dim Dt_Section As DataTable
    Dim Dt_School As DataTable

    Dim strFieldNm As String
    Dim strEmpName As String
    ''' <summary>
    ''' An unassigned Date holds DateTime.MinValue (1 January 0001), not Nothing.
    ''' </summary>
    Dim date_Applicable As Date
    Dim date_Left As Date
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
    Dim intPortNum As Integer
    Dim intCommPort As Integer
    Dim intbaudRate As Integer
    Dim IntCompId As Integer
    Dim intDevId As Integer
    ''' <summary>
    ''' Declared Long (64-bit) rather than Integer, so it can hold values above 2,147,483,647.
    ''' </summary>
    Dim intPassword As Long
    Dim strAssigned As String
    Dim strLeftDate As String
    Dim strLeavePart As String
    Dim strDt As String
    Dim strLeavGroup As String

    ''' <summary>
    ''' Callers subscribe through AddHandler or WithEvents. RaiseEvent on this event does nothing
    ''' when there are no subscribers.
    ''' </summary>
    Public Event MyClosing As MyClosingEventHandler

    ''' <summary>
    ''' Starts as False because Boolean fields default to False.
    ''' </summary>
    Dim blnRunning As Boolean

    Dim strConstring As String
    Dim strDbtype As String

#End Region

End Class
