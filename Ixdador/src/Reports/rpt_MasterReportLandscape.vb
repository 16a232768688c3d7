Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Roster and company master list, landscape (caller 11, table Master).
''' Class of rpt_MasterReportLandscape.rpt; frmReportsViewer builds it and sets its data and parameters.
''' </summary>
Public Class rpt_MasterReportLandscape
    Inherits ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "rpt_MasterReportLandscape.rpt"
        End Get
        Set(ByVal value As String)
            'Do nothing
        End Set
    End Property
End Class
