' Processes salary arrears for the employees ticked in the grid, for the month chosen in the
' paid-month picker. The Process handler first checks that an arrear is selected and that at least
' one row is checked. It then writes the checked employee IDs to XML and asks the ARREAR_CALC_MNTH
' procedure for that month's rows. It goes ahead only when rows come back, none of them has
' is_paid null or 0, and the user confirms. It then stages the employees, calls Get_Master_Id and
' runs ARREAR_CALC, closing the form when the returned count is positive.
Imports BCLWorkforce

Partial Public Class frm_ArrearCalculation
    Inherits System.Windows.Forms.Form

    Private Sub btn_Process_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Process.Click

        Dim dtmFromdate As Date
        ' Moves the picked date to the first day of its month, so the 17th becomes the 1st and
        ' both procedures get the same month start whatever day is shown.
        dtmFromdate = New Date(dtp_Paid_Month.Value.Year, dtp_Paid_Month.Value.Month, 1)

        Try
            If ddl_Arrear.SelectedValue = "" Then
                MessageBox.Show("Please select Arrear", "Require", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim arrStr As String() = "chk,employee_id".Split(",")
            Dim Dt_TmpList As New DataTable

            Dt_TmpList = Dt_EmpList.DefaultView.ToTable()

            Dim Dt_chkDataList As New DataTable
            ' Keeps only rows whose chk equals 1. The copy made next holds just the employee_id
            ' column (arrStr(1)), and duplicates are kept because distinct is False.
            Dt_TmpList.DefaultView.RowFilter = "chk=1"
            Dt_chkDataList = Dt_TmpList.DefaultView.ToTable("", False, arrStr(1))

            If Dt_chkDataList.Rows.Count = 0 Then
                MessageBox.Show("Please Select Employee...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            Dim strEmployee_ID As String

            Using writer As New IO.StringWriter
                Dt_chkDataList.TableName = "emp_list"
                ' WriteXml writes one element per checked row under the emp_list table name, so
                ' the procedures get the whole selection as a single XML string.
                Dt_chkDataList.WriteXml(writer)
                strEmployee_ID = writer.ToString
            End Using

            Dim dt_Arrear As New DataTable
            Using obj As New BCLCommonMaster(G_ConString, "ARREAR_CALC_MNTH", strDbType, intGlobalUserID)
                dt_Arrear = obj.Execute_StoredProcedure(strEmployee_ID, dtmFromdate.Date, dtmFromdate.Date, 0, strDbType, 0, "").Tables(0)
            End Using

            If dt_Arrear.Rows.Count = 0 Then
                MessageBox.Show("Arrear Calculation is not applicable for this month", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim Dt_Tmp As DataTable
            Dt_Tmp = dt_Arrear.Copy
            ' A row with is_paid null or 0 blocks processing, so one unpaid employee stops the
            ' whole batch.
            Dt_Tmp.DefaultView.RowFilter = "is_paid is null or is_paid=0"
            Dim Dt_Tmp1 As New DataTable
            Dt_Tmp1 = Dt_Tmp.DefaultView.ToTable
            If Dt_Tmp1.Rows.Count > 0 Then
                MessageBox.Show("Salary has not calculated for this month. Please calculate the salary", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            If MessageBox.Show("Do you really want to process the arrear", GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                CraeteStaticBulk_EmpTable(Dt_chkDataList, strDbType, "TABLE", "Emp")
                Get_Master_Id()

                Dim intCnt As Integer
                Using objADP As New BCLCommonMaster(G_ConString, "ARREAR_CALC", strDbType, 1)
                    ' The third argument joins the employee XML and the current user ID with a
                    ' tilde.
                    intCnt = objADP.Execute_StoredProcedure(intArrear_ID, dtmFromdate.Date, strEmployee_ID & "~" & intGlobalUserID.ToString(), strDbType)
                End Using

                ' A count of zero or less is treated as failure and leaves the form open.
                If intCnt > 0 Then
                    MessageBox.Show("Arrear processed Successfully!!!!", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                Else
                    MessageBox.Show("Error occured while processing!!!!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            Else
                Exit Sub
            End If

        Catch ex As Exception
            ' An exception from the checks, either procedure or the staging call is reported here,
            ' and the form stays open.
            ShowErrorMessage(ex)
        End Try

    End Sub

End Class
