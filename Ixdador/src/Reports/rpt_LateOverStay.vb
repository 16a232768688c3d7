Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Late arrival, overstay and total loss (caller 6, table Dt_Late_Overstay).
''' Class of rpt_LateOverStay.rpt; frmReportsViewer builds it and sets its data and parameters.
''' </summary>
Public Class rpt_LateOverStay
    Inherits ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "rpt_LateOverStay.rpt"
        End Get
        Set(ByVal value As String)
            'Do nothing
        End Set
    End Property
End Class
