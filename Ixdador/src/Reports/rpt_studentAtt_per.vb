Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Student-wise attendance percentage (caller 37, table dt_stu_attper).
''' Class of rpt_studentAtt_per.rpt; frmReportsViewer builds it and sets its data and parameters.
''' </summary>
Public Class rpt_studentAtt_per
    Inherits ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "rpt_studentAtt_per.rpt"
        End Get
        Set(ByVal value As String)
            'Do nothing
        End Set
    End Property
End Class
