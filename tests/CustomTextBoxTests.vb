Imports System.ComponentModel
Imports KTB = CustomTextBox.CustomTextBox

''' <summary>
''' The maker's text box keeps what is typed to the rule of its input type and reports what
''' breaks it through OnVaidationError.
''' </summary>
Public Class CustomTextBoxTests

    ' A box typed into at its end, key by key, through the box's own key handling.
    Private Class TypedBox
        Inherits KTB

        Public Sub New()
            MyBase.New(New Container)
            ShowMessage = False
        End Sub

        Public Function Type(ByVal c As Char) As Boolean
            SelectionStart = Text.Length
            Dim e As New KeyPressEventArgs(c)
            OnKeyPress(e)
            If Not e.Handled Then Text &= e.KeyChar
            Return Not e.Handled
        End Function

        Public Sub LeaveBox()
            OnLeave(EventArgs.Empty)
        End Sub
    End Class

    <Fact>
    Public Sub NumberBoxRefusesALetterAndRaisesOnVaidationError()
        Dim box As New TypedBox With {.InputType = KTB.KTB_INPUTTYPES_SETTINGS.Integer}
        Dim strError As String = Nothing
        AddHandler box.OnVaidationError, Sub(msg) strError = msg

        Assert.True(box.Type("4"c))
        Assert.Null(strError)
        Assert.False(box.Type("x"c))

        Assert.Equal("4", box.Text)
        Assert.NotNull(strError)
    End Sub

    ' Amount fields (KEI_AMOUNT, KTB_PRECISION14_2): one point, two decimals, no sign.
    <Fact>
    Public Sub AmountBoxKeepsToOnePointAndItsDecimalPlaces()
        Dim box As New TypedBox With {.InputType = KTB.KTB_INPUTTYPES_SETTINGS.KEI_AMOUNT, .Precision = KTB.KTB_PRECISION_SETTINGS.KTB_PRECISION14_2}
        For Each c As Char In "12.34"
            Assert.True(box.Type(c))
        Next

        Assert.False(box.Type("5"c))
        Assert.False(box.Type("."c))
        Assert.False(box.Type("-"c))
        Assert.Equal("12.34", box.Text)
    End Sub

    ' The form of an e-mail address is checked as a whole when the user leaves the box.
    <Fact>
    Public Sub EmailBoxReportsAnIncompleteAddressWhenLeft()
        Dim box As New TypedBox With {.InputType = KTB.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_EMAIL}
        Dim intErrors As Integer
        AddHandler box.OnVaidationError, Sub(msg) intErrors += 1
        For Each c As Char In "office@school"
            Assert.True(box.Type(c))
        Next
        box.Modified = True

        box.LeaveBox()
        Assert.Equal(1, intErrors)
        Assert.False(box.IsValidated)

        box.Text = "office@school.in"
        box.Modified = True
        box.LeaveBox()
        Assert.Equal(1, intErrors)
        Assert.True(box.IsValidated)
    End Sub
End Class
