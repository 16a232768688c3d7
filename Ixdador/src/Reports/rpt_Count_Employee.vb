Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Employee count (caller 27, table Emp_Info_PaySlip).
''' Class of rpt_Count_Employee.rpt; frmReportsViewer builds it and sets its data and parameters.
''' </summary>
Public Class rpt_Count_Employee
    Inherits ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "rpt_Count_Employee.rpt"
        End Get
        Set(ByVal value As String)
            'Do nothing
        End Set
    End Property
End Class
