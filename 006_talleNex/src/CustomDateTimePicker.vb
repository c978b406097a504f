''' <summary>
''' The program's date picker for the forms that give a picker its date as text (a Date or the
''' database's text assigned to Text): the text is read as a date of the user's culture, as .NET's
''' picker reads it, and empty text sets the picker to now. Mono's picker reads the text in its own
''' format only, so a custom format ("MMM/yyyy", "dd", "HH:mm") refused them.
''' </summary>
Public Class CustomDateTimePicker
    Inherits DateTimePicker

    Public Overrides Property Text As String
        Get
            Return MyBase.Text
        End Get
        Set(ByVal value As String)
            If String.IsNullOrEmpty(value) Then
                MyBase.Text = value
            Else
                Me.Value = Date.Parse(value, Globalization.CultureInfo.CurrentCulture)
            End If
        End Set
    End Property

    ' Mono's picker sets the date that a key or its calendar makes even outside MinDate..MaxDate,
    ' and throws there (the error window opened and the program ended); Windows' picker keeps its
    ' date within them. So Mono's own range stays whole, and a date outside these gives way to the
    ' last date within. The code's own dates and ranges are refused outside them, as on Windows.
    Private first As Date = MinimumDateTime, last As Date = MaximumDateTime, kept As Date = Value

    Public Shadows Property Value As Date
        Get
            Return MyBase.Value
        End Get
        Set(ByVal value As Date)
            If value < first OrElse value > last Then Throw New ArgumentOutOfRangeException("Value")
            MyBase.Value = value
        End Set
    End Property

    Public Shadows Property MinDate As Date
        Get
            Return first
        End Get
        Set(ByVal value As Date)
            If value > last Then Throw New ArgumentOutOfRangeException("MinDate")
            first = value
            If Me.Value < value Then Me.Value = value
            kept = Me.Value
        End Set
    End Property

    Public Shadows Property MaxDate As Date
        Get
            Return last
        End Get
        Set(ByVal value As Date)
            If value < first Then Throw New ArgumentOutOfRangeException("MaxDate")
            last = value
            If Me.Value > value Then Me.Value = value
            kept = Me.Value
        End Set
    End Property

    Protected Overrides Sub OnValueChanged(ByVal e As EventArgs)
        If Value < first OrElse Value > last Then
            Value = kept
        Else
            kept = Value
            MyBase.OnValueChanged(e)
        End If
    End Sub
End Class
