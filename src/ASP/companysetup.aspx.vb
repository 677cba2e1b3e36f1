' Builds and renders a company settings form inside the SiteMasterPage master page. The form holds
' a year-count list, a default path, prefix/suffix switches, a repeater that edits sales-bill
' columns, a session timeout, WhatsApp service fields, a save button, and colour pickers with a
' preview. The constructor loads a string resource and a file-dependency list once for the type.
' FrameworkInitialize then points each instance at that resource and calls __BuildControlTree,
' which registers one content template for each placeholder. Top-level builders store each control
' in the inherited field of the same name, so base-class code works with these exact instances.
' The main content is written by __RenderContent2, which renders children by their position in the
' Controls collection, so builder order and render indexes must stay in step.
Imports CRMREPORT
Namespace Global.ASP
    ''' <summary>
    ''' Handler type for ~/companysetup.aspx that adds control construction and rendering to the
    ''' inherited companysetup class. Implementing IRequiresSessionState makes the runtime load
    ''' read/write session state before the request is processed.
    ''' </summary>
    Public Class companysetup_aspx
        Inherits Global.CRMREPORT.companysetup
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' Set after both shared fields below are filled, so later constructions skip the resource
        ''' read and the dependency wrapping.
        ''' </summary>
        Private Shared __initialized As Boolean

        ''' <summary>
        ''' String resource shared by every instance of this type. The position-and-length pairs
        ''' given to CreateResourceBasedLiteralControl and WriteUTF8ResourceString read from it, so
        ''' each instance must be pointed at it before any of those calls run.
        ''' </summary>
        Private Shared __stringResource As Object

        ''' <summary>
        ''' Wrapped list of the page file and its master file, attached to every instance in
        ''' FrameworkInitialize so the framework ties the page to both files.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            ' The virtual path is per instance, so it is set on every construction, unlike the
            ' shared fields.
            Me.AppRelativeVirtualPath = "~/companysetup.aspx"
            ' Guard that limits the resource read and the dependency wrapping to the first
            ' construction of this type.
            If Not companysetup_aspx.__initialized Then
                companysetup_aspx.__stringResource = Me.ReadStringResource()
                ' Dim dependencies(1) declares indexes 0 and 1, giving exactly two entries: the
                ' page itself and its master page.
                Dim dependencies(1) As String
                dependencies(0) = "~/companysetup.aspx"
                dependencies(1) = "~/SiteMasterPage.Master"
                ' Converts the relative paths into the wrapped form that
                ' AddWrappedFileDependencies later accepts.
                companysetup_aspx.__fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                companysetup_aspx.__initialized = True
            End If
        End Sub

        ''' <summary>
        ''' Typed view of the request's profile. CType throws InvalidCastException if the profile
        ''' object is not a DefaultProfile, and yields Nothing when Context.Profile is Nothing.
        ''' </summary>
        Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        ''' <summary>
        ''' Typed view of the running application object as global_asax, following the same cast
        ''' rules as Profile.
        ''' </summary>
        Protected ReadOnly Property ApplicationInstance() As global_asax
            Get
                Return CType(Me.Context.ApplicationInstance, global_asax)
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            ' The head placeholder gets one literal block read from the shared string resource;
            ' nothing in it is a server control.
            CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(Me.CreateResourceBasedLiteralControl(634766, 17877, True))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDRPNOOFYEAR() As System.Web.UI.WebControls.DropDownList
            Dim list As New System.Web.UI.WebControls.DropDownList()
            ' Storing into the inherited field before configuring the control lets base-class code
            ' reach this exact instance by name. Every top-level builder below repeats this
            ' pattern.
            Me.DRPNOOFYEAR = list
            list.TemplateControl = Me
            ' The skin is applied before ID and CssClass are set, so values assigned afterwards
            ' here take precedence over the skin's.
            list.ApplyStyleSheetSkin(Me)
            list.ID = "DRPNOOFYEAR"
            list.CssClass = "settings-input settings-input-sm"
            Return list
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtpath() As System.Web.UI.WebControls.TextBox
            ' Default path box, a plain single-line input. __RenderContent2 also writes its
            ' ClientID into the page script, so the script can reach the rendered element.
            Dim box As New System.Web.UI.WebControls.TextBox()
            Me.txtpath = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtpath"
            box.CssClass = "settings-input"
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkremoveprefix() As System.Web.UI.WebControls.CheckBox
            ' Prefix switch. Its Text renders as a label tied to the checkbox input, so clicking
            ' the words toggles the box.
            Dim check As New System.Web.UI.WebControls.CheckBox()
            Me.chkremoveprefix = check
            check.ApplyStyleSheetSkin(Me)
            check.ID = "chkremoveprefix"
            check.Text = "Remove Prefix"
            check.CssClass = "settings-check"
            Return check
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkremovesuffix() As System.Web.UI.WebControls.CheckBox
            ' Suffix switch, built the same way as the prefix switch and placed right after it in
            ' the same row.
            Dim check As New System.Web.UI.WebControls.CheckBox()
            Me.chkremovesuffix = check
            check.ApplyStyleSheetSkin(Me)
            check.ID = "chkremovesuffix"
            check.Text = "Remove Suffix"
            check.CssClass = "settings-check"
            Return check
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlsalebilsuffixprifix() As System.Web.UI.HtmlControls.HtmlGenericControl
            ' Server-side div around both switches, so page code can hide or show the whole row
            ' through the salebilsuffixprifix field. The class is set as a raw attribute because
            ' HtmlGenericControl has no CssClass.
            Dim row As New System.Web.UI.HtmlControls.HtmlGenericControl("div")
            Me.salebilsuffixprifix = row
            row.TemplateControl = Me
            CType(row, System.Web.UI.IAttributeAccessor).SetAttribute("class", "settings-row")
            row.ID = "salebilsuffixprifix"
            Dim parser As System.Web.UI.IParserAccessor = CType(row, System.Web.UI.IParserAccessor)
            ' Children are added in render order: caption and opening wrapper, prefix box,
            ' spacing, suffix box, closing wrapper. The div opened in this literal is closed only
            ' in the last one, so the two must stay paired.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "              <span class=""settings-label"">Prefix / Suffix</span>" & vbCrLf & "              <div class=""settings-control settings-checks"">" & vbCrLf & "                  "))
            Dim prefixCheck As System.Web.UI.WebControls.CheckBox = Me.__BuildControlchkremoveprefix()
            parser.AddParsedSubObject(prefixCheck)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                  "))
            Dim suffixCheck As System.Web.UI.WebControls.CheckBox = Me.__BuildControlchkremovesuffix()
            parser.AddParsedSubObject(suffixCheck)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "              </div>" & vbCrLf & "          "))
            Return row
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.Control)
            ' Header template content is one resource block. The repeater builds it once each time
            ' it creates its header.
            CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(Me.CreateResourceBasedLiteralControl(652643, 355, True))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As System.Web.UI.WebControls.CheckBox
            Dim check As New System.Web.UI.WebControls.CheckBox() With {.TemplateControl = Me}
            check.ApplyStyleSheetSkin(Me)
            check.ID = "chkshow"
            ' Checked and Enabled are filled only when the row is data-bound, through this
            ' handler.
            AddHandler check.DataBinding, AddressOf Me.__DataBinding__control4
            Return check
        End Function

        Public Sub __DataBinding__control4(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim check As System.Web.UI.WebControls.CheckBox = CType(sender, System.Web.UI.WebControls.CheckBox)
            Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(check.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            ' Me.Eval reads the data item of the control currently being bound, so the Container
            ' variable is not needed to get values. DirectCast requires Show to already be a
            ' Boolean: a value such as Integer 1 or DBNull throws InvalidCastException instead of
            ' converting.
            check.Checked = DirectCast(Me.Eval("Show"), Boolean)
            ' When IsFixedSalesBillColumn returns True for the row's Col value, the checkbox still
            ' shows its bound state but renders disabled, so the user cannot toggle that column.
            check.Enabled = Not Me.IsFixedSalesBillColumn(Me.Eval("Col"))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As System.Web.UI.WebControls.HiddenField
            ' Hidden field that carries each row's Col value through the round trip. Postback code
            ' can then match an edited row to its column without relying on the caption text.
            Dim hidden As New System.Web.UI.WebControls.HiddenField() With {.TemplateControl = Me, .ID = "hdncol"}
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control5
            Return hidden
        End Function

        Public Sub __DataBinding__control5(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim hidden As System.Web.UI.WebControls.HiddenField = CType(sender, System.Web.UI.WebControls.HiddenField)
            Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(hidden.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            ' Convert.ToString returns an empty string for Nothing or DBNull. A Col of 7, for
            ' example, becomes "7".
            hidden.Value = System.Convert.ToString(Me.Eval("Col"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As System.Web.UI.DataBoundLiteralControl
            ' Holds two static strings around one data-bound slot. Rendering writes static 0, then
            ' bound slot 0, then static 1, which closes the first cell, places the caption in its
            ' own cell, and opens the sequence cell.
            Dim literal As New System.Web.UI.DataBoundLiteralControl(2, 1) With {.TemplateControl = Me}
            literal.SetStaticString(0, vbCrLf & "                                  </td>" & vbCrLf & "                                  <td>")
            literal.SetStaticString(1, "</td>" & vbCrLf & "                                  <td>" & vbCrLf & "                                      ")
            AddHandler literal.DataBinding, AddressOf Me.__DataBind__control6
            Return literal
        End Function

        Public Sub __DataBind__control6(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim literal As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
            Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(literal.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            ' The caption is HTML-encoded before insertion, so a caption such as A<B is written as
            ' A&lt;B and shows as text rather than markup.
            literal.SetDataBoundString(0, System.Convert.ToString(System.Web.HttpUtility.HtmlEncode(Me.Eval("Caption")), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As System.Web.UI.WebControls.TextBox
            ' Per-row sequence box, found through its RepeaterItem by the ID txtseq, just like
            ' chkshow.
            Dim box As New System.Web.UI.WebControls.TextBox() With {.TemplateControl = Me}
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtseq"
            ' Number mode with min 1 and max 999 makes the browser show a spinner and block
            ' out-of-range values on submit. These are browser-side rules only, not server-side
            ' checks on the posted text.
            box.TextMode = System.Web.UI.WebControls.TextBoxMode.Number
            CType(box, System.Web.UI.IAttributeAccessor).SetAttribute("min", "1")
            CType(box, System.Web.UI.IAttributeAccessor).SetAttribute("max", "999")
            box.CssClass = "sbcol-num"
            AddHandler box.DataBinding, AddressOf Me.__DataBinding__control7
            Return box
        End Function

        Public Sub __DataBinding__control7(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim box As System.Web.UI.WebControls.TextBox = CType(sender, System.Web.UI.WebControls.TextBox)
            Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(box.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            ' A Seq of 12 is shown as "12". A DBNull Seq becomes an empty string, so the number
            ' input starts blank.
            box.Text = System.Convert.ToString(Me.Eval("Seq"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As System.Web.UI.WebControls.TextBox
            ' Per-row width box, found through its RepeaterItem by the ID txtwidth.
            Dim box As New System.Web.UI.WebControls.TextBox() With {.TemplateControl = Me}
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtwidth"
            box.TextMode = System.Web.UI.WebControls.TextBoxMode.Number
            ' The browser-side range for width is 20 to 1000. As with the sequence box, it applies
            ' only to the input in the browser.
            CType(box, System.Web.UI.IAttributeAccessor).SetAttribute("min", "20")
            CType(box, System.Web.UI.IAttributeAccessor).SetAttribute("max", "1000")
            box.CssClass = "sbcol-num"
            AddHandler box.DataBinding, AddressOf Me.__DataBinding__control8
            Return box
        End Function

        Public Sub __DataBinding__control8(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim box As System.Web.UI.WebControls.TextBox = CType(sender, System.Web.UI.WebControls.TextBox)
            Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(box.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            ' Width is converted the same way as Seq; for example 150 is shown as "150".
            box.Text = System.Convert.ToString(Me.Eval("Width"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control3(ByVal __ctrl As System.Web.UI.Control)
            ' Builds one table row per data item with four cells: the show checkbox with the
            ' hidden column key, the caption, the sequence, and the width. The caption literal
            ' both closes the first cell and opens the sequence cell. Child order is markup order,
            ' so moving a builder call moves its control to another cell.
            Dim parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                              <tr>" & vbCrLf & "                                  <td>" & vbCrLf & "                                      "))
            Dim showCheck As System.Web.UI.WebControls.CheckBox = Me.__BuildControl__control4()
            parser.AddParsedSubObject(showCheck)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                      "))
            Dim colHidden As System.Web.UI.WebControls.HiddenField = Me.__BuildControl__control5()
            parser.AddParsedSubObject(colHidden)
            Dim captionLiteral As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control6()
            parser.AddParsedSubObject(captionLiteral)
            Dim seqBox As System.Web.UI.WebControls.TextBox = Me.__BuildControl__control7()
            parser.AddParsedSubObject(seqBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                  </td>" & vbCrLf & "                                  <td>" & vbCrLf & "                                      "))
            Dim widthBox As System.Web.UI.WebControls.TextBox = Me.__BuildControl__control8()
            parser.AddParsedSubObject(widthBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                  </td>" & vbCrLf & "                              </tr>" & vbCrLf & "                      "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control9(ByVal __ctrl As System.Web.UI.Control)
            ' The footer writes only the closing table tag. Any change to the header markup must
            ' keep the table opened there matched by this close.
            CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                          </table>" & vbCrLf & "                      "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlrptsalesbillcolumns() As System.Web.UI.WebControls.Repeater
            ' The three templates are stored as builders rather than controls. The repeater calls
            ' the matching build method when it creates the header, each item and the footer, so
            ' every row gets fresh controls.
            Dim repeater As New System.Web.UI.WebControls.Repeater()
            Me.rptsalesbillcolumns = repeater
            repeater.HeaderTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control2))
            repeater.ItemTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control3))
            repeater.FooterTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control9))
            repeater.ID = "rptsalesbillcolumns"
            Return repeater
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblsalesbillcolumnsnone() As System.Web.UI.WebControls.Label
            ' With Visible False the label is not rendered at all, not merely hidden by CSS, until
            ' page code sets it to True.
            Dim label As New System.Web.UI.WebControls.Label()
            Me.lblsalesbillcolumnsnone = label
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblsalesbillcolumnsnone"
            label.CssClass = "settings-hint"
            label.Text = "No columns found"
            label.Visible = False
            Return label
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlsalesbillcolumnsrow() As System.Web.UI.HtmlControls.HtmlGenericControl
            ' Server-side div around the column editor, so the whole block can be hidden through
            ' one field. Its contents, in order, are a resource block, the repeater, spacing, the
            ' empty-state label, and a closing resource block.
            Dim row As New System.Web.UI.HtmlControls.HtmlGenericControl("div")
            Me.salesbillcolumnsrow = row
            row.TemplateControl = Me
            CType(row, System.Web.UI.IAttributeAccessor).SetAttribute("class", "settings-row")
            row.ID = "salesbillcolumnsrow"
            Dim parser As System.Web.UI.IParserAccessor = CType(row, System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(652998, 1007, True))
            Dim columnsRepeater As System.Web.UI.WebControls.Repeater = Me.__BuildControlrptsalesbillcolumns()
            parser.AddParsedSubObject(columnsRepeater)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                              "))
            Dim noneLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblsalesbillcolumnsnone()
            parser.AddParsedSubObject(noneLabel)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(654005, 3090, True))
            Return row
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtsessiontimeout() As System.Web.UI.WebControls.TextBox
            ' Session timeout box with a browser-side range of 1 to 1440. Posted text outside that
            ' range is not rejected by the control itself.
            Dim box As New System.Web.UI.WebControls.TextBox()
            Me.txtsessiontimeout = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtsessiontimeout"
            box.TextMode = System.Web.UI.WebControls.TextBoxMode.Number
            CType(box, System.Web.UI.IAttributeAccessor).SetAttribute("min", "1")
            CType(box, System.Web.UI.IAttributeAccessor).SetAttribute("max", "1440")
            box.CssClass = "settings-input settings-input-sm"
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As System.Web.UI.WebControls.ListItem
            ' Value is the string that is posted back and compared by SelectedValue; Text is only
            ' what the user sees.
            Return New System.Web.UI.WebControls.ListItem() With {.Value = "EXE", .Text = "WhatsApp EXE"}
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As System.Web.UI.WebControls.ListItem
            Return New System.Web.UI.WebControls.ListItem() With {.Value = "API", .Text = "WhatsApp API (Link WhatsApp)"}
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As System.Web.UI.WebControls.ListItem
            Return New System.Web.UI.WebControls.ListItem() With {.Value = "OFFICIAL", .Text = "Official WhatsApp API (Meta)"}
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control10(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
            Dim exeItem As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control11()
            __ctrl.Add(exeItem)
            Dim apiItem As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control12()
            __ctrl.Add(apiItem)
            Dim officialItem As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control13()
            __ctrl.Add(officialItem)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldrpwhatsappmode() As System.Web.UI.WebControls.DropDownList
            ' Service-mode list; its selected value drives which WhatsApp field rows the page
            ' script shows.
            Dim list As New System.Web.UI.WebControls.DropDownList()
            Me.drpwhatsappmode = list
            list.TemplateControl = Me
            list.ApplyStyleSheetSkin(Me)
            list.ID = "drpwhatsappmode"
            list.CssClass = "settings-input"
            ' The onchange attribute calls waModeChanged, which __RenderContent2 writes later in
            ' the same content. Renaming the function on either side breaks this link.
            CType(list, System.Web.UI.IAttributeAccessor).SetAttribute("onchange", "waModeChanged();")
            Me.__BuildControl__control10(list.Items)
            Return list
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As System.Web.UI.WebControls.ListItem
            ' Value COMPANY is what gets posted when the company-wise option is chosen.
            Return New System.Web.UI.WebControls.ListItem() With {.Value = "COMPANY", .Text = "Company Wise (one WhatsApp per company)"}
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As System.Web.UI.WebControls.ListItem
            Return New System.Web.UI.WebControls.ListItem() With {.Value = "USER", .Text = "User Wise (each user of this company links own WhatsApp)"}
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As System.Web.UI.WebControls.ListItem
            Return New System.Web.UI.WebControls.ListItem() With {.Value = "GENERAL", .Text = "General (one WhatsApp for all)"}
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control14(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
            Dim companyItem As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control15()
            __ctrl.Add(companyItem)
            Dim userItem As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control16()
            __ctrl.Add(userItem)
            Dim generalItem As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control17()
            __ctrl.Add(generalItem)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldrpwhatsapplogin() As System.Web.UI.WebControls.DropDownList
            ' Login-scope list with no client handler. It renders inside the row marked
            ' wa-mode-api, so it is grouped with that service mode.
            Dim list As New System.Web.UI.WebControls.DropDownList()
            Me.drpwhatsapplogin = list
            list.TemplateControl = Me
            list.ApplyStyleSheetSkin(Me)
            list.ID = "drpwhatsapplogin"
            list.CssClass = "settings-input"
            Me.__BuildControl__control14(list.Items)
            Return list
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtwaphoneid() As System.Web.UI.WebControls.TextBox
            ' Phone number ID box. It renders inside a wa-mode-official row, as do the business
            ' account and token boxes below.
            Dim box As New System.Web.UI.WebControls.TextBox()
            Me.txtwaphoneid = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtwaphoneid"
            box.CssClass = "settings-input"
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtwabusinessid() As System.Web.UI.WebControls.TextBox
            ' Business account ID box, a plain single-line input in its own wa-mode-official row.
            Dim box As New System.Web.UI.WebControls.TextBox()
            Me.txtwabusinessid = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtwabusinessid"
            box.CssClass = "settings-input"
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtwatoken() As System.Web.UI.WebControls.TextBox
            ' Access token box. Its posted text goes through the request validation enabled in
            ' FrameworkInitialize, so text that looks like markup, such as a value starting with
            ' <x, raises a validation error when read.
            Dim box As New System.Web.UI.WebControls.TextBox()
            Me.txtwatoken = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtwatoken"
            box.CssClass = "settings-input"
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlBTNSAVE() As System.Web.UI.WebControls.Button
            ' Save button; its click runs BTNSAVE_Click during postback event handling, after the
            ' posted control values have been loaded.
            Dim button As New System.Web.UI.WebControls.Button()
            Me.BTNSAVE = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "BTNSAVE"
            button.Text = "Save Setting"
            button.CssClass = "btn btn-primary"
            ' Removing the handler before adding it leaves BTNSAVE_Click attached exactly once,
            ' even if assigning the field above already attached it.
            RemoveHandler button.Click, AddressOf Me.BTNSAVE_Click
            AddHandler button.Click, AddressOf Me.BTNSAVE_Click
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtBillBalanceColor() As System.Web.UI.WebControls.TextBox
            ' Bill background colour. Color mode renders an input of type color, whose browser
            ' value is a #rrggbb hex string such as #ff0000.
            Dim box As New System.Web.UI.WebControls.TextBox()
            Me.txtBillBalanceColor = box
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtBillBalanceColor"
            box.TextMode = System.Web.UI.WebControls.TextBoxMode.Color
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlBillColor() As System.Web.UI.WebControls.Panel
            ' The panel renders a div with class color-item holding the Bill caption and its
            ' background picker. The Freight panels below follow the same layout.
            Dim panel As New System.Web.UI.WebControls.Panel()
            Me.pnlBillColor = panel
            panel.TemplateControl = Me
            panel.ApplyStyleSheetSkin(Me)
            panel.ID = "pnlBillColor"
            panel.CssClass = "color-item"
            Dim parser As System.Web.UI.IParserAccessor = CType(panel, System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        <span>Bill</span>" & vbCrLf & "                        "))
            Dim colorBox As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtBillBalanceColor()
            parser.AddParsedSubObject(colorBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Return panel
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtFreightBalanceColor() As System.Web.UI.WebControls.TextBox
            ' Freight background colour picker; __RenderContent2 writes its ClientID into the
            ' preview script.
            Dim box As New System.Web.UI.WebControls.TextBox()
            Me.txtFreightBalanceColor = box
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtFreightBalanceColor"
            box.TextMode = System.Web.UI.WebControls.TextBoxMode.Color
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlFreightColor() As System.Web.UI.WebControls.Panel
            Dim panel As New System.Web.UI.WebControls.Panel()
            Me.pnlFreightColor = panel
            panel.TemplateControl = Me
            panel.ApplyStyleSheetSkin(Me)
            panel.ID = "pnlFreightColor"
            panel.CssClass = "color-item"
            Dim parser As System.Web.UI.IParserAccessor = CType(panel, System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        <span>Freight</span>" & vbCrLf & "                        "))
            Dim colorBox As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtFreightBalanceColor()
            parser.AddParsedSubObject(colorBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Return panel
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtNetBalanceColor() As System.Web.UI.WebControls.TextBox
            ' The Net pickers get no panel of their own. __RenderContent2 writes the surrounding
            ' color-item div and the Net caption around them.
            Dim box As New System.Web.UI.WebControls.TextBox()
            Me.txtNetBalanceColor = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtNetBalanceColor"
            box.TextMode = System.Web.UI.WebControls.TextBoxMode.Color
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtBillBalanceFontColor() As System.Web.UI.WebControls.TextBox
            ' Bill font colour, paired with txtBillBalanceColor in the same preview-script entry.
            Dim box As New System.Web.UI.WebControls.TextBox()
            Me.txtBillBalanceFontColor = box
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtBillBalanceFontColor"
            box.TextMode = System.Web.UI.WebControls.TextBoxMode.Color
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlBillFontColor() As System.Web.UI.WebControls.Panel
            ' Panel for the Bill font picker, with the same markup shape as the background panel.
            Dim panel As New System.Web.UI.WebControls.Panel()
            Me.pnlBillFontColor = panel
            panel.TemplateControl = Me
            panel.ApplyStyleSheetSkin(Me)
            panel.ID = "pnlBillFontColor"
            panel.CssClass = "color-item"
            Dim parser As System.Web.UI.IParserAccessor = CType(panel, System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        <span>Bill</span>" & vbCrLf & "                        "))
            Dim colorBox As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtBillBalanceFontColor()
            parser.AddParsedSubObject(colorBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Return panel
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtFreightBalanceFontColor() As System.Web.UI.WebControls.TextBox
            ' Freight font colour, paired with txtFreightBalanceColor in the preview script.
            Dim box As New System.Web.UI.WebControls.TextBox()
            Me.txtFreightBalanceFontColor = box
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtFreightBalanceFontColor"
            box.TextMode = System.Web.UI.WebControls.TextBoxMode.Color
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlFreightFontColor() As System.Web.UI.WebControls.Panel
            Dim panel As New System.Web.UI.WebControls.Panel()
            Me.pnlFreightFontColor = panel
            panel.TemplateControl = Me
            panel.ApplyStyleSheetSkin(Me)
            panel.ID = "pnlFreightFontColor"
            panel.CssClass = "color-item"
            Dim parser As System.Web.UI.IParserAccessor = CType(panel, System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        <span>Freight</span>" & vbCrLf & "                        "))
            Dim colorBox As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtFreightBalanceFontColor()
            parser.AddParsedSubObject(colorBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Return panel
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtNetBalanceFontColor() As System.Web.UI.WebControls.TextBox
            ' Net font colour, paired with txtNetBalanceColor in the last preview-script entry.
            Dim box As New System.Web.UI.WebControls.TextBox()
            Me.txtNetBalanceFontColor = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtNetBalanceFontColor"
            box.TextMode = System.Web.UI.WebControls.TextBoxMode.Color
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlBillPreview() As System.Web.UI.WebControls.Panel
            ' Preview chip with fixed sample text. prvBill is a plain HTML id rather than a server
            ' ID, so it stays exactly prvBill in the output and the script can name it directly.
            Dim panel As New System.Web.UI.WebControls.Panel()
            Me.pnlBillPreview = panel
            panel.TemplateControl = Me
            panel.ApplyStyleSheetSkin(Me)
            panel.ID = "pnlBillPreview"
            panel.CssClass = "preview-item"
            CType(panel, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        <span class=""preview-label"">Bill</span>" & vbCrLf & "                        <span id=""prvBill"" class=""preview-chip"">1,25,000.00</span>" & vbCrLf & "                    "))
            Return panel
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlFreightPreview() As System.Web.UI.WebControls.Panel
            ' Freight preview chip, built the same way, with the fixed id prvFreight.
            Dim panel As New System.Web.UI.WebControls.Panel()
            Me.pnlFreightPreview = panel
            panel.TemplateControl = Me
            panel.ApplyStyleSheetSkin(Me)
            panel.ID = "pnlFreightPreview"
            panel.CssClass = "preview-item"
            CType(panel, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        <span class=""preview-label"">Freight</span>" & vbCrLf & "                        <span id=""prvFreight"" class=""preview-chip"">8,500.00</span>" & vbCrLf & "                    "))
            Return panel
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            ' The order of the additions below fixes each child's index in Controls, from 0 for
            ' the year list to 18 for the freight preview. __RenderContent2 renders children by
            ' those indexes, so inserting, removing or reordering a call here shifts every index
            ' that follows.
            Dim parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            Dim yearList As System.Web.UI.WebControls.DropDownList = Me.__BuildControlDRPNOOFYEAR()
            parser.AddParsedSubObject(yearList)
            Dim pathBox As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtpath()
            parser.AddParsedSubObject(pathBox)
            Dim prefixRow As System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControlsalebilsuffixprifix()
            parser.AddParsedSubObject(prefixRow)
            Dim columnsRow As System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControlsalesbillcolumnsrow()
            parser.AddParsedSubObject(columnsRow)
            Dim timeoutBox As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtsessiontimeout()
            parser.AddParsedSubObject(timeoutBox)
            Dim modeList As System.Web.UI.WebControls.DropDownList = Me.__BuildControldrpwhatsappmode()
            parser.AddParsedSubObject(modeList)
            Dim loginList As System.Web.UI.WebControls.DropDownList = Me.__BuildControldrpwhatsapplogin()
            parser.AddParsedSubObject(loginList)
            Dim phoneIdBox As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtwaphoneid()
            parser.AddParsedSubObject(phoneIdBox)
            Dim businessIdBox As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtwabusinessid()
            parser.AddParsedSubObject(businessIdBox)
            Dim tokenBox As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtwatoken()
            parser.AddParsedSubObject(tokenBox)
            Dim saveButton As System.Web.UI.WebControls.Button = Me.__BuildControlBTNSAVE()
            parser.AddParsedSubObject(saveButton)
            Dim billColorPanel As System.Web.UI.WebControls.Panel = Me.__BuildControlpnlBillColor()
            parser.AddParsedSubObject(billColorPanel)
            Dim freightColorPanel As System.Web.UI.WebControls.Panel = Me.__BuildControlpnlFreightColor()
            parser.AddParsedSubObject(freightColorPanel)
            Dim netColorBox As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtNetBalanceColor()
            parser.AddParsedSubObject(netColorBox)
            Dim billFontPanel As System.Web.UI.WebControls.Panel = Me.__BuildControlpnlBillFontColor()
            parser.AddParsedSubObject(billFontPanel)
            Dim freightFontPanel As System.Web.UI.WebControls.Panel = Me.__BuildControlpnlFreightFontColor()
            parser.AddParsedSubObject(freightFontPanel)
            Dim netFontBox As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtNetBalanceFontColor()
            parser.AddParsedSubObject(netFontBox)
            Dim billPreviewPanel As System.Web.UI.WebControls.Panel = Me.__BuildControlpnlBillPreview()
            parser.AddParsedSubObject(billPreviewPanel)
            Dim freightPreviewPanel As System.Web.UI.WebControls.Panel = Me.__BuildControlpnlFreightPreview()
            parser.AddParsedSubObject(freightPreviewPanel)
            ' The static markup for this content is not added as literal controls. Instead, this
            ' delegate writes it, so each child above appears only where __RenderContent2 renders
            ' it.
            __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf Me.__RenderContent2))
        End Sub

        ''' <summary>
        ''' Writes the main content by alternating resource blocks, inline markup and child renders.
        ''' The indexes map as follows: 0 year list, 1 path, 2 prefix row, 3 columns row, 4 timeout,
        ''' 5 mode, 6 login, 7 phone ID, 8 business ID, 9 token, 10 save, 11-12 Bill and Freight
        ''' colour panels, 13 Net colour, 14-15 font panels, 16 Net font, 17-18 previews.
        ''' </summary>
        Private Sub __RenderContent2(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
            Me.WriteUTF8ResourceString(__w, 657095, 373, True)
            parameterContainer.Controls(0).RenderControl(__w)
            ' This markup closes two divs left open by the preceding block and opens the Default
            ' Path row. Tags split across these pieces must balance as a whole.
            __w.Write(vbCrLf & "             </div>" & vbCrLf & "         </div>" & vbCrLf & vbCrLf & "          <div class=""settings-row"">" & vbCrLf & "              <label class=""settings-label"">Default Path</label>" & vbCrLf & "              <div class=""settings-control"">" & vbCrLf & "                  ")
            parameterContainer.Controls(1).RenderControl(__w)
            Me.WriteUTF8ResourceString(__w, 657468, 518, True)
            parameterContainer.Controls(2).RenderControl(__w)
            __w.Write(vbCrLf & vbCrLf & "          ")
            parameterContainer.Controls(3).RenderControl(__w)
            __w.Write(vbCrLf & vbCrLf & "          <div class=""settings-row"">" & vbCrLf & "              <label class=""settings-label"">Session Timeout</label>" & vbCrLf & "              <div class=""settings-control"">" & vbCrLf & "                  ")
            parameterContainer.Controls(4).RenderControl(__w)
            Me.WriteUTF8ResourceString(__w, 657986, 289, True)
            parameterContainer.Controls(5).RenderControl(__w)
            ' Rows tagged wa-mode-api and wa-mode-official group the fields that belong to each
            ' service mode.
            __w.Write(vbCrLf & "              </div>" & vbCrLf & "          </div>" & vbCrLf & vbCrLf & "          <div class=""settings-row wa-mode-api"">" & vbCrLf & "              <label class=""settings-label"">WhatsApp Login</label>" & vbCrLf & "              <div class=""settings-control"">" & vbCrLf & "                  ")
            parameterContainer.Controls(6).RenderControl(__w)
            __w.Write(vbCrLf & "              </div>" & vbCrLf & "          </div>" & vbCrLf & vbCrLf & "          <div class=""settings-row wa-mode-official"">" & vbCrLf & "              <label class=""settings-label"">Phone Number ID</label>" & vbCrLf & "              <div class=""settings-control"">" & vbCrLf & "                  ")
            parameterContainer.Controls(7).RenderControl(__w)
            __w.Write(vbCrLf & "              </div>" & vbCrLf & "          </div>" & vbCrLf & "          <div class=""settings-row wa-mode-official"">" & vbCrLf & "              <label class=""settings-label"">Business Account ID</label>" & vbCrLf & "              <div class=""settings-control"">" & vbCrLf & "                  ")
            parameterContainer.Controls(8).RenderControl(__w)
            __w.Write(vbCrLf & "              </div>" & vbCrLf & "          </div>" & vbCrLf & "          <div class=""settings-row wa-mode-official"">" & vbCrLf & "              <label class=""settings-label"">Access Token</label>" & vbCrLf & "              <div class=""settings-control"">" & vbCrLf & "                  ")
            parameterContainer.Controls(9).RenderControl(__w)
            __w.Write(vbCrLf & "              </div>" & vbCrLf & "          </div>" & vbCrLf & vbCrLf & "          <script type=""text/javascript"">" & vbCrLf & "              // Show only the fields of the selected WhatsApp service." & vbCrLf & "              function waModeChanged() {" & vbCrLf & "                  var drp = document.getElementById('")
            ' ClientID is written rather than ID because the list sits under the master page's
            ' content placeholder, where the rendered id can carry container prefixes. The script
            ' uses it to read the selected mode.
            __w.Write(Me.drpwhatsappmode.ClientID)
            Me.WriteUTF8ResourceString(__w, 658275, 831, True)
            parameterContainer.Controls(10).RenderControl(__w)
            Me.WriteUTF8ResourceString(__w, 659106, 828, True)
            parameterContainer.Controls(11).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(12).RenderControl(__w)
            __w.Write(vbCrLf & "                    <div class=""color-item"">" & vbCrLf & "                        <span>Net</span>" & vbCrLf & "                        ")
            parameterContainer.Controls(13).RenderControl(__w)
            __w.Write(vbCrLf & "                    </div>" & vbCrLf & "                </div>" & vbCrLf & vbCrLf & "                <div class=""color-title"">Font Color</div>" & vbCrLf & "                <div class=""color-row"">" & vbCrLf & "                    ")
            parameterContainer.Controls(14).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(15).RenderControl(__w)
            __w.Write(vbCrLf & "                    <div class=""color-item"">" & vbCrLf & "                        <span>Net</span>" & vbCrLf & "                        ")
            parameterContainer.Controls(16).RenderControl(__w)
            __w.Write(vbCrLf & "                    </div>" & vbCrLf & "                </div>" & vbCrLf & vbCrLf & "                <div class=""color-title"">Preview</div>" & vbCrLf & "                <div class=""preview-row"">" & vbCrLf & "                    ")
            parameterContainer.Controls(17).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(18).RenderControl(__w)
            Me.WriteUTF8ResourceString(__w, 659934, 2009, True)
            ' The default path box's client id is spliced into the script in the same way, so the
            ' script can find the rendered input.
            __w.Write(Me.txtpath.ClientID)
            Me.WriteUTF8ResourceString(__w, 661943, 4573, True)
            ' Writes the picker ids into script entries, each made of a back id, a font id and
            ' chips, in the order Bill, Freight, Net. For example, the Bill entry pairs the two
            ' Bill pickers with the chips prvBill and prvBillSmall.
            __w.Write(Me.txtBillBalanceColor.ClientID)
            __w.Write("', font: '")
            __w.Write(Me.txtBillBalanceFontColor.ClientID)
            __w.Write("', chips: ['prvBill', 'prvBillSmall'] }," & vbCrLf & "            { back: '")
            __w.Write(Me.txtFreightBalanceColor.ClientID)
            __w.Write("', font: '")
            __w.Write(Me.txtFreightBalanceFontColor.ClientID)
            __w.Write("', chips: ['prvFreight', 'prvFreightSmall'] }," & vbCrLf & "            { back: '")
            __w.Write(Me.txtNetBalanceColor.ClientID)
            __w.Write("', font: '")
            __w.Write(Me.txtNetBalanceFontColor.ClientID)
            ' The final resource block finishes the script entries and closes the remaining
            ' content markup.
            Me.WriteUTF8ResourceString(__w, 666516, 2391, True)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As companysetup_aspx)
            __ctrl.Title = ""
            ' MasterPageFile is set while the tree is built, before the master page is applied.
            ' The content template names "head" and "ContentPlaceHolder1" must match
            ' ContentPlaceHolder IDs in that master, or the framework throws when it merges them.
            __ctrl.MasterPageFile = "~/SiteMasterPage.Master"
            ' Runs the culture hook before any controls are built, so a culture set there applies
            ' to the CurrentCulture conversions in the binding handlers.
            Me.InitializeCulture()
            Me.AddContentTemplate("head", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Me.AddContentTemplate("ContentPlaceHolder1", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            ' Whitespace-only literals at page level; a page bound to a master accepts only
            ' Content blocks and whitespace at this level.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' Base initialization runs first, then this page attaches its own resource, control
            ' tree and dependencies.
            MyBase.FrameworkInitialize()
            ' The resource pointer must be set before the tree is built, because resource-based
            ' literals read from it as they are created.
            Me.SetStringResourcePointer(companysetup_aspx.__stringResource, 0)
            Me.__BuildControlTree(Me)
            ' Attaches the shared dependency list built in the constructor to this instance.
            Me.AddWrappedFileDependencies(companysetup_aspx.__fileDependencies)
            ' Enables request validation for this request, so form, query and cookie values that
            ' look like markup raise an HttpRequestValidationException when they are read.
            Me.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' Fixed value the framework uses to check that posted view state belongs to this page
            ' type; changing it makes earlier view state fail that check.
            Return 495925617
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' Entry point of IHttpHandler; the base page runs the full lifecycle, including
            ' FrameworkInitialize and rendering.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
