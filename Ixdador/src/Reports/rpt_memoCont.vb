Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Memo for continuous late, early or absent days (callers 15-17, table Template).
''' Class of rpt_memoCont.rpt; frmReportsViewer builds it and sets its data and parameters.
''' </summary>
Public Class rpt_memoCont
    Inherits ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "rpt_memoCont.rpt"
        End Get
        Set(ByVal value As String)
            'Do nothing
        End Set
    End Property
End Class
