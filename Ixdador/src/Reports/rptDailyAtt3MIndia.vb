Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Daily attendance in the plant layout (caller 6, table Daily_Attendance).
''' Class of rptDailyAtt3MIndia.rpt; frmReportsViewer builds it and sets its data and parameters.
''' </summary>
Public Class rptDailyAtt3MIndia
    Inherits ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "rptDailyAtt3MIndia.rpt"
        End Get
        Set(ByVal value As String)
            'Do nothing
        End Set
    End Property
End Class
