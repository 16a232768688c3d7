' Lets the user pick a month and run the student attendance calculation for the current session
' over that month. On load, the month picker is bounded by the earliest and latest dates returned
' by TORMENEXDevice, and the session name and id are read from the session master. The calculate
' button passes that session id and the chosen month's range to DML_Punch, then closes the form.
' The strDatabaseType field, set by the constructor, is passed to every data call. A header-panel
' drag moves the window through Win32 messages, and a paint handler draws a blue border.
Imports System.Data
Imports BCLEFM
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Drawing


Public Class frmCalCulateStuAtt

    Dim strCallType As String
    Dim strFormName As String
    Dim strLabelName As String
    Dim strTagType As String
    Dim strNewText As String

    Dim intMaxMstId As Integer
    Dim blnNew As Boolean
    Dim blnEdit As Boolean

    Dim Dt_SelectedMaster As New DataTable
    Dim Dt_Session As New DataTable

    Dim objDataSet As DataSet
    Dim strDatabaseType As String

    Dim Min_Date As Date
    Dim Max_Date As Date
    Private intSessionId As Integer
    Dim dt_From As Date
    Dim dt_To As Date
    Dim df As New MyProgress

    'To Move Form
    Public Declare Function ReleaseCapture Lib "user32" () As Boolean
    Public Declare Auto Function SendMessage Lib "user32" Alias "SendMessage" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    Private Sub frm_CommonMaster_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            Using objTORMENEXDevice As New TORMENEXDevice(m_Variable.G_ConString, 0, strDatabaseType)
                Min_Date = objTORMENEXDevice.GetMax_MinDate(0, "MIN", strDatabaseType)
                Max_Date = objTORMENEXDevice.GetMax_MinDate(0, "MAX", strDatabaseType)
                ' Both bounds snap to the first of their month because the picker selects whole
                ' months. For example, an earliest date on the 17th becomes the 1st of that month.
                Min_Date = New Date(Min_Date.Year, Min_Date.Month, 1)
                Max_Date = New Date(Max_Date.Year, Max_Date.Month, 1)
                Max_Date = Custom_Date(Max_Date, "M", "F")
                ' The picker limits are applied only when the minimum is later than 1 January
                ' 1900; otherwise the picker keeps its default range.
                If Min_Date.Date > "01/01/1900" Then
                    dtp_CalcMonth.MinDate = (Min_Date.Date)
                    dtp_CalcMonth.MaxDate = (Max_Date.Date)
                End If
            End Using


            Using objSYSMst As New TORMENEXCommonMaster(m_Variable.G_ConString, "SESSIONMASTER", strDatabaseType, m_Variable.intGlobalUserID)
                Dt_Session = objSYSMst.GetMaster(-1, strDatabaseType).Tables("Master_info")
                ' Only the first session row is used. An empty result throws, and the Catch below
                ' shows the message, leaving intSessionId at 0.
                Me.txt_SessionName.Text = Dt_Session.Rows(0)("session_name").ToString
                intSessionId = CType(Dt_Session.Rows(0)("id").ToString, Integer)
            End Using

            ' Resize invalidates the form so the border is redrawn at the new size.
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub

    
    Public Sub New()
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Stores the database type before building the controls. The parameterless constructor leaves
    ''' strDatabaseType as Nothing.
    ''' </summary>
    Sub New(ByVal strDbType As String)
        strDatabaseType = strDbType
       
        InitializeComponent()
    End Sub


    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
       
        Me.Close()
    End Sub

   
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim ctr As Control = CType(sender, Control)
        ' The border is drawn only when the form itself raised the event.
        If ctr.Name = Me.Name Then
            Using bordPen As New Pen(Color.Blue)
                e.Graphics.DrawRectangle(bordPen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
        End If
        GC.Collect()
    End Sub


    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub

    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        ' Dragging is disabled while the wizard flag is set.
        If m_Variable.blnWizardOn Then Exit Sub
        ReleaseCapture()
        ' Releasing mouse capture and sending a caption left-button-down makes Windows treat the
        ' drag as a title-bar drag, so the form moves.
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    Private Sub btn_CalculateAtt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_CalculateAtt.Click
        Try
            ' The month start is taken from the picker's year and month, so a chosen day of the
            ' 20th becomes the 1st.
            dt_From = New Date(dtp_CalcMonth.Value.Year, dtp_CalcMonth.Value.Month, 1)
            dt_To = Custom_Date(dt_From, "M", "F")
            df = New MyProgress
            df.show_data("Please Wait ...Processing")
            Me.Cursor = Cursors.Hand
            Using objMasterDelete As New TORMENEXCommonMaster(m_Variable.G_ConString, "CALCULATE_STU_ATT", strDatabaseType, 1)

                ' The form closes only after this call returns without an exception.
                objMasterDelete.DML_Punch(intSessionId, dt_From, dt_To, strDatabaseType, 0)
                df.Dispose()
                Me.Cursor = Cursors.Default
                MessageBox.Show("Attendance process completed successfully", "Attendance calculated", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()

            End Using

        Catch ex As Exception
            ' The progress window is disposed on failure too, so it does not stay open after the
            ' error is shown.
            df.Dispose()
            Me.Cursor = Cursors.Default
            ShowErrorMessage(ex)

        End Try

    End Sub
End Class
