Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Leave and on-duty summary and detail (callers 8-9, table Emp_Leave).
''' Class of rpt_LeaveReport.rpt; frmReportsViewer builds it and sets its data and parameters.
''' </summary>
Public Class rpt_LeaveReport
    Inherits ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "rpt_LeaveReport.rpt"
        End Get
        Set(ByVal value As String)
            'Do nothing
        End Set
    End Property
End Class
