Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Overtime (caller 22, table Salary_Report).
''' Class of rpt_OverTime.rpt; frmReportsViewer builds it and sets its data and parameters.
''' </summary>
Public Class rpt_OverTime
    Inherits ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "rpt_OverTime.rpt"
        End Get
        Set(ByVal value As String)
            'Do nothing
        End Set
    End Property
End Class
