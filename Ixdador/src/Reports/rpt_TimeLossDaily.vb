Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Daily time loss (caller 21, table TimeLoss_Daily).
''' Class of rpt_TimeLossDaily.rpt; frmReportsViewer builds it and sets its data and parameters.
''' </summary>
Public Class rpt_TimeLossDaily
    Inherits ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "rpt_TimeLossDaily.rpt"
        End Get
        Set(ByVal value As String)
            'Do nothing
        End Set
    End Property
End Class
