' Builds the company-list page's control tree in code: a head with title, stylesheets and viewport
' meta, then a form with a label, a three-column company grid, a hidden field and a folder-path
' box with a save button. FrameworkInitialize drives the build after pointing the page at the
' shared string resource that supplies the larger literal blocks. Row binding, row commands and
' the save click go to handlers inherited from CRMREPORT.CompanyList. The grid's Login button
' raises a SelectCompany command whose argument is the row's data-item index. Shared fields hold
' per-type data loaded once by the first instance.
Imports CRMREPORT
Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace Global.ASP
    ''' <summary>
    ''' Serves ~/CompanyList.aspx; the control fields assigned below and every event handler live in
    ''' CRMREPORT.CompanyList, and IRequiresSessionState gives the request read/write session
    ''' access.
    ''' </summary>
    Public Class companylist_aspx
        Inherits CRMREPORT.CompanyList
        Implements System.Web.SessionState.IRequiresSessionState, IHttpHandler

        ''' <summary>
        ''' Set by the first constructor call, so the resource read and dependency list below happen
        ''' once and are shared by all later instances of this page type.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Handed to SetStringResourcePointer in FrameworkInitialize; every
        ''' CreateResourceBasedLiteralControl call reads its text from this resource.
        ''' </summary>
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/CompanyList.aspx"
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                ' A one-element array: the .aspx file is the only file dependency registered for
                ' this page.
                Dim dependencies(0) As String
                dependencies(0) = "~/CompanyList.aspx"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
            Get
                ' CType throws InvalidCastException if the configured profile object is not a
                ' DefaultProfile.
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance As global_asax
            Get
                ' Same cast rule as Profile: the running application object must be a global_asax
                ' or this throws.
                Return CType(Me.Context.ApplicationInstance, global_asax)
            End Get
        End Property

        <DebuggerNonUserCode>
        Private Function __BuildControl__control3() As HtmlTitle
            Dim title As New HtmlTitle()
            CType(title, IParserAccessor).AddParsedSubObject(New LiteralControl("UGHARANI MITRA - Company List "))
            Return title
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control4() As HtmlLink
            Dim link As New HtmlLink() With {.Href = "bootstrap.min.css"}
            ' HtmlLink only exposes Href, so rel is written as a raw attribute through
            ' IAttributeAccessor.
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            Return link
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control5() As HtmlMeta
            Return New HtmlMeta() With {.Name = "viewport", .Content = "width=device-width, initial-scale=1"}
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control6() As HtmlLink
            Dim link As New HtmlLink() With {.Href = "mobile.css?v=5"}
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            Return link
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control2() As HtmlHead
            ' Children are added in render order: title, stylesheet, a resource literal, viewport
            ' meta, then mobile.css.
            Dim head As New HtmlHead("head")
            Dim title As HtmlTitle = __BuildControl__control3()
            CType(head, IParserAccessor).AddParsedSubObject(title)
            Dim styleLink As HtmlLink = __BuildControl__control4()
            CType(head, IParserAccessor).AddParsedSubObject(styleLink)
            ' Reads the literal from the shared string resource by offset and length, which only
            ' works once SetStringResourcePointer has run.
            CType(head, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(749617, 2494, True))
            Dim viewportMeta As HtmlMeta = __BuildControl__control5()
            CType(head, IParserAccessor).AddParsedSubObject(viewportMeta)
            Dim mobileLink As HtmlLink = __BuildControl__control6()
            CType(head, IParserAccessor).AddParsedSubObject(mobileLink)
            Return head
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControllblpath() As Label
            Dim pathLabel As New Label()
            ' The base-class field is assigned before configuration so CompanyList code reaches
            ' this exact instance.
            lblpath = pathLabel
            ' The skin is applied before ID, Text and CssClass are set, so these explicit values
            ' override any stylesheet-theme skin.
            pathLabel.ApplyStyleSheetSkin(Me)
            pathLabel.ID = "lblpath"
            pathLabel.Text = ""
            pathLabel.CssClass = "displaynone"
            Return pathLabel
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control8() As BoundField
            ' The data source must expose a field named Field01; BoundField throws during binding
            ' if that name is missing.
            Return New BoundField() With {.DataField = "Field01", .HeaderText = "CompanyNo"}
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control9() As BoundField
            Return New BoundField() With {.DataField = "Field02", .HeaderText = "Company Name"}
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control12() As LinkButton
            ' The button is built inside a row template, so it is tied to this page as its
            ' template control explicitly.
            Dim selectButton As New LinkButton() With {.TemplateControl = Me}
            selectButton.ApplyStyleSheetSkin(Me)
            selectButton.ID = "btnSelect"
            selectButton.CssClass = "select"
            selectButton.Text = "Login"
            ' gvCompanies_RowCommand receives this command name together with the CommandArgument
            ' set during data binding.
            selectButton.CommandName = "SelectCompany"
            AddHandler selectButton.DataBinding, AddressOf __DataBinding__control12
            Return selectButton
        End Function

        ''' <summary>
        ''' Runs as each row binds: the button's binding container is the GridViewRow, and its
        ''' DataItemIndex becomes the CommandArgument so the command handler can find the clicked
        ''' item. Example: the third item in the data source has DataItemIndex 2, so CommandArgument
        ''' is "2". The cast fails if the button is ever placed where its binding container is not
        ''' an IDataItemContainer.
        ''' </summary>
        Public Sub __DataBinding__control12(sender As Object, e As EventArgs)
            Dim target As LinkButton = CType(sender, LinkButton)
            Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
            target.CommandArgument = Convert.ToString(container.DataItemIndex, CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode>
        Private Sub __BuildControl__control11(__ctrl As Control)
            CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                            "))
            Dim parent As Control = __ctrl
            Dim selectButton As LinkButton = __BuildControl__control12()
            CType(parent, IParserAccessor).AddParsedSubObject(selectButton)
            CType(parent, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                        "))
        End Sub

        <DebuggerNonUserCode>
        Private Function __BuildControl__control10() As TemplateField
            ' Passing Nothing as the extract-values method means the template supplies no two-way
            ' bound values back to the grid.
            Return New TemplateField() With {.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control11), Nothing), .HeaderText = "Action"}
        End Function

        <DebuggerNonUserCode>
        Private Sub __BuildControl__control7(__ctrl As DataControlFieldCollection)
            Dim numberField As BoundField = __BuildControl__control8()
            __ctrl.Add(numberField)
            Dim nameField As BoundField = __BuildControl__control9()
            __ctrl.Add(nameField)
            Dim actionField As TemplateField = __BuildControl__control10()
            __ctrl.Add(actionField)
        End Sub

        <DebuggerNonUserCode>
        Private Function __BuildControlgvCompanies() As GridView
            Dim grid As New GridView()
            gvCompanies = grid
            grid.ApplyStyleSheetSkin(Me)
            grid.ID = "gvCompanies"
            grid.CssClass = "table table-bordered table-hover gridview"
            ' With auto-generation off, only the three columns added below appear, and other
            ' fields in the data source are not shown.
            grid.AutoGenerateColumns = False
            __BuildControl__control7(grid.Columns)
            ' Removing before adding leaves the handler attached exactly once, even if it was
            ' already subscribed.
            RemoveHandler grid.RowDataBound, AddressOf MyBase.gvCompanies_RowDataBound
            AddHandler grid.RowDataBound, AddressOf MyBase.gvCompanies_RowDataBound
            RemoveHandler grid.RowCommand, AddressOf MyBase.gvCompanies_RowCommand
            AddHandler grid.RowCommand, AddressOf MyBase.gvCompanies_RowCommand
            Return grid
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlhdSelectedCompany() As HiddenField
            Dim hidden As New HiddenField()
            ' No ApplyStyleSheetSkin call here, unlike the other controls, so theme skins are not
            ' applied to the hidden field.
            hdSelectedCompany = hidden
            hidden.ID = "hdSelectedCompany"
            Return hidden
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControltxtpath() As TextBox
            Dim pathBox As New TextBox()
            txtpath = pathBox
            pathBox.ApplyStyleSheetSkin(Me)
            pathBox.ID = "txtpath"
            pathBox.CssClass = "form-control"
            ' TextBox has no placeholder property, so the attribute is written directly and
            ' rendered as-is.
            CType(pathBox, IAttributeAccessor).SetAttribute("placeholder", "Enter folder path")
            Return pathBox
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlbtnsavepath() As Button
            Dim saveButton As New Button()
            btnsavepath = saveButton
            saveButton.ApplyStyleSheetSkin(Me)
            saveButton.ID = "btnsavepath"
            saveButton.Text = "Save Path"
            saveButton.CssClass = "btn btn-success"
            RemoveHandler saveButton.Click, AddressOf MyBase.btnsavepath_Click
            ' Clicking Save Path posts back and runs btnsavepath_Click in CompanyList; as before,
            ' the remove/add pair keeps a single subscription.
            AddHandler saveButton.Click, AddressOf MyBase.btnsavepath_Click
            Return saveButton
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlform1() As HtmlForm
            Dim form As New HtmlForm()
            form1 = form
            form.ID = "form1"
            ' Static markup between server controls becomes LiteralControl children, so the form
            ' renders text and controls strictly in the order they are added here.
            CType(form, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & vbLf & "    <div class=""container"">" & vbLf & "        <div class=""company-card"">" & vbLf & "            <h2>Company List</h2>" & vbLf & "            "))
            Dim parent As HtmlForm = form
            Dim pathLabel As Label = __BuildControllblpath()
            CType(parent, IParserAccessor).AddParsedSubObject(pathLabel)
            CType(parent, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "            "))
            Dim grid As GridView = __BuildControlgvCompanies()
            CType(parent, IParserAccessor).AddParsedSubObject(grid)
            CType(parent, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        </div>" & vbLf & vbLf & "        "))
            Dim hidden As HiddenField = __BuildControlhdSelectedCompany()
            CType(parent, IParserAccessor).AddParsedSubObject(hidden)
            CType(parent, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & vbLf & "        <!-- Hidden path section -->" & vbLf & "        <div id=""SetPath"">" & vbLf & "            <h5>Set Folder Path</h5>" & vbLf & "            <div class=""mb-3"">" & vbLf & "                "))
            Dim pathBox As TextBox = __BuildControltxtpath()
            CType(parent, IParserAccessor).AddParsedSubObject(pathBox)
            CType(parent, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "            </div>" & vbLf & "            "))
            Dim saveButton As Button = __BuildControlbtnsavepath()
            CType(parent, IParserAccessor).AddParsedSubObject(saveButton)
            ' The form's final child is another literal drawn from the string resource by offset
            ' and length.
            CType(parent, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(752111, 584, True))
            Return form
        End Function

        <DebuggerNonUserCode>
        Private Sub __BuildControlTree(__ctrl As companylist_aspx)
            Me.InitializeCulture()
            CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "<!DOCTYPE html>" & vbLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbLf))
            Dim page As companylist_aspx = __ctrl
            Dim head As HtmlHead = __BuildControl__control2()
            CType(page, IParserAccessor).AddParsedSubObject(head)
            CType(page, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "<body>" & vbLf))
            Dim form As HtmlForm = __BuildControlform1()
            CType(page, IParserAccessor).AddParsedSubObject(form)
            ' The trailing markup after the form comes from the string resource; the False flag
            ' marks it as not limited to ASCII.
            CType(page, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(752695, 4199, False))
        End Sub

        <DebuggerNonUserCode>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' The resource pointer must be set before the tree is built, because the
            ' resource-based literals read from it as they are created.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            ' Registers the .aspx file dependency gathered in the constructor with this instance.
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation, so later reads of Form, QueryString or Cookies are
            ' checked for markup-like input.
            MyBase.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode>
        Public Overrides Function GetTypeHashCode() As Integer
            ' A fixed value identifying this page type to the page framework; changing it affects
            ' how state posted from earlier renders is accepted.
            Return 2005757828
        End Function

        <DebuggerNonUserCode>
        Public Overrides Sub ProcessRequest(context As HttpContext)
            ' Delegates straight to the base page pipeline, which then calls FrameworkInitialize
            ' and the lifecycle events.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
