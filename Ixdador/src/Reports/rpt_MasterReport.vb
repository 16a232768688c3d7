Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Master list (caller 11, table Master).
''' Class of rpt_MasterReport.rpt; frmReportsViewer builds it and sets its data and parameters.
''' </summary>
Public Class rpt_MasterReport
    Inherits ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "rpt_MasterReport.rpt"
        End Get
        Set(ByVal value As String)
            'Do nothing
        End Set
    End Property
End Class
