' Sets up the log report form: on load it applies the shared theme colours, selects the UWL option
' and limits the ML, TL and UWL date pickers to the month range that BCLWorkforce.BCLDevice
' reports. The header panel drags the borderless form, and a blue outline is drawn on each paint.
' The border and resize handlers are attached last, so an error during loading leaves them
' unattached.
Partial Public Class frm_logReport
    Inherits System.Windows.Forms.Form

    'To apply theme on form
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As PaintEventArgs)
        Dim HostControl As Control = DirectCast(sender, Control)
        ' The name check keeps the outline to the form itself; the one-pixel reduction keeps its
        ' right and bottom edges visible.
        If HostControl.Name = Me.Name Then
            Dim g As Graphics = e.Graphics
            Dim p As Pen = Pens.Blue
            Dim r As Rectangle = New Rectangle(0, 0, Me.Width - 1, Me.Height - 1)
            g.DrawRectangle(p, r)
        End If
        GC.Collect()
    End Sub
    Private Sub Invalidate(ByVal sender As Object, ByVal e As EventArgs)
        ' Invalidating the whole form on resize repaints the outline at its new size instead of
        ' leaving old edges behind.
        MyBase.Invalidate()
    End Sub

    Private Sub pnl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown

        'movement of form 
        ReleaseCapture()
        ' Message value 2 is the caption hit-test, so Windows moves the form as if its title bar
        ' were dragged.
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, 2, 0)

    End Sub
    Private Sub frm_logReport_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim Form_txt_color As Color
        Try
            blnLoad = True
            Call Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, Form_txt_color, gGridRowColor, gGridRowAltColor)

            Lbl_Header.Text = strHeaderName
            rdMasterLog_UWL.Checked = True

            Using objCom As New BCLWorkforce.BCLDevice(G_ConString, Caller, strDatabaseType)
                Min_Date = objCom.GetMax_MinDate(Caller, "MIN", strDatabaseType)
                Max_Date = objCom.GetMax_MinDate(Caller, "MAX", strDatabaseType)
                Dim objDate As Date
                ' Both bounds are snapped to day 1 of their month, so day 17 becomes day 1.
                objDate = New Date(Min_Date.Year, Min_Date.Month, 1)
                Min_Date = objDate
                objDate = New Date(Max_Date.Year, Max_Date.Month, 1)
                Max_Date = objDate
                Max_Date = Custom_Date(Max_Date, "M", "F")
                ' Pickers are limited only when the earliest date falls after 1900; otherwise they
                ' keep their default range.
                If Min_Date.Date > CDate("01/01/1900") Then
                    dtp_DateFrom_ML.MinDate = CDate(Min_Date.Date)
                    dtp_DateFrom_ML.MaxDate = CDate(Max_Date.Date)
                    dtp_TillDate_ML.MinDate = CDate(Min_Date.Date)
                    dtp_TillDate_ML.MaxDate = CDate(Max_Date.Date)

                    dtp_DateFrom_TL.MinDate = CDate(Min_Date.Date)
                    dtp_DateFrom_TL.MaxDate = CDate(Max_Date.Date)
                    dtp_TillDate_TL.MinDate = CDate(Min_Date.Date)
                    dtp_TillDate_TL.MaxDate = CDate(Max_Date.Date)

                    dtp_DateFrom_UWL.MinDate = CDate(Min_Date.Date)
                    dtp_DateFrom_UWL.MaxDate = CDate(Max_Date.Date)
                    dtp_TillDate_UWL.MinDate = CDate(Min_Date.Date)
                    dtp_TillDate_UWL.MaxDate = CDate(Max_Date.Date)
                End If
            End Using

            Fill_AllCombo()

            AddHandler Paint, AddressOf BorderPaint
            AddHandler Resize, AddressOf Invalidate

            blnLoad = False
        Catch ex As Exception
            ' Any failure is shown to the user, and the remaining load steps are skipped.
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
