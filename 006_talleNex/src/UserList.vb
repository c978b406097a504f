' Shows the user list in a grid that fills its container and lets the operator delete the selected
' user. LoadUser fetches the Users table, binds it, sizes the first column and adjusts the menu
' items; a successful delete calls LoadUser again so the grid and menus reflect the change.
Imports System.Data
Imports System.Drawing.Point


Imports BCLWorkforce

Public Class UserList
    ''' <summary>
    ''' Holds the dataset from the latest LoadUser call; the grid is bound to its Users table.
    ''' </summary>
    Dim objDataSet As Data.DataSet
    Dim objUserDataSet As Data.DataSet
    Dim objUser As BCLUser

    Private Sub UserList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadUser()
        Me.Dock = DockStyle.Fill
    End Sub
   
    Public Sub LoadUser()
        '----- LoadUser() For Load Data -----
        Using objUserBcl As New BCLUser(G_ConString, "SQL")
            Try
                objDataSet = objUserBcl.GetUser("SQL")
                ' Clearing the source first drops the old binding before the new table is
                ' attached.
                dgUser.DataSource = Nothing
                dgUser.DataSource = objDataSet.Tables("Users")
                dgUser.Columns(0).Width = 1600
                MenuEnable()
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Sub

    Public Sub MenuEnable()
        '---------------- For Menu Enabled -------------
        If dgUser.Rows.Count = 1 Then
            DeleteUser.Enabled = False
            EditUser.Enabled = True
        End If
    End Sub

    Private Sub EditUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditUser.Click
        
    End Sub

    
    Private Sub DeleteUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteUser.Click
        Using objUserBcl As New BCLUser(G_ConString, "SQL")
            Try

                If MessageBox.Show("Are you sure you want to Delete?", "Comfirm", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then

                    ' The user ID comes from the first cell of the current row through its string
                    ' form; with no current row or a non-numeric value, the exception is caught
                    ' below and its message shown.
                    If objUserBcl.DeleteUser(CInt(dgUser.Rows(dgUser.CurrentRow.Index).Cells(0).Value.ToString), "SQL", "") = True Then
                        MessageBox.Show("Delete Successful !", "Delete!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        LoadUser()
                    Else
                        MessageBox.Show("Error To Delete!", "Delete!", MessageBoxButtons.OK, MessageBoxIcon.Error)

                    End If
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Sub

    Private Sub NewUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewUser.Click

     
    
    End Sub
End Class
