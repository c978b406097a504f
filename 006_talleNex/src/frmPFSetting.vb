' Shows and saves one PF settings record in a borderless form that is dragged by its header panel.
' The constructor stores the mode (NEW, MODIFY or VIEW), the header, the record id and a table
' holding the selected record. Load then fills the combos, copies row 0 of that table into the
' controls, and locks them in VIEW. Save runs CheckControl first, then AddPFConfig or
' UpdatePFconfig, and each builds a single row in the dataset that BCLCommonMaster hands out. A
' key filter limits the six account boxes to at most two whole digits and two decimals.
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions

Public Class frmPFSetting
    ''' <summary>
    ''' The parameterized constructor sets these before InitializeComponent, and Load and
    ''' CheckControl read strCallType to choose the mode.
    ''' </summary>
    Dim strCallType, strFormHeader, strNewText, strShowMessage As String
    ''' <summary>
    ''' intPFId identifies the record for the duplicate checks and the update; NEW mode overwrites
    ''' it in Load, and AddPFConfig fetches it again just before insert.
    ''' </summary>
    Dim intMaxCompId, intUserID, intApplied, intPFId As Integer
    Dim i As Integer
    ''' <summary>
    ''' The constructor replaces this empty table with its argument, which may be Nothing; only row
    ''' 0 is ever read, by Fill_Data and by the MODIFY branch of CheckControl.
    ''' </summary>
    Dim Dt_SelectedMaster As New DataTable
    Dim strDatabaseType As String
    ''' <summary>
    ''' blnNew and blnEdit pick the save path; VIEW sets neither, so btn_Save_Click does nothing in
    ''' that mode.
    ''' </summary>
    Dim blnLoad, blnNew, blnEdit, blnVisible As Boolean
    Dim objDataset As DataSet

    ''' <summary>
    ''' Sending WM_NCLBUTTONDOWN with HT_CAPTION makes Windows treat a click as one on the title
    ''' bar, so it starts a window move.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    <DllImport("user32.dll", EntryPoint:="SendMessage")> _
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

    ''' <summary>
    ''' Mouse down gives the panel the mouse capture, which must be released before the synthetic
    ''' caption message can start the drag.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="ReleaseCapture")> _
    Public Shared Function ReleaseCapture() As Boolean
    End Function

    ''' <summary>
    ''' Draws a one-pixel blue frame. Width - 1 and Height - 1 keep the right and bottom edges
    ''' inside the client area, because DrawRectangle paints one pixel past the given size.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim c As Control = CType(sender, Control)
        If c.Name = Me.Name Then
            Using borderPen As New Pen(Color.Blue)
                e.Graphics.DrawRectangle(borderPen, _
                   New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
        End If
        System.GC.Collect()
    End Sub

    ''' <summary>
    ''' Wired to Resize so the whole form repaints and BorderPaint draws the frame at the new size
    ''' instead of leaving old edge lines behind; MyBase reaches the Control method rather than this
    ''' same-named handler.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As System.Object, ByVal e As System.EventArgs)
		MyBase.Invalidate()
	End Sub

	Private Sub pnl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
		ReleaseCapture()
		SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
	End Sub
	''' <summary>
	''' fill_combo must run before Fill_Data so the lists exist when stored texts are put into the
	''' combos. If strCallType is Nothing (designer constructor), ToUpper throws and the Catch only
	''' shows the message.
	''' </summary>
	Private Sub frm_PfSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
		Try
			Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, Nothing, gGridRowColor, gGridRowAltColor)
			lbl_Header.Text = strFormHeader
			' checkBox_state reads blnNew, so it must come after blnNew is set for the new record
			' to start active.
			If strCallType.ToUpper = "NEW" Then
				blnNew = True
				blnEdit = False
				intPFId = LoadMaxAllowId()
				fill_combo()
				txt_pfname.Focus()
				Call checkBox_state()
			End If
			' This is a separate If, so a NEW call is tested again here and matches neither
			' branch.
			If strCallType.ToUpper = "MODIFY" Then
				Call fill_combo()
				blnNew = False
				blnEdit = True
				Call Fill_Data()
			ElseIf strCallType.ToUpper = "VIEW" Then
				Call fill_combo()
				Call Fill_Data()
				Enable_False(Me)
				btn_Save.Enabled = False
				chk_epfcalc.Enabled = False
				chk_isactive.Enabled = False
			End If
			' In wizard mode the border handlers are not attached, and Save and Exit are hidden.
			If m_Variable.blnWizardOn = False Then
				AddHandler Me.Paint, AddressOf BorderPaint
				AddHandler Me.Resize, AddressOf Invalidate
			Else
				btn_Save.Visible = False
				btn_Exit.Visible = False
			End If
		Catch ex As Exception
			MsgBox(ex.Message)
		End Try
	End Sub
	''' <summary>
	''' Only ever checks the box and never clears it, so in edit modes the box keeps whatever
	''' Fill_Data set.
	''' </summary>
	Public Sub checkBox_state()
		If blnNew = True Then
			chk_isactive.Checked = True
		End If
	End Sub
	''' <summary>
	''' Copies row 0 field by field into the controls and turns DBNull into an empty string. An
	''' empty table leaves every control as Load set it. The Catch stops at the first failing field,
	''' so later fields stay unfilled.
	''' </summary>
	Public Sub Fill_Data()
		Try
			If Dt_SelectedMaster.Rows.Count > 0 Then
				txt_pfname.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("pf_name")), "", Dt_SelectedMaster.Rows(0).Item("pf_name").ToString.Trim)
				dpl_ApplDate.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("pf_appldate")), "", Dt_SelectedMaster.Rows(0).Item("pf_appldate").ToString.Trim)
				txt_pfoffcname.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("pf_office")), "", Dt_SelectedMaster.Rows(0).Item("pf_office").ToString.Trim)
				txt_penswages.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("pension_wages")), "", Dt_SelectedMaster.Rows(0).Item("pension_wages").ToString.Trim)
				txt_pensamnt.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("pension_amount")), "", Dt_SelectedMaster.Rows(0).Item("pension_amount").ToString.Trim)
				txt_emplac1.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("ac01")), "", Dt_SelectedMaster.Rows(0).Item("ac01").ToString.Trim)
				txt_pensac10.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("ac10")), "", Dt_SelectedMaster.Rows(0).Item("ac10").ToString.Trim)
				txt_adminac2.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("ac2")), "", Dt_SelectedMaster.Rows(0).Item("ac2").ToString.Trim)
				txt_emplrac1.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("emplr_contr")), "", Dt_SelectedMaster.Rows(0).Item("emplr_contr").ToString.Trim)
				txt_insurac21.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("ac21")), "", Dt_SelectedMaster.Rows(0).Item("ac21").ToString.Trim)
				txt_adminac22.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("ac22")), "", Dt_SelectedMaster.Rows(0).Item("ac22").ToString.Trim)
				ddl_roundoff_type.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("pf_roundoff")), "", Dt_SelectedMaster.Rows(0).Item("pf_roundoff").ToString.Trim)
				ddl_ac21wages.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("wages_ac21")), "", Dt_SelectedMaster.Rows(0).Item("wages_ac21").ToString.Trim)
				ddl_ac2wages.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("ac2_amt_base")), "", Dt_SelectedMaster.Rows(0).Item("ac2_amt_base").ToString.Trim)
				ddl_ac22wages.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("ac22_amt_base")), "", Dt_SelectedMaster.Rows(0).Item("ac22_amt_base").ToString.Trim)
				txt_emplwages.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("pf_emp_wages")), "", Dt_SelectedMaster.Rows(0).Item("pf_emp_wages").ToString.Trim)
				txt_emplrwages.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("pf_employer_wages")), "", Dt_SelectedMaster.Rows(0).Item("pf_employer_wages").ToString.Trim)
				ddl_frm12adata.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("PF_Form12A_Data")), "", Dt_SelectedMaster.Rows(0).Item("PF_Form12A_Data").ToString.Trim)
				txt_minchrgac2.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("MIN_AMT_AC2")), "", Dt_SelectedMaster.Rows(0).Item("MIN_AMT_AC2").ToString.Trim)
				txt_minchrgac22.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("MIN_AMT_AC22")), "", Dt_SelectedMaster.Rows(0).Item("MIN_AMT_AC22").ToString.Trim)
				' Unlike the other fields, epf_calc and is_active get no DBNull test: a null there
				' makes the comparison throw, which skips the remaining fields, including remarks.
				chk_epfcalc.Checked = IIf(Dt_SelectedMaster.Rows(0).Item("epf_calc") = True, True, False)
				chk_isactive.Checked = IIf(Dt_SelectedMaster.Rows(0).Item("is_active") = True, True, False)
				txt_remarks.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("remarks")), "", Dt_SelectedMaster.Rows(0).Item("remarks").ToString.Trim)
			End If
		Catch ex As Exception
			MsgBox(ex.Message)
		End Try

	End Sub
	''' <summary>
	''' Each combo is rebuilt from a fixed list and set to its first item. Clear comes before
	''' AddRange so repeated calls don't duplicate entries. The combos are set to -1 first so no
	''' stale selection points into the cleared list.
	''' </summary>
	Public Sub fill_combo()
		Dim arrItems As MTGCComboBoxItem()
		With ddl_roundoff_type
			' The bound in New T(2) is the upper index, so this array holds three items, 0 to 2.
			arrItems = New MTGCComboBoxItem(2) {}
			arrItems(0) = New MTGCComboBoxItem("Normal", "", "", "")
			arrItems(1) = New MTGCComboBoxItem("Lower", "", "", "")
			arrItems(2) = New MTGCComboBoxItem("Upper", "", "", "")
            ddl_roundoff_type.Items.Clear()
			.LoadingType = CaricamentoCombo.Manual
			.Items.AddRange(arrItems)
			.SelectedIndex = 0
		End With
		With ddl_ac21wages
			arrItems = New MTGCComboBoxItem(1) {}
			arrItems(0) = New MTGCComboBoxItem("A/C-1", "", "", "")
			arrItems(1) = New MTGCComboBoxItem("A/C-2", "", "", "")
            ddl_ac21wages.SelectedIndex = -1
            ddl_ac21wages.Items.Clear()
			.LoadingType = CaricamentoCombo.Manual
			.Items.AddRange(arrItems)
			.SelectedIndex = 0
		End With
		' Reuses the array built for ddl_ac21wages, so both combos offer A/C-1 and A/C-2;
		' reassigning arrItems above this block changes this list too.
		With ddl_ac22wages
            ddl_ac22wages.SelectedIndex = -1
            ddl_ac22wages.Items.Clear()
			.LoadingType = CaricamentoCombo.Manual
			.Items.AddRange(arrItems)
			.SelectedIndex = 0
		End With
		With ddl_ac2wages
			arrItems = New MTGCComboBoxItem(1) {}
			arrItems(0) = New MTGCComboBoxItem("Employee Wages", "", "", "")
			arrItems(1) = New MTGCComboBoxItem("Employer Wages", "", "", "")
            ddl_ac2wages.SelectedIndex = -1
            ddl_ac2wages.Items.Clear()
			.LoadingType = CaricamentoCombo.Manual
			.Items.AddRange(arrItems)
			.SelectedIndex = 0
		End With
		With ddl_frm12adata
			Dim arr As MTGCComboBoxItem()
			arr = New MTGCComboBoxItem(1) {}
			arr(0) = New MTGCComboBoxItem("Current Month", "", "", "")
			arr(1) = New MTGCComboBoxItem("Previous Month", "", "", "")
            .SelectedIndex = -1
            .Items.Clear()
			.LoadingType = CaricamentoCombo.Manual
			.Items.AddRange(arr)
			.SelectedIndex = 0
		End With
		' Only month and year are shown, so the day is not in the Text that the save methods and
		' the duplicate checks parse with Convert.ToDateTime.
		dpl_ApplDate.Format = DateTimePickerFormat.Custom
		dpl_ApplDate.CustomFormat = "MMM/yyyy"
	End Sub
	''' <summary>
	''' Returns the next id from GetMaxMasterID. If that throws, the message is shown and the 0
	''' assigned at the start is returned.
	''' </summary>
	Public Function LoadMaxAllowId() As Integer
		LoadMaxAllowId = 0
		Using obj As New BCLWorkforce.BCLCommonMaster(G_ConString, "PF", strDatabaseType, 1)
			Try
				Return obj.GetMaxMasterID(strDatabaseType)

			Catch ex As Exception
				MessageBox.Show(ex.Message.ToString)
			End Try

		End Using
	End Function

	''' <summary>
	''' Designer constructor: strCallType stays Nothing, so Load reaches no mode branch.
	''' </summary>
	Public Sub New()
		' This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	''' <summary>
	''' Fields are set before InitializeComponent, and Load runs later and reads them. strDbType
	''' defaults to "SQL" and goes to every BCLCommonMaster call.
	''' </summary>
	Public Sub New(ByVal CallType As String, ByVal frmHeaderName As String, Optional ByVal intMst_Id As Integer = 0, Optional ByVal Dt_Selected_Record As DataTable = Nothing, Optional ByVal strAddText As String = "", Optional ByVal strDbType As String = "SQL")
		strCallType = CallType
		strNewText = strAddText
		intPFId = intMst_Id
		Dt_SelectedMaster = Dt_Selected_Record
		strFormHeader = frmHeaderName
		strDatabaseType = strDbType
		' This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub

	Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
		Me.Close()
	End Sub
	''' <summary>
	''' Validation comes first. A new record needs a Yes, then closes only if AddPFConfig returned
	''' True; on failure the form stays open with AddPFConfig's own message shown.
	''' </summary>
	Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
		If CheckControl() = False Then
			Exit Sub
		End If
		If blnNew Then
			If MessageBox.Show(ConfirmationMessage(m_Variable.MessageBoxMessage.Save), GetCaption(m_Variable.Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
				If AddPFConfig() = True Then
					MessageBox.Show(ResultMessage(m_Variable.MessageBoxMessage.Save), GetCaption(m_Variable.Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
					Me.Close()
				End If
			End If
		ElseIf blnEdit Then
			' The empty wizard branch skips the Yes/No prompt and falls through to the update;
			' outside the wizard, any answer but Yes leaves without saving.
			If m_Variable.blnWizardOn = True Then

			ElseIf MessageBox.Show(ConfirmationMessage(m_Variable.MessageBoxMessage.Update), GetCaption(m_Variable.Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
				Exit Sub
			End If
			If UpdatePFconfig() = True Then
				If m_Variable.blnWizardOn = False Then
					MessageBox.Show(ResultMessage(m_Variable.MessageBoxMessage.Update), GetCaption(m_Variable.Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
				End If
				Me.Close()
			Else
				' Shown after UpdatePFconfig has already shown its own exception message, so a
				' failed update gives two boxes.
				MessageBox.Show("Error during Update Process !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
			End If
		End If
	End Sub
	''' <summary>
	''' Builds one new row in the "Master_info" table of a fresh dataset and passes it to AddMaster.
	''' Empty numeric boxes become 0; other text goes in trimmed and is left to the column to
	''' convert. True is returned only when AddMaster succeeds; any exception, including the one
	''' thrown below, shows its message and the function returns its default False.
	''' </summary>
	Public Function AddPFConfig() As Boolean
		Try
			Using obj As New BCLWorkforce.BCLCommonMaster(G_ConString, "PF", strDatabaseType, 1)
				Dim Dt_row As DataRow
				objDataset = obj.GetNewMasterDS
				Dt_row = objDataset.Tables("Master_info").NewRow
				' The id is fetched again here instead of reusing the one Load took, so the row
				' gets the value current at save time.
				intPFId = obj.GetMaxMasterID(strDatabaseType)
				Dt_row.Item("pf_id") = intPFId
				Dt_row.Item("pf_name") = txt_pfname.Text.Trim
				Dt_row.Item("pf_appldate") = Convert.ToDateTime(dpl_ApplDate.Text.Trim)
				Dt_row.Item("pf_office") = txt_pfoffcname.Text.Trim
				Dt_row.Item("pension_wages") = IIf(String.IsNullOrEmpty(txt_penswages.Text), 0, txt_penswages.Text.Trim)
				Dt_row.Item("pension_amount") = IIf(String.IsNullOrEmpty(txt_pensamnt.Text), 0, txt_pensamnt.Text.Trim)
				Dt_row.Item("ac01") = IIf(String.IsNullOrEmpty(txt_emplac1.Text), 0, txt_emplac1.Text.Trim)
				Dt_row.Item("ac10") = IIf(String.IsNullOrEmpty(txt_pensac10.Text), 0, txt_pensac10.Text.Trim)
				Dt_row.Item("ac2") = IIf(String.IsNullOrEmpty(txt_adminac2.Text), 0, txt_adminac2.Text.Trim)
				Dt_row.Item("emplr_contr") = IIf(String.IsNullOrEmpty(txt_emplrac1.Text), 0, txt_emplrac1.Text.Trim)
				Dt_row.Item("ac21") = IIf(String.IsNullOrEmpty(txt_insurac21.Text), 0, txt_insurac21.Text.Trim)
				Dt_row.Item("ac22") = IIf(String.IsNullOrEmpty(txt_adminac22.Text), 0, txt_adminac22.Text.Trim)
				Dt_row.Item("pf_roundoff") = ddl_roundoff_type.Text.Trim
				Dt_row.Item("wages_ac21") = ddl_ac21wages.Text.Trim
				Dt_row.Item("ac2_amt_base") = ddl_ac2wages.Text.Trim
				Dt_row.Item("ac22_amt_base") = ddl_ac22wages.Text.Trim
				Dt_row.Item("pf_emp_wages") = IIf(String.IsNullOrEmpty(txt_emplwages.Text), 0, txt_emplwages.Text.Trim)
				Dt_row.Item("pf_employer_wages") = IIf(String.IsNullOrEmpty(txt_emplrwages.Text), 0, txt_emplrwages.Text.Trim)
				Dt_row.Item("PF_Form12A_Data") = ddl_frm12adata.Text.Trim
				Dt_row.Item("MIN_AMT_AC2") = IIf(String.IsNullOrEmpty(txt_minchrgac2.Text), 0, txt_minchrgac2.Text.Trim)
				Dt_row.Item("MIN_AMT_AC22") = IIf(String.IsNullOrEmpty(txt_minchrgac22.Text), 0, txt_minchrgac22.Text.Trim)
				Dt_row.Item("epf_calc") = IIf(chk_epfcalc.Checked, True, False)
				' Stores the CheckState value, not the Boolean used for epf_calc, so the column
				' converts it (Checked is 1, Unchecked 0).
				Dt_row.Item("is_active") = chk_isactive.CheckState
				' An insert sets only the creation pair and leaves mdate and muser as DBNull; the
				' update sets the other pair.
				Dt_row.Item("cdate") = DateTime.Now
				Dt_row.Item("mdate") = DBNull.Value
				Dt_row.Item("cuser") = m_Variable.intGlobalUserID
				Dt_row.Item("muser") = DBNull.Value
				Dt_row.Item("remarks") = txt_remarks.Text.Trim
				objDataset.Tables("Master_info").Rows.Add(Dt_row)
				If obj.AddMaster(objDataset, strDatabaseType) = False Then
					Throw New Exception("Insert PF Setting Failed")
				Else
					Return True
				End If
			End Using
		Catch ex As Exception
			MsgBox(ex.Message)
		End Try
	End Function
	''' <summary>
	''' Same row build as AddPFConfig, but the row carries the intPFId passed to the constructor and
	''' sets mdate and muser. cdate and cuser are not assigned, so they keep the new row's defaults.
	''' </summary>
	Public Function UpdatePFconfig() As Boolean
		Try
			Using obj As New BCLWorkforce.BCLCommonMaster(G_ConString, "PF", strDatabaseType, 1)
				Dim Dt_row As DataRow
				objDataset = obj.GetNewMasterDS
				Dt_row = objDataset.Tables("Master_info").NewRow
				Dt_row.Item("pf_id") = intPFId
				Dt_row.Item("pf_name") = txt_pfname.Text.Trim
				Dt_row.Item("pf_appldate") = Convert.ToDateTime(dpl_ApplDate.Text.Trim)
				Dt_row.Item("pf_office") = txt_pfoffcname.Text.Trim
				Dt_row.Item("pension_wages") = IIf(String.IsNullOrEmpty(txt_penswages.Text), 0, txt_penswages.Text.Trim)
				Dt_row.Item("pension_amount") = IIf(String.IsNullOrEmpty(txt_pensamnt.Text), 0, txt_pensamnt.Text.Trim)
				Dt_row.Item("ac01") = IIf(String.IsNullOrEmpty(txt_emplac1.Text), 0, txt_emplac1.Text.Trim)
				Dt_row.Item("ac10") = IIf(String.IsNullOrEmpty(txt_pensac10.Text), 0, txt_pensac10.Text.Trim)
				Dt_row.Item("ac2") = IIf(String.IsNullOrEmpty(txt_adminac2.Text), 0, txt_adminac2.Text.Trim)
				Dt_row.Item("emplr_contr") = IIf(String.IsNullOrEmpty(txt_emplrac1.Text), 0, txt_emplrac1.Text.Trim)
				Dt_row.Item("ac21") = IIf(String.IsNullOrEmpty(txt_insurac21.Text), 0, txt_insurac21.Text.Trim)
				Dt_row.Item("ac22") = IIf(String.IsNullOrEmpty(txt_adminac22.Text), 0, txt_adminac22.Text.Trim)
				Dt_row.Item("pf_roundoff") = ddl_roundoff_type.Text.Trim
				Dt_row.Item("wages_ac21") = ddl_ac21wages.Text.Trim
				Dt_row.Item("ac2_amt_base") = ddl_ac2wages.Text.Trim
				Dt_row.Item("ac22_amt_base") = ddl_ac22wages.Text.Trim
				Dt_row.Item("pf_emp_wages") = IIf(String.IsNullOrEmpty(txt_emplwages.Text), 0, txt_emplwages.Text.Trim)
				Dt_row.Item("pf_employer_wages") = IIf(String.IsNullOrEmpty(txt_emplrwages.Text), 0, txt_emplrwages.Text.Trim)
				Dt_row.Item("PF_Form12A_Data") = ddl_frm12adata.Text.Trim
				Dt_row.Item("MIN_AMT_AC2") = IIf(String.IsNullOrEmpty(txt_minchrgac2.Text), 0, txt_minchrgac2.Text.Trim)
				Dt_row.Item("MIN_AMT_AC22") = IIf(String.IsNullOrEmpty(txt_minchrgac22.Text), 0, txt_minchrgac22.Text.Trim)
				Dt_row.Item("epf_calc") = IIf(chk_epfcalc.Checked, True, False)
				Dt_row.Item("is_active") = chk_isactive.CheckState
				Dt_row.Item("mdate") = DateTime.Now
				Dt_row.Item("muser") = m_Variable.intGlobalUserID
				Dt_row.Item("remarks") = txt_remarks.Text.Trim
				objDataset.Tables("Master_info").Rows.Add(Dt_row)
				If obj.UpdateMaster(objDataset, strDatabaseType) = False Then
					Throw New Exception("Update PF Setting Failed")
				Else
					Return True
				End If
			End Using
		Catch ex As Exception
			MsgBox(ex.Message)
		End Try
	End Function
	''' <summary>
	''' Every check must pass for True. The checks run in order: required fields, duplicate name,
	''' duplicate date, then a month change in MODIFY. A failed name check leaves the If with no
	''' Return, and each Exit Function returns the default False. A field check fails when
	''' IsInvalidField returns False.
	''' </summary>
	Public Function CheckControl() As Boolean
		ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
		If Not IsInvalidField(txt_pfname, ep, "Please Enter Setup Name !", "Setup Name Can't be Blank") Then
		ElseIf Not IsInvalidField(ddl_roundoff_type, ep, "Please select round off type !", "Can't be Blank") Then
			Exit Function
		ElseIf Not IsInvalidField(ddl_ac21wages, ep, "Please select A/C-21 Wages !", "Can't be Blank") Then
			Exit Function
		ElseIf Not IsInvalidField(ddl_ac2wages, ep, "Please select A/C-2 Wages !", "Can't be Blank") Then
			Exit Function
		ElseIf Not IsInvalidField(ddl_ac22wages, ep, "Please select A/C-22 Wages !", "Can't be Blank") Then
			Exit Function
		ElseIf Not IsInvalidField(ddl_frm12adata, ep, "Please select form 12A Data month !", "Can't be Blank") Then
			Exit Function
		ElseIf IsAlreadyExistEmpCode(CStr(txt_pfname.Text.Trim), CStr(intPFId.ToString)) Then
			MessageBox.Show("Please Check Setup Name....", "Duplicate Setup Name", MessageBoxButtons.OK, MessageBoxIcon.Error)
			txt_pfname.Focus()
			Exit Function
		ElseIf IsAlreadyExistAppldate(Convert.ToDateTime(dpl_ApplDate.Text.Trim), CStr(intPFId.ToString)) Then
			MessageBox.Show("Please Check Date....", "Duplicate Date", MessageBoxButtons.OK, MessageBoxIcon.Error)
			dpl_ApplDate.Focus()
			Exit Function
		Else
			If strCallType.ToUpper = "MODIFY" Then
				' Validate_AppDate runs only when the month or year changed. Stored 15 Mar 2024
				' with the picker on any day in Mar 2024 skips it; Apr 2024 runs it, and a
				' non-empty message blocks the save.
				Dim dt As Date = CDate(Dt_SelectedMaster.Rows(0).Item("pf_appldate"))
				If (dt.Month <> dpl_ApplDate.Value.Month) Or (dt.Year <> dpl_ApplDate.Value.Year) Then
					strShowMessage = Validate_AppDate(1001, 0, "EPF", "", strDatabaseType)
					If strShowMessage.Length > 0 Then
						MessageBox.Show(strShowMessage, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
						Return False
					End If
				End If
			End If
			Return True
		End If
	End Function
	''' <summary>
	''' The result comes from txt_pfname, intPFId and the picker, not from the two parameters; flag
	''' 0 marks the name check.
	''' </summary>
	Public Function IsAlreadyExistEmpCode(ByVal esicNm As String, ByVal strESICcode As String) As Boolean
		Using obj As New BCLWorkforce.BCLCommonMaster(G_ConString, "PF", strDatabaseType, 1)
			Return obj.IsAlreadyMasterName(txt_pfname.Text.Trim, CInt(intPFId.ToString), 0, strDatabaseType, Convert.ToDateTime(dpl_ApplDate.Text.Trim))
		End Using
	End Function
	''' <summary>
	''' Same query as IsAlreadyExistEmpCode with flag 1, the date check, and it too ignores its
	''' parameters.
	''' </summary>
	Public Function IsAlreadyExistAppldate(ByVal EsicDt As Date, ByVal strESICcode As String) As Boolean
		Using obj As New BCLWorkforce.BCLCommonMaster(G_ConString, "PF", strDatabaseType, 1)
			Return obj.IsAlreadyMasterName(txt_pfname.Text.Trim, CInt(intPFId.ToString), 1, strDatabaseType, Convert.ToDateTime(dpl_ApplDate.Text.Trim))
		End Using
	End Function
	''' <summary>
	''' Regex.Match succeeds on a match anywhere in the text unless expr is anchored. On failure the
	''' control is focused and False is returned.
	''' </summary>
	Public Function ShowMatch(ByVal ctl As Control, ByVal expr As String) As Boolean
		Dim m As Match = Regex.Match(ctl.Text, expr)
		If m.Success Then
			Return True
		Else
			MessageBox.Show("Allowed between  00.00% and 99.99%  e.g.  99.99 | 9 | .09", "Payroll Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
			ctl.Focus()
			Return False
		End If
	End Function

	''' <summary>
	''' Shared by the six account boxes. It checks the current Text plus the key, ignoring caret
	''' position. Control keys such as Backspace pass the first stage; other non-digit, non-dot keys
	''' are refused.
	''' </summary>
	Private Sub txt_enterval_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_adminac22.KeyPress, txt_adminac2.KeyPress, txt_insurac21.KeyPress, txt_pensac10.KeyPress, txt_emplrac1.KeyPress, txt_emplac1.KeyPress
		e.Handled = False
		Dim txtbox = CType(sender, TextBox)
		Dim keyInput As Char = e.KeyChar
		Dim dotIndex As Integer = 0
		Dim afterDotIndNum As Integer = 0

		' A digit is kept only if the text with it appended still parses as a number.
		If (IsNumeric(e.KeyChar)) And (e.KeyChar <> "-") Then
			e.Handled = Not IsNumeric(txtbox.Text + e.KeyChar)
		ElseIf e.KeyChar = "." Then
			' "12" plus "." gives "12." which parses, so the dot is accepted; "1.5" plus "." gives
			' "1.5." which does not, so a second dot is refused.
			If (txtbox.SelectedText = ".") Or (IsNumeric(txtbox.Text + e.KeyChar)) Then

			Else
				e.Handled = True
				Exit Sub
			End If
		Else
			If Not (Char.IsControl(e.KeyChar)) Then
				e.Handled = True
			End If
		End If

		' 'Se ce il punto
		dotIndex = txtbox.Text.IndexOf(".")
		' Blocks a printable key when the text already has a dot after the first character with
		' two or more characters from the dot on, e.g. "12.34"; below, only a digit typed over a
		' selection is let through again.
		If ((dotIndex > 0) AndAlso ((txtbox.Text.Substring(dotIndex).Length > 2) And Not (Char.IsControl(e.KeyChar)))) Then
			e.Handled = True
		End If
		' With two characters, a dot in second place lets a digit or control key through so "9."
		' can take its decimals; otherwise a third digit is refused, keeping the whole part at two
		' digits, e.g. "99" refuses "9".
		If txtbox.Text.Length = 2 Then
			If dotIndex = 1 Then
				e.Handled = Not IsNumeric(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar)
			ElseIf IsNumeric(e.KeyChar) Then
				e.Handled = True 'andrebbe a 99
			End If
		ElseIf txtbox.Text.Length >= 3 AndAlso IsNumeric(e.KeyChar) AndAlso txtbox.SelectionLength > 0 Then
            e.Handled = False
        End If
    End Sub
End Class
