Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Salary summary and matrices (caller 5, table Salary_Report).
''' Class of rptSalary_Matrix.rpt; frmReportsViewer builds it and sets its data and parameters.
''' </summary>
Public Class rptSalary_Matrix
    Inherits ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "rptSalary_Matrix.rpt"
        End Get
        Set(ByVal value As String)
            'Do nothing
        End Set
    End Property
End Class
