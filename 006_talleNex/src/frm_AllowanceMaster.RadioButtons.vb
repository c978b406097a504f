Partial Public Class frm_AllowanceMaster
    ''' <summary>
    ''' Load calls this before and after the record is shown. The form holds no radio buttons any
    ''' more (its Yes/No choices are the combos that fill_combo and Fill_Data set), so there is
    ''' nothing left for it to set.
    ''' </summary>
    Private Sub set_Radio_Btn()
    End Sub
End Class
