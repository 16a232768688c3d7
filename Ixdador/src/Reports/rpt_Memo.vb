Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Memo to employees (callers 12-14, table Template).
''' Class of rpt_Memo.rpt; frmReportsViewer builds it and sets its data and parameters.
''' </summary>
Public Class rpt_Memo
    Inherits ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "rpt_Memo.rpt"
        End Get
        Set(ByVal value As String)
            'Do nothing
        End Set
    End Property
End Class
