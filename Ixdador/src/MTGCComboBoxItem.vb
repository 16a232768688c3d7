''' <summary>
''' One row of a CustomComboBox: Col1 is the text shown in the box (Text), Col2 to Col4 the further
''' columns shown in its drop-down list, e.g. the id of the row the text names.
''' </summary>
Public Class MTGCComboBoxItem
    Public Col1 As String
    Public Col2 As String
    Public Col3 As String
    Public Col4 As String

    Public Sub New(ByVal Text As String, ByVal Col2 As String, ByVal Col3 As String, ByVal Col4 As String)
        Col1 = Text
        Me.Col2 = Col2
        Me.Col3 = Col3
        Me.Col4 = Col4
    End Sub

    Public ReadOnly Property Text As String
        Get
            Return Col1
        End Get
    End Property

    Public Overrides Function ToString() As String
        Return Col1
    End Function
End Class
