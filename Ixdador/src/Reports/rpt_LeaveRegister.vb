Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Leave register (caller 8, tables Emp_Leave and Emp_Leave_Detail).
''' Class of rpt_LeaveRegister.rpt; frmReportsViewer builds it and sets its data and parameters.
''' </summary>
Public Class rpt_LeaveRegister
    Inherits ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "rpt_LeaveRegister.rpt"
        End Get
        Set(ByVal value As String)
            'Do nothing
        End Set
    End Property
End Class
