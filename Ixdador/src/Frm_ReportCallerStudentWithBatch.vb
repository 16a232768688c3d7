' A designer-generated partial Windows Forms class that declares the form's controls and the state
' its other partial code shares. The controls are a tab control of filter pages, each with a
' search box, a select-all checkbox and a custom grid (tp_Batch is one of them), plus three radio
' buttons. Class-level DataTables, StringBuilders, flags, counters, dates and strings hold that
' shared state. The two user32 imports and message constants let the borderless-style move trick
' be done by sending the window a caption click. Dispose releases the designer's component
' container before the base form.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices.Marshal

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_ReportCallerStudentWithBatch
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The component container is disposed only when disposing is True; on the finalizer path
        ' (False) other managed objects may already be finalized, so they must not be touched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base disposal runs in both cases, so the window handle and inherited resources are
        ' always released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods with a Handles clause on these fields receive their events;
    ''' assigning a different control to a field moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape4 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents RectangleShape4 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents CustomTextBox1 As CustomTextBox.CustomTextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CustomGridView1 As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents CustomTextBox2 As CustomTextBox.CustomTextBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CustomGridView2 As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents CustomTextBox3 As CustomTextBox.CustomTextBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CustomGridView3 As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents CustomTextBox4 As CustomTextBox.CustomTextBox
    Friend WithEvents CustomGridView4 As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents tp_Batch As System.Windows.Forms.TabPage
    Friend WithEvents TC_Filteration As System.Windows.Forms.TabControl
    Friend WithEvents chk_AllBatch As System.Windows.Forms.CheckBox
    Friend WithEvents lbtotbatch As System.Windows.Forms.Label
    Friend WithEvents lblSearchbatch As System.Windows.Forms.Label
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents txt_SearchBatch As CustomTextBox.CustomTextBox
    Friend WithEvents dgv_Batch As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents CustomTextBox5 As CustomTextBox.CustomTextBox
    Friend WithEvents rbtn_InOutPunch As System.Windows.Forms.RadioButton
    Friend WithEvents rbtn_StudentWiseInOutPunch As System.Windows.Forms.RadioButton
    Friend WithEvents rbtn_BatchWise As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' Sending WM_NCLBUTTONDOWN with HT_CAPTION tells Windows the left button went down on the
    ''' title bar, so it starts its normal window-move loop even where no caption is visible.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2
    ''' <summary>
    ''' wParam and lParam are declared as Integer, so they pass as 32-bit values; that holds small
    ''' values such as HT_CAPTION and 0.
    ''' </summary>
    <System.Runtime.InteropServices.DllImportAttribute("user32.dll", EntryPoint:="SendMessage")> _
    Public Shared Function SendMessage(ByVal hWnd As System.IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function
    ''' <summary>
    ''' Mouse capture must be released before sending the caption message; otherwise the control
    ''' holding capture keeps receiving the mouse input and the window does not move.
    ''' </summary>
    <System.Runtime.InteropServices.DllImportAttribute("user32.dll", EntryPoint:="ReleaseCapture")> _
    Public Shared Function ReleaseCapture() As Boolean
    End Function

    ''' <summary>
    ''' Dim at class level makes these Private fields, visible to every method of the form across
    ''' all its partial files.
    ''' </summary>
    Dim strCallType, strHeaderName, strSql, strDbType, strCall, Filter As String

    Dim strFieldNm As String
    Dim blnLoad, blnAllChecked, blnCheckAll, blnSort As Boolean
    Dim blnDtp_To, blnSizeChange As Boolean
    Dim Dt_School, dt_Branch, Dt_employee, dt_department, Dt_designation, Dt_shiftgrp, Dt_shift, Dt_Grade, Dt_EmpGroup, Dt_Device As DataTable
    Dim Dt_EmpGrp As DataTable
    Dim Dt_PayGrp As DataTable
    Dim Dt_EmpList As DataTable
    Dim Caller As Integer
    Dim HeaderCheckBox As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' These StringBuilders are declared but not created here; each needs a New instance before
    ''' Append or ToString is called on it, or a NullReferenceException follows.
    ''' </summary>
    Dim strSchoolID, strBranchID, strClassID, strEmpGroupID, strEmpGrpID, strSessionID, strPayGrpID As System.Text.StringBuilder
    Dim TotalCheckedCheckBoxes As Integer
    Dim TotalCheckBoxes As Integer
    Dim intRow, intrec, intRowCheck, intSessionID As Integer
    ''' <summary>
    ''' Date fields hold Date.MinValue until they are assigned.
    ''' </summary>
    Dim Min_date, Max_date, dt_Startval, dt_Endval, dt_Applicable As Date
    ''' <summary>
    ''' Strings declared here start as Nothing until assigned, so calling a member on one before
    ''' then throws.
    ''' </summary>
    Dim strEmpID, Parameter1, Parameter2, Parameter3, Parameter4, Parameter5, ParameterCompNm, ParameterCompAddress, strFilterBy, strSubHeader, strBatchHeader As String

    ''' <summary>
    ''' Boolean fields start as False, so this flag reads as not clicked until code sets it.
    ''' </summary>
    Dim IsHeaderCheckBoxClicked As Boolean
    Dim Dt_SearchSchool, Dt_Session, Dt_class, Dt_Searchbranch, Dt_SearchStudent, Dt_student, Dt_SearchEmpList, Dt_Searchclass, Dt_batch, Dt_Searchbatch As DataTable

    Dim SchoolId, ClassId, BranchId, SessionId As String
    Dim strBatchHeader1 As String

End Class
