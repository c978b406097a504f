' Sets up an entry form for an allowance or deduction master record, using a tag and call type
' passed through the constructor. The constructor stores the call type, tag, header, selected
' record and database type, and the Load handler reads them to apply the theme and load slab names
' into the formula combo. It then prepares the form for a new, modified or viewed record. New
' records take their id and print sequence from maximum-id queries, while modify and view fill the
' controls from the selected record. Load errors are shown as messages, not rethrown.
Imports BCLWorkforce
Imports BCLWorkforce.BCLCommonMaster


Partial Public Class frm_AllowanceMaster
    Inherits System.Windows.Forms.Form

    Dim Dt_SelectedMaster As New DataTable
    Dim Dt_Slab As New DataTable
    Dim Dt_SlabName As New DataTable
    Dim Dt_Filter As New DataTable
    Dim Dt_Allowance As New DataTable
    Dim Dt_Record As New DataTable
    Dim strallowformula As String = String.Empty
    Dim strformulaID As String = String.Empty
    Dim toggle As Boolean = False

    Private Sub frm_AllowanceMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            Call Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, gBorderColor, gGridRowColor, gGridRowAltColor)
            lbl_Header.Text = strFormHeader
            ' Get_Slab must run before Fill_Slab_DataTable, because the combo binds to whichever
            ' table Dt_Slab holds at that moment.
            Call Get_Slab()
            Call Fill_Slab_DataTable()
            Call set_Radio_Btn()
            pnl_Formula.Visible = False
            ' The tag is upper-cased here, so either "d" or "D" switches the form to deduction
            ' setup.
            If strFormTag.ToUpper = "D" Then
                Call Ded_master()
            End If

            If strCallType.ToUpper = "NEW" Then
                blnNew = True
                blnEdit = False
                Clear_Control(Me)
                ddl_Calc_Type.Focus()
                fill_combo()
                ' A new record takes its id and its print sequence from the two maximum-id
                ' queries; if either query fails, that value comes back as 0.
                intAllowanceId = LoadMaxAllowId()
                txt_PrtSeq.Text = LoadMaxSeq()
                blnFill = True
                CheckBox_AutoFill()
            End If
            If strCallType.ToUpper = "MODIFY" Then
                blnNew = False
                blnEdit = True
                blnFill = True
                ' MODIFY needs a selected-record table with at least one row; otherwise this line
                ' throws, and the Catch below shows the message with the form only partly set up.
                intAllowanceId = CInt(Dt_SelectedMaster.Rows(0)("id"))
                fill_combo()
                check_basic()
                Fill_Data()
                txt_Allowance_name.Focus()
                Me.pnl_Formula.Visible = False
                ' For ids in this fixed set, only the name, calculation mode, calculation type and
                ' allowance selector are locked; the other fields stay editable.
                If intAllowanceId = 1001 Or intAllowanceId = 1002 Or intAllowanceId = 1003 Or intAllowanceId = 1004 Or intAllowanceId = 1005 Or intAllowanceId = 1006 Or intAllowanceId = 1007 Or intAllowanceId = 1008 Then
                    txt_Allowance_name.Enabled = False
                    ddl_Calc_Mode.Enabled = False
                    ddl_Calc_Type.Enabled = False
                    btn_SelectAllowance.Enabled = False
                End If

            ElseIf strCallType.ToUpper = "VIEW" Then
                fill_combo()
                Call Fill_Data()
                Call Enable_False(Me)
                Call set_Radio_Btn()
                btn_Save.Enabled = False
                btn_SelectAllowance.Enabled = False
                chk_isactive.Enabled = False
            End If
            ' Outside wizard mode the form paints its own border and repaints on resize; in wizard
            ' mode the save and exit buttons are hidden instead.
            If Not m_Variable.blnWizardOn Then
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
    Public Sub Get_Slab()
        Try
            ' The table is reset first, so a failed query leaves an empty table rather than the
            ' previous slabs.
            Dt_Slab = New DataTable
            Using objMaster As New BCLCommonMaster(m_Variable.G_ConString, "SLAB", strDatabaseType, 1)
                Dt_Slab = objMaster.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Public Sub Fill_Slab_DataTable()
        With ddl_formula
            .LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            ' Only the "name" column of the slab table is shown in the combo.
            .SourceDataString = New String() {"name"}
            .SourceDataTable = Dt_Slab
        End With
    End Sub


    Public Function LoadMaxAllowId() As Integer
        Dim intMaxId As Integer
        Using objMaster As New BCLCommonMaster(m_Variable.G_ConString, strFormTag, strDatabaseType, 1)
            Try
                ' On failure the message is shown and 0, the Integer default, is returned.
                intMaxId = objMaster.GetMaxMasterID(strDatabaseType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
        Return intMaxId
    End Function

    Public Function LoadMaxSeq() As Integer
        Dim strTableName As String
        Dim intMaxId As Integer
        strTableName = ""
        ' This test is case-sensitive: only "D" picks the DSEQ table, and any other tag, including
        ' "d" or an empty string, uses ESEQ.
        If strFormTag = "D" Then
            strTableName = "DSEQ"
        Else
            strTableName = "ESEQ"
        End If

        Using objMaster As New BCLCommonMaster(m_Variable.G_ConString, strTableName, strDatabaseType, 1)
            Try
                intMaxId = objMaster.GetMaxMasterID(strDatabaseType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
        Return intMaxId
    End Function

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Sub New(ByVal CallType As String, ByVal frmHeaderName As String, Optional ByVal intMst_Id As Integer = 0, Optional ByVal Dt_Selected_Record As DataTable = Nothing, Optional ByVal strTagType As String = "", Optional ByVal strDbType As String = "SQL")

        ' The Load handler later reads these values to choose its mode; Dt_Selected_Record
        ' defaults to Nothing, which MODIFY mode cannot accept.
        strCallType = CallType
        strFormTag = strTagType
        intMasterId = intMst_Id
        Dt_SelectedMaster = Dt_Selected_Record
        strFormHeader = frmHeaderName
        strDatabaseType = strDbType
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
End Class
