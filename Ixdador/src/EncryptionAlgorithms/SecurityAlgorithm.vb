Namespace EncryptionAlgorithms
Public MustInherit Class SecurityAlgorithm
    ''' <summary>
    ''' Maps each accepted character to its position: 'a' to 'z' take 0 to 25, '-' takes 26, digits
    ''' 27 to 36 and '@' 37, which makes 38 entries.
    ''' </summary>
    Protected ReadOnly alphabet As New Dictionary(Of [Char], Integer)
    Public MustOverride Function Encrypt(plainText As String) As String
    Public MustOverride Function Decrypt(cipher As String) As String
    ' Construtor
    Public Sub New()
        Dim letter As Char = "a"c
        alphabet.Add(letter, 0)
        For index As Integer = 1 To 25
            letter = Convert.ToChar(Convert.ToInt32(letter) + 1)
            alphabet.Add(letter, index)
        Next
        alphabet.Add("-"c, 26)
        For index As Integer = 0 To 9
            ' &H30 is '0', so '0' lands on 27 and '9' on 36.
            alphabet.Add(Convert.ToChar(&H30 + index), index + 27)
        Next
        alphabet.Add("@"c, 37)
    End Sub
End Class
End Namespace
