Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Form 12 detail (caller 6, table Salary_Report).
''' Class of rpt_Form_Detail12.rpt; frmReportsViewer builds it and sets its data and parameters.
''' </summary>
Public Class rpt_Form_Detail12
    Inherits ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "rpt_Form_Detail12.rpt"
        End Get
        Set(ByVal value As String)
            'Do nothing
        End Set
    End Property
End Class
