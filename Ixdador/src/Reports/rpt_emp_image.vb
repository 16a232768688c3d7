Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Daily attendance with the employee image (caller 25, table Present_Absent).
''' Class of rpt_emp_image.rpt; frmReportsViewer builds it and sets its data and parameters.
''' </summary>
Public Class rpt_emp_image
    Inherits ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "rpt_emp_image.rpt"
        End Get
        Set(ByVal value As String)
            'Do nothing
        End Set
    End Property
End Class
