Imports BRILEVO

''' <summary>
''' Business-layer entry point for building and changing the database itself: DDL, CREATE
''' PROCEDURE texts, exec texts and scratch tables, each run as one batch through the data layer.
''' A failure comes back as a new System.Exception with the message and inner exception of the one
''' caught, as in TORMENEXCommonMaster.
''' </summary>
Public Class TORMENEXCreateDatabase : Implements IDisposable
    Dim objDALCommonMaster As DalCommonMaster
    Private disposedValue As Boolean = False        ' To detect redundant calls

    Public Sub New(ByVal Constring As String, Optional ByVal strDbType As String = "SQL")
        objDALCommonMaster = New DalCommonMaster(Constring, String.Empty, strDbType)
    End Sub

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            objDALCommonMaster.Dispose()
            objDALCommonMaster = Nothing
        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

    ''' <summary>Runs strQry as it stands (one batch) without reading rows.</summary>
    Public Sub ExecuteQry(ByVal strQry As String, Optional ByVal strDbType As String = "SQL")
        Try
            objDALCommonMaster.ExecuteQuery(strQry, strDbType)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
End Class
