' Toggles the grid sort when a header is clicked and sets the toolbar buttons from the current
' user's stored permissions. Both rely on state set elsewhere: strFrmTag chooses the screen's sort
' rule, blnSort remembers the last direction, and strPermissionTag with intGlobalUserID select the
' permission row. Errors are shown to the user, not rethrown.
Option Explicit On

Imports System.Data.OleDb
Imports System.Drawing.Point
Imports System.Data.SqlClient
Imports System.Data.DataTable
Imports System.Data.DataView
Imports System.ComponentModel
Imports System.Data.DataSet
Imports BCLWorkforce
Imports System.Net.Mail
Imports CustomGridView
Imports CustomCombobox
Partial Public Class UserControlMain
    Inherits System.Windows.Forms.UserControl

    Public Delegate Sub MyClosingEventHandler()

    ''' <summary>
    ''' Every sortable screen sorts by row_num rather than by the clicked column, and successive
    ''' clicks alternate direction: with blnSort True the rows go ascending and the flag becomes
    ''' False, so the next click sorts descending.
    ''' </summary>
    Private Sub DgvMain_ColumnHeaderMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DgvMain.ColumnHeaderMouseClick
        Try
            ' For these four tags only the first column's header sorts; upper-casing the tag lets
            ' any casing match.
            If strFrmTag.ToUpper = "EMPMST" Or strFrmTag.ToUpper = "LEAVE_ENTRY" Or strFrmTag.ToUpper = "ONDUTY_ENTRY" Or strFrmTag.ToUpper = "LEAVE_ENCASHMENT" Then
                If e.ColumnIndex = 0 Then
                    If blnSort Then
                        DgvMain.Sort(DgvMain.Columns.Item("row_num"), System.ComponentModel.ListSortDirection.Ascending)
                        blnSort = False
                    Else
                        DgvMain.Sort(DgvMain.Columns.Item("row_num"), System.ComponentModel.ListSortDirection.Descending)
                        blnSort = True
                    End If
                End If
            ElseIf strFrmTag.ToUpper = "DEVICE" Then
                ' The device screen instead matches the caption CODE at any column position.
                If DgvMain.Columns(e.ColumnIndex).HeaderText.ToUpper = "CODE" Then
                    If blnSort Then
                        DgvMain.Sort(DgvMain.Columns.Item("row_num"), System.ComponentModel.ListSortDirection.Ascending)
                        blnSort = False
                    Else
                        DgvMain.Sort(DgvMain.Columns.Item("row_num"), System.ComponentModel.ListSortDirection.Descending)
                        blnSort = True
                    End If
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Fetches the user's permission rows via ASSIGN_PERMISSION, keeps the row for strPermissionTag
    ''' and copies its New, Modify, Delete, View and Export flags to the matching buttons; if no row
    ''' matches, all five are disabled.
    ''' </summary>
    Sub CheckUserPermission()
        Try
            Dim dtTable As New DataTable
            Dim dtPermission As New DataTable
            Using ObjUser As New BCLUser(G_ConString, strDbtype)
                dtTable = ObjUser.Execute_SP_User("ASSIGN_PERMISSION", strDbtype, 0, intGlobalUserID, strDbtype).Tables("User_info")
            End Using
            ' If the call returns no rows at all, the buttons keep their current state.
            If dtTable.Rows.Count > 0 Then
                dtTable.DefaultView.RowFilter = "TreeNodeName='" & strPermissionTag & "' "
                dtPermission = dtTable.DefaultView.ToTable()
                If dtPermission.Rows.Count > 0 Then
                    If dtPermission.Rows(0)("TreeNodeName") = strPermissionTag Then
                        btn_New.Enabled = CBool(dtPermission.Rows(0)("New"))
                        btn_Modify.Enabled = CBool(dtPermission.Rows(0)("Modify"))
                        btn_Delete.Enabled = CBool(dtPermission.Rows(0)("Delete"))
                        btn_View.Enabled = CBool(dtPermission.Rows(0)("View"))
                        btn_Export.Enabled = CBool(dtPermission.Rows(0)("Export"))
                    Else
                        btn_New.Enabled = False
                        btn_Modify.Enabled = False
                        btn_Delete.Enabled = False
                        btn_View.Enabled = False
                        btn_Export.Enabled = False
                    End If
                Else
                    btn_New.Enabled = False
                    btn_Modify.Enabled = False
                    btn_Delete.Enabled = False
                    btn_View.Enabled = False
                    btn_Export.Enabled = False
                End If

            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    
End Class
