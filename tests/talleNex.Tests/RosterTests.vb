Imports System.Drawing
Imports System.Windows.Forms
Imports talleNex

''' <summary>
''' Shift Setting > Roster Scheduler (Roster Assignment) on a new Access database with a roster
''' made in Shift Roster.
''' </summary>
Public Class RosterTests

    ' New shows Save beside Cancel, where a click reaches it: Mono's font scaling moved Cancel, set by
    ' the designer, over the place New gave Save.
    <Fact>
    Public Sub RosterAssignment_New_ShowsSaveWhereAClickReachesIt()
        Dim cs As String = NewDatabase()
        strDbtype = "ACCESS" : intGlobalUserID = 1
        gBodyColor = Color.FromName("Control") : gHeadColor = Color.Green : gGridColor = Color.FromArgb(240, 240, 128)
        Execute(cs, "insert into roster_master (id,name,category_id,shift_grp_id,pattern_type,start_date,end_date,first_weekly_off,second_weekly_off) values (1,'Dec Roster',1,25,'DAILY',#2024-01-01#,#2099-12-31#,'Sunday','None')")
        Using form As New frm_RosterAssign("ACCESS")
            form.Show()
            Dim header As Control = form.Controls.Find("pnl_Header", True)(0)
            Dim save As Control = form.Controls.Find("btn_Save", True)(0)
            CType(form.Controls.Find("btnNew", True)(0), Button).PerformClick()
            Assert.True(save.Visible)
            Dim middle As New Point(save.Left + save.Width \ 2, save.Top + save.Height \ 2)
            Assert.Same(save, header.GetChildAtPoint(middle))
            form.Close()
        End Using
    End Sub
End Class
