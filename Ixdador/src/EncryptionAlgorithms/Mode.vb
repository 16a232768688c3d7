Namespace EncryptionAlgorithms
''' <summary>
''' Tells Common.GetAlphabetPosition which way to move a character along the alphabet.
''' </summary>
Public Enum Mode
    Encrypt
    Decrypt
End Enum
End Namespace
