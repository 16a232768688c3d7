Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Monthly attendance summary, detail and muster roll (caller 6, table Salary_Report).
''' Class of rpt_MonthlyAttendance.rpt; frmReportsViewer builds it and sets its data and parameters.
''' </summary>
Public Class rpt_MonthlyAttendance
    Inherits ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "rpt_MonthlyAttendance.rpt"
        End Get
        Set(ByVal value As String)
            'Do nothing
        End Set
    End Property
End Class
