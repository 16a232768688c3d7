' Holds the designer half of a Windows Forms class. It declares the form's controls as WithEvents
' fields, releases the component container when the form is disposed, and keeps class-level state
' for one device: a device object, its settings as strings and integers, and data tables. Since
' all parts of a partial class share one type, these private fields can be used by every other
' part of the class. It also imports SendMessage and ReleaseCapture from user32, along with two
' message constants.
Imports BCLEFM
Imports System.ServiceProcess
Imports System.ServiceProcess.ServiceController
Imports Microsoft.Win32
Imports zkemkeeper.CZKEM

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDevAdmin
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the component container throws,
        ' so the form's window handle is still released.
        Try
            ' Managed components are disposed only on an explicit Dispose call (disposing True),
            ' not during finalization, and only if the designer created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs on both paths, so base cleanup is never skipped.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents, so event handlers elsewhere in the class can attach to
    ''' it with a Handles clause. That clause only binds while the field refers to a control.
    ''' </summary>
    Friend WithEvents btnGetDevInfo As System.Windows.Forms.Button
    Friend WithEvents btnGetDevTime As System.Windows.Forms.Button
    Friend WithEvents btnUpdateDevTime As System.Windows.Forms.Button
    Friend WithEvents btnUploadEmp As System.Windows.Forms.Button
    Friend WithEvents btnDownloadEmp As System.Windows.Forms.Button
    Friend WithEvents btnClearPunch As System.Windows.Forms.Button
    Friend WithEvents tcDevice As System.Windows.Forms.TabControl
    Friend WithEvents tpDevInfo As System.Windows.Forms.TabPage
    Friend WithEvents tpDevTime As System.Windows.Forms.TabPage
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents lblUserCnt As System.Windows.Forms.Label
    Friend WithEvents lblManagerCnt As System.Windows.Forms.Label
    Friend WithEvents lblMaxManager As System.Windows.Forms.Label
    Friend WithEvents lblVerifyMod As System.Windows.Forms.Label
    Friend WithEvents lblDateSaprate As System.Windows.Forms.Label
    Friend WithEvents lblDevId As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblFingerCnt As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblCardCnt As System.Windows.Forms.Label
    Friend WithEvents lblPswCnt As System.Windows.Forms.Label
    Friend WithEvents lblTotRec As System.Windows.Forms.Label
    Friend WithEvents lblSlogCnt As System.Windows.Forms.Label
    ''' <summary>
    ''' The device and branch pickers use the CustomComboBox type rather than the standard ComboBox.
    ''' The two CustomTextBox fields likewise come from that library's namespace.
    ''' </summary>
    Friend WithEvents cboDeviceName As CustomComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnConnect As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblCurrentTime As System.Windows.Forms.Label
    Friend WithEvents lblCurDay As System.Windows.Forms.Label
    Friend WithEvents btnDelEmp As System.Windows.Forms.Button
    Friend WithEvents btnGetCompany As System.Windows.Forms.Button
    Friend WithEvents btnSetCompany As System.Windows.Forms.Button
    Friend WithEvents tpCompNm As System.Windows.Forms.TabPage
    Friend WithEvents grpBxCompNm As System.Windows.Forms.GroupBox
    Friend WithEvents txtComp As CustomTextBox.CustomTextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtCompDisp As CustomTextBox.CustomTextBox
    Friend WithEvents btnEmptyUser As System.Windows.Forms.Button
    Friend WithEvents btnUploadName As System.Windows.Forms.Button
    Friend WithEvents btnPermission As System.Windows.Forms.Button
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents lblSerial As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btn_VideoHelp As System.Windows.Forms.Button
    Friend WithEvents Timer_VidoHelp As System.Windows.Forms.Timer
    Friend WithEvents ddl_Branch As CustomComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txt_DevSno As CustomTextBox.CustomTextBox
    Friend WithEvents btn_ClearLog As System.Windows.Forms.Button

#Region "Variable Decleration"

    '***************************************************
    'Data and name sizes for the enrollment and user records
    Private Const DATASIZE As Short = 354
    Private Const NAMESIZE As Short = 54
    Public gGetState As Boolean

    '***************************************************
    'Variables to store response from the SBX module
    Private glngEnrollPData As Integer      'SBX Reader template buffer

    '***************************************************
    'Data structures used during enrollment and validation
    Private dsEnrolls As DataSet

    ''' <summary>
    ''' These tables start as Nothing. They must be assigned before any code reads their rows.
    ''' </summary>
    Private Dt_Device As DataTable
    Private Dt_Branch As DataTable
    Private Dt_AttLog As System.Data.DataTable

    ''' <summary>
    ''' Starts as Nothing. Calls made through it need an instance created first.
    ''' </summary>
    Private objDevice As BCLEFM.TORMENEXDevice
    Private intDevId As Integer
    Private strDatatbaseType As String
    ''' <summary>
    ''' At class level, Dim declares a Private field. So these settings have the same access as the
    ''' Private fields above and keep their values for the life of the form.
    ''' </summary>
    Dim strDevSortNm As String
    Dim strDevCode As String
    Dim strDevLocation As String
    Dim strDevDirection As String
    Dim strDevCate As String
    Dim strConnType As String
    Dim strIpAddress As String
    Dim strDevVerifyMod As String
    Dim strDevStatus As String
    Dim strProduct As String
    Dim strCommunication As String
    Dim strBrand As String
    Dim strUniqueId As String
    Dim strDevSerial As String
    Dim intPortNum As Integer
    Dim intPassword As Integer
    Dim intCommPort As Integer
    Dim intbaudRate As Integer
    Dim m_intErrorCode As Integer
    Dim intBranchId As Integer
    Dim intUpto As Integer
    ''' <summary>
    ''' Twenty-four slots, one per hour from 0 through 23.
    ''' </summary>
    Public Const MAX_BELLCOUNT_DAY As Short = 24 '0 ~ 23 o'clock
    ''' <summary>
    ''' 8192 bytes, the 8K the comment names.
    ''' </summary>
    Public Const gCompressPhotoSize As Integer = 8192 '8K
    ''' <summary>
    ''' A fixed absolute path. Any code using it needs write access to the root of drive C.
    ''' </summary>
    Public Const gTempPhotoFile As String = "C:\TempPhoto.jpg"
    Private blnDevConStat As Boolean
    Dim df As MyProgress
    Dim intAttCount As Long

#End Region
#Region "Win32API Lib Define"

    ''' <summary>
    ''' 161 is WM_NCLBUTTONDOWN. If it is sent to the form's handle with HT_CAPTION (2) as wParam,
    ''' Windows handles the press as if it landed on the title bar and starts a window move.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = 161
    ' The MouseDown event message.
    Public Const HT_CAPTION As Integer = 2
    ' The part of the form hit by the mouse.
    <System.Runtime.InteropServices.DllImport("user32.dll")> _
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
        ' The return value is Integer
    End Function
    ''' <summary>
    ''' ReleaseCapture releases the mouse capture held by the current thread. That capture would
    ''' otherwise keep the mouse messages on the control that was clicked.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("user32.dll")> _
    Public Shared Function ReleaseCapture() As Boolean
        ' The return value is Boolean
    End Function

#End Region

End Class
