Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Student attendance status (caller 37, table Dt_Stu_Attendance).
''' Class of rpt_Stu_att_status.rpt; frmReportsViewer builds it and sets its data and parameters.
''' </summary>
Public Class rpt_Stu_att_status
    Inherits ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "rpt_Stu_att_status.rpt"
        End Get
        Set(ByVal value As String)
            'Do nothing
        End Set
    End Property
End Class
