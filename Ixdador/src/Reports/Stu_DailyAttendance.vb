Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Student-wise daily attendance detail (caller 37, table Dt_Stu_Attendance).
''' Class of Stu_DailyAttendance.rpt; frmReportsViewer builds it and sets its data and parameters.
''' </summary>
Public Class Stu_DailyAttendance
    Inherits ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "Stu_DailyAttendance.rpt"
        End Get
        Set(ByVal value As String)
            'Do nothing
        End Set
    End Property
End Class
