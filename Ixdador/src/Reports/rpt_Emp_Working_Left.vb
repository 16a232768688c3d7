Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Working and left employees (caller 26, table Emp_Info_PaySlip).
''' Class of rpt_Emp_Working_Left.rpt; frmReportsViewer builds it and sets its data and parameters.
''' </summary>
Public Class rpt_Emp_Working_Left
    Inherits ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "rpt_Emp_Working_Left.rpt"
        End Get
        Set(ByVal value As String)
            'Do nothing
        End Set
    End Property
End Class
