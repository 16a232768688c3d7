Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Early departure, early arrival and overtime summary (caller 6, table Dt_Summery).
''' Class of rpt_Summary.rpt; frmReportsViewer builds it and sets its data and parameters.
''' </summary>
Public Class rpt_Summary
    Inherits ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "rpt_Summary.rpt"
        End Get
        Set(ByVal value As String)
            'Do nothing
        End Set
    End Property
End Class
