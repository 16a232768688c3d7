Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Form 12 summary (caller 6, table Emp_Info_Payslip).
''' Class of rpt_Form_Summary12.rpt; frmReportsViewer builds it and sets its data and parameters.
''' </summary>
Public Class rpt_Form_Summary12
    Inherits ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "rpt_Form_Summary12.rpt"
        End Get
        Set(ByVal value As String)
            'Do nothing
        End Set
    End Property
End Class
