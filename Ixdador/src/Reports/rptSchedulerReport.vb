Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Report mailed by the report scheduler (caller 35, table Emp_Info_PaySlip).
''' Class of rptSchedulerReport.rpt; frmReportsViewer builds it and sets its data and parameters.
''' </summary>
Public Class rptSchedulerReport
    Inherits ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "rptSchedulerReport.rpt"
        End Get
        Set(ByVal value As String)
            'Do nothing
        End Set
    End Property
End Class
