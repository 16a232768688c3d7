Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Student information with the chosen fields (caller 39, table Dt_Batch_Report).
''' Class of rpt_Student_Info.rpt; frmReportsViewer builds it and sets its data and parameters.
''' </summary>
Public Class rpt_Student_Info
    Inherits ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "rpt_Student_Info.rpt"
        End Get
        Set(ByVal value As String)
            'Do nothing
        End Set
    End Property
End Class
