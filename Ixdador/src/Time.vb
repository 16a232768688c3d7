' Declares the state held by the Time form: its menu and label controls, a popup notifier, and
' private fields for release, edition, organisation, machine hardware, licence, activation and
' connection-status data plus navigation image states; only declarations appear here, with no
' logic.
Imports System.Management
Imports Microsoft.Win32
Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Math
Imports System.Runtime.InteropServices
Imports System.Net.Mail
Imports System.ServiceProcess
Imports System.Threading

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Time
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Friend WithEvents LblSupportCall As System.Windows.Forms.Label
    Friend WithEvents Device_Admin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportAGLLog As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PopupNotifier_release As NotificationWindow.PopupNotifier
    Friend WithEvents BatchAttendance As System.Windows.Forms.ToolStripMenuItem

#Region "Control"


    ''' <summary>
    ''' Class-level Dim makes each of these fields Private to Time, and Boolean fields start as
    ''' False.
    ''' </summary>
    Dim blnLoad As Boolean
    Dim blnShow As Boolean
    Dim strMaxRelVersion As String
    ''' <summary>
    ''' In VB.NET one As clause types every name in the list, so all three of these are Strings.
    ''' </summary>
    Dim strTittle, strContentText, strVTag As String


    Dim strEdition As String
    Dim strKey As String
    Dim strOrg As String
    Dim strOrgEmail As String
    Dim strOrgPhone As String
    Dim strOrgAdd1 As String
    Dim strOrgAdd2 As String
    Dim strOrgCountry As String
    Dim strOrgState As String
    Dim strOrgCity As String
    Dim strOrgPin As String
    Dim strSysName As String
    Dim strOSName As String
    Dim strOSVersion As String
    Dim strProcessorSerial As String
    Dim strMACSerial As String
    Dim strMBSerial As String
    Dim strHDSerial As String
    Dim strTotMemory As String
    Dim strContName As String
    Dim strContEmail As String
    Dim strContMobile As String
    Dim strSql As String
    Dim strLicpath As String
    Dim strActStatus As String
    Dim strValidStatus As String
    Dim strWinActStatus As String
    Dim strWinValidStatus As String
    Dim strDbActStatus As String
    Dim strDbValidStatus As String
    Dim strConModeStatus As String
    Dim strWinConModeStatus As String
    Dim strDbConModeStatus As String
    Dim strBackupPath As String
    ''' <summary>
    ''' Arrays declared without bounds are Nothing until assigned, so fill or check them before
    ''' indexing.
    ''' </summary>
    Dim strSplitServerData() As String
    Dim strSplitClientData() As String
    Dim intIndex As Integer
#End Region

#Region "Declarations"


    Dim intMaxRelease_Id As Integer


    '' Variable used in Form

    Dim imgCurrentNavImage As Image
    ''' <summary>
    ''' Three distinct codes, 0 to 2, for navigation image states; as Consts they are fixed at
    ''' compile time.
    ''' </summary>
    Private Const ImageSelected As Integer = 0
    Private Const ImageUnselected As Integer = 1
    Private Const ImageHighlighted As Integer = 2

    Dim strSplitData() As String
    Dim Test As String
    Dim strLic As String

    ''' <summary>
    ''' Date fields start at Date.MinValue, and the DataSet below starts as Nothing, until assigned.
    ''' </summary>
    Dim dtActivation As Date
    Dim stSurrDt As Date
    Dim Ds_SerialInfo As DataSet
    Dim intActCnt As Integer
    Dim strDbtype As String
#End Region
End Class
