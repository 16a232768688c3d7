' Holds the designer half of a Windows Forms form that filters a report by company, shift, shift
' group, employee and a from/till date range. It declares the grids, search boxes, "all" check
' boxes and date pickers as WithEvents fields, so event handlers can bind to them with Handles
' clauses. Plain class fields hold state shared between calls, such as SQL text, loading and
' check-all flags, selected IDs, date bounds and cached DataTables. Two user32 imports and their
' message constants are also declared here.
Imports System.Data.OleDb
Imports System.Globalization.CultureInfo
Imports System.Net.Mail
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Outlook
Imports System.Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_WeekWorkHrReportCaller
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Form releases its window handle even if disposing
        ' the component container throws.
        Try
            ' Components are disposed only on an explicit Dispose (disposing True), not from the
            ' finalizer. The null check covers forms where the designer never created the
            ' container.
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
    ''' Every control below is WithEvents, so renaming or retyping one also breaks any Handles
    ''' clause that refers to it.
    ''' </summary>
    Friend WithEvents dgv_Company As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents tp_Main As System.Windows.Forms.TabPage
    Friend WithEvents TC_Filteration As System.Windows.Forms.TabControl
    Friend WithEvents tp_Shift As System.Windows.Forms.TabPage
    Friend WithEvents btn_ClearShift As System.Windows.Forms.Button
    Friend WithEvents txt_SearchShift As CustomTextBox.CustomTextBox
    Friend WithEvents chk_AllShift As System.Windows.Forms.CheckBox
    Friend WithEvents dgv_Shift As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents btn_ClearShiftGroup As System.Windows.Forms.Button
    Friend WithEvents txt_SearchShiftGroup As CustomTextBox.CustomTextBox
    Friend WithEvents chk_AllShiftGroup As System.Windows.Forms.CheckBox
    Friend WithEvents dgv_ShiftGroup As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents RectangleShape2 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents lbl_SearchShift As System.Windows.Forms.Label
    Friend WithEvents Lbl_SearchShiftGrp As System.Windows.Forms.Label
    Friend WithEvents chk_AllTabs As System.Windows.Forms.CheckBox
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents RectangleShape1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents LineShape4 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents RectangleShape4 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbl_TillDay As System.Windows.Forms.Label
    Friend WithEvents lbl_FrmDay As System.Windows.Forms.Label
    Friend WithEvents dtp_From As System.Windows.Forms.DateTimePicker
    Friend WithEvents Lbl_DateTill As System.Windows.Forms.Label
    Friend WithEvents dtp_Till As System.Windows.Forms.DateTimePicker
    Friend WithEvents Lbl_FromDate As System.Windows.Forms.Label
    Friend WithEvents txt_WorkHr As CustomTextBox.CustomTextBox
    Friend WithEvents chk_AllEmp As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ddl_FileFormat As CustomComboBox

    ''' <summary>
    ''' Dim at class level declares Private instance fields. Their values persist across event
    ''' handlers for the life of this form instance.
    ''' </summary>
    Dim strCallType As String, strHeaderName As String
    Dim strSql As String
    Dim blnLoad As Boolean, blnAllChecked As Boolean
    Dim blnCheckAll As Boolean
    Dim blnSort As Boolean

    Dim Caller As Integer, vCurCelId As Integer, intRow As Integer, intRec As Integer, intRowCheck As Integer, intBranchID As Integer
    Dim strEmpID As String, strDbType As String, strEmployeeList As String, strFieldNm As String, strSubHeader As String
    Dim strFld As String, strDevID As String
    Dim dt_Startval As Date, dt_Endval As Date, Min_Date As Date, Max_Date As Date
    ''' <summary>
    ''' The header CheckBox is a standalone field; no container in the designer code shown here owns
    ''' it, so it is not covered by the components disposal above.
    ''' </summary>
    Dim HeaderCheckBox As CheckBox
    Private objDataSet As DataSet
    Private Dt_EmailSetting As DataTable
    Private Dt_UserInfo As DataTable
    Private Dt_EmpWrkData As DataTable
    Private df As MyProgress

    ''' <summary>
    ''' These are standard Win32 values: WM_NCLBUTTONDOWN reports a left press in the non-client
    ''' area, and HT_CAPTION marks that press as being on the title bar.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2
    ''' <summary>
    ''' SendMessage runs synchronously and returns the window procedure's result. Passing wParam and
    ''' lParam as Integer limits them to 32-bit values.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("user32.dll")>
    Public Shared Function SendMessage(ByVal hWnd As System.IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

    ''' <summary>
    ''' ReleaseCapture frees mouse capture held by a window of the calling thread. It returns False
    ''' if the call fails.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("user32.dll")>
    Public Shared Function ReleaseCapture() As Boolean
    End Function

End Class
