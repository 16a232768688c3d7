Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Employee shift schedule (caller 10, table Shift_Schedule).
''' Class of rpt_ShiftSchedule.rpt; frmReportsViewer builds it and sets its data and parameters.
''' </summary>
Public Class rpt_ShiftSchedule
    Inherits ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "rpt_ShiftSchedule.rpt"
        End Get
        Set(ByVal value As String)
            'Do nothing
        End Set
    End Property
End Class
