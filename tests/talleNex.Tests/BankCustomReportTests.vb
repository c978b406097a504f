Imports System.Windows.Forms
Imports BCLWorkforce
Imports talleNex

''' <summary>Sundry Master's Bank Master and General Report's Custom Report on a new Access database.</summary>
Public Class BankCustomReportTests

    ' The list's View of a bank shows its state and city: the VIEW branch filled only the country
    ' list, so the stored state and city matched no item.
    <Fact>
    Public Sub BankMaster_View_ShowsTheStoredStateAndCity()
        Dim cs As String = NewSession()
        Execute(cs, "insert into bank_master (id,bank_name,disp_name,country_id,state_id,city_id,is_active) values (1,'State Bank','SBI',39,9,38,-1)")
        Using m As New BCLCommonMaster(cs, "BANKMST", "ACCESS", 1), form As New frm_BankMaster("VIEW", "Bank Master", 1, m.GetMaster(0, "ACCESS").Tables(0), "", "ACCESS")
            form.Show()
            Assert.Equal({"INDIA", "DELHI", "Okhla"}, {"ddl_Country", "ddl_State", "ddl_City"}.Select(Function(name) Find(Of Control)(form, name).Text))
        End Using
    End Sub
End Class
