Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Student-wise daily attendance summary (caller 37, table Dt_Stu_Attendance).
''' Class of rpt_StuWise_DailyAtt.rpt; frmReportsViewer builds it and sets its data and parameters.
''' </summary>
Public Class rpt_StuWise_DailyAtt
    Inherits ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "rpt_StuWise_DailyAtt.rpt"
        End Get
        Set(ByVal value As String)
            'Do nothing
        End Set
    End Property
End Class
