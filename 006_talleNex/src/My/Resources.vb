''' <summary>
''' The program's image resources. The project holds no image files, so every image the forms
''' read from here is a blank 16 x 16 placeholder; each read returns a new Bitmap, as a resource
''' manager does.
''' </summary>
Namespace My.Resources
    ''' <summary>
    ''' HideModuleName keeps the module name Resources out of IntelliSense, so members are listed
    ''' straight under My.Resources. The module is Friend, so only this assembly and the
    ''' talleNex.Tests assembly named in InternalsVisibleTo can reach it.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleName()> _
    Friend Module Resources
        ''' <summary>
        ''' Every property below returns this factory's result and keeps no image of its own.
        ''' Changing the size here, or drawing on the new bitmap before returning it, changes what
        ''' all of them give back at once.
        ''' </summary>
        Private Function Blank() As Global.System.Drawing.Bitmap
            ' The two-argument Bitmap constructor creates a 16 by 16 image in 32-bit ARGB format.
            ' A Bitmap holds a GDI+ handle, and nothing here keeps a reference to it. The caller
            ' owns each result and should Dispose it once it is replaced or no longer shown.
            Return New Global.System.Drawing.Bitmap(16, 16)
        End Function
        ''' <summary>
        ''' The property is get-only, so assigning to it does not compile. Callers read it like a
        ''' field, as in someButton.Image = My.Resources.AbsentEmp.
        ''' </summary>
        Friend ReadOnly Property AbsentEmp() As Global.System.Drawing.Bitmap
            Get
                ' Two reads give two distinct objects, so My.Resources.AbsentEmp Is
                ' My.Resources.AbsentEmp is False. Compare images by content, never by reference,
                ' and read the property once outside any paint or loop code, because each read
                ' allocates.
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property ActiveEmp() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property Backup() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        ''' <summary>
        ''' The button images build their bitmap through Blank the same way, so a control showing
        ''' one cannot be told apart from one showing another.
        ''' </summary>
        Friend ReadOnly Property ButtonRefresh() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property Button_Download_icon() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property Button_Next_icon() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property Button_Previous_icon__1_() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property EarlyDepEmp() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property Expander_Collapsed16() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property Expander_Expanded16() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        ''' <summary>
        ''' F10 through F9, with and without the _2 suffix, come from the same Blank call. A plain
        ''' name and its _2 partner, such as F11 and F11_2, give bitmaps equal pixel for pixel, so
        ''' swapping a control between them changes nothing visible.
        ''' </summary>
        Friend ReadOnly Property F10() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property F11() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        ''' <summary>
        ''' F11_2 is its own property with its own getter. Making it differ from F11 means changing
        ''' this getter, not Blank, which would change both.
        ''' </summary>
        Friend ReadOnly Property F11_2() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property F12() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property F12_2() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property F3() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property F3_2() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property F4() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property F4_2() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property F5() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property F5_2() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property F6() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property F6_2() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property F7() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property F7_2() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property F8() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property F8_2() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property F9() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        ''' <summary>
        ''' The Rep-prefixed and Emp-suffixed properties around here draw on Blank like the rest.
        ''' None of them returns Nothing, so callers can use the result without a null check.
        ''' </summary>
        Friend ReadOnly Property HeadingAttRep() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property LateArrEmp() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property LeaveEmp() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property LeftEmp() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property MissPunchEmp() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property NewJoinEmp() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property Nominee() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property ODEmp() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property OD_Logo() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property Ok_icon() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property PresentEmp() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property RepAbsent() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property RepAttSummary() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property RepConfirmDue() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property RepCurrLeave() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property RepEarlyDep() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property RepInOut() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property RepLateArrival() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property RepLeave() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property RepMissPunch() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property RepOD() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property RepOT() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property RepPerformReg() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property RepPresent() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property RepPunchMatrix() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property RepPwoh() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property RepServNotice() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property RepTimeLoss() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property RepTodayBday() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property RepUpcomingBday() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property Save_icon() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property View() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property WorkforceLogo() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        ''' <summary>
        ''' This name is used exactly as written, leading underscore and digits included. Renaming
        ''' the property means renaming every place that reads it.
        ''' </summary>
        Friend ReadOnly Property _1357239453_gnome_set_time() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property _1357239461_clock() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property _New() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property agency_icon() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property ajax_loader__1_() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property application_key() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property atten() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property button_upload_01() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property calviTra_Logo() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property category() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        ''' <summary>
        ''' A Form has its own Close method, and VB names ignore case. Inside a form an unqualified
        ''' close binds to the form's Close, not to this property, so forms must write
        ''' My.Resources.close to get the image.
        ''' </summary>
        Friend ReadOnly Property close() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property company_arrow_up() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property company_info() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property connect_creating__1_() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property cross() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property cross_script() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property daily() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property database_connect16() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        ''' <summary>
        ''' delete, edit, import and the other lower-case names are ordinary properties, even though
        ''' they read like verbs. Each returns a 16 by 16 bitmap like the rest.
        ''' </summary>
        Friend ReadOnly Property delete() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property delete_all_participants__3_() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property download__1_() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property edit() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property edit_clear() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        ''' <summary>
        ''' f1 and f2 are lower-case while F3 to F12 are upper-case. VB identifiers ignore case, so
        ''' a property F1 could not sit beside f1 in this module; the two names would clash.
        ''' </summary>
        Friend ReadOnly Property f1() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        ''' <summary>
        ''' f1_2 follows the same pattern as the upper-case _2 pairs. Its output matches f1 in every
        ''' pixel but is a separate object.
        ''' </summary>
        Friend ReadOnly Property f1_2() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property f2() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property f2_2() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property fingerprint_reader() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property import() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property import_export_icon() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property iot() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property leventry() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property login() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property loginExit() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property loginbtn() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property money_bag_icon() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property monthly() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property network_close() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property network_down() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property network_reload__3_() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property network_up() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property ok_1() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        ''' <summary>
        ''' plus, cross and close return the same blank image as the rest, so no icon-specific size
        ''' or colour is set here.
        ''' </summary>
        Friend ReadOnly Property plus() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property report__pencil() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property report__plus() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property roster() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property shift() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property user_expert__3_() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
        Friend ReadOnly Property verify1() As Global.System.Drawing.Bitmap
            Get
                ' verify1 is the last property. A new image follows the same shape: a Friend
                ' ReadOnly Bitmap property whose getter returns Blank(), named exactly as the
                ' forms refer to it.
                Return Blank()
            End Get
        End Property
    End Module
End Namespace
