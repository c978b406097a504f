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
End Class
