Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Employee information with the chosen fields (caller 7, table Salary_Report).
''' Class of rptEmployee_Info.rpt; frmReportsViewer builds it and sets its data and parameters.
''' </summary>
Public Class rptEmployee_Info
    Inherits ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "rptEmployee_Info.rpt"
        End Get
        Set(ByVal value As String)
            'Do nothing
        End Set
    End Property
End Class
