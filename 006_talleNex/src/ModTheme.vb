' Recolours Windows Forms screens by walking a form's or user control's child controls a fixed
' number of levels deep. Each control gets header, body, grid or text colours according to its
' type and, for some panels and buttons, its exact name. Nothing recurses: each nesting level is a
' separate hand-written loop, so a control placed one level deeper than a branch expects keeps its
' designer colours. Colours arrive as parameters, except that the user-control and bulk-update
' routines also read the module-level colour fields, which must be filled before those routines
' run. Every routine wraps its walk in one Try, so an exception stops the walk partway and hands
' the error to ShowErrorMessage.
Imports CustomGridView.CustomGridView
Imports System.Data.OleDb
Imports System.Management

Module ModTheme
    ''' <summary>
    ''' Theme colours shared across the program. Within this module only gGridRowColor,
    ''' gBodyColorRepCaller and gTimeMainText are read. An unassigned Color field holds Color.Empty,
    ''' which WinForms treats as "inherit from the parent" for BackColor and ForeColor, so reading
    ''' one before it is set yields an inherited colour rather than an error.
    ''' </summary>
    Public gHeadColor, gBodyColor, gGridColor, gBodyColorRepCaller, _
    gTimeMainHead, gTimeMainBody, gTimeMainText, gHeadColorRepCaller, _
    gGridRowColor, gGridRowAltColor, gLoginBackground As Color

    ''' <summary>
    ''' Themes a form by dispatching each direct child by type to a branch that knows how deep that
    ''' kind of container is searched. Omitted optional colours arrive as Color.Empty, the value of
    ''' Nothing for a Structure. With no FontColor, a label's ForeColor therefore follows its
    ''' parent's, and with no row colours the grid row styles fall back to the grid's inherited cell
    ''' style.
    ''' </summary>
    Sub Apply_theme(ByVal frm As Form, ByVal HeaderColor As Color, ByVal BodyColor As Color, _
                    ByVal GridColor As Color, _
                    Optional ByVal FontColor As Color = Nothing, _
                    Optional ByVal GridRowColor As Color = Nothing, _
                    Optional ByVal GridRowAltColor As Color = Nothing)
        Try
            ' The form's own BackColor is set first, so children whose BackColor is never assigned
            ' below inherit BodyColor.
            frm.BackColor = BodyColor
            With frm
                ' Loop variables, each holding the control at one depth. cl is reused both for
                ' header children and for controls inside nested tab pages.
                Dim ctl, cl, Base, xRowM, layer2, rw, lyr3 As Control
                ' Typed reference used so the CustomGridView colour properties can be set once a
                ' TypeOf test has confirmed the control is a grid.
                Dim grid As CustomGridView.CustomGridView.CustomGridView
                For Each ctl In frm.Controls
                    ' Panels are tested first. A GroupBox or TabControl is not a Panel, so those
                    ' fall through to the later branches.
                    If TypeOf ctl Is Panel Then
                        ' Header panels are matched by exact Name, so a renamed header panel is
                        ' themed as an ordinary panel instead. Every child, whatever its type, and
                        ' then the panel itself get HeaderColor, while ForeColor is left alone.
                        If ctl.Name = "pnl_Header" Or ctl.Name = "pnl_Header1" Then
                            For Each cl In ctl.Controls
                                cl.BackColor = HeaderColor
                            Next
                            ctl.BackColor = HeaderColor
                        Else
                            If ctl.Name = "pnl_Header" Or ctl.Name = "pnl_Header1" Then
                                ctl.BackColor = BodyColor
                            Else
                                ' For any other panel only its direct children are styled: grids
                                ' get the grid colour set, and labels, radio buttons and check
                                ' boxes get FontColor on BodyColor. Buttons, text boxes and nested
                                ' panels inside such a panel are not touched.
                                For Each layer2 In ctl.Controls
                                    If TypeOf layer2 Is CustomGridView.CustomGridView.CustomGridView Then
                                        ' The same five assignments recur for every grid found at
                                        ' any depth. BackgroundColor paints the area with no rows,
                                        ' both cell-edit colours take GridRowColor, and the normal
                                        ' and alternating row styles take GridRowColor and
                                        ' GridRowAltColor. For example, with white and light grey,
                                        ' row 0 is white, row 1 grey and row 2 white.
                                        grid = layer2
                                        grid.BackgroundColor = GridColor
                                        grid.CellEditColorBegin = GridRowColor
                                        grid.CellEditColorAfter = GridRowColor
                                        grid.RowsDefaultCellStyle.BackColor = GridRowColor
                                        grid.AlternatingRowsDefaultCellStyle.BackColor = GridRowAltColor
                                    Else
                                        If TypeOf layer2 Is Label Or TypeOf layer2 Is RadioButton Or _
                                            TypeOf layer2 Is CheckBox Then
                                            layer2.ForeColor = FontColor
                                            layer2.BackColor = BodyColor
                                        End If
                                    End If
                                Next
                            End If
                        End If
                    Else
                        ' A label directly on the form only gets its text colour and keeps its
                        ' BackColor, unlike labels nested in containers, which also receive
                        ' BodyColor.
                        If TypeOf ctl Is Label Then
                            ctl.ForeColor = FontColor
                        Else
                            ' A group box is painted as body and then searched one level down. A
                            ' panel inside it is searched one level further, giving three levels
                            ' beneath the form on this path.
                            If TypeOf ctl Is GroupBox Then
                                ctl.BackColor = BodyColor
                                ctl.ForeColor = FontColor
                                ' Base is reused as the loop variable here and again for tab-page
                                ' children. Each loop reassigns it, so nothing carries between
                                ' branches.
                                For Each Base In ctl.Controls
                                    If TypeOf Base Is CustomGridView.CustomGridView.CustomGridView Then
                                        grid = Base
                                        grid.BackgroundColor = GridColor
                                        grid.CellEditColorBegin = GridRowColor
                                        grid.CellEditColorAfter = GridRowColor
                                        grid.RowsDefaultCellStyle.BackColor = GridRowColor
                                        grid.AlternatingRowsDefaultCellStyle.BackColor = GridRowAltColor
                                    Else
                                        ' A panel inside a group box keeps its own BackColor; only
                                        ' its grids, its text controls and its buttons are
                                        ' recoloured. Buttons take HeaderColor to match the header
                                        ' band.
                                        If TypeOf Base Is Panel Then
                                            For Each rw In Base.Controls
                                                If TypeOf rw Is CustomGridView.CustomGridView.CustomGridView Then
                                                    grid = rw
                                                    grid.BackgroundColor = GridColor
                                                    grid.CellEditColorBegin = GridRowColor
                                                    grid.CellEditColorAfter = GridRowColor
                                                    grid.RowsDefaultCellStyle.BackColor = GridRowColor
                                                    grid.AlternatingRowsDefaultCellStyle.BackColor = GridRowAltColor
                                                Else
                                                    If TypeOf rw Is Label Or TypeOf rw Is RadioButton Or _
                                                        TypeOf rw Is CheckBox Then
                                                        rw.ForeColor = FontColor
                                                        rw.BackColor = BodyColor
                                                    Else
                                                        If TypeOf rw Is Button Then
                                                            rw.BackColor = HeaderColor
                                                        End If
                                                    End If
                                                End If
                                            Next
                                        Else
                                            ' Buttons directly in the group box also take
                                            ' HeaderColor. Other types, such as text boxes, are
                                            ' skipped.
                                            If TypeOf Base Is Button Then
                                                Base.BackColor = HeaderColor
                                            Else
                                                If TypeOf Base Is Label Or TypeOf Base Is RadioButton Or _
                                                                            TypeOf Base Is CheckBox Then
                                                    Base.ForeColor = FontColor
                                                    Base.BackColor = BodyColor
                                                End If
                                            End If
                                        End If
                                    End If
                                Next
                            Else
                                ' A tab control's pages are reached through TabPages rather than
                                ' Controls. Each page is given BodyColor, and each control on a
                                ' page is then dispatched again by type, with a fixed depth per
                                ' branch.
                                If TypeOf ctl Is TabControl Then
                                    Dim t As TabControl = ctl
                                    For Each pg As TabPage In t.TabPages
                                        pg.BackColor = BodyColor
                                        For Each Base In pg.Controls
                                            If TypeOf Base Is CustomGridView.CustomGridView.CustomGridView Then
                                                grid = Base
                                                grid.BackgroundColor = GridColor
                                                grid.CellEditColorBegin = GridRowColor
                                                grid.CellEditColorAfter = GridRowColor
                                                grid.RowsDefaultCellStyle.BackColor = GridRowColor
                                                grid.AlternatingRowsDefaultCellStyle.BackColor = GridRowAltColor
                                            Else
                                                ' A group box on a tab page is themed like one on
                                                ' the form, except that a panel inside it is not
                                                ' searched. Only grids, buttons and text controls
                                                ' directly inside are recoloured.
                                                If TypeOf Base Is GroupBox Then
                                                    Base.BackColor = BodyColor
                                                    Base.ForeColor = FontColor
                                                    For Each lyr3 In Base.Controls
                                                        If TypeOf lyr3 Is CustomGridView.CustomGridView.CustomGridView Then
                                                            grid = lyr3
                                                            grid.BackgroundColor = GridColor
                                                            grid.CellEditColorBegin = GridRowColor
                                                            grid.CellEditColorAfter = GridRowColor
                                                            grid.RowsDefaultCellStyle.BackColor = GridRowColor
                                                            grid.AlternatingRowsDefaultCellStyle.BackColor = GridRowAltColor
                                                        Else
                                                            If TypeOf lyr3 Is Button Then
                                                                Dim Btn As Button = lyr3
                                                                Btn.BackColor = HeaderColor
                                                            Else
                                                                If TypeOf lyr3 Is Label Or TypeOf lyr3 Is RadioButton Or _
                                                                               TypeOf lyr3 Is CheckBox Then
                                                                    lyr3.ForeColor = FontColor
                                                                    lyr3.BackColor = BodyColor
                                                                End If
                                                            End If
                                                        End If
                                                    Next
                                                Else
                                                    ' A panel on a tab page takes BodyColor, and its
                                                    ' picture boxes take GridColor rather than
                                                    ' BodyColor. Its labels, radio buttons and check
                                                    ' boxes take FontColor on BodyColor.
                                                    If TypeOf Base Is Panel Then
                                                        Base.BackColor = BodyColor
                                                        For Each lyr3 In Base.Controls
                                                            If TypeOf lyr3 Is PictureBox Then
                                                                lyr3.BackColor = GridColor
                                                            Else
                                                                If TypeOf lyr3 Is Label Or TypeOf lyr3 Is RadioButton Or _
                                                                               TypeOf lyr3 Is CheckBox Then
                                                                    lyr3.ForeColor = FontColor
                                                                    lyr3.BackColor = BodyColor
                                                                End If
                                                            End If
                                                        Next
                                                    Else
                                                        If TypeOf Base Is Label Or TypeOf Base Is RadioButton Or _
                                                               TypeOf Base Is CheckBox Then
                                                            Base.ForeColor = FontColor
                                                            Base.BackColor = BodyColor
                                                        Else
                                                            ' A tab control nested on a tab page is handled two
                                                            ' more levels down. Each inner page takes BodyColor
                                                            ' and its text controls are recoloured, and a panel
                                                            ' on an inner page is painted with its picture boxes
                                                            ' and text controls recoloured as above. Trace:
                                                            ' TabControl1 > TabPage1 > TabControl2 > TabPage2 >
                                                            ' Panel3 > PictureBox4 ends with both pages and
                                                            ' Panel3 on BodyColor and PictureBox4 on GridColor.
                                                            ' A grid or button placed on TabPage2 is not matched
                                                            ' and keeps its colours.
                                                            If TypeOf Base Is TabControl Then
                                                                Dim tt As TabControl = Base
                                                                For Each pn_T As TabPage In tt.TabPages
                                                                    pn_T.BackColor = BodyColor
                                                                    For Each cl In pn_T.Controls
                                                                        If TypeOf cl Is Label Or TypeOf cl Is RadioButton Or _
                                                                           TypeOf cl Is CheckBox Then
                                                                            cl.ForeColor = FontColor
                                                                            cl.BackColor = BodyColor
                                                                        Else
                                                                            If TypeOf cl Is Panel Then
                                                                                cl.BackColor = BodyColor
                                                                                For Each xRowM In cl.Controls
                                                                                    If TypeOf xRowM Is PictureBox Then
                                                                                        xRowM.BackColor = GridColor
                                                                                    Else
                                                                                        If TypeOf xRowM Is Label Or TypeOf xRowM Is RadioButton Or _
                                                                                           TypeOf xRowM Is CheckBox Then
                                                                                            xRowM.ForeColor = FontColor
                                                                                            xRowM.BackColor = BodyColor
                                                                                        End If
                                                                                    End If
                                                                                Next
                                                                            End If
                                                                        End If
                                                                    Next
                                                                Next
                                                            Else
                                                                ' Buttons directly on a tab page take HeaderColor.
                                                                If TypeOf Base Is Button Then
                                                                    Dim b As Button = Base
                                                                    b.BackColor = HeaderColor
                                                                Else
                                                                    If TypeOf Base Is CheckBox Then
                                                                    Else
                                                                        If TypeOf Base Is TextBox Then
                                                                        Else
                                                                            If TypeOf Base Is NumericUpDown Then
                                                                            End If
                                                                        End If
                                                                    End If
                                                                End If
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        Next
                                    Next
                                Else
                                    ' Top-level buttons take HeaderColor, matching the header
                                    ' panels. Top-level controls of types not tested here, such as
                                    ' text boxes, are left unchanged.
                                    If TypeOf ctl Is Button Then
                                        Dim b As Button = ctl
                                        b.BackColor = HeaderColor
                                    Else
                                        ' A grid placed straight on the form receives the same
                                        ' colour set as nested grids.
                                        If TypeOf ctl Is CustomGridView.CustomGridView.CustomGridView Then
                                            Dim g As CustomGridView.CustomGridView.CustomGridView = ctl
                                            g.BackgroundColor = GridColor
                                            g.CellEditColorBegin = GridRowColor
                                            g.CellEditColorAfter = GridRowColor
                                            g.RowsDefaultCellStyle.BackColor = GridRowColor
                                            g.AlternatingRowsDefaultCellStyle.BackColor = GridRowAltColor
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                Next
            End With

        Catch ex As Exception
            ' Any exception from a property setter ends the whole walk. Controls visited before it
            ' keep their new colours and later ones keep their old ones, so the form can be left
            ' partly themed.
            ShowErrorMessage(ex)
        End Try
    End Sub

    'Apply theme on user control
    Sub Apply_themeUserControl(ByVal ufrm As UserControl, ByVal HeaderColor As Color, _
                               ByVal BodyColor As Color, ByVal GridColor As Color, _
                               ByVal GridRowColor As Color, ByVal GridRowAltColor As Color)
        ' All colours are required here, and header children get white text. Text inside other
        ' panels is fixed at black rather than passed in, and only one level under each panel is
        ' visited.
        Try
            ' Setting the user control's BackColor first lets children with no BackColor of their
            ' own inherit BodyColor.
            ufrm.BackColor = BodyColor
            With ufrm
                Dim ctl, cl, layer2 As Control
                For Each ctl In ufrm.Controls
                    If TypeOf ctl Is Panel Then
                        ' Only the exact name pnl_Header counts as a header here; pnl_Header1
                        ' falls into the ordinary-panel branch below.
                        If ctl.Name = "pnl_Header" Then
                            For Each cl In ctl.Controls
                                cl.BackColor = HeaderColor
                                cl.ForeColor = Color.White
                            Next
                            ctl.BackColor = HeaderColor
                        Else
                            ' Ordinary panels are painted body-coloured, and every direct child is
                            ' then recoloured by name rather than by type.
                            ctl.BackColor = BodyColor
                            For Each layer2 In ctl.Controls
                                ' These three named controls are skipped and keep whatever colours
                                ' they already have. They are matched by exact name, so a renamed
                                ' one is painted like any other child.
                                If layer2.Name = "LblConIcon" Or layer2.Name = "LblOflineIcon" Or layer2.Name = "LblDisConIcon" Then
                                    Continue For
                                End If
                                ' btn_Status and btn_LeaveProcess are the only children given the
                                ' header look; every other child, buttons included, gets BodyColor
                                ' with black text. Example: a panel holding btn_Status, a TextBox
                                ' and LblConIcon ends with btn_Status on HeaderColor with white
                                ' text, the TextBox on BodyColor with black text, and LblConIcon
                                ' unchanged.
                                If layer2.Name = "btn_Status" Or layer2.Name = "btn_LeaveProcess" Then
                                    layer2.BackColor = HeaderColor
                                    layer2.ForeColor = Color.White
                                Else
                                    layer2.BackColor = BodyColor
                                    layer2.ForeColor = Color.Black
                                End If

                            Next
                        End If
                    Else
                        ' Tab pages are painted, but their contents are not visited, so controls
                        ' on a page keep their designer colours.
                        If TypeOf ctl Is TabControl Then
                            Dim t As TabControl = ctl
                            For Each pg As TabPage In t.TabPages
                                pg.BackColor = BodyColor
                            Next
                        Else
                            If TypeOf ctl Is Button Then
                                Dim b As Button = ctl
                                b.BackColor = HeaderColor
                            Else
                                ' CellEditColorAfter is read from the module field gGridRowColor,
                                ' not from a parameter, so that field must be set before calling.
                                ' CellEditColorBegin is left as it was.
                                If TypeOf ctl Is CustomGridView.CustomGridView.CustomGridView Then
                                    Dim g As CustomGridView.CustomGridView.CustomGridView = ctl
                                    g.BackgroundColor = GridColor
                                    g.CellEditColorAfter = gGridRowColor
                                    g.RowsDefaultCellStyle.BackColor = GridRowColor
                                    g.AlternatingRowsDefaultCellStyle.BackColor = GridRowAltColor
                                End If
                            End If
                        End If
                    End If
                Next
            End With

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Themes a menu user control two panel levels deep. Every top-level panel takes PnlColor and
    ''' ForeClr, every panel inside one takes PnlColor, and the buttons and tree views inside those
    ''' inner panels take the colours and a font. Controls outside this Panel &gt; Panel nesting,
    ''' including buttons sitting directly in an outer panel, are left alone.
    ''' </summary>
    Sub ApplyThemeMenu(ByVal ufrm As UserControl, ByVal PnlColor As Color, ByVal TvColor As Color, ByVal ForeClr As Color)
        Try
            ufrm.BackColor = PnlColor
            With ufrm


                Dim ctl, pan, bm As Control
                Dim Panel_Name, Menu_Name, Button_Name As String
                For Each ctl In ufrm.Controls
                    If TypeOf ctl Is Panel Then
                        ' Setting the outer panel's ForeColor lets children with no ForeColor of
                        ' their own, such as the inner panels, inherit ForeClr through WinForms
                        ' ambient colour.
                        ctl.BackColor = PnlColor
                        ctl.ForeColor = ForeClr
                        Panel_Name = ctl.Name
                        For Each pan In ctl.Controls
                            'Menu and Button Panel 
                            If TypeOf pan Is Panel Then
                                pan.BackColor = PnlColor
                                Menu_Name = pan.Name
                                For Each bm In pan.Controls
                                    'Menu Button 
                                    Button_Name = bm.Name
                                    If TypeOf bm Is Button Then
                                        bm.BackColor = PnlColor
                                        bm.ForeColor = ForeClr
                                        ' A new Font object is built for each button and tree view
                                        ' on every call. The text becomes bold Tahoma at 9 points,
                                        ' whatever size the designer gave.
                                        bm.Font = New Font("Tahoma", 9, FontStyle.Bold, GraphicsUnit.Point)
                                    ElseIf TypeOf bm Is TreeView Then
                                        ' Tree views get TvColor as background rather than
                                        ' PnlColor, so the tree can be shaded apart from the
                                        ' button strips around it.
                                        bm.BackColor = TvColor
                                        bm.ForeColor = ForeClr
                                        bm.Font = New Font("Tahoma", 9, FontStyle.Bold, GraphicsUnit.Point)
                                    End If
                                Next bm

                            End If
                        Next pan
                    End If
                Next ctl
            End With
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Themes tab controls on the form with the parameters, while panels are matched only by name
    ''' and use the module-level colours gTimeMainText and gBodyColorRepCaller. Top-level labels,
    ''' buttons, group boxes and grids are not visited, and HeaderColor reaches only the panel named
    ''' pnl_Header.
    ''' </summary>
    Sub Apply_theme_BulkUpdate(ByVal frm As Form, ByVal HeaderColor As Color, ByVal BodyColor As Color, _
                   ByVal GridColor As Color, Optional ByVal FontColor As Color = Nothing, Optional ByVal GridRowColor As Color = Nothing, Optional ByVal GridRowAltColor As Color = Nothing)
        Try
            frm.BackColor = BodyColor
            With frm
                Dim ctl, Base, cl, layer2, rw, lyr3, xRowM As Control
                Dim grid As CustomGridView.CustomGridView.CustomGridView
                For Each ctl In frm.Controls
                    ' Each tab page takes BodyColor and its direct controls are dispatched by
                    ' type, as in Apply_theme's tab branch. Here, though, group boxes recolour
                    ' only grids and text controls, and buttons on pages are not matched.
                    If TypeOf ctl Is TabControl Then
                        Dim t As TabControl = ctl
                        For Each pg As TabPage In t.TabPages
                            pg.BackColor = BodyColor
                            For Each Base In pg.Controls
                                If TypeOf Base Is CustomGridView.CustomGridView.CustomGridView Then
                                    grid = Base
                                    grid.BackgroundColor = GridColor
                                    grid.CellEditColorBegin = GridRowColor
                                    grid.CellEditColorAfter = GridRowColor
                                    grid.RowsDefaultCellStyle.BackColor = GridRowColor
                                    grid.AlternatingRowsDefaultCellStyle.BackColor = GridRowAltColor
                                Else
                                    If TypeOf Base Is GroupBox Then
                                        Base.BackColor = BodyColor
                                        Base.ForeColor = FontColor
                                        For Each cl In Base.Controls
                                            If TypeOf cl Is CustomGridView.CustomGridView.CustomGridView Then
                                                grid = cl
                                                grid.BackgroundColor = GridColor
                                                grid.CellEditColorBegin = GridRowColor
                                                grid.CellEditColorAfter = GridRowColor
                                                grid.RowsDefaultCellStyle.BackColor = GridRowColor
                                                grid.AlternatingRowsDefaultCellStyle.BackColor = GridRowAltColor
                                            Else
                                                If TypeOf cl Is Label Or TypeOf cl Is RadioButton Or _
                                                        TypeOf cl Is CheckBox Then
                                                    cl.ForeColor = FontColor
                                                    cl.BackColor = BodyColor
                                                End If
                                            End If
                                        Next
                                    Else
                                        ' A page panel is painted BodyColor; its picture boxes
                                        ' take GridColor and its text controls FontColor on
                                        ' BodyColor.
                                        If TypeOf Base Is Panel Then
                                            Base.BackColor = BodyColor
                                            For Each cl In Base.Controls
                                                If TypeOf cl Is PictureBox Then
                                                    cl.BackColor = GridColor
                                                Else
                                                    If TypeOf cl Is Label Or TypeOf cl Is RadioButton Or _
                                                        TypeOf cl Is CheckBox Then
                                                        cl.ForeColor = FontColor
                                                        cl.BackColor = BodyColor
                                                    End If
                                                End If
                                            Next
                                        Else
                                            If TypeOf Base Is Label Or TypeOf Base Is RadioButton Or _
                                                        TypeOf Base Is CheckBox Then
                                                Base.ForeColor = FontColor
                                                Base.BackColor = BodyColor
                                            Else
                                                ' A nested tab control is searched through its
                                                ' pages: each page's text controls, plus the picture
                                                ' boxes and text controls inside panels on those
                                                ' pages. Grids and buttons at that depth are not
                                                ' matched.
                                                If TypeOf Base Is TabControl Then
                                                    Dim tt As TabControl = Base
                                                    For Each pn_T As TabPage In tt.TabPages
                                                        pn_T.BackColor = BodyColor
                                                        For Each cl In pn_T.Controls
                                                            If TypeOf cl Is Label Or TypeOf cl Is RadioButton Or _
                                                                   TypeOf cl Is CheckBox Then
                                                                cl.ForeColor = FontColor
                                                                cl.BackColor = BodyColor
                                                            Else
                                                                If TypeOf cl Is Panel Then
                                                                    cl.BackColor = BodyColor
                                                                    For Each xRowM In cl.Controls
                                                                        If TypeOf xRowM Is PictureBox Then
                                                                            xRowM.BackColor = GridColor
                                                                        Else
                                                                            If TypeOf xRowM Is Label Or TypeOf xRowM Is RadioButton Or _
                                                                                   TypeOf xRowM Is CheckBox Then
                                                                                xRowM.ForeColor = FontColor
                                                                                xRowM.BackColor = BodyColor
                                                                            End If
                                                                        End If
                                                                    Next
                                                                End If
                                                            End If
                                                        Next
                                                    Next
                                                Else
                                                    If TypeOf Base Is CheckBox Then
                                                    Else
                                                        If TypeOf Base Is TextBox Then
                                                        Else
                                                            If TypeOf Base Is NumericUpDown Then
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            Next
                        Next
                    Else
                        If TypeOf ctl Is Panel Then
                            ' The header panel uses HeaderColor, but its children's text colour
                            ' comes from gTimeMainText rather than FontColor. That field has to be
                            ' set first, or the text falls back to an inherited colour.
                            If ctl.Name = "pnl_Header" Then
                                ctl.BackColor = HeaderColor
                                For Each cl In ctl.Controls
                                    cl.BackColor = HeaderColor
                                    cl.ForeColor = gTimeMainText
                                Next
                            Else
                                ' Only Panel1 and pnl_SearchEmp are recoloured, and both they and
                                ' every direct child take gBodyColorRepCaller with gTimeMainText
                                ' text, ignoring BodyColor and FontColor. Any other top-level
                                ' panel is left as designed. Example: if gBodyColorRepCaller was
                                ' never assigned it is Color.Empty, so Panel1 and its children
                                ' follow the form's BodyColor through inheritance.
                                If ctl.Name = "Panel1" Or ctl.Name = "pnl_SearchEmp" Then
                                    ctl.BackColor = gBodyColorRepCaller
                                    For Each cl In ctl.Controls
                                        cl.BackColor = gBodyColorRepCaller
                                        cl.ForeColor = gTimeMainText
                                    Next
                                End If
                            End If
                        End If
                    End If
                Next
            End With

        Catch ex As Exception
            ' As in the other routines, an exception leaves earlier controls recoloured and later
            ' ones untouched.
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Recolours a single panel and up to two levels beneath it with one background and one text
    ''' colour. Labels, radio buttons, check boxes and buttons directly in the panel, and the same
    ''' four types inside a direct child panel, get _TextColor on _BackColor; the child panel itself
    ''' only gets _BackColor. Controls in a panel nested two deep, and other types such as text
    ''' boxes, keep their colours.
    ''' </summary>
    Sub ApplyThemePannelForeColor(ByVal _Panel As Panel, ByVal _BackColor As Color, ByVal _TextColor As Color)
        Try
            _Panel.BackColor = _BackColor
            With _Panel
                Dim ch, ct As Control
                For Each ch In .Controls
                    ' Buttons are treated like text controls here rather than given a header
                    ' colour as in the other routines.
                    If TypeOf ch Is Label Or TypeOf ch Is RadioButton Or TypeOf ch Is CheckBox Or TypeOf ch Is Button Then
                        ch.ForeColor = _TextColor
                        ch.BackColor = _BackColor
                    Else
                        'sub Panel
                        If TypeOf ch Is Panel Then
                            ch.BackColor = _BackColor
                            ' Only one sub-panel level is visited; a panel inside a sub-panel is
                            ' neither painted nor searched.
                            For Each ct In ch.Controls
                                If TypeOf ct Is Label Or TypeOf ct Is RadioButton Or TypeOf ct Is CheckBox Or TypeOf ct Is Button Then
                                    ct.ForeColor = _TextColor
                                    ct.BackColor = _BackColor
                                End If
                            Next
                        End If
                    End If
                Next
            End With
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
End Module
