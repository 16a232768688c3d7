Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Student punch detail (caller 37, table Dt_studentPunch).
''' Class of rpt_studentPunch.rpt; frmReportsViewer builds it and sets its data and parameters.
''' </summary>
Public Class rpt_studentPunch
    Inherits ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "rpt_studentPunch.rpt"
        End Get
        Set(ByVal value As String)
            'Do nothing
        End Set
    End Property
End Class
