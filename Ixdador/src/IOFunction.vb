Imports System.IO
Imports System.Security.Cryptography
''' <summary>
''' The program's own settings and licence files (start_up.ini, Lic.ini, LicServer.ini,
''' Lic_Offline.ini and the licence copy in the Windows folder) are kept encoded: SaveEncriptFile
''' writes the text through EncDec and ReadDecriptFile gives back exactly the text saved, so a
''' caller can split it on "^" as it was joined.
''' </summary>
Module IOFunction

    ''' <summary>
    ''' Replaces the file. Returns False, and leaves the message to the caller, when it cannot be
    ''' written.
    ''' </summary>
    Public Function SaveEncriptFile(ByVal strFilePath As String, ByVal strText As String) As Boolean
        Try
            File.WriteAllText(strFilePath, EncDec.EncryptData(strText))
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' A missing or unreadable file throws to the caller.
    ''' </summary>
    Public Function ReadDecriptFile(ByVal strFilePath As String) As String
        Return EncDec.DecryptString(File.ReadAllText(strFilePath).Trim)
    End Function

    ''' <summary>
    ''' The licence key that belongs to a serial: strSerialPart is the serial without its first
    ''' four characters and strLicCate its category (OLD for S serials, NEW for F serials). The
    ''' result has the 19-character form the key box takes, four groups of four upper-case hex
    ''' digits joined by "-". It only checks what the user typed; the vendor's licence database
    ''' still has to confirm the serial and key.
    ''' </summary>
    Public Function Sno_validate(ByVal strSerialPart As String, ByVal strLicCate As String) As String
        Dim arrHash() As Byte
        Using objSha As SHA256 = SHA256.Create()
            arrHash = objSha.ComputeHash(System.Text.Encoding.UTF8.GetBytes(strLicCate.ToUpper & "^" & strSerialPart.ToUpper))
        End Using
        Dim arrGroups(3) As String
        For intGroup As Integer = 0 To 3
            arrGroups(intGroup) = BitConverter.ToString(arrHash, intGroup * 2, 2).Replace("-", "")
        Next
        Return String.Join("-", arrGroups)
    End Function

End Module
