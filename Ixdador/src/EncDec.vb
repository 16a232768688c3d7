''' <summary>
''' The product's encoding for what it keeps outside plain view: the licence strings (registry COLL
''' value, licence files, company_rules) and the users' passwords in login_info. The text's UTF-8
''' bytes are written as lower-case hex digits, and those are moved along the shared alphabet by
''' EncryptionAlgorithms.Ceaser. The result holds only a-z, '-' and digits, so it is safe in a
''' registry value, an ini file or a quoted SQL literal, and it decodes to exactly the text given,
''' whatever its case, separators or punctuation. The same text always gives the same result, which
''' is what the password comparison at login relies on.
''' </summary>
Module EncDec

    ''' <summary>
    ''' Key of the licence and password encoding.
    ''' </summary>
    Private Const intDataKey As Integer = 19
    ''' <summary>
    ''' Key of the machine-code round trip in frmUpdateLic.
    ''' </summary>
    Private Const intTestKey As Integer = 11

    Public Function EncryptData(ByVal strText As String) As String
        Return Encode(strText, intDataKey)
    End Function

    ''' <summary>
    ''' Characters outside the alphabet (an upper-case letter, a space) throw
    ''' KeyNotFoundException; callers treat that as unreadable licence data.
    ''' </summary>
    Public Function DecryptString(ByVal strText As String) As String
        Return Decode(strText, intDataKey)
    End Function

    Public Function EncryptDataTest(ByVal strText As String) As String
        Return Encode(strText, intTestKey)
    End Function

    Public Function DecryptStringTest(ByVal strText As String) As String
        Return Decode(strText, intTestKey)
    End Function

    Private Function Encode(ByVal strText As String, ByVal intKey As Integer) As String
        Dim sbHex As New System.Text.StringBuilder
        For Each bytChar As Byte In System.Text.Encoding.UTF8.GetBytes(strText)
            sbHex.Append(bytChar.ToString("x2"))
        Next
        Return New EncryptionAlgorithms.Ceaser(intKey).Encrypt(sbHex.ToString)
    End Function

    Private Function Decode(ByVal strText As String, ByVal intKey As Integer) As String
        Dim strHex As String = New EncryptionAlgorithms.Ceaser(intKey).Decrypt(strText)
        Dim arrBytes(strHex.Length \ 2 - 1) As Byte
        For intPos As Integer = 0 To arrBytes.Length - 1
            arrBytes(intPos) = Convert.ToByte(strHex.Substring(intPos * 2, 2), 16)
        Next
        Return System.Text.Encoding.UTF8.GetString(arrBytes)
    End Function

End Module
