Imports System.Data.OleDb
Imports BCLWorkforce
Imports System.Data
Imports System.Data.SqlClient
Partial Public Class frm_BulkUpdateEmp
    Inherits System.Windows.Forms.Form

#Region "Fill_FieldsValueCombo"

    ''' <summary>
    ''' Loads the value list for the chosen field. On the employee tab it fills
    ''' ddl_FieldNameOfGroup; on the group tab it fills ddl_GroupFieldDetail, except for the shift
    ''' group detail branch. Any other tab does nothing.
    ''' </summary>
    Private Sub Fill_FieldsValueCombo(ByVal strGroupFieldDetail As String)
        ' The whole method sits in one Try, so an exception from a tab check, a lookup or a
        ' binding step ends in the single Catch at the bottom and never reaches the caller.
        Try
            ' The tab tests run in order through Equals. If SelectedTab is Nothing, this call
            ' throws and the Catch reports it. The branches on this tab write only to
            ' ddl_FieldNameOfGroup and leave ddl_GroupFieldDetail as it was.
            If TC_Filteration.SelectedTab.Equals(tp_Employee) = True Then
                ' Only these exact uppercase names are handled. A name outside the list, or in
                ' other casing, leaves the combo untouched.
                If strGroupFieldDetail = "COMPANY" Or strGroupFieldDetail = "BRANCH / LOCATION" Or strGroupFieldDetail = "DEPARTMENT" Or strGroupFieldDetail = "DESIGNATION" _
                Or strGroupFieldDetail = "GRADE" Or strGroupFieldDetail = "GENDER" Or strGroupFieldDetail = "EMPLOYMENT TYPE" _
                Or strGroupFieldDetail = "OT APPLICABLE" Or strGroupFieldDetail = "MARITAL STATUS" Or strGroupFieldDetail = "BLOOD GROUP" _
                Or strGroupFieldDetail = "RELIGION" Or strGroupFieldDetail = "SOCIAL STATUS" Or strGroupFieldDetail = "NATIONALITY" Or strGroupFieldDetail = "PHYSICAL STATUS" Or strGroupFieldDetail = "AUTOSHIFT APPLICABLE" Then
                    ' The branches fall into three kinds. COMPANY through GRADE bind tables the
                    ' form already holds and make no database call. BLOOD GROUP through
                    ' NATIONALITY fetch a table on each call. The rest add fixed items.
                    If strGroupFieldDetail = "COMPANY" Then
                        ' Each branch clears the combo first, so a list left over from the
                        ' previously chosen field never mixes with the new one.
                        ddl_FieldNameOfGroup.Items.Clear()
                        ' DBCombo makes the combo take its items from SourceDataTable, using the
                        ' two column names in SourceDataString: the display text first and the id
                        ' second.
                        ddl_FieldNameOfGroup.LoadingType = CustomComboBox.CaricamentoCombo.DBCombo
                        ' Dt_Company uses company_nm as its text column, while every other table
                        ' bound here uses name.
                        ddl_FieldNameOfGroup.SourceDataString = New String(1) {"company_nm", "id"}
                        ' Dt_Company is used as it stands, with no fetch here, so the list shows
                        ' whatever rows it holds when this call runs.
                        ddl_FieldNameOfGroup.SourceDataTable = Dt_Company
                        ' An empty source leaves the combo with no selection instead of setting
                        ' index 0 on an empty list.
                        If ddl_FieldNameOfGroup.Items.Count > 0 Then
                            ' For example, if Dt_Company holds 4 rows, the combo lists 4 names and
                            ' index 0 selects the first row in table order.
                            ddl_FieldNameOfGroup.SelectedIndex = 0
                        End If
                    ElseIf strGroupFieldDetail = "BRANCH / LOCATION" Then
                        ' BRANCH / LOCATION is matched with its spaces and slash exactly as
                        ' written in the outer list.
                        ddl_FieldNameOfGroup.Items.Clear()
                        ddl_FieldNameOfGroup.LoadingType = CustomComboBox.CaricamentoCombo.DBCombo
                        ddl_FieldNameOfGroup.SourceDataString = New String(1) {"name", "id"}
                        ddl_FieldNameOfGroup.SourceDataTable = Dt_Branch
                        If ddl_FieldNameOfGroup.Items.Count > 0 Then
                            ddl_FieldNameOfGroup.SelectedIndex = 0
                        End If
                    ElseIf strGroupFieldDetail = "DEPARTMENT" Then
                        ddl_FieldNameOfGroup.Items.Clear()
                        ddl_FieldNameOfGroup.LoadingType = CustomComboBox.CaricamentoCombo.DBCombo
                        ddl_FieldNameOfGroup.SourceDataString = New String(1) {"name", "id"}
                        ' Like the company and branch cases, Dt_Department is a form-level table
                        ' read as is, without a query.
                        ddl_FieldNameOfGroup.SourceDataTable = Dt_Department
                        If ddl_FieldNameOfGroup.Items.Count > 0 Then
                            ddl_FieldNameOfGroup.SelectedIndex = 0
                        End If
                    ElseIf strGroupFieldDetail = "DESIGNATION" Then
                        ddl_FieldNameOfGroup.Items.Clear()
                        ddl_FieldNameOfGroup.LoadingType = CustomComboBox.CaricamentoCombo.DBCombo
                        ddl_FieldNameOfGroup.SourceDataString = New String(1) {"name", "id"}
                        ddl_FieldNameOfGroup.SourceDataTable = Dt_Designation
                        If ddl_FieldNameOfGroup.Items.Count > 0 Then
                            ddl_FieldNameOfGroup.SelectedIndex = 0
                        End If
                    ElseIf strGroupFieldDetail = "GRADE" Then
                        ddl_FieldNameOfGroup.Items.Clear()
                        ddl_FieldNameOfGroup.LoadingType = CustomComboBox.CaricamentoCombo.DBCombo
                        ddl_FieldNameOfGroup.SourceDataString = New String(1) {"name", "id"}
                        ddl_FieldNameOfGroup.SourceDataTable = Dt_Grade
                        If ddl_FieldNameOfGroup.Items.Count > 0 Then
                            ddl_FieldNameOfGroup.SelectedIndex = 0
                        End If
                    ElseIf strGroupFieldDetail = "BLOOD GROUP" Then
                        ' Dt_FillCombo is one form-level field shared by every fetching branch on
                        ' both tabs. Each call overwrites it, so afterwards it holds whatever the
                        ' last branch loaded.
                        Dt_FillCombo = New DataTable
                        ' The query runs before Items.Clear, so a failed fetch goes to the Catch
                        ' with the previous list still showing.
                        Using objGetMst As New BCLCommonMaster(G_ConString, "SELECT_BLOODGROUP", strDatabaseType, 1)
                            ' GetMaster returns a DataSet, and only its Master_info table is kept.
                            ' The Using block disposes the object before the combo is touched.
                            Dt_FillCombo = objGetMst.GetMaster(0, strDatabaseType).Tables("Master_info")
                        End Using
                        ddl_FieldNameOfGroup.Items.Clear()
                        ddl_FieldNameOfGroup.LoadingType = CustomComboBox.CaricamentoCombo.DBCombo
                        ddl_FieldNameOfGroup.SourceDataString = New String(1) {"name", "id"}
                        ddl_FieldNameOfGroup.SourceDataTable = Dt_FillCombo
                        If ddl_FieldNameOfGroup.Items.Count > 0 Then
                            ddl_FieldNameOfGroup.SelectedIndex = 0
                        End If
                    ElseIf strGroupFieldDetail = "RELIGION" Then
                        Dt_FillCombo = New DataTable
                        ' This follows the same fetch-then-bind order as BLOOD GROUP and differs
                        ' only in the command name.
                        Using objGetMst As New BCLCommonMaster(G_ConString, "SELECT_RELIGION", strDatabaseType, 1)
                            Dt_FillCombo = objGetMst.GetMaster(0, strDatabaseType).Tables("Master_info")
                        End Using
                        ddl_FieldNameOfGroup.Items.Clear()
                        ddl_FieldNameOfGroup.LoadingType = CustomComboBox.CaricamentoCombo.DBCombo
                        ddl_FieldNameOfGroup.SourceDataString = New String(1) {"name", "id"}
                        ddl_FieldNameOfGroup.SourceDataTable = Dt_FillCombo
                        If ddl_FieldNameOfGroup.Items.Count > 0 Then
                            ddl_FieldNameOfGroup.SelectedIndex = 0
                        End If
                    ElseIf strGroupFieldDetail = "SOCIAL STATUS" Then
                        Dt_FillCombo = New DataTable
                        ' The pattern is the same again with SELECT_SOCIALSTATUS. If this fetch
                        ' throws, the combo still lists the previous field's values.
                        Using objGetMst As New BCLCommonMaster(G_ConString, "SELECT_SOCIALSTATUS", strDatabaseType, 1)
                            Dt_FillCombo = objGetMst.GetMaster(0, strDatabaseType).Tables("Master_info")
                        End Using
                        ddl_FieldNameOfGroup.Items.Clear()
                        ddl_FieldNameOfGroup.LoadingType = CustomComboBox.CaricamentoCombo.DBCombo
                        ddl_FieldNameOfGroup.SourceDataString = New String(1) {"name", "id"}
                        ddl_FieldNameOfGroup.SourceDataTable = Dt_FillCombo
                        If ddl_FieldNameOfGroup.Items.Count > 0 Then
                            ddl_FieldNameOfGroup.SelectedIndex = 0
                        End If
                    ElseIf strGroupFieldDetail = "NATIONALITY" Then
                        Dt_FillCombo = New DataTable
                        Using objGetMst As New BCLCommonMaster(G_ConString, "SELECT_NATIONALITY", strDatabaseType, 1)
                            Dt_FillCombo = objGetMst.GetMaster(0, strDatabaseType).Tables("Master_info")
                        End Using
                        ' The combo is cleared only after the fetch has returned, as in the other
                        ' fetching branches.
                        ddl_FieldNameOfGroup.Items.Clear()
                        ddl_FieldNameOfGroup.LoadingType = CustomComboBox.CaricamentoCombo.DBCombo
                        ddl_FieldNameOfGroup.SourceDataString = New String(1) {"name", "id"}
                        ddl_FieldNameOfGroup.SourceDataTable = Dt_FillCombo
                        If ddl_FieldNameOfGroup.Items.Count > 0 Then
                            ddl_FieldNameOfGroup.SelectedIndex = 0
                        End If
                    ElseIf strGroupFieldDetail = "GENDER" Then
                        ' Fixed lists are added as items under FreeIntraCode instead of being
                        ' bound to a table. The three empty strings fill the remaining item
                        ' arguments.
                        Dim Cmb_Gen(1) As MTGCComboBoxItem
                        ' Only the first argument carries the text shown. Male comes first, so the
                        ' SelectedIndex = 0 below preselects it.
                        Cmb_Gen(0) = New MTGCComboBoxItem("Male", "", "", "")
                        Cmb_Gen(1) = New MTGCComboBoxItem("Female", "", "", "")
                        ddl_FieldNameOfGroup.Items.Clear()
                        ddl_FieldNameOfGroup.LoadingType = CustomComboBox.CaricamentoCombo.FreeIntraCode
                        ' AddRange adds both items in array order, so Count becomes 2 and the
                        ' check below passes.
                        ddl_FieldNameOfGroup.Items.AddRange(Cmb_Gen)
                        If ddl_FieldNameOfGroup.Items.Count > 0 Then
                            ddl_FieldNameOfGroup.SelectedIndex = 0
                        End If
                    ElseIf strGroupFieldDetail = "EMPLOYMENT TYPE" Then
                        Dim Cmb_EmpType(1) As MTGCComboBoxItem
                        Cmb_EmpType(0) = New MTGCComboBoxItem("Permanent", "", "", "")
                        ' Permanent sits at index 0 and is therefore the preselected value.
                        Cmb_EmpType(1) = New MTGCComboBoxItem("Probation", "", "", "")
                        ddl_FieldNameOfGroup.Items.Clear()
                        ddl_FieldNameOfGroup.LoadingType = CustomComboBox.CaricamentoCombo.FreeIntraCode
                        ddl_FieldNameOfGroup.Items.AddRange(Cmb_EmpType)
                        If ddl_FieldNameOfGroup.Items.Count > 0 Then
                            ddl_FieldNameOfGroup.SelectedIndex = 0
                        End If
                    ElseIf strGroupFieldDetail.ToUpper = "OT APPLICABLE" Then
                        Dim Cmb_OT(1) As MTGCComboBoxItem
                        Cmb_OT(0) = New MTGCComboBoxItem("Yes", "", "", "")
                        Cmb_OT(1) = New MTGCComboBoxItem("No", "", "", "")
                        ddl_FieldNameOfGroup.Items.Clear()
                        ddl_FieldNameOfGroup.LoadingType = CustomComboBox.CaricamentoCombo.FreeIntraCode
                        ddl_FieldNameOfGroup.Items.AddRange(Cmb_OT)
                        If ddl_FieldNameOfGroup.Items.Count > 0 Then
                            ddl_FieldNameOfGroup.SelectedIndex = 0
                        End If
                    ElseIf strGroupFieldDetail = "AUTOSHIFT APPLICABLE" Then
                        ' Uses the same Yes/No pair as OT APPLICABLE.
                        Dim Cmb_OT(1) As MTGCComboBoxItem
                        Cmb_OT(0) = New MTGCComboBoxItem("Yes", "", "", "")
                        Cmb_OT(1) = New MTGCComboBoxItem("No", "", "", "")
                        ddl_FieldNameOfGroup.Items.Clear()
                        ddl_FieldNameOfGroup.LoadingType = CustomComboBox.CaricamentoCombo.FreeIntraCode
                        ddl_FieldNameOfGroup.Items.AddRange(Cmb_OT)
                        If ddl_FieldNameOfGroup.Items.Count > 0 Then
                            ddl_FieldNameOfGroup.SelectedIndex = 0
                        End If
                    ElseIf strGroupFieldDetail = "MARITAL STATUS" Then
                        Dim Cmb_MarrSt(1) As MTGCComboBoxItem
                        ' The item text pairs a code letter with a word, for example "M-Married".
                        ' The whole string is what the list shows.
                        Cmb_MarrSt(0) = New MTGCComboBoxItem("U-Unmarried", "", "", "")
                        Cmb_MarrSt(1) = New MTGCComboBoxItem("M-Married", "", "", "")
                        ddl_FieldNameOfGroup.Items.Clear()
                        ddl_FieldNameOfGroup.LoadingType = CustomComboBox.CaricamentoCombo.FreeIntraCode
                        ddl_FieldNameOfGroup.Items.AddRange(Cmb_MarrSt)
                        If ddl_FieldNameOfGroup.Items.Count > 0 Then
                            ddl_FieldNameOfGroup.SelectedIndex = 0
                        End If
                    ElseIf strGroupFieldDetail = "PHYSICAL STATUS" Then
                        ' This is the only fixed list with three entries, so the array bound is 2.
                        Dim Cmb_PhysicalSt(2) As MTGCComboBoxItem
                        Cmb_PhysicalSt(0) = New MTGCComboBoxItem("Good", "", "", "")
                        Cmb_PhysicalSt(1) = New MTGCComboBoxItem("Handicaped", "", "", "")
                        Cmb_PhysicalSt(2) = New MTGCComboBoxItem("Others", "", "", "")
                        ddl_FieldNameOfGroup.Items.Clear()
                        ddl_FieldNameOfGroup.LoadingType = CustomComboBox.CaricamentoCombo.FreeIntraCode
                        ' AddRange takes all three items, so Count is 3 and Good, at index 0, is
                        ' preselected.
                        ddl_FieldNameOfGroup.Items.AddRange(Cmb_PhysicalSt)
                        If ddl_FieldNameOfGroup.Items.Count > 0 Then
                            ddl_FieldNameOfGroup.SelectedIndex = 0
                        End If
                    End If
                End If
            ElseIf TC_Filteration.SelectedTab.Equals(tp_Employee_Group) = True Then
                ' Defaulted to an empty string so that strBulkGrpField.ToUpper further down cannot
                ' throw on Nothing.
                If strBulkGrpField Is Nothing Then
                    strBulkGrpField = ""
                End If
                ' Matching on this tab ignores case, but a Nothing parameter throws on ToUpper.
                ' The first tab uses plain = comparisons, which treat Nothing as an empty string
                ' and match nothing.
                If strGroupFieldDetail.ToUpper = "EMPLOYEE GROUP" Then
                    ' The combo is bound to a copy, so the cached Dt_EmpGroup is not shared with
                    ' it.
                    Dt_FillCombo = Dt_EmpGroup.Copy
                    ' The combo is cleared only after the copy is made. If Copy throws, for
                    ' instance when Dt_EmpGroup is Nothing, the old list stays in place.
                    ddl_GroupFieldDetail.Items.Clear()
                    ddl_GroupFieldDetail.LoadingType = CustomComboBox.CaricamentoCombo.DBCombo
                    ddl_GroupFieldDetail.SourceDataString = New String(1) {"name", "id"}
                    ddl_GroupFieldDetail.SourceDataTable = Dt_FillCombo
                    If ddl_GroupFieldDetail.Items.Count > 0 Then
                        ' Unlike the shift and holiday group lists, the first employee group is
                        ' chosen at once.
                        ddl_GroupFieldDetail.SelectedIndex = 0
                    End If

                ElseIf strGroupFieldDetail.ToUpper = "SHIFT GROUP" Then
                    Dt_FillCombo = New DataTable
                    Using objGetMst As New BCLCommonMaster(G_ConString, "SELECT_SHIFTGROUP", strDatabaseType, 1)
                        Dt_FillCombo = objGetMst.GetMaster(0, strDatabaseType).Tables("Master_info")
                    End Using
                    ddl_GroupFieldDetail.Items.Clear()
                    ddl_GroupFieldDetail.LoadingType = CustomComboBox.CaricamentoCombo.DBCombo
                    ddl_GroupFieldDetail.SourceDataString = New String(1) {"name", "id"}
                    ddl_GroupFieldDetail.SourceDataTable = Dt_FillCombo
                    If ddl_GroupFieldDetail.Items.Count > 0 Then
                        ' Leaves nothing selected so the user must pick a shift group. The
                        ' employee and holiday group branches differ: employee group preselects
                        ' the first item, holiday group also leaves nothing selected.
                        ddl_GroupFieldDetail.SelectedIndex = -1
                    End If

                ElseIf strBulkGrpField.ToUpper = "SHIFT GROUP" And strGroupFieldDetail <> "" Then
                    Dt_FillCombo = New DataTable
                    ' Here the parameter itself takes the place where the other branches pass a
                    ' fixed SELECT_ command name, so the caller's text decides which lookup runs.
                    Using objGetMst As New BCLCommonMaster(G_ConString, strGroupFieldDetail, strDatabaseType, 1)
                        ' strDatabaseType must hold an integer string here because of CInt;
                        ' anything else throws and ends in the message box below. intShftId is the
                        ' key for the lookup.
                        Dt_FillCombo = objGetMst.GetMasterByName(strBulkGrpField, intShftId, CInt(strDatabaseType), "SQL").Tables("Master_info")
                    End Using
                    ' The values go into the employee-tab combo, and ddl_GroupFieldDetail is left
                    ' untouched.
                    ddl_FieldNameOfGroup.Items.Clear()
                    ddl_FieldNameOfGroup.LoadingType = CustomComboBox.CaricamentoCombo.DBCombo
                    ddl_FieldNameOfGroup.SourceDataString = New String(1) {"name", "id"}
                    ddl_FieldNameOfGroup.SourceDataTable = Dt_FillCombo
                    If ddl_FieldNameOfGroup.Items.Count > 0 Then
                        ' The first value is preselected, unlike in the shift group list itself.
                        ddl_FieldNameOfGroup.SelectedIndex = 0
                    End If
                ElseIf strGroupFieldDetail.ToUpper = "HOLIDAY GROUP" Then
                    Dt_FillCombo = New DataTable
                    ' The holiday groups are fetched fresh on each call, whereas the employee
                    ' group list comes from the cached Dt_EmpGroup.
                    Using objGetMst As New BCLCommonMaster(G_ConString, "SELECT_HOLIDAYGROUP", strDatabaseType, 1)
                        Dt_FillCombo = objGetMst.GetMaster(0, strDatabaseType).Tables("Master_info")
                    End Using
                    ddl_GroupFieldDetail.Items.Clear()
                    ddl_GroupFieldDetail.LoadingType = CustomComboBox.CaricamentoCombo.DBCombo
                    ddl_GroupFieldDetail.SourceDataString = New String(1) {"name", "id"}
                    ddl_GroupFieldDetail.SourceDataTable = Dt_FillCombo
                    If ddl_GroupFieldDetail.Items.Count > 0 Then
                        ddl_GroupFieldDetail.SelectedIndex = -1
                    End If
                End If
            End If
        Catch ex As Exception
            ' Every failure, database errors included, is reported in a message box and the method
            ' returns normally. A combo may keep its old items or stay cleared, depending on where
            ' it stopped.
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region

End Class
