''' <summary>
''' Theme members that forms use besides those in ModTheme.vb.
''' </summary>
Partial Module ModTheme
    ''' <summary>
    ''' Colours that some forms pass as the FontColor of Apply_theme. Nothing sets them, so, like the
    ''' Nothing that other forms pass there, they hold Color.Empty.
    ''' </summary>
    Public GridFontColor, gBorderColor, gBoxColor, gHighLightRowColor, gTextColor As Color

    ''' <summary>
    ''' Applies the shared theme colours, the ones the other forms pass to the full overload.
    ''' </summary>
    Sub Apply_theme(ByVal frm As Form)
        Apply_theme(frm, gHeadColor, gBodyColor, gGridColor, Nothing, gGridRowColor, gGridRowAltColor)
    End Sub
End Module
