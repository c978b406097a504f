' Lets a user move a list of employees from one company, branch, department, grade, designation,
' leave group, employee group, shift group or holiday group to another. GetComboId turns the
' current and new names in the combos into ids and stores them in form fields. btn_ApplyAll_Click
' checks the choice, asks for confirmation and then locks the inputs. AddEmployeeStatus reads
' those same id fields to write a status row per employee, update the employees table and, for
' leave groups, run a leave procedure. The exit, border-painting and header-drag handlers handle
' closing and moving the form.
Imports System.Data
Imports System.Data.OleDb
Imports CustomGridView.CustomGridView.CustomGridView
Imports CustomTextBox
Imports System.Drawing
Imports BCLWorkforce
Partial Public Class Frm_EmpTransfer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resolves the names in the current and new combos into ids for the selected transfer type,
    ''' filling intOldId and intNewId. Apostrophes are doubled so the filter expression stays
    ''' well-formed and the stored name is found. If a combo is empty, the id from an
    ''' earlier call is kept.
    ''' </summary>
    Private Sub GetComboId()
        ' Any exception is shown through ShowErrorMessage and the method just returns, so ids
        ' already assigned before the failure keep their new values.
        Try
            ' The type is matched against exact uppercase text. A value not in this chain leaves
            ' intOldId, intNewId and the extra id fields unchanged.
            If ddl_SelectText.Text = "COMPANY" Then
                ''''******************** Old Comp
                If ddl_text.Text.Length > 0 Then
                    ' The current company is looked up in Dt_Comapny, while the new one is looked
                    ' up in dt_comp, a different table. For example, a name O'Neil becomes the
                    ' filter company_nm='O''Neil'.
                    Dim dr() As DataRow = Dt_Comapny.Select("company_nm='" & ddl_text.Text.Trim().Replace("'", "''") & "'")
                    If dr.Length > 0 Then
                        intOldId = dr(0)("id")
                    Else
                        ' A name that is present but not found sets the id to 0, whereas an empty
                        ' combo skips this block and keeps the earlier id.
                        intOldId = 0
                    End If
                End If
                ''''******************* New Comp
                If ddl_newtext.Text.Length > 0 Then
                    Dim dr() As DataRow = dt_comp.Select("company_nm='" & ddl_newtext.Text.Trim().Replace("'", "''") & "'")
                    If dr.Length > 0 Then
                        intNewId = dr(0)("id")
                    Else
                        intNewId = 0
                    End If
                End If

            ElseIf ddl_SelectText.Text = "BRANCH" Then
                ''''******************* Old Branch
                If ddl_text.Text.Length > 0 Then
                    ' Both branch sides are looked up in the same Dt_Location table.
                    Dim dr() As DataRow = Dt_Location.Select("name='" & ddl_text.Text.Trim().Replace("'", "''") & "'")
                    If dr.Length > 0 Then
                        intOldId = dr(0)("id")
                    Else
                        intOldId = 0
                    End If
                End If

                '''''''''****************** New Branch
                If ddl_newtext.Text.Length > 0 Then
                    Dim dr() As DataRow = Dt_Location.Select("name='" & ddl_newtext.Text.Trim().Replace("'", "''") & "'")
                    If dr.Length > 0 Then
                        intNewId = dr(0)("id")
                    Else
                        intNewId = 0
                    End If
                End If

            ElseIf ddl_SelectText.Text = "DEPARTMENT" Then
                ''''**************** Old Department
                If ddl_text.Text.Length > 0 Then
                    Dim dr() As DataRow = Dt_Department.Select("name='" & ddl_text.Text.Trim().Replace("'", "''") & "'")
                    If dr.Length > 0 Then
                        intOldId = dr(0)("id")
                    Else
                        intOldId = 0
                    End If
                End If
                '''''''''******************** New Department
                If ddl_newtext.Text.Length > 0 Then
                    Dim dr() As DataRow = Dt_Department.Select("name='" & ddl_newtext.Text.Trim().Replace("'", "''") & "'")
                    If dr.Length > 0 Then
                        intNewId = dr(0)("id")
                    Else
                        intNewId = 0
                    End If
                End If
            ElseIf ddl_SelectText.Text = "GRADE" Then
                ''''**************** Old Grade
                If ddl_text.Text.Length > 0 Then
                    Dim dr() As DataRow = Dt_grade.Select("name='" & ddl_text.Text.Trim().Replace("'", "''") & "'")
                    If dr.Length > 0 Then
                        intOldId = dr(0)("id")
                        ' For grade, designation, leave, shift and holiday groups, the current
                        ' side also copies its id into a type-specific field; the new side only
                        ' sets intNewId.
                        intgrade = dr(0)("id")
                    Else
                        intOldId = 0
                        intgrade = 0
                    End If
                End If
                '''''''''******************** New Grade
                If ddl_newtext.Text.Length > 0 Then
                    Dim dr() As DataRow = Dt_grade.Select("name='" & ddl_newtext.Text.Trim().Replace("'", "''") & "'")
                    If dr.Length > 0 Then
                        intNewId = dr(0)("id")
                    Else
                        intNewId = 0
                    End If
                End If
            ElseIf ddl_SelectText.Text = "DESIGNATION" Then
                ''''**************** Old Designation
                If ddl_text.Text.Length > 0 Then
                    Dim dr() As DataRow = Dt_design.Select("name='" & ddl_text.Text.Trim().Replace("'", "''") & "'")
                    If dr.Length > 0 Then
                        intOldId = dr(0)("id")
                        intdesign = dr(0)("id")
                    Else
                        intOldId = 0
                        intdesign = 0
                    End If
                End If
                '''''''''******************** New Designation
                If ddl_newtext.Text.Length > 0 Then
                    Dim dr() As DataRow = Dt_design.Select("name='" & ddl_newtext.Text.Trim().Replace("'", "''") & "'")
                    If dr.Length > 0 Then
                        intNewId = dr(0)("id")
                    Else
                        intNewId = 0
                    End If
                End If
            ElseIf ddl_SelectText.Text = "LEAVE GROUP" Then
                ''''**************** Old Leave Group
                If ddl_text.Text.Length > 0 Then
                    ' The leave group names are read from ddl_CurrLeavegrp and ddl_NewLeavegrp and
                    ' matched on group_name, although whether each lookup runs depends on ddl_text
                    ' or ddl_newtext having text.
                    Dim dr() As DataRow = Dt_leavegrp.Select("group_name='" & ddl_CurrLeavegrp.Text.Trim().Replace("'", "''") & "'")
                    If dr.Length > 0 Then
                        intOldId = dr(0)("id")
                        intleavegrp = dr(0)("id")
                    Else
                        intOldId = 0
                        intleavegrp = 0
                    End If
                End If
                '''''''''******************** New Leave Group
                If ddl_newtext.Text.Length > 0 Then
                    Dim dr() As DataRow = Dt_leavegrp.Select("group_name='" & ddl_NewLeavegrp.Text.Trim().Replace("'", "''") & "'")
                    If dr.Length > 0 Then
                        intNewId = dr(0)("id")
                    Else
                        intNewId = 0
                    End If
                End If
            ElseIf ddl_SelectText.Text = "EMPLOYEE GROUP" Then
                ''''**************** Old Employee Group
                If ddl_text.Text.Length > 0 Then
                    Dim dr() As DataRow = Dt_EmpGroup.Select("name='" & ddl_text.Text.Trim().Replace("'", "''") & "'")
                    If dr.Length > 0 Then
                        intOldId = dr(0)("id")
                    Else
                        intOldId = 0
                    End If
                End If
                '''''''''******************** New Employee Group
                If ddl_newtext.Text.Length > 0 Then
                    Dim dr() As DataRow = Dt_EmpGroup.Select("name='" & ddl_newtext.Text.Trim().Replace("'", "''") & "'")
                    If dr.Length > 0 Then
                        intNewId = dr(0)("id")
                    Else
                        intNewId = 0
                    End If
                End If
            ElseIf ddl_SelectText.Text = "SHIFT GROUP" Then
                ''''**************** Old shift gROUP
                If ddl_text.Text.Length > 0 Then
                    Dim dr() As DataRow = Dt_shiftgrp.Select("name='" & ddl_text.Text.Trim().Replace("'", "''") & "'")
                    If dr.Length > 0 Then
                        intOldId = dr(0)("id")
                        intshiftgrp = dr(0)("id")
                    Else
                        intOldId = 0
                        intshiftgrp = 0
                    End If
                End If
                '''''''''******************** New Shift Group
                If ddl_newtext.Text.Length > 0 Then
                    Dim dr() As DataRow = Dt_shiftgrp.Select("name='" & ddl_newtext.Text.Trim().Replace("'", "''") & "'")
                    If dr.Length > 0 Then
                        intNewId = dr(0)("id")
                    Else
                        intNewId = 0
                    End If
                End If
                '''''''''********************** Shift ID
                If ddl_newtext.Text.Length > 0 Then
                    ' The default shift is found by the ddl_shift name and takes the master_id
                    ' column rather than id. It is only resolved when the new shift group combo
                    ' has text.
                    Dim dr() As DataRow = Dt_shift.Select("name='" & ddl_shift.Text.Trim().Replace("'", "''") & "'")
                    If dr.Length > 0 Then
                        intshift_id = dr(0)("master_id")
                    Else
                        intshift_id = 0
                    End If
                End If

            ElseIf ddl_SelectText.Text = "HOLIDAY GROUP" Then
                ''''**************** Old Holiday Group
                If ddl_text.Text.Length > 0 Then
                    ' Holiday groups, like leave groups, are matched on the group_name column
                    ' rather than name.
                    Dim dr() As DataRow = Dt_holidaygrp.Select("group_name='" & ddl_text.Text.Trim().Replace("'", "''") & "'")
                    If dr.Length > 0 Then
                        intOldId = dr(0)("id")
                        intholidaygrp = dr(0)("id")
                    Else
                        intOldId = 0
                        intholidaygrp = 0
                    End If
                End If
                '''''''''******************** New Holiday Group
                If ddl_newtext.Text.Length > 0 Then
                    Dim dr() As DataRow = Dt_holidaygrp.Select("group_name='" & ddl_newtext.Text.Trim().Replace("'", "''") & "'")
                    If dr.Length > 0 Then
                        intNewId = dr(0)("id")
                    Else
                        intNewId = 0
                    End If
                End If
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub


    ''' <summary>
    ''' Returns True once at least one employee's status row has been saved. It stays False when the
    ''' grid is empty or any step throws. It uses intOldId, intNewId and intshift_id as they stand,
    ''' so the ids must already be resolved.
    ''' </summary>
    Public Function AddEmployeeStatus() As Boolean
        Try
            Dim intEmpIDs As Integer
            Dim strSqlFieldName, strUpdateQry As String
            Dim dr As DataRow
            Dim intRow As Integer
            Dim strSqlsourcename, strqry As String
            Call Get_Master_Id()
            Using clsCommon As New BCLCommonMaster(G_ConString, "EMP_DETAIL", strDatabaseType, 1)

                ''''*************************** Today Date PUROPOSE *********************************''''
                If ddl_SelectText.Text = "EMPLOYEE GROUP" Or ddl_SelectText.Text = "HOLIDAY GROUP" Or ddl_SelectText.Text = "LEAVE GROUP" Then
                    ' For example, an applicable date on the 17th gives a valid_from on the 1st of
                    ' that same month and year.
                    Dim validfrom As New DateTime(dtp_ApplicableFrom.Value.Year, dtp_ApplicableFrom.Value.Month, 1)
                    dtp_validfrom = validfrom
                Else
                    dtp_validfrom = dtp_ApplicableFrom.Value.Date
                End If
                ''''*************************** Bulk COPY PUROPOSE *********************************''''
                Dim dt As New DataTable
                For intRow = 0 To dgv_NewEmpList.Rows.Count - 1
                    ' A fresh dataset is taken for each employee, so Master_info, and the copy
                    ' made from it below, holds only this employee's row.
                    objDataSet = clsCommon.GetNewMasterDS()
                    intEmpIDs = dgv_NewEmpList.Rows(intRow).Cells("employee_id").Value

                    dr = objDataSet.Tables("Master_info").NewRow()
                    dr("emp_id") = intEmpIDs
                    dr("old_id") = intOldId
                    dr("new_id") = intNewId
                    dr("valid_from") = dtp_validfrom
                    dr("tag_type") = ddl_SelectText.Text
                    dr("cdate") = DateTime.Now

                    objDataSet.Tables("Master_info").Rows.Add(dr)
                    ' AcceptChanges marks the new row unchanged before it is copied; Copy still
                    ' keeps the row, so dt goes to the bulk insert with exactly one row.
                    objDataSet.Tables("Master_info").AcceptChanges()
                    dt = objDataSet.Tables("Master_info").Copy()
                    ' Sno is added as an empty column and moved to the first position, so the
                    ' copied table's column order starts with Sno.
                    dt.Columns.Add("Sno")
                    dt.Columns("Sno").SetOrdinal(0)

                    ' This delete is passed along with the row so that any earlier status row for
                    ' the same employee, type and valid_from is removed. Saving the same transfer
                    ' twice therefore replaces the row instead of doubling it. The invariant
                    ' yyyyMMdd format keeps the date literal the same under any culture.
                    strSqlFieldName = "delete from emp_transfer_status where emp_id=" & intEmpIDs & " and tag_type='" & ddl_SelectText.Text.Replace("'", "''") & "' and valid_from = '" & dtp_validfrom.ToString("yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture) & "' "
                    Using clsDevice As New BCLDevice(G_ConString, 0, strDatabaseType)
                        If Not clsDevice.BulkInsert_tran(dt, "emp_transfer_status", strSqlFieldName, strDatabaseType) Then
                            ' Throwing ends the loop. Employees already processed keep their saved
                            ' rows, and the Catch returns False, so the employees table update
                            ' below is skipped.
                            Throw New Exception("Update  Master Failed")
                        Else
                            AddEmployeeStatus = True

                        End If
                    End Using
                Next
                ''''************** Additional PUROPOSE ***************************""
                If AddEmployeeStatus = True Then
                    ' The transfer type picks which employees column receives the new id.
                    If ddl_SelectText.Text = "COMPANY" Then
                        strSqlsourcename = "comp_id"
                    ElseIf ddl_SelectText.Text = "BRANCH" Then
                        strSqlsourcename = "branch_id"
                    ElseIf ddl_SelectText.Text = "DEPARTMENT" Then
                        strSqlsourcename = "department_id"
                    ElseIf ddl_SelectText.Text = "DESIGNATION" Then
                        strSqlsourcename = "designation_id"
                    ElseIf ddl_SelectText.Text = "GRADE" Then
                        strSqlsourcename = "grade_id"
                    ElseIf ddl_SelectText.Text = "EMPLOYEE GROUP" Then
                        strSqlsourcename = "category_id"
                    ElseIf ddl_SelectText.Text = "LEAVE GROUP" Then
                        strSqlsourcename = "leave_group"
                    ElseIf ddl_SelectText.Text = "SHIFT GROUP" Then
                        strSqlsourcename = "shift_groupid"
                        ' Shift group transfers also set shift_id, using intshift_id resolved by
                        ' GetComboId from the default shift combo.
                        strqry = "shift_id"
                    ElseIf ddl_SelectText.Text = "HOLIDAY GROUP" Then
                        strSqlsourcename = "holiday_group"
                    End If

                    ' A second pass over the same grid rows writes the new id into each employee's
                    ' record, opening a new BCLDevice for each statement.
                    For intRow = 0 To dgv_NewEmpList.Rows.Count - 1
                        strUpdateQry = ""
                        If ddl_SelectText.Text = "SHIFT GROUP" Then
                            strUpdateQry = "update employees set " & strSqlsourcename & "=" & intNewId & ", " & strqry & "=" & intshift_id & " where employee_id= " & CInt(dgv_NewEmpList.Rows(intRow).Cells("employee_id").Value) & ""
                        Else
                            strUpdateQry = "update employees set " & strSqlsourcename & "=" & intNewId & " where employee_id= " & CInt(dgv_NewEmpList.Rows(intRow).Cells("employee_id").Value) & ""
                        End If
                        Using clsDevice As New BCLDevice(G_ConString, 0, strDatabaseType)
                            clsDevice.ExecuteProcedure(strUpdateQry, strDatabaseType)
                        End Using
                    Next

                End If


            End Using
            ''''***************************************  Leave Transfer Puropose ************************************************************''''
            If ddl_SelectText.Text = "LEAVE GROUP" Then
                Dim dt_mstrdtls As DataTable
                Dim ds_mstrdtls As DataSet
                Dim dtperiod As DateTime
                ' The filter stays set on Dt_leavegrp2's default view after this method returns.
                ' If no group matches, Rows(0) throws, and the Catch returns False.
                Dt_leavegrp2.DefaultView.RowFilter = "group_name ='" & ddl_NewLeavegrp.Text.Replace("'", "''") & "'"
                dt_mstrdtls = Dt_leavegrp2.DefaultView.ToTable()
                dtperiod = dt_mstrdtls.Rows(0)("start_month")
                Using clsCommonMaster As New BCLCommonMaster(G_ConString, "EMPLEAVE", strDatabaseType, 1)
                    ' Passes the form-level intEmpID, the new group's start_month to now as the
                    ' period, and the new group id.
                    ds_mstrdtls = clsCommonMaster.Execute_StoredProcedure(CStr(intEmpID), dtperiod, Date.Now, intNewId, strDatabaseType, 0, "")
                End Using
            End If

        Catch ex As Exception
            ' Only failures inside this method set False; rows written before the exception are
            ' not undone here.
            AddEmployeeStatus = False
            ShowErrorMessage(ex)
        End Try
    End Function


    ''' <summary>
    ''' Checks run in order: employees selected, different current and new values, date not past the
    ''' server date, and leave year unused. Only then is the change confirmed and the form locked.
    ''' </summary>
    Private Sub btn_ApplyAll_Click(sender As Object, e As EventArgs) Handles btn_ApplyAll.Click
        Try
            Dim objDataSetss As DataSet
            Dim dtResultTable1 As DataTable
            Dim strmsg, transtag, intcurres, intnewres As String
            Dim todate, appdate As DateTime
            Dim dt_tododate As DataTable
            Dim NewempId, intCount As Integer
            ' Set at the start and left True on every validation exit; only declining the
            ' confirmation resets it.
            blnApply = True

            If dgv_NewEmpList.Rows.Count = 0 Then
                MessageBox.Show("Please Select Employees", "Validation ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            transtag = ddl_SelectText.Text.ToLower()

            '''' ******************** CURRRENT AND NEW TEXT Puropose **************************
            If ddl_SelectText.Text = "LEAVE GROUP" Then
                ' Leave groups compare the Col3 value of the selected items, not the shown text.
                ' With no item selected, the access throws and the error is shown.
                strcurr = ddl_CurrLeavegrp.SelectedItem.Col3
                strnew = ddl_NewLeavegrp.SelectedItem.Col3
            Else
                strcurr = ddl_text.Text
                strnew = ddl_newtext.Text
            End If
            ' For example, choosing the same branch on both sides stops here with a message naming
            ' the type in lowercase.
            If strcurr = strnew Then
                MessageBox.Show("Please Apply with different " & transtag & " ", "Validation ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            ''''*************************  TRANSFER DATE TODAY DATE PUROPOSE ******************************''''
            If ddl_SelectText.Text <> "LEAVE GROUP" Then
                ' The comparison uses the date from the server's GETDATE master query, not the
                ' local clock.
                Using clsmstrchk As New BCLCommonMaster(G_ConString, "GETDATE", strDatabaseType, 1)


                    dt_tododate = clsmstrchk.GetMaster(0, strDatabaseType).Tables("Master_Info")

                End Using
                todate = dt_tododate.Rows(0)("Column1")
                appdate = dtp_ApplicableFrom.Value.Date
                ' An applicable date later than the server date is refused; leave group transfers
                ' skip this check.
                If todate < appdate Then
                    MessageBox.Show("Applicable date should not be larger than current date", "Validation ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            End If
            ' LEAVEGRP_ISEXIST is called for every employee with the current intOldId, whatever
            ' the type, but its result only blocks leave group transfers. The first employee with
            ' a hit stops the whole apply.
            For intCount = 0 To dgv_NewEmpList.Rows.Count - 1
                NewempId = dgv_NewEmpList.Rows(intCount).Cells("employee_id").Value
                ''''*********************  Validation for Leave Group Puropose ********************************''''
                Using clsCommon As New BCLCommonMaster(G_ConString, "LEAVEGRP_ISEXIST", strDatabaseType, 1)
                    objDataSetss = clsCommon.Execute_StoredProcedure(CStr(NewempId), DateTime.Now, DateTime.Now, intOldId, strDatabaseType, 0, "")
                End Using
                dtResultTable1 = objDataSetss.Tables("Attendance_info")
                If ddl_SelectText.Text = "LEAVE GROUP" AndAlso dtResultTable1.Rows.Count > 0 Then
                    MessageBox.Show("Selected Leave Year Already used by some selected Employee's...You can Assign different Leave Year", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            Next
            ''''************ MESSAGE INFORMATION PUROPOSE *********************************
            intcurres = StrConv(ddl_SelectText.Text, vbProperCase)
            intnewres = ddl_shift.Text
            If ddl_SelectText.Text = "SHIFT GROUP" Then
                strmsg = "Now New '" & intcurres & "' will be '" & strnew & "' and default shift will be '" & intnewres & "' for Selected Employee"
            Else
                strmsg = "Now New '" & intcurres & "' will be '" & strnew & "' for Selected Employee"
            End If
            ' On Yes, the grid is refilled and the selection controls are disabled so nothing can
            ' change before Save, which is enabled only here.
            If MessageBox.Show(strmsg, GetCaption(Caption.Require), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Fill_NewEmpList()
                MessageBox.Show("Apply Successfully", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                btn_ApplyAll.Enabled = False
                ddl_newtext.Enabled = False
                dtp_ApplicableFrom.Enabled = False
                btn_Save.Enabled = True
                ddl_company.Enabled = False
                ddl_branch.Enabled = False
                ddl_department.Enabled = False
                ddl_EmpGroup.Enabled = False
                ddl_text.Enabled = False
                ddl_SelectText.Enabled = False
                dgv_CurrentEmpList.Enabled = False
                chk_All.Enabled = False
                ddl_CurrLeavegrp.Enabled = False
                ddl_NewLeavegrp.Enabled = False
                dgv_NewEmpList.Enabled = False
            Else
                ddl_CurrLeavegrp.Enabled = True
                ddl_NewLeavegrp.Enabled = True
                btn_ApplyAll.Enabled = True
                ddl_newtext.Enabled = True
                dtp_ApplicableFrom.Enabled = True
                btn_Save.Enabled = False
                ddl_company.Enabled = True
                ddl_branch.Enabled = True
                ddl_department.Enabled = True
                ddl_EmpGroup.Enabled = True
                ddl_text.Enabled = True
                ddl_SelectText.Enabled = True
                dgv_CurrentEmpList.Enabled = True
                chk_All.Enabled = True
                blnApply = False
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''''******************* Exit Puropose **************************
    Private Sub btn_Exit_Click(sender As Object, e As EventArgs) Handles btn_Exit.Click
        ' A disabled Apply button is taken as the sign that changes were applied and not yet
        ' saved.
        If btn_ApplyAll.Enabled = False Then
            blnApply = True

        Else
            blnApply = False
        End If
        If blnApply Then
            ' Yes enables Save and then carries on to close the form; No returns and leaves the
            ' form open.
            If MessageBox.Show("Would you like you  Decline Applied Changes....", GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                btn_Save.Enabled = True

            Else
                Exit Sub
            End If
        End If
        ' After closing, control goes back to the home screen through myStartupForm.
        Me.Close()
        myStartupForm.MYHome()
    End Sub
    ''''************************ GRAPHIC FORM VIEW PUROPOSE ***************************''''
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As PaintEventArgs)
        '''''' Get the Control and create a GraphicObject
        Dim ctrl As Control = CType(sender, Control)
        ' Paint events from child controls are ignored, so only the form itself gets the border.
        ' The rectangle uses Width - 1 and Height - 1 so the right and bottom lines fall inside
        ' the drawing surface.
        If ctrl.Name = Me.Name Then
            Dim graphicsObj As Graphics = e.Graphics

            '''''' Create the pen

            Using myPen As New Pen(Drawing.Color.Blue)

                '''''' Create a rectangle equal to the Clientrectangle
                Dim eRecangle As New Rectangle(0, 0, Width - 1, Height - 1)

                '''''' Draw the Rectangle to the screen
                graphicsObj.DrawRectangle(myPen, eRecangle)
            End Using
        End If
    End Sub
    ' Force-Update the Form
    Private Sub Invalidate(ByVal sender As Object, ByVal e As EventArgs)
        ' It has an event-handler signature so it can be attached to events; it invalidates the
        ' whole form so BorderPaint draws the border again.
        MyBase.Invalidate()
    End Sub

    Private Sub lbl_Header_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown, lbl_Header.MouseDown
        ' Call these to API functions, to simulate a click on the caption of the form
        ReleaseCapture()
        ' The value 2 is the Win32 HTCAPTION hit-test code, so pressing on the header panel or
        ' label starts a window drag as if on a title bar.
        SendMessage(Handle, WM_NCLBUTTONDOWN, 2, 0)
    End Sub
End Class
