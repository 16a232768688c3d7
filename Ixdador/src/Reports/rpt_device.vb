Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Device status and punch activity (caller 36, table Daily_Attendance).
''' Class of rpt_device.rpt; frmReportsViewer builds it and sets its data and parameters.
''' </summary>
Public Class rpt_device
    Inherits ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "rpt_device.rpt"
        End Get
        Set(ByVal value As String)
            'Do nothing
        End Set
    End Property
End Class
