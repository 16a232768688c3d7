Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Customised daily attendance (caller 6, table Daily_Attendance).
''' Class of rpt_DailyAttCust.rpt; frmReportsViewer builds it and sets its data and parameters.
''' </summary>
Public Class rpt_DailyAttCust
    Inherits ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "rpt_DailyAttCust.rpt"
        End Get
        Set(ByVal value As String)
            'Do nothing
        End Set
    End Property
End Class
