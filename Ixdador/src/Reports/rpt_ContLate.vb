Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Continuous late, early and absent days (callers 18-20, table Template).
''' Class of rpt_ContLate.rpt; frmReportsViewer builds it and sets its data and parameters.
''' </summary>
Public Class rpt_ContLate
    Inherits ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "rpt_ContLate.rpt"
        End Get
        Set(ByVal value As String)
            'Do nothing
        End Set
    End Property
End Class
