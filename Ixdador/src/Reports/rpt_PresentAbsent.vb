Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Present/absent list (callers 1-2, table Present_Absent).
''' Class of rpt_PresentAbsent.rpt; frmReportsViewer builds it and sets its data and parameters.
''' </summary>
Public Class rpt_PresentAbsent
    Inherits ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "rpt_PresentAbsent.rpt"
        End Get
        Set(ByVal value As String)
            'Do nothing
        End Set
    End Property
End Class
