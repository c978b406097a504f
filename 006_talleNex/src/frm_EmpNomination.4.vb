' Handles the nominee and guardian inputs of the form: cascading country, state and city
' dropdowns, a nominee status that turns guardian details on or off, and PF, ESIC and pension
' checkboxes that unlock their share-percentage boxes. The dropdown handlers read the name typed
' or picked in a combo, look up its id in Dt_Country, Dt_Relationship or the flat
' Dt_CountryStateCity table, and store it in form-level id fields. State and city lists are
' rebuilt by filtering Dt_CountryStateCity on parent_id, and the nominee and guardian sides share
' Dt_State, Dt_City and that table's DefaultView. The flags blnLoad, blnNew and blnEdit decide
' whether lookups run and whether inputs unlock. The remaining handlers draw and repaint the form
' border, let the header drag the form and pass arrow keys to the nominee grid's column search.
Partial Public Class frm_EmpNomination
    Inherits System.Windows.Forms.Form

#Region "For User Defined Function"

    ''' <summary>
    ''' Resolves the guardian's country, state and city names to ids: the country from Dt_Country,
    ''' the state among that country's states and the city among that state's cities in
    ''' Dt_CountryStateCity. An unknown name, or a country or state with none below it, sets that
    ''' id and the ones below it to -1.
    ''' </summary>
    Private Sub Get_MasterId_CSC_G()
        Dim R() As DataRow
        Try
            ' Quotes in the name are doubled so a name with an apostrophe stays a valid filter
            ' literal; if names repeat, the first matching row wins.
            R = Dt_Country.Select("name='" & ddl_Country_G.Text.Trim.Replace("'", "''") & "'")
            If R.Length > 0 Then
                intCountryId_g = R(0)("id").ToString
            Else
                intCountryId_g = -1 : intStateId_g = -1 : intCityId_g = -1
                Exit Sub
            End If
            ' DataTable.Select searches every row of the table, so the RowFilter left on
            ' DefaultView by the dropdown handlers does not narrow these lookups.
            If Dt_CountryStateCity.Select("parent_id = " & intCountryId_g.ToString).Length > 0 Then
                R = Dt_CountryStateCity.Select("parent_id = " & intCountryId_g.ToString & " AND name='" & ddl_State_G.Text.Trim.Replace("'", "''") & "'")
                If R.Length > 0 Then
                    intStateId_g = R(0)("id").ToString
                Else
                    ' The state id becomes -1 without exiting; the city step then looks for
                    ' children of -1 and, unless some row has parent_id -1, falls to its Else and
                    ' sets the city to -1 as well.
                    intStateId_g = -1
                End If
            Else
                intStateId_g = -1 : intCityId_g = -1
                Exit Sub
            End If
            If Dt_CountryStateCity.Select("parent_id = " & intStateId_g.ToString).Length > 0 Then
                R = Dt_CountryStateCity.Select("parent_id = " & intStateId_g.ToString & " AND name='" & ddl_City_G.Text.Trim.Replace("'", "''") & "'")
                If R.Length > 0 Then
                    intCityId_g = R(0)("id").ToString
                Else
                    intCityId_g = -1
                End If
            Else
                intCityId_g = -1
            End If
        Catch ex As Exception
            ' On an exception the message is shown, and ids already set earlier in this call keep
            ' their new values.
            MsgBox(ex.Message)
        End Try
    End Sub

#End Region

#Region "Dropdown Changed Events"

    Private Sub ddl_Relationship_N_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_Relationship_N.SelectedIndexChanged
        Dim R() As DataRow
        Try
            ' While blnLoad is set the lookup is skipped and intRelationship keeps its previous
            ' value.
            If blnLoad Then Exit Sub
            R = Dt_Relationship.Select("name='" & ddl_Relationship_N.Text.Trim.Replace("'", "''") & "'")

            If R.Length > 0 Then
                intRelationship = R(0)("id").ToString
            Else
                ' An unmatched name gives 0 here, whereas Get_MasterId_CSC_G uses -1 for unknown
                ' names.
                intRelationship = 0
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ddl_Country_N_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_Country_N.SelectedIndexChanged
        Dim R() As DataRow
        Try
            If blnLoad Then Exit Sub
            R = Dt_Country.Select("name='" & ddl_Country_N.Text.Trim.Replace("'", "''") & "'")

            If R.Length > 0 Then
                intCountryId_n = R(0)("id").ToString
            Else
                ' With no match the id is 0, so the filter below becomes "parent_id = 0" and the
                ' state list holds whatever rows carry that parent.
                intCountryId_n = 0
            End If

            '----------- New State Filter
            Dt_CountryStateCity.DefaultView.RowFilter = "parent_id = " & intCountryId_n.ToString & " "
            ' RowFilter is set on the shared DefaultView of Dt_CountryStateCity, and ToTable
            ' copies the filtered rows. The guardian handlers read this same Dt_State, so it holds
            ' the states of whichever country, nominee or guardian, was changed last.
            Dt_State = Dt_CountryStateCity.DefaultView.ToTable
            ' The old state selection and items are dropped before Dt_State is bound with "name"
            ' as the shown column; the city list is not cleared here and stays until a state is
            ' selected.
            ddl_State_N.SelectedIndex = -1 : ddl_State_N.Items.Clear()
            ddl_State_N.LoadingType = CustomComboBox.CaricamentoCombo.DatiTabella
            ddl_State_N.SourceDataString = {"name"}
            ddl_State_N.SourceDataTable = Dt_State
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ddl_State_N_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_State_N.SelectedIndexChanged
        Dim R1() As DataRow
        Try
            If blnLoad Then Exit Sub
            ' Dt_State is searched rather than the whole table, so a state name only matches if it
            ' is in the last state list that was built.
            R1 = Dt_State.Select("name='" & ddl_State_N.Text.Trim.Replace("'", "''") & "'")

            If R1.Length > 0 Then
                intStateId_n = R1(0)("id").ToString
            Else
                intStateId_n = 0
            End If

            '----------- New City Filter
            Dt_CountryStateCity.DefaultView.RowFilter = "parent_id = " & intStateId_n.ToString & "  "
            ' The filter is applied on every change, but the city list is only rebuilt when a
            ' state is selected. No selection leaves the current city list in place.
            If ddl_State_N.SelectedIndex >= 0 Then
                ' ToTable copies only the rows under the chosen state, e.g. state id 12 gives the
                ' cities whose parent_id is 12.
                Dt_City = Dt_CountryStateCity.DefaultView.ToTable
                ddl_City_N.SelectedIndex = -1 : ddl_City_N.Items.Clear()
                ddl_City_N.LoadingType = CustomComboBox.CaricamentoCombo.DatiTabella
                ddl_City_N.SourceDataString = {"name"}
                ddl_City_N.SourceDataTable = Dt_City
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ddl_Country_G_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_Country_G.SelectedIndexChanged
        Dim R() As DataRow
        Try
            If blnLoad Then Exit Sub
            ' Same lookup as the nominee country but into intCountryId_g; an unmatched name also
            ' gives 0.
            R = Dt_Country.Select("name='" & ddl_Country_G.Text.Trim.Replace("'", "''") & "'")
            If R.Length > 0 Then
                intCountryId_g = R(0)("id").ToString
            Else
                intCountryId_g = 0
            End If

            '----------- New State Filter
            Dt_CountryStateCity.DefaultView.RowFilter = "parent_id = " & intCountryId_g.ToString & " "
            Dt_State = Dt_CountryStateCity.DefaultView.ToTable
            ddl_State_G.SelectedIndex = -1 : ddl_State_G.Items.Clear()
            ddl_State_G.LoadingType = CustomComboBox.CaricamentoCombo.DatiTabella
            ddl_State_G.SourceDataString = {"name"}
            ddl_State_G.SourceDataTable = Dt_State
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ddl_State_G_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_State_G.SelectedIndexChanged
        Dim R1() As DataRow
        Try
            If blnLoad Then Exit Sub
            R1 = Dt_State.Select("name='" & ddl_State_G.Text.Trim.Replace("'", "''") & "'")
            If R1.Length > 0 Then
                intStateId_g = R1(0)("id").ToString
            Else
                ' An unmatched state gives 0, so the filter below becomes "parent_id = 0".
                intStateId_g = 0
            End If
            '----------- New City Filter
            Dt_CountryStateCity.DefaultView.RowFilter = "parent_id = " & intStateId_g.ToString & "  "
            ' As on the nominee side, the city list is only rebuilt when a state is selected.
            If ddl_State_G.SelectedIndex >= 0 Then
                Dt_City = Dt_CountryStateCity.DefaultView.ToTable
                ddl_City_G.SelectedIndex = -1 : ddl_City_G.Items.Clear()
                ddl_City_G.LoadingType = CustomComboBox.CaricamentoCombo.DatiTabella
                ddl_City_G.SourceDataString = {"name"}
                ddl_City_G.SourceDataTable = Dt_City
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ddl_NomineeStatus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_NomineeStatus.SelectedIndexChanged
        Try
            ' The text is upper-cased and trimmed, so "minor" or " Handicap " also enables the
            ' guardian group.
            If ddl_NomineeStatus.Text.ToUpper.Trim = "HANDICAP" Or ddl_NomineeStatus.Text.ToUpper.Trim = "MINOR" Then
                grp_GuardianDetails.Enabled = True
            Else
                ' Any other status, empty included, wipes every guardian field before the group is
                ' disabled; the stored guardian ids are not reset here.
                txt_Name_G.Text = Nothing
                ddl_Gender_G.Text = Nothing
                txt_Address_G.Text = Nothing
                ddl_Country_G.Text = Nothing
                ddl_State_G.Text = Nothing
                ddl_City_G.Text = Nothing
                txt_Pincode_G.Text = Nothing
                txt_Phone_G.Text = Nothing
                txt_Email_G.Text = Nothing
                ddl_Gender_G.SelectedIndex = -1

                grp_GuardianDetails.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


#End Region

#Region "ChangeEvents"

    Private Sub chk_IsPf_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_IsPf.CheckedChanged
        ' The share box unlocks only when its checkbox is checked in new or edit mode; unchecking
        ' in those modes also empties the share text.
        If chk_IsPf.Checked = True And (blnNew = True Or blnEdit = True) Then
            txt_SharePer_Pf.Enabled = True
            txt_SharePer_Pf.BackColor = Color.White
        ElseIf chk_IsPf.Checked = False And (blnNew = True Or blnEdit = True) Then
            txt_SharePer_Pf.Enabled = False
            txt_SharePer_Pf.Text = ""
        Else
            ' Outside new and edit mode the box is only disabled and keeps its text, so a loaded
            ' record still shows its share.
            txt_SharePer_Pf.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Follows the PF pattern for the ESIC share box.
    ''' </summary>
    Private Sub chk_IsEsic_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_IsEsic.CheckedChanged
        If chk_IsEsic.Checked = True And (blnNew = True Or blnEdit = True) Then
            txt_SharePer_Esic.Enabled = True
            txt_SharePer_Esic.BackColor = Color.White
        ElseIf chk_IsEsic.Checked = False And (blnNew = True Or blnEdit = True) Then
            txt_SharePer_Esic.Enabled = False
            txt_SharePer_Esic.Text = ""
        Else
            txt_SharePer_Esic.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Follows the PF pattern for the pension share box.
    ''' </summary>
    Private Sub chk_IsPension_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_IsPension.CheckedChanged
        If chk_IsPension.Checked = True And (blnNew = True Or blnEdit = True) Then
            txt_SharePer_Pension.Enabled = True
            txt_SharePer_Pension.BackColor = Color.White
        ElseIf chk_IsPension.Checked = False And (blnNew = True Or blnEdit = True) Then
            txt_SharePer_Pension.Enabled = False
            txt_SharePer_Pension.Text = ""
        Else
            txt_SharePer_Pension.Enabled = False
        End If
    End Sub

#End Region

#Region "Leave Event"

    Private Sub txt_SharePer_Pf_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SharePer_Pension.Leave, txt_SharePer_Esic.Leave, txt_SharePer_Pf.Leave
        Dim objSender As TextBox
        Dim decTotalShare As Decimal = 0
        Try
            objSender = sender
            ' Val reads the leading number of the text, so "150%" gives 150 and text with no
            ' leading digits gives 0; the Double result is stored as a Decimal.
            decTotalShare = Val(Val(objSender.Text))
            ' Each box is checked against 100 on its own, with no sum across PF, ESIC and pension;
            ' focus goes back to the box, but the typed value stays.
            If decTotalShare > 100 Then
                MessageBox.Show("Entered value cannot be greater than 100", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                objSender.Focus()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region "CheckChanged Event"

    Private Sub chk_IsNominee_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_IsNominee.CheckedChanged
        Try
            ' Outside new or edit mode the Else branch runs even when the box is checked, so the
            ' three options stay unchecked and disabled.
            If chk_IsNominee.Checked = True And (blnNew = True Or blnEdit = True) Then
                chk_IsPf.Enabled = True
                chk_IsEsic.Enabled = True
                chk_IsPension.Enabled = True
            Else
                ' Unchecking a box that was checked raises its CheckedChanged, which in new or
                ' edit mode empties its share text; the boxes are cleared before they are
                ' disabled.
                chk_IsPf.Checked = False
                chk_IsEsic.Checked = False
                chk_IsPension.Checked = False
                chk_IsPf.Enabled = False
                chk_IsEsic.Enabled = False
                chk_IsPension.Enabled = False
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region "SizeChange Event"

    Private Sub BorderPaint(ByVal sender As Object, ByVal e As PaintEventArgs)
        Dim ctl As Control = CType(sender, Control)
        ' Paints only for the form itself, matched by name; Width - 1 and Height - 1 keep the
        ' right and bottom edges of the rectangle inside the form.
        If ctl.Name = Me.Name Then
            e.Graphics.DrawRectangle(Pens.Blue, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        End If
        GC.Collect()
    End Sub

    Private Sub Invalidate(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' While blnSizeChange is set, repaint requests are ignored; otherwise the whole form is
        ' marked for repaint.
        If blnSizeChange = True Then Exit Sub
        MyBase.Invalidate()
    End Sub

#End Region

#Region "Move Form Design"

    Private Sub lbl_Header_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        ' Dragging is blocked while m_Variable.blnWizardOn is true.
        If m_Variable.blnWizardOn Then Exit Sub
        ' Mouse capture is released first, and the press is then sent to the form as a non-client
        ' left-button-down, so the user can move the form by dragging the header panel.
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, 2, 0)
    End Sub

#End Region

#Region "Text Change For Grid Column"

    Private Sub txt_Search_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Try
            ' Only the four arrow keys reach GridCol_TextSerch, which receives the sender,
            ' dgv_Nominee and the key event; every other key returns at once.
            If (e.KeyCode <> Keys.Right) And (e.KeyCode <> Keys.Left) And (e.KeyCode <> Keys.Up) And (e.KeyCode <> Keys.Down) Then Exit Sub
            GridCol_TextSerch(sender, dgv_Nominee, e)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

End Class
