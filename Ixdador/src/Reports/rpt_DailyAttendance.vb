Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Daily attendance, card-wise or detailed (caller 3, table Daily_Attendance).
''' Class of rpt_DailyAttendance.rpt; frmReportsViewer builds it and sets its data and parameters.
''' </summary>
Public Class rpt_DailyAttendance
    Inherits ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "rpt_DailyAttendance.rpt"
        End Get
        Set(ByVal value As String)
            'Do nothing
        End Set
    End Property
End Class
