Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Punches per biometric device (callers 1-2, table Present_Absent).
''' Class of rpt_DevicePunch.rpt; frmReportsViewer builds it and sets its data and parameters.
''' </summary>
Public Class rpt_DevicePunch
    Inherits ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "rpt_DevicePunch.rpt"
        End Get
        Set(ByVal value As String)
            'Do nothing
        End Set
    End Property
End Class
