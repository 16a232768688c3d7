Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Salary slip (caller 4, table Emp_info_PaySlip) with its attendance, earning and deduction subreports.
''' Class of rptPaySlip.rpt; frmReportsViewer builds it and sets its data and parameters.
''' </summary>
Public Class rptPaySlip
    Inherits ReportClass

    Public Sub New()
        MyBase.New()
        ' Naming each subreport of the layout once makes the report hold it (Subreports.Count), and
        ' frmReportsViewer then fills each by name.
        For Each strSubreport As String In New String() {"Attendance_Detail", "Earning_Detail", "Deduction_Detail"}
            Dim objSubreport As ReportDocument = Me.Subreports(strSubreport)
        Next
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "rptPaySlip.rpt"
        End Get
        Set(ByVal value As String)
            'Do nothing
        End Set
    End Property
End Class
