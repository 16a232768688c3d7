' Defines the designer-generated half of a Windows Forms form: disposing of its designer
' components, its event-bound controls (a button, a search text box, a grid, labels and five radio
' buttons), two user32 imports with their message constants, and private state for query text,
' flags, data tables, counters, dates and report parameters.
Imports System.Text
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_BatchReportcaller
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Designer components are released only during an explicit Dispose, not from finalization,
        ' and only if the container was ever created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base disposal runs in every case so that the form's window resources are still freed.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btn_ClearSubject As System.Windows.Forms.Button
    Friend WithEvents txt_SerachSubject As CustomTextBox.CustomTextBox
    Friend WithEvents dgv_Subject As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents lbl_searchbatch As System.Windows.Forms.Label
    Friend WithEvents lbl_Searchsubject As System.Windows.Forms.Label
    Friend WithEvents rbtn_Subjectwisebatch As System.Windows.Forms.RadioButton
    Friend WithEvents rbtn_BatchWiseClass As System.Windows.Forms.RadioButton
    Friend WithEvents rbtn_classWisebatch As System.Windows.Forms.RadioButton
    Friend WithEvents rbtn_StudentWiseBatch As System.Windows.Forms.RadioButton
    Friend WithEvents rbtn_batchwiseStu As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' Sending WM_NCLBUTTONDOWN with HT_CAPTION after ReleaseCapture makes Windows treat a press as
    ''' one on the caption bar, which begins a window move.
    ''' </summary>
    Declare Auto Function SendMessage Lib "user32.dll" Alias "SendMessage" (ByVal hWnd As System.IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    ''' <summary>
    ''' Each name in this list is typed String and starts as Nothing.
    ''' </summary>
    Private strCallType, strHeaderName, strSql, strDbType, strCall, Filter, strFieldNm As String
    Private blnLoad, blnAllChecked, blnCheckAll, blnSort, blnDtp_To, blnSizeChange As Boolean
    ''' <summary>
    ''' Dim at class level is Private, and these tables stay Nothing until they are assigned.
    ''' </summary>
    Dim Dt_School, dt_Branch, Dt_EmpList, Dt_Batch, Dt_Subject As DataTable
    Dim Caller As Integer
    Dim HeaderCheckBox As CheckBox

    Private TotalCheckedCheckBoxes As Integer
    Private TotalCheckBoxes As Integer
    Dim intRow, intrec, intRowCheck As Integer
    Dim intSessionID As Integer
    Dim intBatchID As Integer
    ''' <summary>
    ''' DateTime fields start at DateTime.MinValue rather than Nothing.
    ''' </summary>
    Dim Min_date, Max_date, dt_Startval, dt_Endval As DateTime
    Dim strEmpID, Parameter1, Parameter2, Parameter3, Parameter4, Parameter5, ParameterCompNm, ParameterCompAddress As String
    Dim strFilterBy, strSubHeader As String

End Class
