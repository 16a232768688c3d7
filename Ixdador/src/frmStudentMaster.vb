' Declares the controls and form-level state of a Windows Forms form for student records: a header
' panel, save and exit buttons, and a tab control with a personal-information page and a
' parent-detail page holding labels, check boxes, a picture box and custom text and combo boxes.
' The controls are WithEvents fields, so event handlers in any part of this partial class can
' attach to them with Handles clauses. The many Dim fields are instance state that lives as long
' as the form object, so every handler reads and writes the same ids, flags, datasets and file
' paths. The two user32 imports and their constants give the form what it needs to start a native
' window drag.
Imports System.Runtime.InteropServices
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmStudentMaster
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these are WithEvents fields, assigning a new control to one detaches handlers from
    ''' the old instance and attaches them to the new one; Friend makes each control reachable from
    ''' other code in the same assembly.
    ''' </summary>
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents lbl_SelectedEmpLbl As System.Windows.Forms.Label
    Friend WithEvents lbl_SelectesEmp As System.Windows.Forms.Label
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    ''' <summary>
    ''' Tb_Personal_Info and tb_Parent_Detail are the two tab pages declared for this control.
    ''' </summary>
    Friend WithEvents tc_EmpDetails As System.Windows.Forms.TabControl
    Friend WithEvents Tb_Personal_Info As System.Windows.Forms.TabPage
    Friend WithEvents btn_ClearLogo As System.Windows.Forms.Button
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents LinkLbl_EMPImage As System.Windows.Forms.LinkLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    ''' <summary>
    ''' CustomComboBox is referenced without a namespace, while the text boxes use the qualified
    ''' CustomTextBox.CustomTextBox, so the two custom types are resolved from different places.
    ''' </summary>
    Friend WithEvents ddl_Branch As CustomComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    ''' <summary>
    ''' The type name repeats because the class CustomTextBox sits inside a namespace of the same
    ''' name.
    ''' </summary>
    Friend WithEvents txt_Aadhaar As CustomTextBox.CustomTextBox
    Friend WithEvents txt_Admission As CustomTextBox.CustomTextBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents txt_stuFName As CustomTextBox.CustomTextBox
    Friend WithEvents txt_StuLName_2 As CustomTextBox.CustomTextBox
    Friend WithEvents pic_EmpImage As System.Windows.Forms.PictureBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txt_RollNo As CustomTextBox.CustomTextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txt_att_card As CustomTextBox.CustomTextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ddl_Class As CustomComboBox
    Friend WithEvents txt_tegistration As CustomTextBox.CustomTextBox
    Friend WithEvents txt_Guardian As CustomTextBox.CustomTextBox
    Friend WithEvents txt_Fathers As CustomTextBox.CustomTextBox
    Friend WithEvents txt_mother As CustomTextBox.CustomTextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txt_Birth As CustomTextBox.CustomTextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents ddlPhysical As CustomComboBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents ddlSocial As CustomComboBox
    Friend WithEvents txt_Family As CustomTextBox.CustomTextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents txt_nickName As CustomTextBox.CustomTextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents ddl_BloodGroup As CustomComboBox
    Friend WithEvents ddl_Living As CustomComboBox
    Friend WithEvents ddlNationality As CustomComboBox
    Friend WithEvents ep As System.Windows.Forms.ErrorProvider
    Friend WithEvents txtRemarks As CustomTextBox.CustomTextBox
    Friend WithEvents DDLSTRUCKOFF As CustomComboBox
    Friend WithEvents lblstruckoff As System.Windows.Forms.Label
    Friend WithEvents ddl_session As CustomComboBox
    Friend WithEvents ddl_Reglion As CustomComboBox
    Friend WithEvents ddl_ShiftEmp As CustomComboBox
    Friend WithEvents ChkEmailAlert As System.Windows.Forms.CheckBox
    Friend WithEvents chksmsAlert As System.Windows.Forms.CheckBox
    Friend WithEvents chk_AllTabs As System.Windows.Forms.CheckBox
    Friend WithEvents tb_Parent_Detail As System.Windows.Forms.TabPage
    Friend WithEvents Pnl_BasicInfo As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtFAddress As CustomTextBox.CustomTextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents ddlFCountry As CustomComboBox
    Friend WithEvents txtfMobile As CustomTextBox.CustomTextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents ddlFOccupation As CustomComboBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents ddlFstate As CustomComboBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents txtFpinCode As CustomTextBox.CustomTextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents ddlFDesignatin As CustomComboBox
    Friend WithEvents ddlFQualification As CustomComboBox
    Friend WithEvents txtFPhone As CustomTextBox.CustomTextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents ddl_WeeklyOff_I As CustomComboBox
    Friend WithEvents ddl_WeeklyOff_II As CustomComboBox
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents PnlEmergency As System.Windows.Forms.Panel
    Friend WithEvents txt_Contactname As CustomTextBox.CustomTextBox
    Friend WithEvents txt_phone As CustomTextBox.CustomTextBox
    Friend WithEvents txt_Mobile As CustomTextBox.CustomTextBox
    Friend WithEvents chkEmer As System.Windows.Forms.CheckBox
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents PanelEmergency As System.Windows.Forms.Panel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ChkEmergency As System.Windows.Forms.CheckBox
    Friend WithEvents pnl_GroupDtl As System.Windows.Forms.Panel
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents ddl_Gender As CustomComboBox
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label

    ''' <summary>
    ''' Unassigned at construction, so it stays Nothing until some code creates or fills it; reading
    ''' its tables before then throws.
    ''' </summary>
    Dim objDataSet As DataSet
    ''' <summary>
    ''' Declared but not created here; like objDataSet it is Nothing until assigned.
    ''' </summary>
    Dim objEmp As BCLEFM.TORMENEXCommonMaster


    Dim strCallType As String
    Dim intMaxEmpId As Integer
    Dim intPayGrpId As Integer
    Dim intStudentID As Integer
    Dim intCompId As Integer
    Dim intBonId As Integer
    Dim intOtId As Integer
    Dim intBranchId As Integer
    Dim intClassId As Integer
    Dim intDesignationId As Integer
    Dim intGradeId As Integer
    Dim i As Integer
    Dim i1 As Integer
    Dim intQ_ID As Integer
    ''' <summary>
    ''' In one Dim with a single As clause all three names take the type Integer, and each starts at
    ''' 0.
    ''' </summary>
    Dim vCurrRow, intRowCount, intSno As Integer
    Dim intLeaveId As Integer
    Dim intCategoryId As Integer
    Dim intReligion_Id As Integer
    Dim intSocStatus_Id As Integer
    Dim intBloodGrp_Id As Integer
    Dim intSchoolId As Integer
    Dim intNationality_Id As Integer
    ''' <summary>
    ''' The same grouping applies here and on the next line: all six variables are Integer, split
    ''' into an _Res set and a _Per set of country, state and city values.
    ''' </summary>
    Dim intCountryId_Res, intStateId_Res, intCityId_Res As Integer
    Dim intCountryId_Per, intStateId_Per, intCityId_Per As Integer
    Dim intRosterID As Integer
    ''' <summary>
    ''' All three group variables are Integer and start at 0, since the single As clause covers the
    ''' whole list.
    ''' </summary>
    Dim intHolidayGroup, intLeaveGroup, intShiftGroup As Integer
    Dim intShiftID As Integer
    Dim intsessionId As Integer
    ''' <summary>
    ''' Boolean fields start as False, so every bln flag below is off until code sets it.
    ''' </summary>
    Dim blnFormLoad As Boolean
    Dim blnPgrp As Boolean
    Dim blnNew As Boolean
    Dim blnPf As Boolean
    Dim blnEsic As Boolean
    Dim blnBon As Boolean
    Dim blnOt As Boolean
    Dim blnEdit As Boolean
    Dim blnDataLoad As Boolean
    Dim blnNewQualification As Boolean
    Dim blnNewExpreience As Boolean
    Dim blnEditQualification As Boolean
    Dim blnEditExpreience As Boolean
    Dim blnEditLeaveBalance As Boolean
    Dim blnChangeMobEmail As Boolean
    ''' <summary>
    ''' These typed fields start as Nothing and hold only a reference to a control, not a control of
    ''' their own.
    ''' </summary>
    Dim TxtBox As TextBox
    Dim TxtComboBox As ComboBox
    ''' <summary>
    ''' DateTime fields start at DateTime.MinValue, which is 1 January of year 1, not Nothing.
    ''' </summary>
    Dim Date_Start As DateTime
    Dim Date_End As DateTime
    Dim DsAlw As DataSet                ' define dataset at the top
    Dim DsDed As DataSet                ' define dataset at the top
    Dim DtAlw As DataTable              ' define datatable at the top
    Dim DtDed As DataTable              ' define datatable at the top
    Dim strFile As String
    ''' <summary>
    ''' String fields start as Nothing rather than an empty string, so String.IsNullOrEmpty is the
    ''' check that covers both cases.
    ''' </summary>
    Dim strFFile, strMFile, strGFile As String
    Dim strEmployeeName As String
    Dim strDatabaseType As String
    Dim strPrevShiftGrp As String
    Dim strDevAdmin As String
    Dim intFormID As Integer
    Dim intFDeparment As Integer
    Dim intFDesignation As Integer
    Dim intFstate As Integer
    Dim intFcity As Integer
    Dim intFCountry As Integer
    Dim intFQualification As Integer
    Dim intFOccuption As Integer
    Dim intMDeparment As Integer
    Dim intMDesignation As Integer
    Dim intMstate As Integer
    Dim intMcity As Integer
    Dim intMCountry As Integer
    Dim intMQualification As Integer
    Dim intMOccuption As Integer
    Dim intGDeparment As Integer
    Dim intGDesignation As Integer
    Dim intGstate As Integer
    Dim intGcity As Integer
    Dim intGCountry As Integer
    Dim intGQualification As Integer
    Dim intGOccuption As Integer
    Dim intDef_ShiftGrp As Integer
    Dim intDef_BloodGrp As Integer
    Dim intDef_Nationality As Integer
    Dim intDef_Religion As Integer
    Dim intDef_SocialStatus As Integer
    Dim intDef_Holiday As Integer
    Dim intBankId As Integer
    Dim dtRosterStart As DateTime
    Dim dtRosterTill As DateTime
    Dim date_MinStart As DateTime
    'Leave Variables
    Dim intOpening, intBalanceLeave As Decimal
    Dim strFile_Pf_Kyc As String
    Dim strddlcity As String
    Dim strddlState As String
    Dim strFddlCunt As String

    ''' <summary>
    ''' &amp;HA1 is 161, the Win32 message for a left mouse button press in a window's non-client
    ''' area. With wParam set to HT_CAPTION it makes Windows treat the press as a click on the title
    ''' bar.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    ''' <summary>
    ''' &amp;H2 is the hit-test code for the caption area; passing it as wParam with
    ''' WM_NCLBUTTONDOWN starts the system's move-window loop.
    ''' </summary>
    Public Const HT_CAPTION As Integer = &H2

    ''' <summary>
    ''' A declaration with an empty body: the attribute makes calls go to the user32 function.
    ''' wParam and lParam are marshalled as 32-bit Integers. Calling ReleaseCapture first and then
    ''' SendMessage with this form's Handle, WM_NCLBUTTONDOWN, HT_CAPTION and 0 lets the user drag
    ''' the window from any client area.
    ''' </summary>
    <DllImportAttribute("user32.dll")> _
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

    ''' <summary>
    ''' Releases mouse capture held by a window in the calling thread and returns False on failure.
    ''' It must come before the WM_NCLBUTTONDOWN message, because the control that got the
    ''' mouse-down still holds capture and would otherwise keep the mouse input.
    ''' </summary>
    <DllImportAttribute("user32.dll")> _
    Public Shared Function ReleaseCapture() As Boolean
    End Function

End Class
