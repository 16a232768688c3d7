Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Monthly attendance percentage (caller 6, table Dt_Percentage).
''' Class of rpt_percentage_summery.rpt; frmReportsViewer builds it and sets its data and parameters.
''' </summary>
Public Class rpt_percentage_summery
    Inherits ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "rpt_percentage_summery.rpt"
        End Get
        Set(ByVal value As String)
            'Do nothing
        End Set
    End Property
End Class
