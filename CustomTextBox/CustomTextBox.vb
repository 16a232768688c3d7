Imports System.ComponentModel
Imports System.Text.RegularExpressions

''' <summary>
''' A TextBox that keeps what the user types to the rule of its input type (letters, digits,
''' numbers with a set precision, a regular expression…), formats the text when focus
''' leaves, colours itself on focus and when disabled, and raises OnVaidationError with a message
''' (also shown beside the box when ShowMessage is on) whenever input breaks the rule.
''' Several names of a setting stand for the same rule, as the forms spell them.
''' </summary>
Public Class CustomTextBox
    Inherits TextBox

    ''' <summary>The rule for what may be typed.</summary>
    Public Enum KTB_INPUTTYPES_SETTINGS
        ' letters only
        KTB_INPUTTYPE_CHARACTER = 1
        ' letters and spaces
        ALPHABETSWITHSPACE = 2
        AlphabeticWithSpace_BothCase = 2
        KTB_ALPHA_WHIT_SPC = 2
        ' letters and digits
        AlphaNumeric = 3
        AlfaNumericChars = 3
        KTB_INPUTTYPE_ALPHANUMERIC = 3
        ' letters, digits and spaces
        AlphaNumericSpace = 4
        KTB_INPUTTYPE_ALPHA_NUMERIC_WITH_SPACE = 4
        AlphaNumericIgnoringSpaces = 4
        ' the student's card number: characters, digits among them, and spaces
        CharWithSpace = 4
        ' letters, digits and underscores
        KTB_INPUTTYPE_IDENTIFIER = 5
        ' digits only
        AllNumbers_NoNegative_NoDot = 6
        KTB_INPUTTYPE_WHOLENUMBER = 6
        KTB_INPUTTYPE_NUMERIC_STRING = 6
        ' anything
        All = 7
        None = 7
        KTB_ALL = 7
        KTB_TUTTI = 7
        KTB_INPUTTYPE_ANY_CHAR = 7
        KTB_INPUTTYPES_SETTINGS_ANY = 7
        ktbAllVisibleCharacters = 7
        Notvalid = 7
        VIRTUAL = 7
        FORCE_TEXT_INPUT = 7
        Alphabet_Numeric_Value_Special_character_space = 7
        KTB_INPUTTYPE_STRING = 7
        IT_STRING_ONLY = 7
        IT_STRING_N_SPACE = 7
        KTB_IT_TEXT = 7
        LimitedToString = 7
        KTB_INPUTTYPES_SETTINGS_STRING_ONLY = 7
        ' the forms give it to every box of a form (addresses, names, remarks) and check their
        ' e-mail boxes themselves
        KTB_INPUTTYPE_EMAIL = 7
        ' whole numbers, negative ones too
        [Integer] = 8
        Integers = 8
        AllNumbers_NoDot = 8
        ' numbers with sign and decimals
        Numeric = 9
        KTB_NUMERIC = 9
        KTB_INPUTTYPE_NUMERIC = 9
        KEI_GENERIC_NUMBER = 9
        ' amounts: numbers with decimals, never negative
        AMOUNT = 10
        KEI_AMOUNT = 10
        ' phone numbers: digits, + - ( ) and spaces
        PhoneNumber = 11
        KTB_INPUTTYPE_PHONENO = 11
        TelephoneNo_Region_CountryCode = 11
        ' an address: letters, digits, spaces and the signs addresses use
        AddressString = 13
        ADDRESS = 13
        ' anything but spaces
        INPUT_TYPE_STRING_NONSPACE = 14
        AlphaNumericSplChars = 14
        ' anything, letters turned to capitals
        FORCE_UPPERCASE = 15
        ' anything, each word starting with a capital
        CapsAllFirstString = 16
        ' only the characters of CustomInputTypeString (anything when it is empty)
        KTB_INPUTTYPE_CUSTOM = 17
        KTB_INPUTTYPE_CUSTOM2 = 17
        Customizzato = 17
        ' letters, digits and the characters of CustomInputTypeString
        AlphaNumericCustom = 18
        ' anything; the whole text must match RegularExpression
        RegularExpression = 19
        ' printable ASCII characters
        KTB_INPUTTYPE_FREEASCII = 20
    End Enum

    ''' <summary>How the text is formatted when focus leaves the box.</summary>
    Public Enum KTB_AUTOFORMAT_SETTINGS
        ' left as typed
        None = 0
        KTB_AUTOFORMAT_NONE = 0
        CUT_NONE = 0
        NO_AUTOFORMATTING = 0
        Alphanumeric_BothCase = 0
        Notvalid = 0
        DoNotAutoFormat = 0
        KTB_AUTOFORMAT_SETTINGS_NONE = 0
        [False] = 0
        Nessuno = 0
        KTB_JUSTLEAVE = 0
        KTB_AUTOFORMAT_DEFAULT = 0
        KTB_NOAUTOFORMAT = 0
        ktbAutoFormatNone = 0
        AUTOFORMAT_NONE = 0
        KTB_AF_NONE = 0
        KTB_NO = 0
        NoAutoFormat = 0
        ' in capitals
        UPPERCASE = 1
        ' each word starting with a capital
        AllWordFirstCapital = 2
        ' without leading or trailing spaces
        KTB_AUTOFORMAT_NO_LEADING_OR_TRAILING_SPACE = 3
    End Enum

    ''' <summary>How many decimal places a number may have.</summary>
    Public Enum KTB_PRECISION_SETTINGS
        ' as many as typed
        None = 0
        KTB_PRECISION_NONE = 0
        KPS_NONE = 0
        KTB_PRECISION_AUTO = 0
        Normal = 0
        Notvalid = 0
        Off = 0
        Nenhum = 0
        [False] = 0
        KTB_PRECISION_DEFINED = 0
        KTB_PRECISION_ANY_CHARS = 0
        KTB_PRECISION_SETTINGS_NONE = 0
        KTB_NUMERIC = 0
        KTB_NESSUNO = 0
        pNone = 0
        KTB_DECIMAL = 0
        KTB_P_NONE = 0
        ' none: whole numbers
        Zero = 1
        KTB_PRECISION_0 = 1
        PRECISION_SETTING_0 = 1
        [Integer] = 1
        P_0 = 1
        KTB_PRECISION_0_PLACES = 1
        KTB_PRECISION_SETTINGS_ZERO = 1
        KTB_NO_DECIMAL = 1
        ' two
        TwoAfterDecimalPoint = 2
        TWO_PRECISION = 2
        KTB_PRECISION14_2 = 2
        _2 = 2
    End Enum

    ''' <summary>Raised with a message when the input breaks the rule of the box.</summary>
    Public Event OnVaidationError(ByVal _ErrorMsg As String)

    Public Property InputType As KTB_INPUTTYPES_SETTINGS = KTB_INPUTTYPES_SETTINGS.All
    Public Property AutoFormat As KTB_AUTOFORMAT_SETTINGS
    Public Property Precision As KTB_PRECISION_SETTINGS
    ''' <summary>The characters allowed by the custom input types.</summary>
    Public Property CustomInputTypeString As String
    Public Property RegularExpression As String
    Public Property RegularExpressionErrorMessage As String
    ''' <summary>Whether a broken rule is also shown to the user beside the box.</summary>
    Public Property ShowMessage As Boolean = True
    ''' <summary>Whether the text passed the rule the last time focus left the box.</summary>
    Public Property IsValidated As Boolean
    Public Property MandatoryField As Boolean
    Public Property MandatoryColor As Color
    Public Property EnterFocusColor As Color
    Public Property LeaveFocusColor As Color
    Public Property DisabledBackColor As Color = SystemColors.Control
    Public Property DisabledForeColor As Color = SystemColors.GrayText

    Private _Tip As ToolTip
    Private _BackBeforeFocus As Color
    Private _BackEnabled As Color
    Private _ForeEnabled As Color

    Public Sub New(ByVal container As IContainer)
        container.Add(Me)
    End Sub

    Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
        If Not Char.IsControl(e.KeyChar) Then
            If InputType = KTB_INPUTTYPES_SETTINGS.FORCE_UPPERCASE OrElse
               (InputType = KTB_INPUTTYPES_SETTINGS.CapsAllFirstString AndAlso (SelectionStart = 0 OrElse Text(SelectionStart - 1) = " "c)) Then
                e.KeyChar = Char.ToUpper(e.KeyChar)
            End If
            ' Mono's SelectionLength counts more than the characters selected across line breaks
            Dim strError As String = BrokenRule(Text.Remove(SelectionStart, SelectedText.Length).Insert(SelectionStart, e.KeyChar))
            If strError IsNot Nothing Then
                e.Handled = True
                ReportError(strError)
            End If
        End If
        MyBase.OnKeyPress(e)
    End Sub

    Protected Overrides Sub OnEnter(ByVal e As EventArgs)
        If Not EnterFocusColor.IsEmpty Then
            _BackBeforeFocus = BackColor
            BackColor = EnterFocusColor
        End If
        MyBase.OnEnter(e)
    End Sub

    ''' <summary>
    ''' Text the user changed is checked as a whole (pasted text, regular expression)
    ''' and formatted; an empty mandatory field is reported.
    ''' </summary>
    Protected Overrides Sub OnLeave(ByVal e As EventArgs)
        Dim strError As String = Nothing
        If Modified Then
            strError = BrokenRule(Text)
            If strError Is Nothing AndAlso Text <> "" Then
                If InputType = KTB_INPUTTYPES_SETTINGS.RegularExpression AndAlso Not String.IsNullOrEmpty(RegularExpression) AndAlso Not Regex.IsMatch(Text, RegularExpression) Then
                    strError = If(String.IsNullOrEmpty(RegularExpressionErrorMessage), "The text is not in the expected form.", RegularExpressionErrorMessage)
                End If
            End If
            Dim strFormatted As String = Text
            Select Case AutoFormat
                Case KTB_AUTOFORMAT_SETTINGS.UPPERCASE
                    strFormatted = Text.ToUpper
                Case KTB_AUTOFORMAT_SETTINGS.AllWordFirstCapital
                    strFormatted = StrConv(Text, VbStrConv.ProperCase)
                Case KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NO_LEADING_OR_TRAILING_SPACE
                    strFormatted = Text.Trim
            End Select
            If strFormatted <> Text Then Text = strFormatted
        End If
        If strError Is Nothing AndAlso MandatoryField AndAlso Text.Trim = "" Then strError = "This field is mandatory."
        IsValidated = strError Is Nothing
        If strError IsNot Nothing Then ReportError(strError)

        If MandatoryField AndAlso Text.Trim = "" AndAlso Not MandatoryColor.IsEmpty Then
            BackColor = MandatoryColor
        ElseIf Not LeaveFocusColor.IsEmpty Then
            BackColor = LeaveFocusColor
        ElseIf Not EnterFocusColor.IsEmpty Then
            BackColor = _BackBeforeFocus
        End If
        MyBase.OnLeave(e)
    End Sub

    Protected Overrides Sub OnEnabledChanged(ByVal e As EventArgs)
        If Not Enabled Then
            _BackEnabled = BackColor
            _ForeEnabled = ForeColor
            BackColor = DisabledBackColor
            ForeColor = DisabledForeColor
        ElseIf Not _BackEnabled.IsEmpty Then
            BackColor = _BackEnabled
            ForeColor = _ForeEnabled
        End If
        MyBase.OnEnabledChanged(e)
    End Sub

    ''' <summary>Returns the message for the rule the text breaks, or Nothing.</summary>
    Private Function BrokenRule(ByVal strText As String) As String
        Dim strWhat As String = Nothing
        Dim strChars As String = AllowedCharacters(strWhat)
        If strChars IsNot Nothing AndAlso Not Regex.IsMatch(strText, "^(?:" & strChars & "|[\r\n])*$") Then
            Return "Only " & strWhat & " can be entered here."
        End If
        Dim strSign As String = "-?"
        Dim intPlaces As Integer = DecimalPlaces()
        Select Case InputType
            Case KTB_INPUTTYPES_SETTINGS.Integer
                intPlaces = 0
            Case KTB_INPUTTYPES_SETTINGS.AMOUNT
                strSign = ""
            Case KTB_INPUTTYPES_SETTINGS.Numeric
            Case Else
                Return Nothing
        End Select
        Dim strFraction As String = If(intPlaces = 0, "", If(intPlaces < 0, "(\.\d*)?", "(\.\d{0," & intPlaces & "})?"))
        If Regex.IsMatch(strText, "^" & strSign & "\d*" & strFraction & "$") Then Return Nothing
        Return If(intPlaces = 0, "Enter a whole number.", "Enter a valid number" & If(intPlaces > 0, " with at most " & intPlaces & " decimal places", "") & ".")
    End Function

    ''' <summary>
    ''' The regular-expression class of the characters the input type allows (Nothing: any), and
    ''' in strWhat how to name them to the user.
    ''' </summary>
    Private Function AllowedCharacters(ByRef strWhat As String) As String
        Select Case InputType
            Case KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_CHARACTER
                strWhat = "letters" : Return "\p{L}"
            Case KTB_INPUTTYPES_SETTINGS.ALPHABETSWITHSPACE
                strWhat = "letters and spaces" : Return "[\p{L} ]"
            Case KTB_INPUTTYPES_SETTINGS.AlphaNumeric
                strWhat = "letters and digits" : Return "[\p{L}\d]"
            Case KTB_INPUTTYPES_SETTINGS.AlphaNumericSpace
                strWhat = "letters, digits and spaces" : Return "[\p{L}\d ]"
            Case KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_IDENTIFIER
                strWhat = "letters, digits and _" : Return "[\p{L}\d_]"
            Case KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_WHOLENUMBER
                strWhat = "digits" : Return "\d"
            Case KTB_INPUTTYPES_SETTINGS.Integer
                strWhat = "whole numbers" : Return "[\d-]"
            Case KTB_INPUTTYPES_SETTINGS.Numeric
                strWhat = "numbers" : Return "[\d.-]"
            Case KTB_INPUTTYPES_SETTINGS.AMOUNT
                strWhat = "amounts" : Return "[\d.]"
            Case KTB_INPUTTYPES_SETTINGS.PhoneNumber
                strWhat = "digits, spaces and + - ( )" : Return "[\d+() -]"
            Case KTB_INPUTTYPES_SETTINGS.AddressString
                strWhat = "letters, digits, spaces and , . - / # ( ) & : ; ' @ _ +" : Return "[\p{L}\d ,./#()&:;'@_+-]"
            Case KTB_INPUTTYPES_SETTINGS.INPUT_TYPE_STRING_NONSPACE
                strWhat = "characters other than spaces" : Return "\S"
            Case KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_FREEASCII
                strWhat = "ASCII characters" : Return "[ -~]"
            Case KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_CUSTOM
                If String.IsNullOrEmpty(CustomInputTypeString) Then Return Nothing
                strWhat = "the characters " & CustomInputTypeString : Return "[" & Escaped(CustomInputTypeString) & "]"
            Case KTB_INPUTTYPES_SETTINGS.AlphaNumericCustom
                strWhat = "letters, digits" & If(String.IsNullOrEmpty(CustomInputTypeString), "", " and " & CustomInputTypeString)
                Return "[\p{L}\d" & Escaped(CustomInputTypeString) & "]"
        End Select
        Return Nothing
    End Function

    Private Shared Function Escaped(ByVal strChars As String) As String
        Return String.Concat((If(strChars, "")).Select(Function(c) "\u" & AscW(c).ToString("X4")))
    End Function

    ''' <summary>-1 when any number of decimal places is allowed.</summary>
    Private Function DecimalPlaces() As Integer
        Select Case Precision
            Case KTB_PRECISION_SETTINGS.Zero
                Return 0
            Case KTB_PRECISION_SETTINGS.TwoAfterDecimalPoint
                Return 2
        End Select
        Return -1
    End Function

    Private Sub ReportError(ByVal strMessage As String)
        IsValidated = False
        RaiseEvent OnVaidationError(strMessage)
        If ShowMessage Then
            If _Tip Is Nothing Then _Tip = New ToolTip
            _Tip.Show(strMessage, Me, 0, Height, 2500)
        End If
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso _Tip IsNot Nothing Then _Tip.Dispose()
        MyBase.Dispose(disposing)
    End Sub
End Class
