Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Employee list with their masters (caller 24, table Emp_Info_PaySlip).
''' Class of rptLeftJoinEmp.rpt; frmReportsViewer builds it and sets its data and parameters.
''' </summary>
Public Class rptLeftJoinEmp
    Inherits ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "rptLeftJoinEmp.rpt"
        End Get
        Set(ByVal value As String)
            'Do nothing
        End Set
    End Property
End Class
