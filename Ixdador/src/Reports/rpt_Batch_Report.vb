Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Batch attendance by batch, subject, class or student (caller 38, table Dt_Batch_Report).
''' Class of rpt_Batch_Report.rpt; frmReportsViewer builds it and sets its data and parameters.
''' </summary>
Public Class rpt_Batch_Report
    Inherits ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "rpt_Batch_Report.rpt"
        End Get
        Set(ByVal value As String)
            'Do nothing
        End Set
    End Property
End Class
