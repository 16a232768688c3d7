' Stand-in for JRO.JetEngine (Microsoft Jet and Replication Objects, a Windows COM library).
' The Jet engine does not exist on this machine, so compacting an Access database cannot be done:
' the call fails with an exception that says so, as JRO itself fails when Jet is missing.
Public Class JetEngine

    Public Sub CompactDatabase(ByVal SourceConnection As String, ByVal Destconnection As String)
        Throw New NotSupportedException("The Microsoft Jet engine is not installed on this machine, so the Access database cannot be compacted.")
    End Sub

End Class
