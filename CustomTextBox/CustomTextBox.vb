Imports System.Globalization
Imports System.Text.RegularExpressions

''' <summary>
''' The program's text box. InputType decides which typed characters it takes; on leaving it,
''' a numeric value is written with Precision decimal places and AutoFormat sets the case. It
''' takes its colours on focus, when disabled and when a mandatory box is left empty, and checks
''' RegularExpression when it is validated.
''' </summary>
Public Class CustomTextBox
    Inherits TextBox

    ''' <summary>What a key press may enter. The designers name the same kinds in many ways.</summary>
    Public Enum KTB_INPUTTYPES_SETTINGS
        ' Any text. The forms put these on names, addresses, e-mails, paths, passwords and search
        ' boxes alike, so none of them refuses a character.
        All = 0 : AllCharacters = 0 : AllCharacters_NoDefaultValidation = 0 : AllowAll = 0 : ALPHA = 0
        ALPHA_NUMERIC_SPACE = 0 : AlphabatesWithSpace = 0 : Alphaneumeric = 0 : AlphaNumaric_CharsOnly = 0
        Alfanumeric = 0 : Alphanumeric = 0 : ALPHANUMERICSPACE = 0 : ALPHANUMERICSTRING = 0
        AlphaNumericWithSpace = 0 : AlphaNumricString = 0 : CustomAlphabeticWithSpecialCharacters = 0
        IntegerAndString = 0 : IT_ALL = 0 : IT_ALPHANUMERIC = 0 : KTB_ALFANUMERIC = 0 : KTB_ALL = 0
        KTB_ALPHA_NUMERIC_NO_SPACE = 0 : KTB_ALPHABETS_DIGITS_SPACEUNDERSCORE = 0 : KTB_ALPHANUMERIC = 0
        KTB_AMOUNT_SEPARATION = 0 : KTB_ANY_KEYS = 0 : KTB_CHR7 = 0 : KTB_IN_NUMB_LETT = 0
        KTB_INPUT_ALPHA_NUM_SYM_MN = 0 : KTB_INPUT_ALPHANUMERIC = 0 : KTB_INPUT_Text = 0
        KTB_INPUT_TEXTANDNUMBER = 0 : KTB_INPUT_TYPE_GENERALIZED = 0 : KTB_INPUTTYPE_ALPHABETS_AND_SPACE_ONLY = 0
        KTB_INPUTTYPE_ALPHANUMERIC = 0 : KTB_INPUTTYPE_ALPHANUMERICWITHSPACESANDSPCL = 0 : KTB_INPUTTYPE_ANY = 0
        KTB_INPUTTYPE_ANYTHING = 0 : KTB_INPUTTYPE_NOCHECK = 0 : KTB_INPUTTYPE_NONE = 0 : KTB_INPUTTYPE_STRING = 0
        KTB_INPUTTYPE_STRING_SPACE = 0 : KTB_INPUTTYPE_TEXT = 0 : KTB_INPUTTYPES_ALPHANUMERIC = 0
        KTB_INPUTTYPES_SETTINGS_NORMALTEXT = 0 : KTB_INPUTTYPES_SETTINGS_TEXT = 0 : KTB_IP_STRING = 0
        KTB_IT_ALL = 0 : KTB_IT_ALNUM = 0 : KTB_IT_ALPHANUMERIC_ALL = 0 : KTB_IT_ANY_CHARACTER = 0
        KTB_IT_EMAIL = 0 : KTB_IT_GENERIC = 0 : MultiLine = 0 : NAME = 0 : NoControl = 0 : NonSpecial = 0
        Normal = 0 : NOSPECIALCHARALLOW = 0 : Otticomputer_DataPickerText_Without_uppercase = 0 : Testo = 0
        Text = 0 : TEXT_ALL = 0 : Text_Invariant = 0 : Tutti = 0
        ' Text whose letters are typed in capitals.
        KTB_UPPERCASE = 1 : UPPERCASECHARACTERS = 1 : UpperAmericanAlphabetsOnly = 1
        KTB_INPUTTYPES_SETTINGS_UPPERCASETEXT_NOSPACE = 1
        ' Whole numbers: digits only.
        Number = 2 : Number_Int = 2 : Integer_Only = 2 : INTEGER_VALUE = 2 : Integer_WithOut_UpDown = 2
        KTB_IT_DIGITS_ONLY = 2 : KTB_IT_INTEGER = 2 : KTB_IP_WHOLENUMBER = 2 : KTB_INPUTTYPE_NATURALNUMBER_ONLY = 2
        KTB_INPUTTYPE_NUMERIC_INTEGERS_ONLY = 2 : KTB_INPUTTYPE_POSITIVE_INTEGER = 2
        KTB_INPUTTYPE_POSITIVEINTEGER = 2 : WHOLE_NUMBER = 2
        ' Numbers: digits and one decimal point (none when Precision allows no decimals).
        Numeric = 3 : KTB_NUMERIC = 3 : KTB_NUMBER = 3 : KTB_IT_NUMERIC = 3 : KTB_INPUT_NUMERIC = 3
        KTB_INPUT_DECIMAL = 3 : KTB_INPUTTYPE_NUMERIC = 3 : KTB_INPUTTYPE_NUMERIC_ONLY = 3 : NUMERIC_ONLY = 3
        KTB_INPUTTYPE_DECIMALNUMERIC = 3 : KTB_INPUTTYPE_POSITIVEFLOATING_F = 3 : KTB_INPUTTYPES_POSITIVENUMBER = 3
        KTB_ONLYPOSITIVE_NUMBERS = 3 : KTB_INPUTTYPES_SETTINGS_NUMERIC = 3 : DECIMAL_NUMBERS = 3
        Numeric_WithOrWthout_Decimal = 3 : AmountNumeric = 3 : Percentage = 3 : Percentage_WithOut_UpDown = 3
        PERCENTAGE_NORANGE = 3 : NON_ZERO_PERCENTAGE = 3 : NUMERIC_STRING = 3 : CustomNumeric = 3 : Days = 3
        ' Numbers that may start with a minus sign.
        NUMERIC_NEGATIVE = 4
        ' Phone numbers: digits, spaces and + - ( ).
        PhoneNumber = 5 : KTB_IT_PHONE_CHARS_ALLOWED = 5
        ' Only the characters of CustomInputTypeString; any character while that is empty.
        Custom = 6 : CUSTOM_INPUTMASK = 6 : CUSTOMINPUT = 6 : CustomInputTypeString = 6 : KTB_CUSTOM_INPUT = 6
        KTB_CUSTOMINPUT = 6 : KTB_INPUTTYPES_SETTINGS_CUSTOM = 6 : KTB_IT_CUSTOM = 6
        ' No typed character (the box is filled by the form).
        KTB_NOINPUT = 7
    End Enum

    ''' <summary>Decimal places of a numeric value; -1 leaves the value as typed.</summary>
    Public Enum KTB_PRECISION_SETTINGS
        None = -1 : CARRYBRACKETS = -1 : CUSTOM = -1 : [DEFAULT] = -1 : DEFAULT_PRECISION = -1 : EXACT = -1
        KT_PRE_NONE = -1 : KTB_INPUT_NONE = -1 : KTB_NONE = -1 : KTB_NONE_DECIMAL_SETTING = -1
        KTB_PREC_NO_PRECISION = -1 : KTB_PREC_NORMAL = -1 : KTB_PRECISION_DEFAULT = -1 : KTB_PRECISION_FREE = -1
        KTB_PRECISION_NA = -1 : KTB_PRECISION_NONE = -1 : KTB_PRECISION_SCALED = -1
        KTB_PRECISION_SETTINGS_NONE = -1 : KTB_PS_NONE = -1 : NESSUNO = -1 : No = -1 : no_precision = -1
        NoLimit = -1 : NotApplicable = -1 : NotSpecified = -1 : NUMERIC = -1 : P_NONE = -1 : PRECISION_NONE = -1
        Precisione_Arrotonda = -1 : Standard = -1 : t_None = -1 : Text_Second = -1
        _0 = 0 : KTB_0 = 0 : KTB_INT = 0 : KTB_INTEGER_PRECISION = 0 : KTB_NO_DECIMAL = 0 : KTB_NO_DECIMALS = 0
        KTB_P0 = 0 : KTB_PC_ZERO = 0 : KTB_PR_INTEGER = 0 : KTB_PREC0 = 0 : KTB_PRECISION_0 = 0
        KTB_PRECISION_0D = 0 : KTB_PRECISION_NO_DECIMAL = 0 : KTB_PRECISION_SETTINGS_PRECISION_0 = 0
        KTB_PRECISION_SETTINGS_ZERO = 0 : KTB_PRECISION_ZERO = 0 : P0 = 0 : P_0 = 0 : WHOLE = 0 : Zero = 0
        ZERO_PRECISION = 0
        KTB_PRECISION_1 = 1 : Precision_1 = 1
        KTB_INPUT_Precision2 = 2 : KTB_PRECISION_2 = 2 : KTB_PRECISION_SETTINGS_2_PLACES = 2
        KTB_PRECISION_SETTINGS_TWO = 2 : KTB_PRECISION_TWO = 2 : KTB_TWO_DECIMALS = 2 : Precision_2 = 2 : Two = 2
        Two_digits = 2 : TWOPLACE = 2 : TwoPlacePrecision = 2
        Nine_digit = 9
    End Enum

    ''' <summary>The case the text takes when the box is left.</summary>
    Public Enum KTB_AUTOFORMAT_SETTINGS
        ' Text stays as typed.
        None = 0 : AFS_NONE = 0 : AUTO_NONE = 0 : CaseSensitive = 0 : CBF_NO_AUTOFORMAT = 0
        CMB_AUTOFORMAT_NONE = 0 : Custom = 0 : [DEFAULT] = 0 : Disabilitato = 0 : Disabled = 0 : KEEP_UPPER = 0
        KTB_AF_NO_AUTOFORMAT = 0 : KTB_AF_NONE = 0 : KTB_ASNONE = 0 : KTB_AT_NONE = 0 : KTB_AUTO_FORMAT_DEFAULT = 0
        KTB_AUTO_FORMAT_NONE = 0 : KTB_AUTOFORMAT_DEFAULT = 0 : KTB_AUTOFORMAT_EVERY_WHERE = 0
        KTB_AUTOFORMAT_NONE = 0 : KTB_AUTOFORMAT_PADDING_NONE = 0 : KTB_AUTOFORMAT_SETTINGS_NONE = 0
        KTB_FORMAT_NO_AUTOFORMAT = 0 : KTB_MIXEDCASE = 0 : KTB_NO_AUTOFORMATTING = 0 : KTB_NO_FORMAT = 0
        KTB_NONE = 0 : NESSUNO = 0 : No_Auto_Format = 0 : NO_AUTOFORMAT = 0 : No_Format = 0 : NoFormat = 0
        None_Auto_Format = 0 : NONE_AUTOFORMAT = 0 : NONE_FORMAT = 0 : NoSettings = 0 : NotSpecified = 0
        OnLeave = 0 : Standard = 0
        ' Capitals.
        KTB_UPPERCASE = 1 : AF_UPPERCASE = 1
        ' A capital at the start of each word.
        KTB_PROPER_CASE = 2
    End Enum

    Private _enabledBackColor As Color
    ' The colour the box had before it took the focus or the mandatory colour.
    Private _normalBackColor As Color
    Private _mandatoryShown As Boolean
    Private _enabledForeColor As Color

    Public Property InputType As KTB_INPUTTYPES_SETTINGS
    Public Property Precision As KTB_PRECISION_SETTINGS = KTB_PRECISION_SETTINGS.None
    Public Property AutoFormat As KTB_AUTOFORMAT_SETTINGS
    Public Property CustomInputTypeString As String
    Public Property MandatoryField As Boolean
    Public Property MandatoryColor As Color
    Public Property EnterFocusColor As Color
    Public Property LeaveFocusColor As Color
    Public Property DisabledBackColor As Color
    Public Property DisabledForeColor As Color
    Public Property RegularExpression As String
    Public Property RegularExpressionErrorMessage As String
    Public Property ShowMessage As Boolean = True
    ''' <summary>Whether the text matched RegularExpression when the box was last validated.</summary>
    Public Property IsValidated As Boolean

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal container As IContainer)
        MyBase.New()
        If container IsNot Nothing Then container.Add(Me)
    End Sub

    Private ReadOnly Property IsNumber As Boolean
        Get
            Return InputType = KTB_INPUTTYPES_SETTINGS.Number OrElse InputType = KTB_INPUTTYPES_SETTINGS.Numeric _
                OrElse InputType = KTB_INPUTTYPES_SETTINGS.NUMERIC_NEGATIVE
        End Get
    End Property

    ''' <summary>Whether the box takes the typed character c at the caret.</summary>
    Private Function AcceptsChar(ByVal c As Char) As Boolean
        If Char.IsControl(c) Then Return True
        Dim rest As String = Text.Remove(SelectionStart, SelectionLength)
        Select Case InputType
            Case KTB_INPUTTYPES_SETTINGS.KTB_NOINPUT
                Return False
            Case KTB_INPUTTYPES_SETTINGS.Number
                Return Char.IsDigit(c)
            Case KTB_INPUTTYPES_SETTINGS.Numeric, KTB_INPUTTYPES_SETTINGS.NUMERIC_NEGATIVE
                If Char.IsDigit(c) Then Return True
                If c = "."c Then Return Precision <> KTB_PRECISION_SETTINGS.Zero AndAlso Not rest.Contains(".")
                Return c = "-"c AndAlso InputType = KTB_INPUTTYPES_SETTINGS.NUMERIC_NEGATIVE _
                    AndAlso SelectionStart = 0 AndAlso Not rest.Contains("-")
            Case KTB_INPUTTYPES_SETTINGS.PhoneNumber
                Return Char.IsDigit(c) OrElse " +-()".IndexOf(c) >= 0
            Case KTB_INPUTTYPES_SETTINGS.Custom
                Return String.IsNullOrEmpty(CustomInputTypeString) OrElse CustomInputTypeString.IndexOf(c) >= 0
        End Select
        Return True
    End Function

    Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
        If Not AcceptsChar(e.KeyChar) Then
            e.Handled = True
        ElseIf InputType = KTB_INPUTTYPES_SETTINGS.KTB_UPPERCASE Then
            e.KeyChar = Char.ToUpper(e.KeyChar)
        End If
        MyBase.OnKeyPress(e)
    End Sub

    Protected Overrides Sub OnEnter(ByVal e As EventArgs)
        If Not _mandatoryShown Then _normalBackColor = BackColor
        If Not EnterFocusColor.IsEmpty Then BackColor = EnterFocusColor
        MyBase.OnEnter(e)
    End Sub

    ''' <summary>Formats the value, then colours the box, before the form's own Leave handlers run.</summary>
    Protected Overrides Sub OnLeave(ByVal e As EventArgs)
        FormatText()
        _mandatoryShown = MandatoryField AndAlso Text.Trim.Length = 0 AndAlso Not MandatoryColor.IsEmpty
        If _mandatoryShown Then
            BackColor = MandatoryColor
        Else
            BackColor = If(LeaveFocusColor.IsEmpty, _normalBackColor, LeaveFocusColor)
        End If
        MyBase.OnLeave(e)
    End Sub

    ''' <summary>Writes a number with Precision decimals, and sets the case AutoFormat asks for.</summary>
    Private Sub FormatText()
        Dim value As Decimal
        If IsNumber AndAlso Precision >= 0 AndAlso
            Decimal.TryParse(Text, NumberStyles.Number, CultureInfo.InvariantCulture, value) Then
            Text = value.ToString("F" & CInt(Precision), CultureInfo.InvariantCulture)
        ElseIf AutoFormat = KTB_AUTOFORMAT_SETTINGS.KTB_UPPERCASE Then
            Text = Text.ToUpper
        ElseIf AutoFormat = KTB_AUTOFORMAT_SETTINGS.KTB_PROPER_CASE Then
            Text = StrConv(Text, VbStrConv.ProperCase)
        End If
    End Sub

    Protected Overrides Sub OnValidating(ByVal e As CancelEventArgs)
        IsValidated = String.IsNullOrEmpty(RegularExpression) OrElse Text.Length = 0 _
            OrElse Regex.IsMatch(Text, RegularExpression)
        If Not IsValidated AndAlso ShowMessage AndAlso Not String.IsNullOrEmpty(RegularExpressionErrorMessage) Then
            MessageBox.Show(RegularExpressionErrorMessage, FindForm()?.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
        MyBase.OnValidating(e)
    End Sub

    ''' <summary>A disabled box takes the Disabled colours, and its own back again when enabled.</summary>
    Protected Overrides Sub OnEnabledChanged(ByVal e As EventArgs)
        If Not Enabled Then
            _enabledBackColor = BackColor
            _enabledForeColor = ForeColor
            If Not DisabledBackColor.IsEmpty Then BackColor = DisabledBackColor
            If Not DisabledForeColor.IsEmpty Then ForeColor = DisabledForeColor
        ElseIf Not _enabledBackColor.IsEmpty Then
            BackColor = _enabledBackColor
            ForeColor = _enabledForeColor
        End If
        MyBase.OnEnabledChanged(e)
    End Sub
End Class
