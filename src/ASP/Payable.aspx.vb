' Builds the payable report page on top of the Payable base class, which declares the control
' fields and handlers. The constructor loads one shared block of static markup and a two-file
' dependency list once per application domain. FrameworkInitialize then points the page at that
' block before __BuildControlTree runs, because every slice is read from the block by offset and
' length. Two master-page content templates follow: the head one writes script at render time,
' with ClientIDs spliced between slices, and the ContentPlaceHolder1 one adds controls in markup
' order. Each builder stores its control in the base-class field, so handlers and script share the
' same instances.
Imports CRMREPORT
Namespace Global.ASP

    ''' <summary>
    ''' This page type serves ~/Payable.aspx. It builds the controls on top of Payable, which owns
    ''' the fields and event handlers wired below. IRequiresSessionState gives handlers read-write
    ''' session state, and IHttpAsyncHandler lets the runtime drive the page through the begin and
    ''' end pair at the bottom.
    ''' </summary>
    Public Class payable_aspx
        Inherits Global.CRMREPORT.Payable
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpAsyncHandler, System.Web.IHttpHandler

        ''' <summary>
        ''' This flag is shared by every instance in the application domain. The first construction
        ''' fills the two shared fields below, and later requests reuse them.
        ''' </summary>
        Private Shared __initialized As Boolean

        ''' <summary>
        ''' Holds the page's static markup as one block. WriteUTF8ResourceString and
        ''' CreateResourceBasedLiteralControl copy slices of it by offset and length.
        ''' </summary>
        Private Shared __stringResource As Object

        ''' <summary>
        ''' Wrapped list of this page and its master file. Both are registered as dependencies in
        ''' FrameworkInitialize, so editing either file invalidates the compiled page.
        ''' </summary>
        Private Shared __fileDependencies As Object

        ''' <summary>
        ''' Runs for each page object the runtime creates, one per request, so only the guarded
        ''' block does shared work. AppRelativeVirtualPath, the shared fields and AsyncMode are all
        ''' set before FrameworkInitialize reads __stringResource and __fileDependencies. If this
        ''' setup moved to a later stage, FrameworkInitialize would see Nothing on the first
        ''' request.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            ' Set before the shared setup, so ReadStringResource and the dependency lookup resolve
            ' against this page's path.
            MyBase.AppRelativeVirtualPath = "~/Payable.aspx"
            ' Only the first construction loads the resource and builds the dependency list.
            If Not __initialized Then
                ' Returns the whole static markup block for this page. Every offset used later
                ' indexes into it, from 670667 in the head up to the end of the last body slice,
                ' 712089 + 499 = 712588. The reference is kept in a shared field, so all page
                ' instances read the same block, and no code shown here changes it.
                __stringResource = MyBase.ReadStringResource()
                ' In VB the array bound is inclusive, so (1) gives two slots, 0 and 1, one per
                ' file.
                Dim dependencies(1) As String
                dependencies(0) = "~/Payable.aspx"
                ' The same master path is assigned to MasterPageFile in __BuildControlTree. If the
                ' page moves to another master, both strings need the new path, or the dependency
                ' list names a file the page no longer uses.
                dependencies(1) = "~/SiteMasterPage.Master"
                ' Converts the two app-relative paths into the wrapped form that
                ' AddWrappedFileDependencies takes in FrameworkInitialize. The list is built once
                ' here and reaches every later instance through the shared field. Adding a third
                ' dependency means raising the array bound to 2 as well as assigning the new slot.
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                ' Set only after both shared fields hold their values. A construction that throws
                ' in ReadStringResource or GetWrappedFileDependencies therefore leaves the flag
                ' False, and the next construction repeats the whole setup.
                __initialized = True
            End If
            ' With AsyncMode on, requests enter through BeginProcessRequest and EndProcessRequest
            ' below rather than the synchronous path.
            MyBase.AsyncMode = True
        End Sub

        ''' <summary>
        ''' Gives page code typed access to the current request's profile through Context. The cast
        ''' is repeated on each read rather than cached, so every access sees whatever profile
        ''' object the context holds at that moment.
        ''' </summary>
        Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
            Get
                ' The cast throws InvalidCastException if the configured profile is not a
                ' DefaultProfile.
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        ''' <summary>
        ''' Exposes the running application object as the compiled global type, so page code can
        ''' call members declared in global.asax without its own cast. Like Profile, it casts on
        ''' each read and keeps nothing.
        ''' </summary>
        Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
            Get
                ' The application instance must be the compiled global.asax type, or the cast
                ' throws.
                Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
            End Get
        End Property

        ''' <summary>
        ''' The master page calls this when it instantiates the head template registered in
        ''' __BuildControlTree; __ctrl is the content container for that placeholder. No child
        ''' controls are added to it, so the head content exists only as the text __RenderContent1
        ''' writes.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            ' The head region gets a render delegate instead of child controls. Its script is
            ' therefore written at render time, after every control in ContentPlaceHolder1 has its
            ' final ClientID.
            __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf Me.__RenderContent1))
        End Sub

        ''' <summary>
        ''' Writes the head script. Static text comes from slices of the shared string resource, and
        ''' each slice starts where the previous one ended: 670667 + 16134 = 686801, 686801 + 778 =
        ''' 687579, and so on until 707936 + 414 = 708350, where the body slices continue. If a
        ''' slice length changes without moving every later offset, script text is cut off or
        ''' repeated.
        ''' </summary>
        Private Sub __RenderContent1(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
            ' Opens the head content with the longest slice in this file, 16134 characters. The
            ' writes that follow continue an argument list in the same shape as the later
            ' setupDropdown calls. This slice therefore has to end exactly where the first
            ' argument, the ClientID of the ref. party search box, begins. Counting the search
            ' boxes written below, eight such calls are assembled in all.
            MyBase.WriteUTF8ResourceString(__w, 670667, 16134, False)
            ' Each setupDropdown call gets four arguments: the search textbox, the HTML id of the
            ' popup div, the checkbox list, and its Select All box. Server controls are written by
            ' ClientID because the master page prefixes their IDs. The div ids are plain markup
            ' and must match the literal ids written in ContentPlaceHolder1, such as
            ' chkDropdownrefparty and chkdropcity.
            __w.Write(Me.txtrefparty.ClientID)
            ' Each doubled quote inside a VB string literal emits one quote character. Suppose the
            ' ref. party box, list and Select All box have ClientIDs A, B and C. These writes then
            ' produce setupDropdown("A", "chkDropdownrefparty", "B", "C"); in the script, with the
            ' opening and the closer supplied by the neighbouring writes.
            __w.Write(""", ""chkDropdownrefparty"", """)
            __w.Write(Me.chkrefparty.ClientID)
            __w.Write(""", """)
            __w.Write(Me.selectallrefparty.ClientID)
            ' Each call ends with ");" followed by the opening of the next call. The group call is
            ' closed inside the slice at 686801.
            __w.Write(""");" & vbCrLf & "            setupDropdown(""")
            ' The salesman call is built from six writes: box ClientID, the quoted div id
            ' chkDropdownsalesman, list ClientID, a separator, Select All ClientID, and the closer
            ' that opens the next call. Dropping or reordering any of the six leaves that call
            ' with the wrong arguments or broken quoting.
            __w.Write(Me.txtsalesman.ClientID)
            __w.Write(""", ""chkDropdownsalesman"", """)
            __w.Write(Me.chksalesman.ClientID)
            __w.Write(""", """)
            __w.Write(Me.selectallsalesman.ClientID)
            __w.Write(""");" & vbCrLf & "            setupDropdown(""")
            ' Party uses the upper-case TXTPARTY field and the lower-case div id chkdropparty.
            ' Element ids match case-sensitively in the browser, so this string must match, letter
            ' for letter, the id of the div that holds selectallparty and chkparty in
            ' ContentPlaceHolder1.
            __w.Write(Me.TXTPARTY.ClientID)
            __w.Write(""", ""chkdropparty"", """)
            __w.Write(Me.chkparty.ClientID)
            __w.Write(""", """)
            __w.Write(Me.selectallparty.ClientID)
            __w.Write(""");" & vbCrLf & "            setupDropdown(""")
            ' City, area and state pass Select All boxes named chkallcity, chkallarea and
            ' chkallstate rather than selectall names. In each case the fourth argument is the box
            ' placed at the top of that popup's div in ContentPlaceHolder1.
            __w.Write(Me.txtcity.ClientID)
            __w.Write(""", ""chkdropcity"", """)
            __w.Write(Me.chkcity.ClientID)
            __w.Write(""", """)
            __w.Write(Me.chkallcity.ClientID)
            __w.Write(""");" & vbCrLf & "            setupDropdown(""")
            __w.Write(Me.txtarea.ClientID)
            __w.Write(""", ""chkdroparea"", """)
            __w.Write(Me.chkarea.ClientID)
            __w.Write(""", """)
            __w.Write(Me.chkallarea.ClientID)
            __w.Write(""");" & vbCrLf & "            setupDropdown(""")
            __w.Write(Me.txtstate.ClientID)
            __w.Write(""", ""chkdropstate"", """)
            __w.Write(Me.chkstate.ClientID)
            __w.Write(""", """)
            __w.Write(Me.chkallstate.ClientID)
            __w.Write(""");" & vbCrLf & "            setupDropdown(""")
            ' For the column call, chkcol is the only list here whose items are fixed in this
            ' page. Its search box also filters with inline script instead of a named filter
            ' function. Its popup is still set up through the same call, with the div id
            ' chkdropcol.
            __w.Write(Me.txtcol.ClientID)
            __w.Write(""", ""chkdropcol"", """)
            __w.Write(Me.chkcol.ClientID)
            __w.Write(""", """)
            __w.Write(Me.chkallcol.ClientID)
            __w.Write("""); " & vbCrLf & "            setupDropdown(""")
            ' The group div id is chkdrpgroup, with no o after dr, unlike the chkdrop ids above.
            ' This string and the id written before chkallgroup in ContentPlaceHolder1 must stay
            ' identical, since nothing derives one from the other.
            __w.Write(Me.txtgroup.ClientID)
            __w.Write(""", ""chkdrpgroup"", """)
            __w.Write(Me.chkgroup.ClientID)
            __w.Write(""", """)
            __w.Write(Me.chkallgroup.ClientID)
            ' This slice covers 686801 to 687579 (686801 + 778) and ends just before the ledger
            ' box's ClientID. That is why the next write opens no quote of its own and only closes
            ' one.
            MyBase.WriteUTF8ResourceString(__w, 686801, 778, False)
            ' Single quotes surround this ClientID because this part of the script uses
            ' getElementById('...').
            __w.Write(Me.chkledger.ClientID)
            ' togglecheckbox reads ledger.checked into enable and collects four dependants:
            ' chkdetail, chkpdetail, chkexp and chkviewsummary. Each is built with Enabled =
            ' False. A new dependant box needs its ClientID added to this list.
            __w.Write("');" & vbCrLf & vbCrLf & "            // No ""Send With Ledger"" box on the page means there is nothing to cascade from." & vbCrLf & "            if (!ledger) return;" & vbCrLf & vbCrLf & "            var enable = ledger.checked;" & vbCrLf & vbCrLf & "            var dependants = [" & vbCrLf & "                document.getElementById('")
            ' chkdetail and the other three dependants are created inside updPreview's template,
            ' yet the head writes them by ClientID. This works only because the panel has
            ' instantiated its template by render time. Otherwise the field would be Nothing, and
            ' reading ClientID would throw NullReferenceException and stop the head render.
            __w.Write(Me.chkdetail.ClientID)
            __w.Write("')," & vbCrLf & "                document.getElementById('")
            __w.Write(Me.chkpdetail.ClientID)
            __w.Write("')," & vbCrLf & "                document.getElementById('")
            __w.Write(Me.chkexp.ClientID)
            __w.Write("')," & vbCrLf & "                document.getElementById('")
            ' No closing text is written after the fourth dependant. Its closing quote and
            ' parenthesis, the end of the array and the rest of togglecheckbox come from the
            ' 6201-character slice that starts at 687579.
            __w.Write(Me.chkviewsummary.ClientID)
            ' Second script reference to the ledger box. Both references follow the control's
            ' ClientID automatically, but the surrounding slice text is fixed.
            MyBase.WriteUTF8ResourceString(__w, 687579, 6201, False)
            ' The second ledger reference comes after 6201 characters of fixed script. The slice
            ' after it runs 693780 + 670 = 694450 and leads to the first hidden-field reference.
            __w.Write(Me.chkledger.ClientID)
            MyBase.WriteUTF8ResourceString(__w, 693780, 670, True)
            ' The script reads hdnPopupSelected and hdnSelectedRows by ClientID. Both live inside
            ' updPreview, so their values are posted with that panel's partial postbacks.
            ' hdnSelectedRows is referenced twice.
            __w.Write(Me.hdnPopupSelected.ClientID)
            ' A 267-character slice, 694450 to 694717, separates the hdnPopupSelected reference
            ' from the first hdnSelectedRows reference.
            MyBase.WriteUTF8ResourceString(__w, 694450, 267, True)
            __w.Write(Me.hdnSelectedRows.ClientID)
            MyBase.WriteUTF8ResourceString(__w, 694717, 6838, True)
            ' This is the second write of the hdnSelectedRows ClientID, after a 6838-character
            ' slice from 694717 to 701555. Both writes read the same field, so they name the
            ' single hidden input built inside updPreview.
            __w.Write(Me.hdnSelectedRows.ClientID)
            ' The 3617-character slice from 701555 ends the hidden-field script and opens the
            ' first filter block. It stops just before that block's search box ClientID.
            MyBase.WriteUTF8ResourceString(__w, 701555, 3617, True)
            ' Seven search filters follow, one per list: party, salesman, ref. party, city, state,
            ' area and group. Each lowercases the typed text and looks up the list's elements
            ' through "#" plus its ClientID.
            __w.Write(Me.TXTPARTY.ClientID)
            ' The doubled quotes emit ") after the box ClientID. Suppose the box ClientID is A and
            ' the list ClientID is B. The script ends the statement that names element A, which it
            ' then uses as input. It sets filter to that box's value in lower case, so typing Ram
            ' gives ram. It then starts document.querySelectorAll("#B, and the slice at 705172
            ' completes the selector and the matching.
            __w.Write(""");" & vbCrLf & "            const filter = input.value.toLowerCase();" & vbCrLf & vbCrLf & "            const list = document.querySelectorAll(""#")
            __w.Write(Me.chkparty.ClientID)
            ' Each filter's tail is one slice: 457 characters for party, salesman and city, 456
            ' for ref. party and state, 481 for area, and 414 for group. The tails chain from
            ' 705172 + 457 = 705629 through to the group tail, which ends at 708350.
            MyBase.WriteUTF8ResourceString(__w, 705172, 457, True)
            __w.Write(Me.txtsalesman.ClientID)
            __w.Write(""");" & vbCrLf & "            const filter = input.value.toLowerCase();" & vbCrLf & vbCrLf & "            const list = document.querySelectorAll(""#")
            __w.Write(Me.chksalesman.ClientID)
            MyBase.WriteUTF8ResourceString(__w, 705629, 457, True)
            __w.Write(Me.txtrefparty.ClientID)
            __w.Write(""");" & vbCrLf & "            const filter = input.value.toLowerCase();" & vbCrLf & vbCrLf & "            const list = document.querySelectorAll(""#")
            __w.Write(Me.chkrefparty.ClientID)
            ' Ref. party's filter comes third here, although its setupDropdown call came first.
            ' Each block writes its own box and list ClientIDs, so the order of the blocks does
            ' not decide which box filters which list.
            MyBase.WriteUTF8ResourceString(__w, 706086, 456, True)
            __w.Write(Me.txtcity.ClientID)
            __w.Write(""");" & vbCrLf & "            const filter = input.value.toLowerCase();" & vbCrLf & vbCrLf & "            const list = document.querySelectorAll(""#")
            __w.Write(Me.chkcity.ClientID)
            MyBase.WriteUTF8ResourceString(__w, 706542, 457, True)
            __w.Write(Me.txtstate.ClientID)
            __w.Write(""");" & vbCrLf & "            const filter = input.value.toLowerCase();" & vbCrLf & vbCrLf & "            const list = document.querySelectorAll(""#")
            __w.Write(Me.chkstate.ClientID)
            MyBase.WriteUTF8ResourceString(__w, 706999, 456, True)
            __w.Write(Me.txtarea.ClientID)
            ' The area and group blocks indent their emitted lines three spaces deeper than the
            ' others. The difference is whitespace in the script text only.
            __w.Write(""");" & vbCrLf & "               const filter = input.value.toLowerCase();" & vbCrLf & vbCrLf & "               const list = document.querySelectorAll(""#")
            __w.Write(Me.chkarea.ClientID)
            MyBase.WriteUTF8ResourceString(__w, 707455, 481, True)
            __w.Write(Me.txtgroup.ClientID)
            __w.Write(""");" & vbCrLf & "               const filter = input.value.toLowerCase();" & vbCrLf & vbCrLf & "               const list = document.querySelectorAll(""#")
            __w.Write(Me.chkgroup.ClientID)
            ' The last head slice closes the script; the next slice, at 708350, begins the body.
            MyBase.WriteUTF8ResourceString(__w, 707936, 414, True)
        End Sub

        ''' <summary>
        ''' Called by __BuildControl__control2 for drprecformatename. Each call creates a new
        ''' ListItem, so the three format items belong to this page instance alone.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As System.Web.UI.WebControls.ListItem
            ' Server code receives the posted value ("Default", "fifodemo" or "agewise"). The
            ' display text can change without affecting it.
            Return New System.Web.UI.WebControls.ListItem() With {.Value = "Default", .Text = "Payable Default"}
        End Function

        ''' <summary>
        ''' Server code that compares SelectedValue must use the lower-case string fifodemo. The
        ''' text Payable Fifo is shown to the user but is never posted.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As System.Web.UI.WebControls.ListItem
            Return New System.Web.UI.WebControls.ListItem() With {.Value = "fifodemo", .Text = "Payable Fifo"}
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As System.Web.UI.WebControls.ListItem
            ' The third format posts agewise; Payable Day Wise Detail is only its display text.
            Return New System.Web.UI.WebControls.ListItem() With {.Value = "agewise", .Text = "Payable Day Wise Detail"}
        End Function

        ''' <summary>
        ''' Fills the format list's Items in place and returns nothing. It is called only from
        ''' __BuildControldrprecformatename, after that list's ID and CssClass are set and before
        ''' its handler is attached.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
            ' Items are added in this order, so "Payable Default" is index 0 and is selected on
            ' first load.
            Dim defaultItem As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control3()
            __ctrl.Add(defaultItem)
            Dim fifoItem As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control4()
            __ctrl.Add(fifoItem)
            Dim ageWiseItem As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control5()
            __ctrl.Add(ageWiseItem)
        End Sub

        ''' <summary>
        ''' Builds the report-format list that opens ContentPlaceHolder1. On a postback the list
        ''' raises SelectedIndexChanged only when the posted value differs from the selection saved
        ''' in view state. Picking the format that is already selected therefore causes no browser
        ''' change event and no postback.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldrprecformatename() As System.Web.UI.WebControls.DropDownList
            Dim __ctrl As System.Web.UI.WebControls.DropDownList = New System.Web.UI.WebControls.DropDownList()
            ' The field declared on Payable is assigned before any property is set, so server
            ' handlers and the head script reach this same instance.
            Me.drprecformatename = __ctrl
            ' Ties the control to this page, so relative paths resolve against the page's folder.
            __ctrl.TemplateControl = Me
            ' The stylesheet theme skin is applied first, so the properties set after it override
            ' the skin's values.
            __ctrl.ApplyStyleSheetSkin(Me)
            ' As in every builder here, the ID is set after ApplyStyleSheetSkin and before the
            ' control joins the tree. The ClientID the head script writes is derived from this ID
            ' and the naming containers above it, such as the master page.
            __ctrl.ID = "drprecformatename"
            ' Changing the format posts back at once and runs
            ' drprecformatename_SelectedIndexChanged.
            __ctrl.AutoPostBack = True
            __ctrl.CssClass = "input"
            Me.__BuildControl__control2(__ctrl.Items)
            ' Removing the handler before adding it leaves exactly one subscription, so
            ' SelectedIndexChanged runs the handler once per change. Removing a handler that was
            ' never attached does nothing.
            RemoveHandler __ctrl.SelectedIndexChanged, AddressOf MyBase.drprecformatename_SelectedIndexChanged
            AddHandler __ctrl.SelectedIndexChanged, AddressOf MyBase.drprecformatename_SelectedIndexChanged
            Return __ctrl
        End Function

        ''' <summary>
        ''' Builds the report date box; cal1 is added right after it in ContentPlaceHolder1. The
        ''' browser posts back only when the text actually changes. On the server, TextChanged is
        ''' raised when the posted text differs from the text saved from the previous request.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtDate() As System.Web.UI.WebControls.TextBox
            Dim __ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
            Me.txtDate = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "txtDate"
            __ctrl.CssClass = "input"
            ' Editing the date and leaving the box posts back and runs txtDate_TextChanged.
            __ctrl.AutoPostBack = True
            RemoveHandler __ctrl.TextChanged, AddressOf MyBase.txtDate_TextChanged
            AddHandler __ctrl.TextChanged, AddressOf MyBase.txtDate_TextChanged
            Return __ctrl
        End Function

        ''' <summary>
        ''' Creates the calendar popup for txtDate. The extender adds browser behaviour to that box
        ''' and holds no date of its own on the server. A picked date therefore reaches server code
        ''' only as txtDate.Text, in the format set below.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlcal1() As Global.AjaxControlToolkit.CalendarExtender
            Dim __ctrl As Global.AjaxControlToolkit.CalendarExtender = New Global.AjaxControlToolkit.CalendarExtender()
            Me.cal1 = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "cal1"
            ' This uses the server ID, not the ClientID. The extender finds txtDate because both
            ' controls are added to the same container.
            __ctrl.TargetControlID = "txtDate"
            ' The calendar writes day first, then month, then a four-digit year. Any server
            ' parsing of txtDate must use the same day-first order, or day and month swap whenever
            ' the day is 12 or less. For example, a value beginning 05/03 means day 5, month 3.
            __ctrl.Format = "dd/MM/yyyy"
            Return __ctrl
        End Function

        ''' <summary>
        ''' The Checked value set here is only the first-load default. On a postback the box's
        ''' posted state replaces it, and CheckedChanged fires when that state differs from the
        ''' value saved before the request.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkfreight() As System.Web.UI.WebControls.CheckBox
            Dim __ctrl As System.Web.UI.WebControls.CheckBox = New System.Web.UI.WebControls.CheckBox()
            Me.chkfreight = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "chkfreight"
            ' Starts ticked, so the first load includes freight. Unticking it posts back through
            ' chkfreight_CheckedChanged.
            __ctrl.Checked = True
            __ctrl.AutoPostBack = True
            __ctrl.Text = "Freight"
            RemoveHandler __ctrl.CheckedChanged, AddressOf MyBase.chkfreight_CheckedChanged
            AddHandler __ctrl.CheckedChanged, AddressOf MyBase.chkfreight_CheckedChanged
            Return __ctrl
        End Function

        ''' <summary>
        ''' Builds the Bill box. Its handler, chkbill_CheckedChanged, is also attached to
        ''' chkoverdue, so inside the handler the sender argument is what tells the two boxes apart.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkbill() As System.Web.UI.WebControls.CheckBox
            Dim __ctrl As System.Web.UI.WebControls.CheckBox = New System.Web.UI.WebControls.CheckBox()
            Me.chkbill = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "chkbill"
            ' Bill also starts ticked and posts back on change.
            __ctrl.Checked = True
            __ctrl.AutoPostBack = True
            __ctrl.Text = "Bill"
            RemoveHandler __ctrl.CheckedChanged, AddressOf MyBase.chkbill_CheckedChanged
            AddHandler __ctrl.CheckedChanged, AddressOf MyBase.chkbill_CheckedChanged
            Return __ctrl
        End Function

        ''' <summary>
        ''' Built disabled with AutoPostBack on. While it is disabled, the browser neither lets the
        ''' user change it nor posts its state. The shared handler can run for this box only after
        ''' Enabled becomes True.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkoverdue() As System.Web.UI.WebControls.CheckBox
            Dim __ctrl As System.Web.UI.WebControls.CheckBox = New System.Web.UI.WebControls.CheckBox()
            Me.chkoverdue = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "chkoverdue"
            __ctrl.AutoPostBack = True
            __ctrl.Text = "Over Due Only"
            ' Over Due Only starts disabled.
            __ctrl.Enabled = False
            ' This box is wired to chkbill_CheckedChanged, the same handler Bill uses, so a change
            ' to that handler affects both boxes.
            RemoveHandler __ctrl.CheckedChanged, AddressOf MyBase.chkbill_CheckedChanged
            AddHandler __ctrl.CheckedChanged, AddressOf MyBase.chkbill_CheckedChanged
            Return __ctrl
        End Function

        ''' <summary>
        ''' A disabled button ignores clicks, so openWhatsappPopup can run only after something
        ''' enables btnsendwhatsapp, either on the server or in the browser.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnsendwhatsapp() As System.Web.UI.WebControls.Button
            Dim __ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
            Me.btnsendwhatsapp = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnsendwhatsapp"
            ' Starts disabled. The client click opens the WhatsApp popup and returns false, so
            ' this button never posts back and has no server handler.
            __ctrl.Enabled = False
            __ctrl.Text = "Send WhatsApp"
            __ctrl.CssClass = "btn btn-primary"
            __ctrl.OnClientClick = "openWhatsappPopup(); return false;"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnrefresh() As System.Web.UI.WebControls.Button
            Dim __ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
            Me.btnrefresh = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnrefresh"
            __ctrl.Text = "Refresh"
            __ctrl.CssClass = "btn btn-primary"
            ' Refresh, Excel and PDF sit outside updPreview and post back to their own handlers.
            RemoveHandler __ctrl.Click, AddressOf MyBase.btnrefresh_Click
            AddHandler __ctrl.Click, AddressOf MyBase.btnrefresh_Click
            Return __ctrl
        End Function

        ''' <summary>
        ''' Builds the Excel button. With no client script, a click submits the whole form,
        ''' including every checked item in the search lists and the value of each enabled range
        ''' box, and then runs btnexcel_Click.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnexcel() As System.Web.UI.WebControls.Button
            Dim __ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
            Me.btnexcel = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnexcel"
            __ctrl.Text = "Excel"
            __ctrl.CssClass = "btn btn-success"
            RemoveHandler __ctrl.Click, AddressOf MyBase.btnexcel_Click
            AddHandler __ctrl.Click, AddressOf MyBase.btnexcel_Click
            Return __ctrl
        End Function

        ''' <summary>
        ''' PDF works like Excel: a full form submit followed by btnpdf_Click. Among Refresh, Excel
        ''' and PDF, only the ID, Text, CssClass and handler differ.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnpdf() As System.Web.UI.WebControls.Button
            Dim __ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
            Me.btnpdf = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnpdf"
            __ctrl.Text = "PDF"
            __ctrl.CssClass = "btn btn-warning"
            RemoveHandler __ctrl.Click, AddressOf MyBase.btnpdf_Click
            AddHandler __ctrl.Click, AddressOf MyBase.btnpdf_Click
            Return __ctrl
        End Function

        ''' <summary>
        ''' Print and btnsendwhatsapp are the two toolbar buttons with client script and no
        ''' postback; Print, unlike the other, starts enabled.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnPrintLedger() As System.Web.UI.WebControls.Button
            Dim __ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
            Me.btnPrintLedger = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnPrintLedger"
            __ctrl.Text = "Print"
            __ctrl.CssClass = "btn btn-danger"
            ' Printing runs only in the browser; returning false stops the postback.
            __ctrl.OnClientClick = "printLedger(); return false;"
            Return __ctrl
        End Function

        ''' <summary>
        ''' Builds the ref. party search box. It has no AutoPostBack or server handler, so typing
        ''' only runs the filter in the browser. The typed text reaches the server only as an
        ''' ordinary form value when some other control submits the form.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtrefparty() As System.Web.UI.WebControls.TextBox
            Dim __ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
            Me.txtrefparty = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "txtrefparty"
            __ctrl.CssClass = "dropdown-textbox"
            ' Set through IAttributeAccessor, so the attribute name and value are written to the
            ' input tag exactly as given.
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Placeholder", "Select Ref. Party")
            ' The keyup name must match a function the head script defines; here it is filterref,
            ' which searches chkrefparty.
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeyup", "filterref()")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlselectallrefparty() As System.Web.UI.WebControls.CheckBox
            Dim __ctrl As System.Web.UI.WebControls.CheckBox = New System.Web.UI.WebControls.CheckBox()
            Me.selectallrefparty = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            ' There is no AutoPostBack or handler here. The head script receives this box's
            ' ClientID through setupDropdown and handles Select All in the browser.
            __ctrl.Text = "--Select All--"
            __ctrl.ID = "selectallrefparty"
            Return __ctrl
        End Function

        ''' <summary>
        ''' The list has no AutoPostBack, so checking items changes nothing on the server until a
        ''' button such as btnrefpokk or Refresh submits the form. The checked items then arrive in
        ''' that post.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkrefparty() As System.Web.UI.WebControls.CheckBoxList
            Dim __ctrl As System.Web.UI.WebControls.CheckBoxList = New System.Web.UI.WebControls.CheckBoxList()
            Me.chkrefparty = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            ' The list starts empty; its items must be supplied before render.
            __ctrl.ID = "chkrefparty"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnrefpokk() As System.Web.UI.WebControls.Button
            Dim __ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
            Me.btnrefpokk = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnrefpokk"
            __ctrl.Text = "Ok"
            ' Each popup's Ok and Cancel buttons share one width: 100 pixels for ref. party,
            ' salesman, party and group, 90 for state and column, and 70 for city and area.
            __ctrl.Width = New System.Web.UI.WebControls.Unit(100.0R, System.Web.UI.WebControls.UnitType.Pixel)
            ' Ok posts back to btnrefpokk_Click. The Cancel button built next has no Click handler
            ' and no client script.
            RemoveHandler __ctrl.Click, AddressOf MyBase.btnrefpokk_Click
            AddHandler __ctrl.Click, AddressOf MyBase.btnrefpokk_Click
            Return __ctrl
        End Function

        ''' <summary>
        ''' Cancel has no handler or client script, but a Button still submits the form when
        ''' clicked. A click here is therefore a plain postback: the page runs its lifecycle, and no
        ''' Click handler of its own runs.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnrefpcancel() As System.Web.UI.WebControls.Button
            Dim __ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
            Me.btnrefpcancel = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnrefpcancel"
            __ctrl.Text = "Cancel"
            __ctrl.Width = New System.Web.UI.WebControls.Unit(100.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtsalesman() As System.Web.UI.WebControls.TextBox
            Dim __ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
            Me.txtsalesman = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "txtsalesman"
            __ctrl.CssClass = "dropdown-textbox"
            ' HTML attribute names ignore case, so Placeholder with a capital P still acts as the
            ' input's placeholder text.
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Placeholder", "Select SalesMan")
            ' Calls filtersal on every key release, with no postback. The other search boxes call
            ' filterref, filterParty, filtercity, filterarea, filterstate and filtergroup in the
            ' same way.
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeyup", "filtersal()")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlselectallsalesman() As System.Web.UI.WebControls.CheckBox
            Dim __ctrl As System.Web.UI.WebControls.CheckBox = New System.Web.UI.WebControls.CheckBox()
            Me.selectallsalesman = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "--Select All--"
            __ctrl.ID = "selectallsalesman"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchksalesman() As System.Web.UI.WebControls.CheckBoxList
            Dim __ctrl As System.Web.UI.WebControls.CheckBoxList = New System.Web.UI.WebControls.CheckBoxList()
            Me.chksalesman = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "chksalesman"
            Return __ctrl
        End Function

        ''' <summary>
        ''' Posts back to btnsalok_Click. When the handler runs, the submitted form carries
        ''' chksalesman's checked items along with the selections in every other list.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnsalok() As System.Web.UI.WebControls.Button
            Dim __ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
            Me.btnsalok = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnsalok"
            __ctrl.Text = "Ok"
            __ctrl.Width = New System.Web.UI.WebControls.Unit(100.0R, System.Web.UI.WebControls.UnitType.Pixel)
            RemoveHandler __ctrl.Click, AddressOf MyBase.btnsalok_Click
            AddHandler __ctrl.Click, AddressOf MyBase.btnsalok_Click
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnsalcancel() As System.Web.UI.WebControls.Button
            Dim __ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
            Me.btnsalcancel = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnsalcancel"
            __ctrl.Text = "Cancel"
            __ctrl.Width = New System.Web.UI.WebControls.Unit(100.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTXTPARTY() As System.Web.UI.WebControls.TextBox
            Dim __ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
            Me.TXTPARTY = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "TXTPARTY"
            __ctrl.CssClass = "dropdown-textbox"
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Placeholder", "Select Party")
            ' The keyup name filterParty is mixed case, while the other filter names are lower
            ' case. JavaScript names are case-sensitive, so this string must match the head
            ' script's function name exactly.
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeyup", "filterParty()")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlselectallparty() As System.Web.UI.WebControls.CheckBox
            Dim __ctrl As System.Web.UI.WebControls.CheckBox = New System.Web.UI.WebControls.CheckBox()
            Me.selectallparty = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "--Select All--"
            __ctrl.ID = "selectallparty"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkparty() As System.Web.UI.WebControls.CheckBoxList
            Dim __ctrl As System.Web.UI.WebControls.CheckBoxList = New System.Web.UI.WebControls.CheckBoxList()
            Me.chkparty = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            ' The party list is empty when built, like the ref. party, salesman, city, area, state
            ' and group lists; only chkcol gets items in this file.
            __ctrl.ID = "chkparty"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnpartyok() As System.Web.UI.WebControls.Button
            Dim __ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
            Me.btnpartyok = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnpartyok"
            __ctrl.Text = "Ok"
            __ctrl.Width = New System.Web.UI.WebControls.Unit(100.0R, System.Web.UI.WebControls.UnitType.Pixel)
            RemoveHandler __ctrl.Click, AddressOf MyBase.btnpartyok_Click
            AddHandler __ctrl.Click, AddressOf MyBase.btnpartyok_Click
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnpartycancel() As System.Web.UI.WebControls.Button
            Dim __ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
            Me.btnpartycancel = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnpartycancel"
            __ctrl.Text = "Cancel"
            __ctrl.Width = New System.Web.UI.WebControls.Unit(100.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtcity() As System.Web.UI.WebControls.TextBox
            Dim __ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
            Me.txtcity = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "txtcity"
            __ctrl.CssClass = "dropdown-textbox"
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Placeholder", "Select city")
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeyup", "filtercity()")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkallcity() As System.Web.UI.WebControls.CheckBox
            Dim __ctrl As System.Web.UI.WebControls.CheckBox = New System.Web.UI.WebControls.CheckBox()
            Me.chkallcity = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "--Select All--"
            __ctrl.ID = "chkallcity"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkcity() As System.Web.UI.WebControls.CheckBoxList
            Dim __ctrl As System.Web.UI.WebControls.CheckBoxList = New System.Web.UI.WebControls.CheckBoxList()
            Me.chkcity = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "chkcity"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnokcity() As System.Web.UI.WebControls.Button
            Dim __ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
            Me.btnokcity = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnokcity"
            __ctrl.Text = "Ok"
            __ctrl.Width = New System.Web.UI.WebControls.Unit(70.0R, System.Web.UI.WebControls.UnitType.Pixel)
            RemoveHandler __ctrl.Click, AddressOf MyBase.btnokcity_Click
            AddHandler __ctrl.Click, AddressOf MyBase.btnokcity_Click
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtncanclecity() As System.Web.UI.WebControls.Button
            Dim __ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
            Me.btncanclecity = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btncanclecity"
            __ctrl.Text = "Cancel"
            __ctrl.Width = New System.Web.UI.WebControls.Unit(70.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtarea() As System.Web.UI.WebControls.TextBox
            Dim __ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
            Me.txtarea = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "txtarea"
            __ctrl.CssClass = "dropdown-textbox"
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Placeholder", "Select area")
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeyup", "filterarea()")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkallarea() As System.Web.UI.WebControls.CheckBox
            Dim __ctrl As System.Web.UI.WebControls.CheckBox = New System.Web.UI.WebControls.CheckBox()
            Me.chkallarea = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "--Select All--"
            __ctrl.ID = "chkallarea"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkarea() As System.Web.UI.WebControls.CheckBoxList
            Dim __ctrl As System.Web.UI.WebControls.CheckBoxList = New System.Web.UI.WebControls.CheckBoxList()
            Me.chkarea = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "chkarea"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlBtnokarea() As System.Web.UI.WebControls.Button
            Dim __ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
            Me.Btnokarea = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            ' VB identifiers ignore case, but this ID string becomes the element's client id and
            ' post name exactly as written, capital B included.
            __ctrl.ID = "Btnokarea"
            __ctrl.Text = "Ok"
            __ctrl.Width = New System.Web.UI.WebControls.Unit(70.0R, System.Web.UI.WebControls.UnitType.Pixel)
            RemoveHandler __ctrl.Click, AddressOf MyBase.Btnokarea_Click
            AddHandler __ctrl.Click, AddressOf MyBase.Btnokarea_Click
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlBtncancelarea() As System.Web.UI.WebControls.Button
            Dim __ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
            Me.Btncancelarea = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "Btncancelarea"
            __ctrl.Text = "Cancel"
            __ctrl.Width = New System.Web.UI.WebControls.Unit(70.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtstate() As System.Web.UI.WebControls.TextBox
            Dim __ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
            Me.txtstate = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "txtstate"
            __ctrl.CssClass = "dropdown-textbox"
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Placeholder", "Select State")
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeyup", "filterstate()")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkallstate() As System.Web.UI.WebControls.CheckBox
            Dim __ctrl As System.Web.UI.WebControls.CheckBox = New System.Web.UI.WebControls.CheckBox()
            Me.chkallstate = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "--Select All--"
            __ctrl.ID = "chkallstate"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkstate() As System.Web.UI.WebControls.CheckBoxList
            Dim __ctrl As System.Web.UI.WebControls.CheckBoxList = New System.Web.UI.WebControls.CheckBoxList()
            Me.chkstate = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "chkstate"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnokstate() As System.Web.UI.WebControls.Button
            Dim __ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
            Me.btnokstate = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnokstate"
            __ctrl.Text = "Ok"
            __ctrl.Width = New System.Web.UI.WebControls.Unit(90.0R, System.Web.UI.WebControls.UnitType.Pixel)
            ' State Ok posts to btnokstate_Click; the Cancel beside it, Btncanclestate, has no
            ' handler.
            RemoveHandler __ctrl.Click, AddressOf MyBase.btnokstate_Click
            AddHandler __ctrl.Click, AddressOf MyBase.btnokstate_Click
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlBtncanclestate() As System.Web.UI.WebControls.Button
            Dim __ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
            Me.Btncanclestate = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "Btncanclestate"
            __ctrl.Text = "Cancel"
            __ctrl.Width = New System.Web.UI.WebControls.Unit(90.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtcol() As System.Web.UI.WebControls.TextBox
            Dim __ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
            Me.txtcol = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "txtcol"
            __ctrl.CssClass = "dropdown-textbox"
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Placeholder", "Select Column")
            ' Inline filter for the column list. It lowercases the typed text and hides every
            ' table row inside the div with id chkdropcol whose text does not contain it. Typing
            ' mob keeps MobileNumber and MobileNumber2 and hides CityName and AreaName. chkallcol
            ' sits outside that table and is never hidden. The div id is hard-coded here, while
            ' the named filters reach their lists by ClientID.
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeyup", "var f=this.value.toLowerCase();document.querySelectorAll('#chkdropcol tr').forEach(function(r){r.style.display=r.textContent.toLowerCase().indexOf(f)>-1?'':'none';});")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkallcol() As System.Web.UI.WebControls.CheckBox
            Dim __ctrl As System.Web.UI.WebControls.CheckBox = New System.Web.UI.WebControls.CheckBox()
            Me.chkallcol = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "--Select All--"
            __ctrl.ID = "chkallcol"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As System.Web.UI.WebControls.ListItem
            ' Only Text is set. A ListItem with no Value returns its Text, so each column item's
            ' value is its text: CityName, AreaName, MobileNumber or MobileNumber2. Renaming the
            ' text changes the value as well.
            Return New System.Web.UI.WebControls.ListItem() With {.Text = "CityName"}
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As System.Web.UI.WebControls.ListItem
            Return New System.Web.UI.WebControls.ListItem() With {.Text = "AreaName"}
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As System.Web.UI.WebControls.ListItem
            Return New System.Web.UI.WebControls.ListItem() With {.Text = "MobileNumber"}
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As System.Web.UI.WebControls.ListItem
            Return New System.Web.UI.WebControls.ListItem() With {.Text = "MobileNumber2"}
        End Function

        ''' <summary>
        ''' Adds the column items in render order, CityName, AreaName, MobileNumber and
        ''' MobileNumber2, so CityName is index 0. Each item is a new ListItem made by its own
        ''' builder.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control6(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
            Dim cityItem As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control7()
            __ctrl.Add(cityItem)
            Dim areaItem As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control8()
            __ctrl.Add(areaItem)
            Dim mobileItem As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control9()
            __ctrl.Add(mobileItem)
            Dim mobile2Item As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control10()
            __ctrl.Add(mobile2Item)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkcol() As System.Web.UI.WebControls.CheckBoxList
            Dim __ctrl As System.Web.UI.WebControls.CheckBoxList = New System.Web.UI.WebControls.CheckBoxList()
            Me.chkcol = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "chkcol"
            ' Unlike the other lists, the column list gets fixed items here rather than data-bound
            ' ones.
            Me.__BuildControl__control6(__ctrl.Items)
            Return __ctrl
        End Function

        ''' <summary>
        ''' Posts back to btnokcol_Click. chkcol is rebuilt with the same four items on every
        ''' request, so posted checks fall on the items they were made on. Adding or reordering
        ''' items changes which item an earlier check lands on.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnokcol() As System.Web.UI.WebControls.Button
            Dim __ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
            Me.btnokcol = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnokcol"
            __ctrl.Text = "Ok"
            __ctrl.Width = New System.Web.UI.WebControls.Unit(90.0R, System.Web.UI.WebControls.UnitType.Pixel)
            RemoveHandler __ctrl.Click, AddressOf MyBase.btnokcol_Click
            AddHandler __ctrl.Click, AddressOf MyBase.btnokcol_Click
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtncanclecol() As System.Web.UI.WebControls.Button
            Dim __ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
            Me.btncanclecol = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btncanclecol"
            __ctrl.Text = "Cancel"
            __ctrl.Width = New System.Web.UI.WebControls.Unit(90.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtgroup() As System.Web.UI.WebControls.TextBox
            Dim __ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
            Me.txtgroup = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "txtgroup"
            __ctrl.CssClass = "dropdown-textbox"
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Placeholder", "Select GROUP")
            ' filtergroup is the last of the seven named filters. The column box is the only
            ' search box without one.
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeyup", "filtergroup()")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkallgroup() As System.Web.UI.WebControls.CheckBox
            Dim __ctrl As System.Web.UI.WebControls.CheckBox = New System.Web.UI.WebControls.CheckBox()
            Me.chkallgroup = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "--Select All--"
            __ctrl.ID = "chkallgroup"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkgroup() As System.Web.UI.WebControls.CheckBoxList
            Dim __ctrl As System.Web.UI.WebControls.CheckBoxList = New System.Web.UI.WebControls.CheckBoxList()
            Me.chkgroup = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "chkgroup"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnokgroup() As System.Web.UI.WebControls.Button
            Dim __ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
            Me.btnokgroup = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnokgroup"
            __ctrl.Text = "Ok"
            __ctrl.Width = New System.Web.UI.WebControls.Unit(100.0R, System.Web.UI.WebControls.UnitType.Pixel)
            RemoveHandler __ctrl.Click, AddressOf MyBase.btnokgroup_Click
            AddHandler __ctrl.Click, AddressOf MyBase.btnokgroup_Click
            Return __ctrl
        End Function

        ''' <summary>
        ''' Button2 is the Cancel button of the group popup. It is added right after btnokgroup in
        ''' the same center block, with the same 100-pixel width and no handler.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlButton2() As System.Web.UI.WebControls.Button
            Dim __ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
            Me.Button2 = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "Button2"
            __ctrl.Text = "Cancel"
            __ctrl.Width = New System.Web.UI.WebControls.Unit(100.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return __ctrl
        End Function

        ''' <summary>
        ''' Range 1 is disabled and has no onblur check, unlike ranges 2 to 4.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTXTRange1() As System.Web.UI.WebControls.TextBox
            Dim __ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
            Me.TXTRange1 = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            ' Range 1 has no CssClass, so it lacks the range-box class that ranges 2 to 4 carry.
            __ctrl.ID = "TXTRange1"
            __ctrl.Enabled = False
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTXTRange2() As System.Web.UI.WebControls.TextBox
            Dim __ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
            Me.TXTRange2 = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "TXTRange2"
            __ctrl.CssClass = "range-box"
            ' Leaving range boxes 2 to 4 runs validateRange in the browser. All four range boxes
            ' start disabled, and browsers do not send a disabled input's value on postback.
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onblur", "validateRange()")
            __ctrl.Enabled = False
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTXTRange3() As System.Web.UI.WebControls.TextBox
            Dim __ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
            Me.TXTRange3 = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "TXTRange3"
            __ctrl.CssClass = "range-box"
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onblur", "validateRange()")
            __ctrl.Enabled = False
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTXTRange4() As System.Web.UI.WebControls.TextBox
            Dim __ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
            Me.TXTRange4 = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "TXTRange4"
            __ctrl.CssClass = "range-box"
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onblur", "validateRange()")
            __ctrl.Enabled = False
            Return __ctrl
        End Function

        ''' <summary>
        ''' Save Range sits in the same table row as the four range boxes. Because all four start
        ''' disabled, a click posts a range box's value only if that box was enabled in the browser
        ''' before the submit.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnrangeok() As System.Web.UI.WebControls.Button
            Dim __ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
            Me.btnrangeok = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnrangeok"
            __ctrl.Text = "Save Range"
            ' Save Range posts back to btnrangeok_Click.
            RemoveHandler __ctrl.Click, AddressOf MyBase.btnrangeok_Click
            AddHandler __ctrl.Click, AddressOf MyBase.btnrangeok_Click
            Return __ctrl
        End Function

        ''' <summary>
        ''' Holds the report table. It sits alone inside the ledgerContainer div, which scrolls
        ''' vertically at a height of 58vh, so a long report scrolls within that div instead of
        ''' lengthening the page.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLTRGRDRECEIVABLE() As System.Web.UI.WebControls.Literal
            Dim __ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
            Me.LTRGRDRECEIVABLE = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "LTRGRDRECEIVABLE"
            ' For HTML browsers, Transform mode writes Text as is, without encoding. The report
            ' table is supplied here as ready markup, so any text taken from data needs HTML
            ' encoding before it goes into that markup.
            __ctrl.Mode = System.Web.UI.WebControls.LiteralMode.Transform
            Return __ctrl
        End Function

        ''' <summary>
        ''' Placed first inside updPreview's template, so its field is assigned only when the panel
        ''' instantiates that template. It has no AutoPostBack, so its selection reaches the server
        ''' with the panel's next postback, such as Preview or Send.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldrpselectformate() As System.Web.UI.WebControls.DropDownList
            Dim __ctrl As System.Web.UI.WebControls.DropDownList = New System.Web.UI.WebControls.DropDownList()
            Me.drpselectformate = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "drpselectformate"
            ' No items are built here; the list is filled before render.
            __ctrl.CssClass = "mobile-dropdown"
            Return __ctrl
        End Function

        ''' <summary>
        ''' A hidden input that carries a string both ways. Server code can set Value for the script
        ''' to read, and whatever the script leaves in it is posted back. Building it inside
        ''' updPreview means a panel refresh re-renders it with the server's current Value.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnSelectedRows() As System.Web.UI.WebControls.HiddenField
            Dim __ctrl As System.Web.UI.WebControls.HiddenField = New System.Web.UI.WebControls.HiddenField()
            Me.hdnSelectedRows = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "hdnSelectedRows"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtfromdate() As System.Web.UI.WebControls.TextBox
            Dim __ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
            Me.txtfromdate = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "txtfromdate"
            ' Not visible, so it is not rendered at all. Client script cannot read or set it, and
            ' its Text survives postbacks only through view state.
            __ctrl.Visible = False
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxttodate() As System.Web.UI.WebControls.TextBox
            Dim __ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
            Me.txttodate = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "txttodate"
            __ctrl.Visible = False
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As System.Web.UI.WebControls.ListItem
            ' The prompt has an empty value, so it cannot be confused with the real options "1",
            ' "2" and "3".
            Return New System.Web.UI.WebControls.ListItem() With {.Value = "", .Text = "📱 Select Mobile Option"}
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As System.Web.UI.WebControls.ListItem
            ' Option values: 1 is the first mobile, 2 is the second, and 3 is both.
            Return New System.Web.UI.WebControls.ListItem() With {.Value = "1", .Text = "Mobile No1"}
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As System.Web.UI.WebControls.ListItem
            Return New System.Web.UI.WebControls.ListItem() With {.Value = "2", .Text = "Mobile No2"}
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As System.Web.UI.WebControls.ListItem
            Return New System.Web.UI.WebControls.ListItem() With {.Value = "3", .Text = "Both"}
        End Function

        ''' <summary>
        ''' Adds the prompt first, so on first load index 0 is selected and SelectedValue holds the
        ''' prompt's value until the user picks option 1, 2 or 3.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control12(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
            Dim promptItem As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control13()
            __ctrl.Add(promptItem)
            Dim mobile1Item As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control14()
            __ctrl.Add(mobile1Item)
            Dim mobile2Item As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control15()
            __ctrl.Add(mobile2Item)
            Dim bothItem As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control16()
            __ctrl.Add(bothItem)
        End Sub

        ''' <summary>
        ''' No AutoPostBack: choosing a mobile option changes nothing on the server until Preview or
        ''' Send posts the panel.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldrpmobile() As System.Web.UI.WebControls.DropDownList
            Dim __ctrl As System.Web.UI.WebControls.DropDownList = New System.Web.UI.WebControls.DropDownList()
            Me.drpmobile = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "drpmobile"
            __ctrl.CssClass = "mobile-dropdown"
            Me.__BuildControl__control12(__ctrl.Items)
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnPreview() As System.Web.UI.WebControls.Button
            Dim __ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
            Me.btnPreview = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnPreview"
            ' Preview starts disabled.
            __ctrl.Enabled = False
            __ctrl.Text = "👁 Preview Message"
            __ctrl.CssClass = "preview-btn"
            ' GetSelectedRows decides whether the click posts back; if it returns false,
            ' btnPreview_Click never runs. Because the button sits inside updPreview, the postback
            ' refreshes that panel.
            __ctrl.OnClientClick = "return GetSelectedRows();"
            RemoveHandler __ctrl.Click, AddressOf MyBase.btnPreview_Click
            AddHandler __ctrl.Click, AddressOf MyBase.btnPreview_Click
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnwhatsapp() As System.Web.UI.WebControls.Button
            Dim __ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
            Me.btnwhatsapp = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnwhatsapp"
            __ctrl.Text = "📲 Send WhatsApp"
            __ctrl.CssClass = "send-btn"
            ' btnwhatsapp_Click runs only when savePopupSelection returns true. The function runs
            ' before the post, so any client state it sets is included in the submitted form.
            __ctrl.OnClientClick = "return savePopupSelection();"
            RemoveHandler __ctrl.Click, AddressOf MyBase.btnwhatsapp_Click
            AddHandler __ctrl.Click, AddressOf MyBase.btnwhatsapp_Click
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkledger() As System.Web.UI.WebControls.CheckBox
            Dim __ctrl As System.Web.UI.WebControls.CheckBox = New System.Web.UI.WebControls.CheckBox()
            Me.chkledger = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "chkledger"
            ' The click runs togglecheckbox in the browser only; there is no AutoPostBack.
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onclick", "togglecheckbox();")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkdetail() As System.Web.UI.WebControls.CheckBox
            Dim __ctrl As System.Web.UI.WebControls.CheckBox = New System.Web.UI.WebControls.CheckBox()
            Me.chkdetail = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "chkdetail"
            ' Detail, product detail, tax/expense and summary all start disabled.
            __ctrl.Enabled = False
            __ctrl.Text = "Detail"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkpdetail() As System.Web.UI.WebControls.CheckBox
            Dim __ctrl As System.Web.UI.WebControls.CheckBox = New System.Web.UI.WebControls.CheckBox()
            Me.chkpdetail = __ctrl
            __ctrl.TemplateControl = Me
            ' No Text is set; the span after it in the markup labels it "Product Detail".
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "chkpdetail"
            __ctrl.Enabled = False
            Return __ctrl
        End Function

        ''' <summary>
        ''' Third dependant of the ledger box. Its label, Tax / Expense, comes from the span written
        ''' after it in the panel markup.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkexp() As System.Web.UI.WebControls.CheckBox
            Dim __ctrl As System.Web.UI.WebControls.CheckBox = New System.Web.UI.WebControls.CheckBox()
            Me.chkexp = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "chkexp"
            __ctrl.Enabled = False
            Return __ctrl
        End Function

        ''' <summary>
        ''' Fourth dependant of the ledger box. Its label, Summary, comes from the span after it in
        ''' the panel markup.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkviewsummary() As System.Web.UI.WebControls.CheckBox
            Dim __ctrl As System.Web.UI.WebControls.CheckBox = New System.Web.UI.WebControls.CheckBox()
            Me.chkviewsummary = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "chkviewsummary"
            __ctrl.Enabled = False
            Return __ctrl
        End Function

        ''' <summary>
        ''' Renders as a span with the fixed text Per: and an inline black colour. It posts nothing.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblper() As System.Web.UI.WebControls.Label
            Dim __ctrl As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
            Me.lblper = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "lblper"
            __ctrl.Text = "Per:"
            __ctrl.ForeColor = System.Drawing.Color.Black
            Return __ctrl
        End Function

        ''' <summary>
        ''' Another hidden carrier inside updPreview, placed after lblper and the slice at 708680.
        ''' Because the panel's buttons sit in the same form, its value is submitted with each of
        ''' their postbacks.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnPopupSelected() As System.Web.UI.WebControls.HiddenField
            Dim __ctrl As System.Web.UI.WebControls.HiddenField = New System.Web.UI.WebControls.HiddenField()
            Me.hdnPopupSelected = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "hdnPopupSelected"
            Return __ctrl
        End Function

        ''' <summary>
        ''' Mode is left at the Literal default, Transform, so, as with LTRGRDRECEIVABLE, its Text
        ''' is written without encoding. It is the last control in updPreview's template and is
        ''' redrawn whenever the panel updates.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlltrPreview() As System.Web.UI.WebControls.Literal
            Dim __ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
            Me.ltrPreview = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "ltrPreview"
            Return __ctrl
        End Function

        ''' <summary>
        ''' updPreview calls this to fill its content container. Unlike the master-page templates,
        ''' this one is instantiated by the panel itself, and every field assigned inside it stays
        ''' Nothing until then.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control11(ByVal __ctrl As System.Web.UI.Control)
            ' The update panel template starts with the slice at 708350, directly after the head
            ' script's final slice.
            CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(708350, 330, False))
            ' container and __ctrl are the same object. Each child goes through IParserAccessor,
            ' so the content container receives the literals and controls in the order written.
            Dim container As System.Web.UI.Control = __ctrl
            ' Everything from here to ltrPreview is placed inside updPreview.
            Dim ctlDrpselectformate As System.Web.UI.WebControls.DropDownList = Me.__BuildControldrpselectformate()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlDrpselectformate)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "            "))
            Dim ctlHdnSelectedRows As System.Web.UI.WebControls.HiddenField = Me.__BuildControlhdnSelectedRows()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlHdnSelectedRows)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "            "))
            Dim ctlTxtfromdate As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtfromdate()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlTxtfromdate)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "            "))
            Dim ctlTxttodate As System.Web.UI.WebControls.TextBox = Me.__BuildControltxttodate()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlTxttodate)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            "))
            Dim ctlDrpmobile As System.Web.UI.WebControls.DropDownList = Me.__BuildControldrpmobile()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlDrpmobile)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            "))
            Dim ctlBtnPreview As System.Web.UI.WebControls.Button = Me.__BuildControlbtnPreview()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlBtnPreview)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "            "))
            Dim ctlBtnwhatsapp As System.Web.UI.WebControls.Button = Me.__BuildControlbtnwhatsapp()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlBtnwhatsapp)
            ' This literal closes the first popup row and opens the popup-options row that holds
            ' the ledger boxes.
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            " & vbCrLf & "        </div>" & vbCrLf & "       " & vbCrLf & "        <!-- Row 2 -->" & vbCrLf & "        <div class=""popup-options"">" & vbCrLf & vbCrLf & "           " & vbCrLf & "               " & vbCrLf & "           <label>" & vbCrLf & "                "))
            Dim ctlChkledger As System.Web.UI.WebControls.CheckBox = Me.__BuildControlchkledger()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlChkledger)
            ' Each ledger option is wrapped in its own label element, so clicking the text beside
            ' a box toggles that box in the browser.
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                <span>Send With Ledger</span>" & vbCrLf & "            </label>" & vbCrLf & vbCrLf & "            <label>" & vbCrLf & "                "))
            Dim ctlChkdetail As System.Web.UI.WebControls.CheckBox = Me.__BuildControlchkdetail()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlChkdetail)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                " & vbCrLf & "            </label>" & vbCrLf & vbCrLf & "            <label>" & vbCrLf & "                "))
            Dim ctlChkpdetail As System.Web.UI.WebControls.CheckBox = Me.__BuildControlchkpdetail()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlChkpdetail)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                <span>Product Detail</span>" & vbCrLf & "            </label>" & vbCrLf & vbCrLf & "            <label>" & vbCrLf & "                "))
            Dim ctlChkexp As System.Web.UI.WebControls.CheckBox = Me.__BuildControlchkexp()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlChkexp)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                <span>Tax / Expense</span>" & vbCrLf & "            </label>" & vbCrLf & vbCrLf & "            <label>" & vbCrLf & "                "))
            Dim ctlChkviewsummary As System.Web.UI.WebControls.CheckBox = Me.__BuildControlchkviewsummary()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlChkviewsummary)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                <span>Summary</span>" & vbCrLf & "            </label>" & vbCrLf & "             "))
            Dim ctlLblper As System.Web.UI.WebControls.Label = Me.__BuildControllblper()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlLblper)
            ' The panel slices chain 708350 + 330 = 708680, 708680 + 571 = 709251 and 709251 + 333
            ' = 709584. These offsets lie between the head's slices and the body's, although the
            ' panel itself is added last in the body.
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(708680, 571, True))
            Dim ctlHdnPopupSelected As System.Web.UI.WebControls.HiddenField = Me.__BuildControlhdnPopupSelected()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlHdnPopupSelected)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(709251, 333, False))
            Dim ctlLtrPreview As System.Web.UI.WebControls.Literal = Me.__BuildControlltrPreview()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlLtrPreview)
            ' Closes the popup's inner and outer divs. A partial postback replaces only what the
            ' panel renders, so the markup inside the panel has to open and close its own
            ' elements.
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        </div>" & vbCrLf & vbCrLf & "    </div>" & vbCrLf & "                    " & vbCrLf & "       " & vbCrLf & "            "))
        End Sub

        ''' <summary>
        ''' The panel's field is set here while ContentPlaceHolder1 is built, but the controls
        ''' inside it are created later, from its template.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlupdPreview() As System.Web.UI.UpdatePanel
            Dim __ctrl As System.Web.UI.UpdatePanel = New System.Web.UI.UpdatePanel()
            Me.updPreview = __ctrl
            __ctrl.TemplateControl = Me
            ' The panel runs __BuildControl__control11 when it instantiates its content template.
            __ctrl.ContentTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control11))
            __ctrl.ID = "updPreview"
            ' Conditional mode means that during an async postback this panel redraws only when a
            ' control inside it triggers the postback, such as Preview or Send, or when Update is
            ' called on it.
            __ctrl.UpdateMode = System.Web.UI.UpdatePanelUpdateMode.Conditional
            Return __ctrl
        End Function

        ''' <summary>
        ''' The master page calls this for the ContentPlaceHolder1 template. It builds the visible
        ''' page in markup order: format list, date and calendar, three option boxes, five toolbar
        ''' buttons, eight search popups, the range row, the report literal and, last, updPreview.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            ' The body content starts at 709584, which is the panel's last slice, 709251 + 333.
            CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(709584, 297, True))
            Dim container As System.Web.UI.Control = __ctrl
            Dim ctlDrprecformatename As System.Web.UI.WebControls.DropDownList = Me.__BuildControldrprecformatename()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlDrprecformatename)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </div>" & vbCrLf & vbCrLf & "            <!-- Date -->" & vbCrLf & "            <div class=""toolbar-group"">" & vbCrLf & "                <label>Date</label>" & vbCrLf & "                "))
            Dim ctlTxtDate As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtDate()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlTxtDate)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                "))
            Dim ctlCal1 As Global.AjaxControlToolkit.CalendarExtender = Me.__BuildControlcal1()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlCal1)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </div>" & vbCrLf & "                        <div class=""toolbar-buttons"">" & vbCrLf & "       "))
            Dim ctlChkfreight As System.Web.UI.WebControls.CheckBox = Me.__BuildControlchkfreight()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlChkfreight)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                 "))
            Dim ctlChkbill As System.Web.UI.WebControls.CheckBox = Me.__BuildControlchkbill()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlChkbill)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                             "))
            Dim ctlChkoverdue As System.Web.UI.WebControls.CheckBox = Me.__BuildControlchkoverdue()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlChkoverdue)
            ' Over Due Only closes the option group; the next div holds the five toolbar buttons,
            ' starting with btnsendwhatsapp.
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "</div>" & vbCrLf & "            <!-- Buttons -->" & vbCrLf & "            <div class=""toolbar-buttons"">" & vbCrLf & "                 "))
            Dim ctlBtnsendwhatsapp As System.Web.UI.WebControls.Button = Me.__BuildControlbtnsendwhatsapp()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlBtnsendwhatsapp)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
            Dim ctlBtnrefresh As System.Web.UI.WebControls.Button = Me.__BuildControlbtnrefresh()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlBtnrefresh)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                "))
            Dim ctlBtnexcel As System.Web.UI.WebControls.Button = Me.__BuildControlbtnexcel()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlBtnexcel)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                "))
            Dim ctlBtnpdf As System.Web.UI.WebControls.Button = Me.__BuildControlbtnpdf()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlBtnpdf)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                "))
            Dim ctlBtnPrintLedger As System.Web.UI.WebControls.Button = Me.__BuildControlbtnPrintLedger()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlBtnPrintLedger)
            ' Closes the toolbar and opens the row that holds the search popups. Each popup begins
            ' in a relatively positioned, inline-block div 220 pixels wide.
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </div>" & vbCrLf & vbCrLf & "        </div>" & vbCrLf & vbCrLf & "    </td>" & vbCrLf & "</tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">" & vbCrLf & vbCrLf & "                    <div style=""position: relative; display: inline-block; width: 220px;"">" & vbCrLf & "                        "))
            Dim ctlTxtrefparty As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtrefparty()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlTxtrefparty)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                        <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & vbCrLf & "                        <div id=""chkDropdownrefparty"" class=""dropdown-contentparty"">" & vbCrLf & "                            "))
            Dim ctlSelectallrefparty As System.Web.UI.WebControls.CheckBox = Me.__BuildControlselectallrefparty()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlSelectallrefparty)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                            <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "                                "))
            Dim ctlChkrefparty As System.Web.UI.WebControls.CheckBoxList = Me.__BuildControlchkrefparty()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlChkrefparty)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            </div>" & vbCrLf & vbCrLf & "                            <center>" & vbCrLf & "                                "))
            Dim ctlBtnrefpokk As System.Web.UI.WebControls.Button = Me.__BuildControlbtnrefpokk()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlBtnrefpokk)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                "))
            Dim ctlBtnrefpcancel As System.Web.UI.WebControls.Button = Me.__BuildControlbtnrefpcancel()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlBtnrefpcancel)
            ' Resource slices separate the popups: 264 characters after ref. party, 262 after
            ' salesman, party, city and area, 522 after state, 374 after column and 499 after
            ' group. Each slice starts where the previous one ended, for example 709881 + 264 =
            ' 710145.
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(709881, 264, True))
            Dim ctlTxtsalesman As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtsalesman()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlTxtsalesman)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                        <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & vbCrLf & "                        <div id=""chkDropdownsalesman"" class=""dropdown-contentparty"">" & vbCrLf & "                            "))
            Dim ctlSelectallsalesman As System.Web.UI.WebControls.CheckBox = Me.__BuildControlselectallsalesman()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlSelectallsalesman)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                            <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "                                "))
            Dim ctlChksalesman As System.Web.UI.WebControls.CheckBoxList = Me.__BuildControlchksalesman()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlChksalesman)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            </div>" & vbCrLf & vbCrLf & "                            <center>" & vbCrLf & "                                "))
            Dim ctlBtnsalok As System.Web.UI.WebControls.Button = Me.__BuildControlbtnsalok()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlBtnsalok)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                "))
            Dim ctlBtnsalcancel As System.Web.UI.WebControls.Button = Me.__BuildControlbtnsalcancel()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlBtnsalcancel)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(710145, 262, True))
            Dim ctlTxtparty As System.Web.UI.WebControls.TextBox = Me.__BuildControlTXTPARTY()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlTxtparty)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                        <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & vbCrLf & "                        <div id=""chkdropparty"" class=""dropdown-contentparty"">" & vbCrLf & "                            "))
            Dim ctlSelectallparty As System.Web.UI.WebControls.CheckBox = Me.__BuildControlselectallparty()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlSelectallparty)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                            <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "                                "))
            Dim ctlChkparty As System.Web.UI.WebControls.CheckBoxList = Me.__BuildControlchkparty()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlChkparty)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            </div>" & vbCrLf & vbCrLf & "                            <center>" & vbCrLf & "                                "))
            Dim ctlBtnpartyok As System.Web.UI.WebControls.Button = Me.__BuildControlbtnpartyok()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlBtnpartyok)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                "))
            Dim ctlBtnpartycancel As System.Web.UI.WebControls.Button = Me.__BuildControlbtnpartycancel()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlBtnpartycancel)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(710407, 262, True))
            Dim ctlTxtcity As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtcity()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlTxtcity)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                        <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & vbCrLf & "                        <div id=""chkdropcity"" class=""dropdown-contentparty"">" & vbCrLf & "                            "))
            Dim ctlChkallcity As System.Web.UI.WebControls.CheckBox = Me.__BuildControlchkallcity()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlChkallcity)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                            <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "                                "))
            Dim ctlChkcity As System.Web.UI.WebControls.CheckBoxList = Me.__BuildControlchkcity()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlChkcity)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            </div>" & vbCrLf & vbCrLf & "                            <center>" & vbCrLf & "                                "))
            Dim ctlBtnokcity As System.Web.UI.WebControls.Button = Me.__BuildControlbtnokcity()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlBtnokcity)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                "))
            Dim ctlBtncanclecity As System.Web.UI.WebControls.Button = Me.__BuildControlbtncanclecity()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlBtncanclecity)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(710669, 262, True))
            Dim ctlTxtarea As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtarea()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlTxtarea)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                        <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & vbCrLf & "                        <div id=""chkdroparea"" class=""dropdown-contentparty"">" & vbCrLf & "                            "))
            Dim ctlChkallarea As System.Web.UI.WebControls.CheckBox = Me.__BuildControlchkallarea()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlChkallarea)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                            <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "                                "))
            Dim ctlChkarea As System.Web.UI.WebControls.CheckBoxList = Me.__BuildControlchkarea()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlChkarea)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            </div>" & vbCrLf & vbCrLf & "                            <center>" & vbCrLf & "                                "))
            Dim ctlBtnokarea As System.Web.UI.WebControls.Button = Me.__BuildControlBtnokarea()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlBtnokarea)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                "))
            Dim ctlBtncancelarea As System.Web.UI.WebControls.Button = Me.__BuildControlBtncancelarea()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlBtncancelarea)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(710931, 262, True))
            Dim ctlTxtstate As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtstate()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlTxtstate)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                        <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & vbCrLf & "                        <div id=""chkdropstate"" class=""dropdown-contentparty"">" & vbCrLf & "                            "))
            Dim ctlChkallstate As System.Web.UI.WebControls.CheckBox = Me.__BuildControlchkallstate()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlChkallstate)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                            <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "                                "))
            Dim ctlChkstate As System.Web.UI.WebControls.CheckBoxList = Me.__BuildControlchkstate()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlChkstate)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            </div>" & vbCrLf & vbCrLf & "                            <center>" & vbCrLf & "                                "))
            Dim ctlBtnokstate As System.Web.UI.WebControls.Button = Me.__BuildControlbtnokstate()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlBtnokstate)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                "))
            Dim ctlBtncanclestate As System.Web.UI.WebControls.Button = Me.__BuildControlBtncanclestate()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlBtncanclestate)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(711193, 522, True))
            Dim ctlTxtcol As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtcol()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlTxtcol)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                                        <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & vbCrLf & "                                        <div id=""chkdropcol"" class=""dropdown-contentparty"">" & vbCrLf & "                                            "))
            Dim ctlChkallcol As System.Web.UI.WebControls.CheckBox = Me.__BuildControlchkallcol()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlChkallcol)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                                            <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "                                                "))
            Dim ctlChkcol As System.Web.UI.WebControls.CheckBoxList = Me.__BuildControlchkcol()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlChkcol)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                            </div>" & vbCrLf & vbCrLf & "                                            <center>" & vbCrLf & "                                                "))
            Dim ctlBtnokcol As System.Web.UI.WebControls.Button = Me.__BuildControlbtnokcol()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlBtnokcol)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                "))
            Dim ctlBtncanclecol As System.Web.UI.WebControls.Button = Me.__BuildControlbtncanclecol()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlBtncanclecol)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(711715, 374, True))
            Dim ctlTxtgroup As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtgroup()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlTxtgroup)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                                        <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & vbCrLf & "                                        <div id=""chkdrpgroup"" class=""dropdown-contentparty"">" & vbCrLf & "                                            "))
            Dim ctlChkallgroup As System.Web.UI.WebControls.CheckBox = Me.__BuildControlchkallgroup()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlChkallgroup)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                                            <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "                                                "))
            Dim ctlChkgroup As System.Web.UI.WebControls.CheckBoxList = Me.__BuildControlchkgroup()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlChkgroup)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                            </div>" & vbCrLf & vbCrLf & "                                            <center>" & vbCrLf & "                                                "))
            Dim ctlBtnokgroup As System.Web.UI.WebControls.Button = Me.__BuildControlbtnokgroup()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlBtnokgroup)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                "))
            Dim ctlButton2 As System.Web.UI.WebControls.Button = Me.__BuildControlButton2()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlButton2)
            ' The slice at 712089 is the last resource read on the page, ending at 712588. It ends
            ' inside the table cell that holds TXTRange1, since the literal after that box closes
            ' a cell and opens the next.
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(712089, 499, True))
            Dim ctlTxtRange1 As System.Web.UI.WebControls.TextBox = Me.__BuildControlTXTRange1()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlTxtRange1)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
            Dim ctlTxtRange2 As System.Web.UI.WebControls.TextBox = Me.__BuildControlTXTRange2()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlTxtRange2)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
            Dim ctlTxtRange3 As System.Web.UI.WebControls.TextBox = Me.__BuildControlTXTRange3()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlTxtRange3)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
            Dim ctlTxtRange4 As System.Web.UI.WebControls.TextBox = Me.__BuildControlTXTRange4()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlTxtRange4)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                </td>" & vbCrLf & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
            Dim ctlBtnrangeok As System.Web.UI.WebControls.Button = Me.__BuildControlbtnrangeok()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlBtnrangeok)
            ' Closes the range table and opens ledgerContainer; LTRGRDRECEIVABLE is the only
            ' server control inside it.
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                        </table>" & vbCrLf & "                        <div id=""ledgerContainer"" style=""overflow-y:auto;height: 58vh;"">" & vbCrLf & "                            "))
            Dim ctlLtrgrdreceivable As System.Web.UI.WebControls.Literal = Me.__BuildControlLTRGRDRECEIVABLE()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlLtrgrdreceivable)
            ' Closes the page layout, then writes an empty popupOverlay div just before
            ' updPreview. No server control belongs to the overlay, so showing or hiding it is
            ' left to script.
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        </div>" & vbCrLf & "                    </div>" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & vbCrLf & "        </table>" & vbCrLf & vbCrLf & "    </div>" & vbCrLf & "        <div id=""popupOverlay"" class=""popup-overlay"">" & vbCrLf & "    </div>" & vbCrLf & "     "))
            ' updPreview is added last, after the popupOverlay div.
            Dim ctlUpdPreview As System.Web.UI.UpdatePanel = Me.__BuildControlupdPreview()
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlUpdPreview)
            CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' Called once per page instance from FrameworkInitialize. It sets the title and master
        ''' page, then registers the two content templates by placeholder name instead of building
        ''' their controls; the master page instantiates them later.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As payable_aspx)
            ' Stored on the page and applied to the head's title when the page renders. Server
            ' code can still replace it in later lifecycle stages.
            __ctrl.Title = "UGHARANI MITRA-Payable"
            ' MasterPageFile can be set no later than PreInit. Here it is set while the control
            ' tree is built, which happens during FrameworkInitialize, before PreInit.
            __ctrl.MasterPageFile = "~/SiteMasterPage.Master"
            ' Runs while the tree is being built, before the content templates are registered, so
            ' the page culture is set early.
            Me.InitializeCulture()
            ' The names "head" and "ContentPlaceHolder1" must match ContentPlaceHolder IDs in
            ' SiteMasterPage.Master, or the content has nowhere to go.
            MyBase.AddContentTemplate("head", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            MyBase.AddContentTemplate("ContentPlaceHolder1", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            ' Whitespace literals only.
            CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The base class initializes first.
            MyBase.FrameworkInitialize()
            ' This must run before __BuildControlTree, because every
            ' CreateResourceBasedLiteralControl call in the tree reads its slice through this
            ' pointer.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            ' The tree is built only after the resource pointer is set. The
            ' WriteUTF8ResourceString calls in the head render delegate read the same pointer
            ' later, at render time.
            Me.__BuildControlTree(Me)
            ' Registers the page and master file collected in the constructor.
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation. Form, QueryString and Cookies are checked when first
            ' read, and input that looks like markup raises HttpRequestValidationException.
            MyBase.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' A fixed value for this page type. View state uses it to check that posted state
            ' belongs to this page.
            Return 1863275475
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overridable Function BeginProcessRequest(ByVal context As System.Web.HttpContext, ByVal cb As System.AsyncCallback, ByVal data As Object) As System.IAsyncResult Implements System.Web.IHttpAsyncHandler.BeginProcessRequest
            ' This is the entry point because AsyncMode is on; it hands the request to the base
            ' async pipeline.
            Return MyBase.AsyncPageBeginProcessRequest(context, cb, data)
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overridable Sub EndProcessRequest(ByVal ar As System.IAsyncResult) Implements System.Web.IHttpAsyncHandler.EndProcessRequest
            ' Completes the request started by BeginProcessRequest.
            MyBase.AsyncPageEndProcessRequest(ar)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' The synchronous entry point defers to the base implementation.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
