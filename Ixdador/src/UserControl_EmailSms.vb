' Part of a designer-generated Windows Forms user control: the Dispose override releases the
' control's component container, and the class declares a set of private fields for strings,
' flags, IDs, a data set, a header check box and a string builder.
Imports System.Data.OleDb
Imports System.Net.Mail
Imports System.Data.SqlClient
Imports System.Text


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class UserControl_EmailSms
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only when disposing is True and the container exists; a
        ' finalizer call skips this step.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in every case, after the components, so the control's own resources
        ' are still released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Class-level Dim fields are Private; strings start as Nothing, Integers as 0 and Booleans as
    ''' False until assigned.
    ''' </summary>
    Dim strFrmHdr As String
    Dim strmailheader As String
    Dim str_mailheader As String
    Dim strapi As String
    Dim strFrmTag As String
    Dim strConstring As String
    Dim StrRb As String
    Dim str_template As String
    Dim strwebapi As String
    Dim strFind As String
    Dim strReplace As String
    Dim StrTag As String
    Dim strAplPath As String
    Dim strSMSTemplate As String
    Dim s_SmsReturnMsg As String
    Dim strMobile As String
    Dim strdata As String
    Dim strMessage As String

    Dim strDatabaseType As String
    Dim strEmailHost As String
    Dim strEmailUser As String
    Dim strtagtype As String
    Dim strEmailPwd As String
    Dim strEmailPort As String
    Dim strStuName As String
    Dim strFieldNm As String
    Dim strEmpName As String
    Dim strCardNo As String
    Dim strAdmNo As String
    Dim strSelectedStudent As String
    Dim strSelectedEmployee As String
    Dim strDbtype As String
    Dim strWorkStatus As String
    Dim blnNew As Boolean
    Dim blnload As Boolean
    Dim blngridfill As Boolean
    Dim blnSort As Boolean
    ''' <summary>
    ''' Reference fields start as Nothing and must be created before any member is accessed.
    ''' </summary>
    Dim objMasterDataSet As DataSet
    Dim intselectuser As Integer
    Dim inttemplate As Integer
    Dim intBranch_Id As Integer
    Dim intStudent_Id As Integer
    Dim intEmployee_Id As Integer
    Dim intStatus_Id As Integer
    Dim intClass_Id As Integer
    Dim intdept_Id As Integer
    Dim intSession_Id As Integer
    Dim intuser_Id As Integer
    Dim vCurCelId As Integer
    Dim intSession As Integer
    Dim intrbtn As Integer
    Dim HeaderCheckBox As CheckBox
    Dim strStudent_Id As StringBuilder
End Class
