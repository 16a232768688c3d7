Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Daily attendance performance graph (caller 23, table DAILYPERFORMANCEGRAPH).
''' Class of PerformanceGraph.rpt; frmReportsViewer builds it and sets its data and parameters.
''' </summary>
Public Class PerformanceGraph
    Inherits ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "PerformanceGraph.rpt"
        End Get
        Set(ByVal value As String)
            'Do nothing
        End Set
    End Property
End Class
