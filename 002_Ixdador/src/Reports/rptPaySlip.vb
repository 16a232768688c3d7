Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Salary slip (caller 4, table Emp_info_PaySlip) with its attendance, earning and deduction subreports.
''' Class of rptPaySlip.rpt; frmReportsViewer builds it and sets its data and parameters.
''' </summary>
Public Class rptPaySlip
    Inherits ReportClass

    Public Sub New()
        MyBase.New()
        ' The subreports of the layout, which frmReportsViewer fills by name.
        Me.OpenSubreport("Attendance_Detail")
        Me.OpenSubreport("Earning_Detail")
        Me.OpenSubreport("Deduction_Detail")
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "rptPaySlip.rpt"
        End Get
        Set(ByVal value As String)
            'Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            'Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "Ixdador.rptPaySlip.rpt"
        End Get
        Set(ByVal value As String)
            'Do nothing
        End Set
    End Property
End Class
