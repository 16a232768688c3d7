' Declares the state behind a Windows Form. This covers its filter controls (search boxes,
' check-box grids, date pickers, drop-downs, radio buttons and drawn shapes), the private tables,
' ID builders and parameter strings kept alongside them, and two user32 imports with constants for
' dragging the window. Reference-type fields start as Nothing, and numeric and Boolean fields
' start as zero and False, until something assigns them. Dispose frees the component container
' before the base form tears down its handle.
Imports System.Data.OleDb
Imports System.Management
Imports System.Text
Imports System.io
Imports System.IO.File
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Microsoft.Win32

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_ReportCaller
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Shift groups and shifts each get a search text box, an all-items check box and a grid, so
    ''' the same three-control pattern repeats for both lists.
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
    ''' <summary>
    ''' PowerPacks shapes are not controls on their own and only draw when hosted in a
    ''' ShapeContainer, so LineShape1, Rectangle_1, Rectangle_2, Line_Rect1 and Line_Rect2 need a
    ''' container such as this one to appear on the form.
    ''' </summary>
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents RadioButton14 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton13 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton12 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents ddl_GroupBy As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_GroupBy As System.Windows.Forms.Label
    Friend WithEvents ddl_MachineNo As CustomComboBox
    Friend WithEvents Lbl_MachineNo As System.Windows.Forms.Label
    Friend WithEvents ddl_PunchFrom As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_PunchFrom As System.Windows.Forms.Label
    Friend WithEvents Lbl_PunchType As System.Windows.Forms.Label
    Friend WithEvents ddl_PunchType As System.Windows.Forms.ComboBox
    Friend WithEvents btn_CalculateAtt As System.Windows.Forms.Button
    Friend WithEvents txt_DispFields As System.Windows.Forms.TextBox
    Friend WithEvents chk_AllField As System.Windows.Forms.CheckBox
    Friend WithEvents dgv_PrintOption As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents Rectangle_1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents Rectangle_2 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents Line_Rect1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Lbl_Rect1 As System.Windows.Forms.Label
    Friend WithEvents Line_Rect2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Lbl_Rect2 As System.Windows.Forms.Label
    Friend WithEvents ddl_Branch As CustomComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents RadioButton15 As System.Windows.Forms.RadioButton
    Friend WithEvents lblNoOfEmp As System.Windows.Forms.Label

#Region "   variables  "

    Private strCallType As String
    Private strHeaderName As String
    Private strSql As String
    Private blnLoad As Boolean
    Private blnAllChecked As Boolean
    Private blnCheckAll As Boolean
    Private blnSort As Boolean
    Private blnDtp_To As Boolean
    ''' <summary>
    ''' Most list categories have both a Dt_ table and a Dt_Search table with the same name stem,
    ''' while Dt_CompImage, Dt_Device, Dt_PrintOption and Dt_EmpGroup have no Search partner. All of
    ''' them are Nothing until assigned, so reading one before it is filled throws.
    ''' </summary>
    Private Dt_Company As DataTable
    Private Dt_Branch As DataTable
    Private Dt_Department As DataTable
    Private Dt_Designation As DataTable
    Private Dt_Grade As DataTable
    Private Dt_EmpList As DataTable
    Private Dt_ShiftGroup As DataTable
    Private Dt_ShiftMst As DataTable
    Private Dt_CompImage As DataTable
    Private Dt_Device As DataTable
    Private Dt_PrintOption As DataTable
    Private Dt_SearchCompany As DataTable
    Private Dt_SearchBranch As DataTable
    Private Dt_SearchDepartment As DataTable
    Private Dt_SearchDesignation As DataTable
    Private Dt_SearchGrade As DataTable
    Private Dt_SearchEmpList As DataTable
    Private Dt_SearchShiftGroup As DataTable
    Private Dt_SearchShiftMst As DataTable
    Private Dt_EmpGroup As DataTable
    Private Caller As Integer
    Private vCurCelId As Integer
    Private intRow As Integer
    Private intRec As Integer
    Private intRowCheck As Integer
    Private intBranchID As Integer
    ''' <summary>
    ''' StringBuilder fields let an ID list grow by repeated Append without creating a new string
    ''' each time. Like the tables, they are Nothing until constructed.
    ''' </summary>
    Private strBuildEmp As StringBuilder
    Private strBranchID As StringBuilder
    Private strDeptID As StringBuilder
    Private strDesigId As StringBuilder
    Private strGradId As StringBuilder
    Private strCompID As StringBuilder
    Private strShiftGrpID As StringBuilder
    Private strShiftID As StringBuilder
    Private strEmpGroupID As StringBuilder
    Private strEmployeeList As String
    Private strFieldNm As String
    Private strSubHeader As String
    Private strFld As String
    Private strDevID As String
    Private strEmpID As String
    Private Parameter1 As String
    Private Parameter2 As String
    Private Parameter3 As String
    Private Parameter4 As String
    Private Parameter5 As String
    Private ParameterCompNm As String
    Private ParameterCompAddress As String
    ''' <summary>
    ''' Date is a value type, so an unassigned field holds Date.MinValue rather than Nothing and
    ''' cannot by itself show that no range has been set.
    ''' </summary>
    Private dt_Startval As Date
    Private dt_Endval As Date
    ''' <summary>
    ''' Dim at class level is Private in Visual Basic, so these four fields have the same access as
    ''' the ones declared with Private.
    ''' </summary>
    Dim Min_Date As Date
    Dim Max_Date As Date
    Dim TotalCheckBoxes As Integer
    Dim TotalCheckedCheckBoxes As Integer
    ''' <summary>
    ''' HeaderCheckBox is not declared WithEvents, so no Handles clause can bind to it and its
    ''' events need AddHandler.
    ''' </summary>
    Dim HeaderCheckBox As CheckBox
    Dim IsHeaderCheckBoxClicked As Boolean
    Private strDbType As String

    'Form Control-Drag
    Public Declare Auto Function SendMessage Lib "user32.dll" _
    Alias "SendMessage" (ByVal hWnd As IntPtr, _
    ByVal Msg As Integer, ByVal wParam As Integer, _
    ByVal lParam As Integer) As Integer

    ''' <summary>
    ''' Calling ReleaseCapture and then SendMessage with WM_NCLBUTTONDOWN and HT_CAPTION on the
    ''' form's handle makes Windows treat a mouse press as a press on the title bar, so the window
    ''' moves as the mouse drags.
    ''' </summary>
    Public Declare Function ReleaseCapture Lib "user32.dll" () As Boolean
    ''' <summary>
    ''' &amp;HA1 is the Win32 message code for a left button press in the non-client area.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    ''' <summary>
    ''' This is the hit-test code for the caption area, passed as wParam in the drag sequence.
    ''' </summary>
    Public Const HT_CAPTION As Integer = 2

#End Region

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the component container throws.
        Try
            ' disposing is False on the finalizer path, where managed objects such as components
            ' must not be touched. The Nothing check covers a container that was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form call releases the window handle and child controls, so it runs last.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
