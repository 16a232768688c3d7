Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Employee status list (caller 6, table Dt_Emp_Status).
''' Class of rpt_EmpOblator.rpt; frmReportsViewer builds it and sets its data and parameters.
''' </summary>
Public Class rpt_EmpOblator
    Inherits ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "rpt_EmpOblator.rpt"
        End Get
        Set(ByVal value As String)
            'Do nothing
        End Set
    End Property
End Class
