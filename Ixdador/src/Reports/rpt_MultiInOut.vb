Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Multiple in/out punches of a day (callers 1-2, table Present_Absent).
''' Class of rpt_MultiInOut.rpt; frmReportsViewer builds it and sets its data and parameters.
''' </summary>
Public Class rpt_MultiInOut
    Inherits ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "rpt_MultiInOut.rpt"
        End Get
        Set(ByVal value As String)
            'Do nothing
        End Set
    End Property
End Class
