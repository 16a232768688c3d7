' A designer-generated partial declaration of a Windows Forms form, holding its control fields,
' its disposal logic and the state the rest of the class shares. The controls let the user pick a
' branch and a machine number, search and tick shift groups and shifts in custom grids, set a from
' and till date, choose filter and group-by options and select print fields. Win32 imports and two
' message constants sit next to the flags, counters, strings and dates that persist between event
' handlers for the form's lifetime.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports System.Data.OleDb
Imports Microsoft.Win32
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports System.Security.Cryptography
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports System.Math


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_MultiInOut
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Form still releases its handle and child controls
        ' even if disposing the component container throws.
        Try
            ' The components container is touched only on an explicit Dispose (disposing is True),
            ' never during finalization, and it stays Nothing when the designer added no
            ' non-control components.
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
    ''' Because these fields are WithEvents, any handler with a Handles clause attaches to them, and
    ''' assigning a new control to a field moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents txt_SearchShiftGroup As CustomTextBox.CustomTextBox
    Friend WithEvents chk_AllShiftGroup As System.Windows.Forms.CheckBox
    Friend WithEvents dgv_ShiftGroup As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents chk_AllShift As System.Windows.Forms.CheckBox
    Friend WithEvents dgv_Shift As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents Pnl_Company As System.Windows.Forms.Panel
    Friend WithEvents Chk_PrintOptionComp As System.Windows.Forms.CheckBox
    Friend WithEvents btn_ClearShift As System.Windows.Forms.Button
    Friend WithEvents txt_SearchShift As CustomTextBox.CustomTextBox
    Friend WithEvents ddl_FilterBy As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_FilterBy As System.Windows.Forms.Label
    Friend WithEvents dtp_From As System.Windows.Forms.DateTimePicker
    Friend WithEvents Lbl_DateTill As System.Windows.Forms.Label
    Friend WithEvents dtp_Till As System.Windows.Forms.DateTimePicker
    Friend WithEvents Lbl_FromDate As System.Windows.Forms.Label
    Friend WithEvents ddl_GroupBy As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_GroupBy As System.Windows.Forms.Label
    Friend WithEvents txt_DispFields As System.Windows.Forms.TextBox
    Friend WithEvents chk_AllField As System.Windows.Forms.CheckBox
    Friend WithEvents dgv_PrintOption As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents ddl_Branch As CustomComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tp_DailyAtt As System.Windows.Forms.TabPage
    Friend WithEvents Lbl_Rect1 As System.Windows.Forms.Label
    Friend WithEvents lblNoOfEmp As System.Windows.Forms.Label
    Friend WithEvents chk_AllEmp As System.Windows.Forms.CheckBox
    Friend WithEvents rbtn_PunchInOut As System.Windows.Forms.RadioButton
    Friend WithEvents ddl_MachineNo As CustomComboBox

    ''''''''''variable declaration*************************************************************
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    ''' <summary>
    ''' Together with WM_NCLBUTTONDOWN, this is the standard Win32 value for a left-button press on
    ''' a window's title bar; sending the pair after ReleaseCapture makes Windows treat a mouse drag
    ''' as a caption drag.
    ''' </summary>
    Public Const HT_CAPTION As Integer = &H2
    ''' <summary>
    ''' Auto lets the runtime choose the ANSI or Unicode entry point, and the Integer wParam and
    ''' lParam fit the constants above.
    ''' </summary>
    Declare Auto Function SendMessage Lib "user32.dll" Alias "SendMessage" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
    Dim strCallType As String
    Dim strHeaderName As String
    Dim strSql As String
    ''' <summary>
    ''' These flags start as False, and the strings start as Nothing rather than an empty string,
    ''' until some handler assigns them.
    ''' </summary>
    Dim blnLoad As Boolean
    Dim blnAllChecked As Boolean
    Dim blnCheckAll As Boolean
    Dim blnSort As Boolean
    Dim blnDtp_To As Boolean


    Dim Caller As Integer
    Dim vCurCelId As Integer
    Dim intRow As Integer
    Dim intRec As Integer
    Dim intRowCheck As Integer
    Dim intBranchID As Integer

    Dim strEmployeeList As String
    Dim strFieldNm As String
    Dim strSubHeader As String
    Dim strFld As String
    Dim strDevID As String
    Dim strEmpID As String

    Dim Parameter1 As String
    Dim Parameter2 As String
    Dim Parameter3 As String
    Dim Parameter4 As String
    Dim Parameter5 As String
    Dim ParameterCompNm As String
    Dim ParameterCompAddress As String


    ''' <summary>
    ''' An unassigned Date field holds Date.MinValue, so any comparison made before it is set sees
    ''' the earliest possible date.
    ''' </summary>
    Dim dt_Startval As Date
    Dim dt_Endval As Date
    Dim Min_Date As Date
    Dim Max_Date As Date


    ''' <summary>
    ''' This array is Nothing until it is assigned, so an empty array and Nothing each need their
    ''' own check.
    ''' </summary>
    Dim drow() As DataRow

    Dim HeaderCheckBox As CheckBox
    Dim strDbType As String
End Class
