Imports System.Drawing
Imports System.Windows.Forms
Imports talleNex

''' <summary>Report Scheduler > Report Scheduler settings, on the Access database.</summary>
Public Class ReportSchedulerTests

    ' Modify, pressed as the list opens, shows the saved setting with its week start day (Mono's
    ' combo box matched the saved number against the list's text values and showed none, so Save
    ' failed on a null weekdayno).
    <Fact>
    Public Sub Modify_ShowsTheSavedSettingAndItsWeekStartDay()
        Dim cs As String = NewSession()
        Execute(cs, "insert into Report_Group_Tra (report_groupid,name,shortname,report_id,daily,weekly,monthly,yearly,selectedemp,weekdayno,dtfilter,caller,tag_type) " &
                    "values (1,'Weekly Set','WS',2,1,1,1,1,'ALL',4,'',6,'N')")
        Dim shown As String() = Nothing
        Using form As New Form(), list As New UserControlMain("REPORTCONFIGTRA", "Report Configuration Transaction", "menuRptSchSett")
            form.Controls.Add(list)
            form.Show()
            Watching(Sub(open)
                         If TypeOf open Is frmReportScheduler AndAlso open.Visible AndAlso shown Is Nothing Then
                             shown = {"txtName", "ddlWeekDay"}.Select(Function(n) Find(Of Control)(open, n).Text).ToArray()
                             open.Close()
                         End If
                     End Sub,
                     AddressOf Find(Of Button)(list, "btn_Modify").PerformClick)
        End Using
        ' The scheduler form, left undisposed as its caller leaves it, is finalized now: libgdiplus's
        ' fonts freed on the finalizer thread while a later test made fonts ended the runner at times.
        GC.Collect() : GC.WaitForPendingFinalizers()
        Assert.Equal({"Weekly Set", "Wednesday"}, shown)
    End Sub
End Class
