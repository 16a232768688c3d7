Namespace EncryptionAlgorithms
Friend Class Common
    ''' <summary>
    ''' Encrypt adds the key and wraps at 37, so position 30 with key 10 gives 3.
    ''' </summary>
    Friend Shared Function GetAlphabetPosition(textPosition As Integer, keyPosition As Integer, cipherMode As Mode) As Integer
        Dim result As Integer = 0
        Select Case cipherMode
            Case Mode.Encrypt
                result = (textPosition + keyPosition) Mod 37
                Exit Select
            Case Mode.Decrypt
                result = textPosition - keyPosition Mod 37
                ' positive Integer values
                If result < 0 Then
                    ' A negative difference is raised by 37: position 2 with key 5 gives -3, then
                    ' 34.
                    result += 37
                End If
                Exit Select
        End Select
        Return result
    End Function

    ''' <summary>
    ''' Character i of token is paired with character i of Key, so Key must be at least as long as
    ''' token or indexing throws.
    ''' </summary>
    Friend Shared Function Shift(token As String, Key As String, mode As Mode, alphabetSorted As Dictionary(Of Char, Integer)) As String
        Dim kz As String = ""
        Dim position, tr As Integer
        Dim pointer As Integer = 0

        For i As Integer = 0 To token.Length - 1
            'routine
            position = alphabetSorted(token(i)) 'key and position
            tr = alphabetSorted(Key(i))
            pointer = GetAlphabetPosition(position, tr, mode)
            kz += alphabetSorted(Convert.ToChar(pointer))
        Next
        Return kz
    End Function
End Class

End Namespace
