Imports System.Data.SqlClient
Imports BCLWorkforce

Partial Public Class frm_PerquisitesDetails
    ''' <summary>
    ''' Shows the employee and the perquisites of the current month.
    ''' </summary>
    Private Sub frm_PerquisitesDetails_Load(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, Nothing, gGridRowColor, gGridRowAltColor)
            lbl_SelectedEmployee.Text = strempName
            ' The month picker opens on the first of the current month, and dt_date takes the same
            ' value before FillGrid runs.
            dtp_Date.Value = New Date(Date.Today.Year, Date.Today.Month, 1)
            dt_date = dtp_Date.Value.Date
            FillGrid()
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the employee's perquisite amounts of the month in dtp_Date with the grid rows, in
    ''' one transaction. Perquisites live on SQL Server only (Perquisites_Mst, Perquisites_details).
    ''' </summary>
    Private Function BulkInsertPerquisitesData() As Boolean
        ' The key is the first of the picked month, so any day picked in that month deletes and
        ' inserts under the same Month value.
        Dim dtMonth As Date = New Date(dtp_Date.Value.Year, dtp_Date.Value.Month, 1)
        Dim intSno As Integer
        ' The starting serial number is read once, outside the transaction.
        Using objMaster As New BCLCommonMaster(G_ConString, "PERQUISITES_SNO", strDatabaseType, 1)
            intSno = objMaster.GetMaxMasterID(strDatabaseType)
        End Using
        Using cn As New SqlConnection(G_ConString)
            cn.Open()
            Using tr As SqlTransaction = cn.BeginTransaction()
                Try
                    ' Deleting first means a second save of the same month replaces the rows
                    ' instead of adding copies; if any insert fails, the rollback brings the
                    ' deleted rows back.
                    Using cmd As New SqlCommand("delete from Perquisites_details where EmpId=@EmpId and Month=@Month", cn, tr)
                        cmd.Parameters.AddWithValue("@EmpId", CInt(employee_id))
                        cmd.Parameters.AddWithValue("@Month", dtMonth)
                        cmd.ExecuteNonQuery()
                    End Using
                    For Each row As DataGridViewRow In dgv_Perqusitis.Rows
                        ' The grid's empty new-row placeholder is skipped, so it never becomes a
                        ' zero-amount row.
                        If row.IsNewRow Then Continue For
                        Using cmd As New SqlCommand("insert into Perquisites_details (Sno,Month,EmpId,perk_Id,PerkAmt,EmpContr) values (@Sno,@Month,@EmpId,@perk_Id,@PerkAmt,@EmpContr)", cn, tr)
                            cmd.Parameters.AddWithValue("@Sno", intSno)
                            cmd.Parameters.AddWithValue("@Month", dtMonth)
                            cmd.Parameters.AddWithValue("@EmpId", CInt(employee_id))
                            cmd.Parameters.AddWithValue("@perk_Id", row.Cells("Perk_id").Value)
                            ' Appending "" lets an empty cell pass through Val as 0 instead of
                            ' failing.
                            cmd.Parameters.AddWithValue("@PerkAmt", Val(row.Cells("PerkAmt").Value & ""))
                            cmd.Parameters.AddWithValue("@EmpContr", Val(row.Cells("EmpContr").Value & ""))
                            cmd.ExecuteNonQuery()
                        End Using
                        ' Each inserted row takes the next serial, so a start of 40 with three
                        ' rows stores 40, 41 and 42.
                        intSno += 1
                    Next
                    tr.Commit()
                    Return True
                Catch ex As Exception
                    ' On failure nothing of the month is changed, the error is shown, and False
                    ' tells the caller the save did not happen.
                    tr.Rollback()
                    ShowErrorMessage(ex)
                    Return False
                End Try
            End Using
        End Using
    End Function
End Class
