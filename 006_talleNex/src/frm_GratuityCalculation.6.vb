' Lets the user pick a gratuity and a paid month, then sends the employees ticked in the grid to
' the "GRATUITY_CALC" stored procedure. Changing the gratuity re-runs Get_Master_Id and reloads
' the employee grid. Processing checks the inputs, turns the ticked employee ids into XML, asks
' for confirmation and calls the database. The form closes on success.
Imports System.IO
Imports System.IO.Stream
Imports System.Data
Imports System.Management
Partial Public Class frm_GratuityCalculation
    Inherits System.Windows.Forms.Form

#Region "Events"
    Private Sub btn_Process_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Process.Click
        Dim tmp_dt_month As Date = dtp_Paid_Month.Value
        ' Pins the date to the first of the chosen month, e.g. 17 March becomes 1 March, so any
        ' day in a month gives the same period.
        Dim dt_month As Date = New Date(tmp_dt_month.Year, dtp_Paid_Month.Value.Month, 1)

        Try
            If ddl_Gratuity.SelectedValue = "" Then
                MessageBox.Show("Please select Gratuity", "Require", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim dt_Selected_Emp As DataTable = New DataTable()

            Dim dt_temp As DataTable = New DataTable()

            dgv_EmpList.RefreshEdit()
            dt_temp = CType(dgv_EmpList.DataSource, DataTable)
            ' Commits pending grid edits before copying, so the ticks just made are part of the
            ' copy.
            dt_temp.AcceptChanges()
            dt_Selected_Emp = dt_temp.Copy()
            dt_Selected_Emp.AcceptChanges()

            Dim source_data As DataTable = New DataTable()
            Dim arr As String() = "chk,employee_id".Split(",")
            ' The filter runs on a copy, so the grid's own bound view is left unfiltered.
            dt_Selected_Emp.DefaultView.RowFilter = "chk=1"
            ' Builds a table that holds only the employee_id column of the checked rows.
            source_data = dt_Selected_Emp.DefaultView.ToTable(String.Empty, False, arr(1))

            If source_data.Rows.Count = 0 Then
                MessageBox.Show("Please Select Employee...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            Dim sw As StringWriter = New StringWriter
            Dim XmlDocument As String
            Using sw
                ' The table name becomes the element name of each row in the XML.
                source_data.TableName = "emp_list"
                source_data.WriteXml(sw)
                XmlDocument = sw.ToString
            End Using

            Dim bln_Input As Integer

            If MessageBox.Show("Do you really want to process the Gratuity", ModGeneral.GetCaption(m_Variable.Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                Dim BCLmaster As BCLWorkforce.BCLCommonMaster

                Get_Master_Id()


                BCLmaster = New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "GRATUITY_CALC", strDbType, 1)
                Using BCLmaster
                    ' The user id and the XML travel in one string joined by "~", e.g. "42~<...>".
                    ' A result above zero counts as success.
                    bln_Input = BCLmaster.Execute_StoredProcedure(intGratuity_ID, dt_month.Date, m_Variable.intGlobalUserID.ToString & "~" & XmlDocument, strDbType)
                End Using

                If bln_Input > 0 Then
                    MessageBox.Show("Gratuity processed Successfully!!!!", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                Else
                    MessageBox.Show("Error occured while processing!!!!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

            End If
        Catch ex As Exception
            ShowErrorMessage(ex)

        End Try
    End Sub

    Private Sub ddl_Arrear_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_Gratuity.SelectedIndexChanged
        ' Refreshes the master id first, since the grid reload follows the new selection.
        Get_Master_Id()
        FillEmployeeGrid()
    End Sub
#End Region

End Class
