Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Punches with the punch image, record-wise or raw (callers 1-2, table Present_Absent).
''' Class of rpt_Punch_WithImage.rpt; frmReportsViewer builds it and sets its data and parameters.
''' </summary>
Public Class rpt_Punch_WithImage
    Inherits ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "rpt_Punch_WithImage.rpt"
        End Get
        Set(ByVal value As String)
            'Do nothing
        End Set
    End Property
End Class
