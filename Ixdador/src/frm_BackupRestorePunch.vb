' Designer half of the backup-and-restore form: it declares the form's controls, its disposal, two
' user32 imports with the window-message constants they need, and private state fields. Dispose
' releases the designer's component container before the base form cleans up. The controls use
' WithEvents, so handler methods elsewhere in the partial class can bind to them with Handles
' clauses. The DataSet, DataTable, device-settings and counter fields are only declared here and
' hold state that the other methods of the class share.
Imports System.Data.OleDb
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports System.Windows.Forms

Imports Oracle.DataAccess.Client
Imports Microsoft.Office.Interop
Imports Ixdador.usermanagement
Imports System.Threading
Imports zkemkeeper
Imports System.ComponentModel
Imports SBXPCLib

Imports NotificationWindow.PopupNotifier
Imports System.Net.Mail
Imports System.Security.Cryptography
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_BackupRestorePunch
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form's Dispose still runs if disposing the container
        ' throws, so window handles are never left behind.
        Try
            ' The container is disposed only on an explicit Dispose call and only when the
            ' designer created it. On a finalizer pass (disposing False), managed objects must not
            ' be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents so that event handlers in the partial class can attach
    ''' to it by name through a Handles clause.
    ''' </summary>
    Friend WithEvents grp_Machine As System.Windows.Forms.GroupBox
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    ''' <summary>
    ''' Device, target-device, employee and failed-backup lists all use the same custom grid control
    ''' type, not the stock DataGridView.
    ''' </summary>
    Friend WithEvents dgv_Device As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents grp_ToDevice As System.Windows.Forms.GroupBox
    Friend WithEvents chk_All_ToDevice As System.Windows.Forms.CheckBox
    Friend WithEvents dgv_ToDevice As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents TabEmployee As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents chk_AllEmp As System.Windows.Forms.CheckBox
    Friend WithEvents dgv_Employee As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents dgv_backup_failed As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents grp_Employee As System.Windows.Forms.GroupBox
    Friend WithEvents pnOption As System.Windows.Forms.Panel
    Friend WithEvents rdDeleteDeviceAdmin As System.Windows.Forms.RadioButton
    Friend WithEvents rdRestore As System.Windows.Forms.RadioButton
    Friend WithEvents rdSetEmployeeName As System.Windows.Forms.RadioButton
    Friend WithEvents rdAdmin As System.Windows.Forms.RadioButton
    Friend WithEvents btnLoadData As System.Windows.Forms.Button
    Friend WithEvents MyProgress As System.Windows.Forms.ProgressBar
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txt_Search As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_Search As System.Windows.Forms.Label
    Friend WithEvents lbl_TotalFinger As System.Windows.Forms.Label
    Friend WithEvents lbl_TotalUser As System.Windows.Forms.Label
    Friend WithEvents btn_VideoHelp As System.Windows.Forms.Button
    Friend WithEvents Timer_VidoHelp As System.Windows.Forms.Timer
    Friend WithEvents txt_backupdev As CustomTextBox.CustomTextBox
    Friend WithEvents txt_restoredev As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_backup As System.Windows.Forms.Label
    Friend WithEvents lbl_restore As System.Windows.Forms.Label
    Friend WithEvents btn_ClearBakDev As System.Windows.Forms.Button
    Friend WithEvents btn_ClearResDev As System.Windows.Forms.Button
    Friend WithEvents txt_clearEmp As System.Windows.Forms.Button

    ''' <summary>
    ''' Standard Win32 values: sending WM_NCLBUTTONDOWN with HT_CAPTION tells Windows that the mouse
    ''' was pressed on the title bar, which starts a window drag.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    ''' <summary>
    ''' Declare Auto lets the runtime pick the ANSI or Unicode export of SendMessage. The wParam and
    ''' lParam values are passed as 32-bit Integers.
    ''' </summary>
    Public Declare Auto Function SendMessage Lib "user32.dll" Alias "SendMessage" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    ''' <summary>
    ''' ReleaseCapture must come before the caption message, because the form holds the mouse
    ''' capture from its own MouseDown.
    ''' </summary>
    Public Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean

#Region "Dint Variable"
    Private blnSizeChange As Boolean
    Private gGetState As Boolean
    Private m_BlnMachineOpenStat As Boolean
    Private blnSort As Boolean

    ''' <summary>
    ''' objMasterDataSet and dsEnrolls are declared together and are both DataSet; in VB a shared As
    ''' clause covers every name in the list.
    ''' </summary>
    Private objMasterDataSet, dsEnrolls As DataSet

    ''' <summary>
    ''' All five names in this list are DataTable. The same rule applies to the Integer and String
    ''' lists below.
    ''' </summary>
    Private Dt_Emp, Dt_Device, DtEmpBack, DtBackDt, Dt_ToDevice As DataTable
    Private distinctUser As DataTable

    Private intRow, intDevId, intPortNum, intCommPort, intbaudRate As Integer
    Private intCount As Integer
    ''' <summary>
    ''' The password is held as a Long, while the other device numbers on the line above are
    ''' Integer.
    ''' </summary>
    Private intPassword As Long
    Private strDatabaseType, strDevCode, strDevNm, strDevSortNm, strDevLocation, strDevDirection As String
    Private strDevCate, strConnType, strIpAddress, strProduct, strCommunication, strDevStatus, strBrand As String
    Private strUniqueId As String

    Private mMachineNumber As Integer

    Private glngEnrollPData As Integer
    Private intDevLocation As Integer
    Private Const DATASIZE As Short = 354

    Private objShow As MyProgress

    Private strFieldNm As String
    Private vCurCelId As Integer
    Private m_intErrorCode As Integer
    Private Ds_Permission As DataSet
#End Region

End Class
