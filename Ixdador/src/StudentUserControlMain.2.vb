' Sets up a student master screen whose layout depends on the current form tag. On load it picks
' the database type from global flags, hides most filter combos, fills the master filter combo,
' and calls the master combo's change handler directly to populate the grid. It then adjusts
' buttons, labels and visible filters by the form tag and application type. For users other than
' ID 1, it applies per-form access restrictions. intLeaveAssigned reads a single integer through a
' common-master helper keyed by "ISLEAVEASSIGN".
Imports System
Imports System.IO.File
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports BCLEFM
Imports Microsoft.Office.Interop
Imports System.Data.OleDb
Imports System.Data.OleDb.OleDbDataReader
Imports System.Data.DataTable
Imports System.Data.Odbc
Imports Microsoft.VisualBasic.PowerPacks

Partial Public Class StudentUserControlMain
    Inherits System.Windows.Forms.UserControl

    Private WithEvents pnlFrmHeader As System.Windows.Forms.Panel

    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' SQL Server and Access share the same connection string. In the final branch
            ' strConstring is left as it was and blnValidLic is forced to True.
            If blnSqlServer = True Then
                strConstring = G_ConString
                strDbtype = "SQL"
            ElseIf blnAccess = True Then
                strConstring = G_ConString
                strDbtype = "ACCESS"
            Else
                blnValidLic = True
                strDbtype = "ORACLE"
            End If

            ' blnLoad stays True while the filter combo is filled and is cleared just before the
            ' change handler is invoked by hand.
            blnLoad = True
            blnHome = True
            
            Me.BackColor = Color.Transparent
            Me.lbl_Location.Visible = False
            Me.ddl_Location.Visible = False
            Me.lbl_Department.Visible = False

            Me.ddl_Session.Visible = False
            Me.lbl_Company.Visible = False
            Me.ddl_School.Visible = False
            Me.lbl_Group.Visible = False
            Me.ddl_StudentGroup.Visible = False
            Me.Dock = DockStyle.Fill
            Fill_Master_Filter_Combo()

            btn_New.BackColor = Color.Transparent

            blnLoad = False
            ' Passes the load event's own sender and arguments, so the grid is filled before the
            ' row count is read below.
            ddl_Master_1_TextChanged(sender, e)

            Me.DgvMain.Focus()

            ' The tag is compared in upper case, so "empmst" matches too. EMPMST also reaches the
            ' final Else below, which hides chk_AllDev.
            If strFrmTag.ToUpper = "EMPMST" Then
                strHeaderNm = "Employee Information"
            End If

            If strFrmTag.ToUpper = "DEVICE" Then
                strHeaderNm = "Device Information"
                Me.chk_AllDev.Visible = True
            ElseIf strFrmTag.ToUpper = "USERACCESS" Then
                Me.btn_Delete.Enabled = False
                Me.chk_AllDev.Visible = False
            ElseIf strFrmTag.ToUpper = "TEMPLATE" Then
                Me.btn_New.Enabled = False
                Me.btn_Delete.Enabled = False
                Me.chk_AllDev.Visible = False
            Else
                Me.chk_AllDev.Visible = False
            End If
            ' The Integer row count is converted implicitly to the label text.
            Me.lbl_TotalRecord.Text = Me.DgvMain.RowCount
            Me.lbl_TotalRecord.Refresh()
            If strFrmTag.ToUpper = "CLASS_MST" Then
                Me.btn_View.Text = "AssignSec"
            ElseIf strFrmTag.ToUpper = "SESSION_MST" Then
                Me.btn_View.Text = " Assign Cls"
            ElseIf strFrmTag.ToUpper = "BATCHMST" Then
                Me.lbl_LeaveGroup.Visible = False
                Me.ddl_Class.Visible = False

                Me.lbl_Company.Visible = False
                Me.ddl_School.Visible = False
                Me.lbl_Location.Visible = False
                Me.ddl_Location.Visible = False
                Me.lbl_Group.Visible = False
                Me.ddl_StudentGroup.Visible = False
                Me.lbl_EmpStatus.Visible = True
                Me.ddl_StuStatus.Visible = True
                Me.Lbl_Show.Visible = False
                Me.ddl_Section.Visible = False
            End If

            ' The combo styles are set only after the visibility choices above.
            Me.ddl_School.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            Me.ddl_Location.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            Me.ddl_Session.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            Me.ddl_StudentGroup.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            Me.ddl_Section.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            Me.ddl_Class.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList

            Me.ddl_StuStatus.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList

            '''''' for All Apps
            Me.DgvMain.Focus()

            ' Values other than 1, 2 or 3 keep the label's existing text.
            If intGlobalAppType = 1 Then
                Me.lbl_Company.Text = "School"
            ElseIf intGlobalAppType = 2 Then
                Me.lbl_Company.Text = "College"

            ElseIf intGlobalAppType = 3 Then
                Me.lbl_Company.Text = "Institute"
            End If
            ' User ID 1 bypasses UserVsForm_Restriction entirely.
            If intGlobalUserID <> 1 Then
                Dim obj As New UserAccess(intGlobalUserID, strDbtype)
                obj.UserVsForm_Restriction(Me, strFrmTag, intGlobalUserID, strDbtype)
            End If

        Catch ex As Exception
            ' Any failure during load closes and disposes df before the error is shown.
            df.Close()
            df.Dispose()
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' If GetMaxMasterID throws, the message is shown and the function returns the Integer default
    ''' of 0. Using disposes the helper on both paths.
    ''' </summary>
    Public Function intLeaveAssigned() As Integer
        Using GetID As New TORMENEXCommonMaster(G_ConString, "ISLEAVEASSIGN", strDbtype, 1)
            Try
                intLeaveAssigned = GetID.GetMaxMasterID(strDbtype)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Function

End Class
