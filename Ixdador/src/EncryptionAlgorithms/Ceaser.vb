Namespace EncryptionAlgorithms
''' <summary>
''' Moves every character of the message by the same key along the shared alphabet.
''' </summary>
Public Class Ceaser
    Inherits SecurityAlgorithm
    Private ReadOnly key As Integer
    Public Sub New(key As Integer)
        Me.key = key
    End Sub
    Public Overrides Function Encrypt(plainText As String) As String
        Return Process(plainText, Mode.Encrypt)
    End Function
    Public Overrides Function Decrypt(cipher As String) As String
        Return Process(cipher, Mode.Decrypt)
    End Function
    Private Function Process(message As String, mode As Mode) As String
        Dim result As String = String.Empty
        Dim ch As Char
        For x As Integer = 0 To message.Length - 1
            ch = message(x)
            ' Any character missing from the alphabet, such as an uppercase letter or a space,
            ' makes this lookup throw KeyNotFoundException.
            Dim m As Integer = alphabet(ch)
            Dim shift As Integer = Common.GetAlphabetPosition(m, key, mode)
            Dim s As Integer = shift Mod 37
            ' Looks up the character by its value; values are unique, so each position adds one
            ' character at most.
            For Each pair As KeyValuePair(Of Char, Integer) In alphabet
                If pair.Value = s Then
                    result += pair.Key.ToString()
                End If
            Next
        Next
        Return result
    End Function
End Class
End Namespace
