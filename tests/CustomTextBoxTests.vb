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

    ' Branch Master gives every box the e-mail type and checks its e-mail box itself: the type
    ' takes ordinary text, spaces kept, and leaving the box reports nothing.
    <Fact>
    Public Sub EmailTypeBoxTakesOrdinaryText()
        Dim box As New TypedBox With {.InputType = KTB.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_EMAIL}
        Dim intErrors As Integer
        AddHandler box.OnVaidationError, Sub(msg) intErrors += 1
        For Each c As Char In "Ring Road, #5"
            Assert.True(box.Type(c))
        Next
        box.Modified = True
        box.LeaveBox()

        Assert.Equal("Ring Road, #5", box.Text)
        Assert.Equal(0, intErrors)
        Assert.True(box.IsValidated)
    End Sub

    ' Select all (Ctrl+A) in a multiline box, then a letter typed replaces the whole text.
    <Fact>
    Public Sub LetterTypedOverTheWholeTextOfLinesReplacesIt()
        Using frm As New Form
            Dim box As New KTB(New Container) With {.Multiline = True, .Text = "Dear <Name>," & vbCrLf & "you were late" & vbCrLf & "today"}
            frm.Controls.Add(box)
            frm.Show()
            box.Focus()
            box.SelectAll()
            Dim wndProc As Reflection.MethodInfo = GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            wndProc.Invoke(box, {Message.Create(box.Handle, &H102, New IntPtr(AscW("H"c)), IntPtr.Zero)})

            Assert.Equal("H", box.Text)
        End Using
    End Sub
End Class
