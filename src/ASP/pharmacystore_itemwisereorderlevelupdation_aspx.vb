Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP

    ''' <summary>
    ''' Builds the whole server control tree for the item-wise reorder level page, from the head's
    ''' title and stylesheets down to the form's script manager, progress indicator and
    ''' partial-update panel. Inside that panel, one repeater lists categories, each with a hidden
    ''' code and a selection checkbox, next to Show and Close buttons. A second repeater lists items
    ''' with read-only pack, strip and quantity figures and five editable stock and reorder inputs,
    ''' followed by Save, Cancel and Close buttons. Data-binding handlers fill each repeated row
    ''' from named fields of the bound data item, and numeric inputs show an empty box instead of
    ''' zero. FrameworkInitialize must point at the shared string resource before the tree is built,
    ''' because several literal blocks are read from that resource.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class pharmacystore_itemwisereorderlevelupdation_aspx
        Inherits Global.PharmacyStore_ItemwiseReorderLevelUpdation

        ''' <summary>
        ''' Shared across every instance of this page type, so the resource read and the dependency
        ''' list below happen only for the first instance created in the application domain.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Markup for the page's larger static HTML blocks, kept as one shared resource;
        ''' CreateResourceBasedLiteralControl calls later read slices of it by offset and length.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped list of the source files this page type depends on; attached to each page
        ''' instance in FrameworkInitialize so ASP.NET treats edits to those files as invalidating
        ''' this page.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            ' Set on every instance, before the first-use block, so path-relative resolution works
            ' even when the shared state already exists.
            Me.AppRelativeVirtualPath = "~/PharmacyStore/ItemwiseReorderLevelUpdation.aspx"
            ' First instance only: later instances reuse the shared resource and dependency list
            ' rather than reading them again.
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                ' New String(1) gives a two-slot array, indexes 0 and 1, one for the markup file
                ' and one for its code file.
                Dim dependencies As String() = New String(1) {}
                dependencies(0) = "~/PharmacyStore/ItemwiseReorderLevelUpdation.aspx"
                dependencies(1) = "~/PharmacyStore/ItemwiseReorderLevelUpdation.aspx.vb"
                ' The wrapped form is stored, not the raw paths, because
                ' AddWrappedFileDependencies in FrameworkInitialize expects this wrapped object.
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout is in seconds, so this lets a single request run for a very long time;
            ' it is reapplied on every construction, not only the first.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Returning False means ASP.NET does not look for Page_Load-style methods by name, so any
        ''' page event handling in the base class needs explicit Handles or AddHandler wiring.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As HtmlTitle
            ' The title text is added as a parsed child literal rather than through a Text
            ' property, so it renders as the title element's inner content.
            Dim pageTitle As HtmlTitle = New HtmlTitle()
            Dim parser As IParserAccessor = pageTitle
            parser.AddParsedSubObject(New LiteralControl("Opening Stock"))
            Return pageTitle
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As HtmlLink
            Dim link As HtmlLink = New HtmlLink()
            ' The stylesheet paths are relative to the page's folder, one level up, so moving the
            ' page to another folder depth breaks all four links.
            link.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As HtmlLink
            Dim link As HtmlLink = New HtmlLink()
            ' Unlike the other three links, this one sets only rel and no type attribute.
            link.Href = "../jqueryui/css/listbox.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            Return link
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As HtmlLink
            Dim link As HtmlLink = New HtmlLink()
            link.Href = "../css/EMRStyle.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As HtmlLink
            Dim link As HtmlLink = New HtmlLink()
            link.Href = "../css/EMRPatientRecord.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlHead1() As HtmlHead
            ' The tag name passed in is the element rendered; Head1 is then exposed so page code
            ' can add to the head at run time.
            Dim head As HtmlHead = New HtmlHead("head")
            ' The field is assigned before ID and children are set, so anything reading Head1
            ' during this build sees the same object that is finally returned.
            Head1 = head
            head.ID = "Head1"
            Dim pageTitle As HtmlTitle = __BuildControl__control2()
            Dim jqueryUiLink, listboxLink, styleLink, recordLink As HtmlLink
            Dim parser As IParserAccessor = head
            parser.AddParsedSubObject(pageTitle)
            ' Children render in the order they are added; this resource slice sits between the
            ' title and the first stylesheet link.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 5, True))
            jqueryUiLink = __BuildControl__control3()
            parser.AddParsedSubObject(jqueryUiLink)
            listboxLink = __BuildControl__control4()
            parser.AddParsedSubObject(listboxLink)
            ' The listbox script is emitted as plain text, so it loads after the jQuery UI and
            ' listbox stylesheets and before the two EMR stylesheets.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <script type=""text/javascript"" src=""../jqueryui/js/listbox.js""></script>" & vbCrLf & "    "))
            styleLink = __BuildControl__control5()
            parser.AddParsedSubObject(styleLink)
            recordLink = __BuildControl__control6()
            parser.AddParsedSubObject(recordLink)
            ' The closing part of the head comes from the shared resource, taking 90 characters
            ' starting at offset 5.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(5, 90, True))
            Return head
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlScriptManager1() As ScriptManager
            ' Must be added to the form before the UpdatePanel and UpdateProgress, which depend on
            ' a ScriptManager already being on the page.
            Dim manager As ScriptManager = New ScriptManager()
            ScriptManager1 = manager
            manager.ID = "ScriptManager1"
            Return manager
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control7(ByVal ctrl As Control)
            Dim parser As IParserAccessor = ctrl
            ' Rendered inside the UpdateProgress, so the "Working...Please Wait..." box appears
            ' only while an asynchronous postback from the page is in flight.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <div class=""divLoadStatus"" style=""top: 4px"">" & vbCrLf & "                Working...Please Wait..." & vbCrLf & "            </div>" & vbCrLf & "        "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControldivLoadMessage() As UpdateProgress
            Dim progress As UpdateProgress = New UpdateProgress()
            divLoadMessage = progress
            ' The template builder calls __BuildControl__control7 each time the progress template
            ' is instantiated, rather than holding a prebuilt control.
            progress.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control7))
            progress.ID = "divLoadMessage"
            Return progress
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidFocus() As HtmlInputHidden
            Dim hidden As HtmlInputHidden = New HtmlInputHidden()
            hidFocus = hidden
            ' Setting TemplateControl lets the hidden field resolve paths and binding against this
            ' page.
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidFocus"
            ' The initial value is a CSS attribute selector string, stored client-side for page
            ' script to read; it round-trips on postback like any hidden input.
            hidden.Value = "input[aria-controls=tblCategory]"
            Return hidden
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As CheckBox
            Dim check As CheckBox = New CheckBox()
            check.TemplateControl = Me
            ' The theme skin is applied before the properties below are set, so ToolTip, ID and
            ' CssClass given here override anything the skin sets.
            check.ApplyStyleSheetSkin(Me)
            check.ToolTip = "Select All"
            CType(check, IAttributeAccessor).SetAttribute("Style", "margin-right: 30px;")
            check.ID = "chkSelectAll"
            check.CssClass = "SelAll"
            Return check
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control9(ByVal ctrl As Control)
            Dim selectAll As CheckBox
            Dim parser As IParserAccessor = ctrl
            ' Header template: the markup before the checkbox (472 characters from offset 95) and
            ' the markup after it (605 from offset 567) both come from the shared resource, so the
            ' select-all box sits in the middle of that header HTML.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(95, 472, True))
            selectAll = __BuildControl__control10()
            parser.AddParsedSubObject(selectAll)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(567, 605, True))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As DataBoundLiteralControl
            ' Two static strings and one bound slot render interleaved as static 0, bound 0,
            ' static 1, so the category description lands between the opening td and the trailing
            ' whitespace.
            Dim literal As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                            <tr>" & vbCrLf & "                                                <td style=""width: 90%;"">" & vbCrLf & "                                                    ")
            literal.SetStaticString(1, vbCrLf & "                                                    ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control12
            Return literal
        End Function

        ''' <summary>
        ''' Runs per repeater row when that row data binds; the BindingContainer is the
        ''' RepeaterItem, whose DataItem is the row source indexed by column name.
        ''' </summary>
        Public Sub __DataBind__control12(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            container = CType(literal.BindingContainer, RepeaterItem)
            ' Convert.ToString with the current culture turns the MEDCATDESC value into the text
            ' written into the first table cell of the row.
            literal.SetDataBoundString(0, Convert.ToString(container.DataItem("MEDCATDESC"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As HtmlInputHidden
            Dim hidden As HtmlInputHidden = New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnCatCode"
            ' Each category row gets its own hdnCatCode; because RepeaterItem is a naming
            ' container, the repeated ID stays unique on the client and code can find it per item.
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control13
            Return hidden
        End Function

        Public Sub __DataBinding__control13(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            container = CType(hidden.BindingContainer, RepeaterItem)
            ' The category code travels with the row as a hidden value, so a postback can tie each
            ' checked row back to its code.
            hidden.Value = Convert.ToString(container.DataItem("MEDCATCODE"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As CheckBox
            Dim check As CheckBox = New CheckBox()
            check.TemplateControl = Me
            check.ApplyStyleSheetSkin(Me)
            CType(check, IAttributeAccessor).SetAttribute("Style", "margin-right: 18px;")
            ' This row checkbox's class is set as a raw attribute, while the header's select-all
            ' box uses CssClass; the two classes differ (chkboxClass versus SelAll).
            check.ID = "chkRoWSelect"
            CType(check, IAttributeAccessor).SetAttribute("class", "chkboxClass")
            Return check
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control11(ByVal ctrl As Control)
            ' Item template order fixes each category row's cell layout: description and hidden
            ' code in the 90% cell, then the checkbox in the centred 10% cell.
            Dim descriptionLiteral As DataBoundLiteralControl = __BuildControl__control12()
            Dim categoryCodeHidden As HtmlInputHidden
            Dim rowSelect As CheckBox
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(descriptionLiteral)
            categoryCodeHidden = __BuildControl__control13()
            parser.AddParsedSubObject(categoryCodeHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 10%; text-align: center;"">" & vbCrLf & "                                                    "))
            rowSelect = __BuildControl__control14()
            parser.AddParsedSubObject(rowSelect)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                </td>" & vbCrLf & "                                            </tr>" & vbCrLf & "                                        "))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control15(ByVal ctrl As Control)
            Dim parser As IParserAccessor = ctrl
            ' Footer closes the tbody and table that the header template opened, so header and
            ' footer must change together.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </tbody> </table>" & vbCrLf & "                                        "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlrptCategory() As Repeater
            ' Header, item and footer are each compiled template builders; the item builder runs
            ' once for every data row, creating a fresh set of row controls each time.
            Dim categoryRepeater As Repeater = New Repeater()
            rptCategory = categoryRepeater
            categoryRepeater.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control9))
            categoryRepeater.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control11))
            categoryRepeater.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control15))
            categoryRepeater.ID = "rptCategory"
            Return categoryRepeater
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnShow() As Button
            Dim showButton As Button = New Button()
            btnShow = showButton
            ' The skin is applied before CssClass, Text and the inline style, so those explicit
            ' values win over the theme.
            showButton.ApplyStyleSheetSkin(Me)
            showButton.ID = "btnShow"
            showButton.CssClass = "NewButton EditClass"
            showButton.Text = " Show [Alt+H] "
            ' Alt+H triggers Show in most browsers, matching the "[Alt+H]" text shown on the
            ' button.
            showButton.AccessKey = "H"
            showButton.ToolTip = "Show"
            CType(showButton, IAttributeAccessor).SetAttribute("Style", "width: 100px; height: 30px;")
            Return showButton
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnCancel() As Button
            Dim cancelButton As Button = New Button()
            btnCancel = cancelButton
            cancelButton.ApplyStyleSheetSkin(Me)
            cancelButton.ID = "btnCancel"
            cancelButton.CssClass = "NewButton"
            cancelButton.Text = "Close [Alt+O]"
            cancelButton.ToolTip = "Close"
            cancelButton.AccessKey = "O"
            CType(cancelButton, IAttributeAccessor).SetAttribute("Style", "width: 100px; height: 30px;")
            Return cancelButton
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivReorderUpdation() As HtmlGenericControl
            ' This div wraps the category selection view; divReorderUpdationEntry, built later, is
            ' the item entry view, and both sit in the same panel.
            Dim div As HtmlGenericControl = New HtmlGenericControl("div")
            divReorderUpdation = div
            div.TemplateControl = Me
            CType(div, IAttributeAccessor).SetAttribute("style", "width: 100%; height: 100%;")
            div.ID = "divReorderUpdation"
            Dim categoryRepeater As Repeater
            Dim showButton, cancelButton As Button
            Dim parser As IParserAccessor = div
            ' The category view's opening markup (785 characters from offset 1172) comes from the
            ' shared resource, followed by the repeater and a further resource slice before the
            ' buttons.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1172, 785, True))
            categoryRepeater = __BuildControlrptCategory()
            parser.AddParsedSubObject(categoryRepeater)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1957, 466, True))
            showButton = __BuildControlbtnShow()
            parser.AddParsedSubObject(showButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            cancelButton = __BuildControlbtnCancel()
            parser.AddParsedSubObject(cancelButton)
            ' The closing tags here must balance the open table, rows and divs that the resource
            ' slices above began.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </div>" & vbCrLf & "                                </div>" & vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                    </table>" & vbCrLf & "                "))
            Return div
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control16(ByVal ctrl As Control)
            Dim parser As IParserAccessor = ctrl
            ' The item repeater's whole header block, 2544 characters from offset 2423, is
            ' resource markup with no server controls in it.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(2423, 2544, True))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As DataBoundLiteralControl
            ' Same two-static, one-bound layout as the category literal: the row opens a tr and a
            ' 4% cell, then the serial number is written into it.
            Dim literal As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                <tr>" & vbCrLf & "                                    <td style=""width: 4%;"">" & vbCrLf & "                                        ")
            literal.SetStaticString(1, vbCrLf & "                                        ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control18
            Return literal
        End Function

        Public Sub __DataBind__control18(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            container = CType(literal.BindingContainer, RepeaterItem)
            ' ItemIndex is zero-based, so adding one yields a 1-based serial number; the first row
            ' (index 0) shows "1", the fifth shows "5".
            literal.SetDataBoundString(0, Convert.ToString(container.ItemIndex + 1, CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As HtmlInputHidden
            Dim hidden As HtmlInputHidden = New HtmlInputHidden()
            hidden.TemplateControl = Me
            hidden.ID = "hidSlno"
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control19
            Return hidden
        End Function

        Public Sub __DataBinding__control19(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            container = CType(hidden.BindingContainer, RepeaterItem)
            ' The hidden field carries the same 1-based serial number shown in the cell, so it
            ' comes back on postback even though the literal does not.
            hidden.Value = Convert.ToString(container.ItemIndex + 1, CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As DataBoundLiteralControl
            Dim literal As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 11%;"">" & vbCrLf & "                                        ")
            literal.SetStaticString(1, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 23%;"">" & vbCrLf & "                                        ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control20
            Return literal
        End Function

        Public Sub __DataBind__control20(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            container = CType(literal.BindingContainer, RepeaterItem)
            ' MCC_DESC goes into the 11% cell; static string 1 then closes that cell and opens the
            ' 23% cell that holds the item label.
            literal.SetDataBoundString(0, Convert.ToString(container.DataItem("MCC_DESC"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As Label
            Dim itemLabel As Label = New Label()
            itemLabel.TemplateControl = Me
            itemLabel.ApplyStyleSheetSkin(Me)
            itemLabel.ID = "lblItem"
            AddHandler itemLabel.DataBinding, AddressOf __DataBinding__control21
            Return itemLabel
        End Function

        Public Sub __DataBinding__control21(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim itemLabel As Label = CType(sender, Label)
            container = CType(itemLabel.BindingContainer, RepeaterItem)
            ' The item name is bound to a Label rather than a literal, so it has an ID (lblItem)
            ' that code or script can address per row.
            itemLabel.Text = Convert.ToString(container.DataItem("ITC_DESC"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As HtmlInputHidden
            Dim hidden As HtmlInputHidden = New HtmlInputHidden()
            hidden.TemplateControl = Me
            hidden.ID = "hdnItemcode"
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control22
            Return hidden
        End Function

        Public Sub __DataBinding__control22(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            container = CType(hidden.BindingContainer, RepeaterItem)
            ' IT_CODE is kept in a hidden field inside the item-name cell, giving each row's
            ' posted values a key back to its item.
            hidden.Value = Convert.ToString(container.DataItem("IT_CODE"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control23() As DataBoundLiteralControl
            ' Four static and three bound slots render as s0, b0, s1, b1, s2, b2, s3: three
            ' right-aligned cells for pack, strip and quantity, and s3 opens the 8% cell that
            ' receives txtMinStock.
            Dim literal As DataBoundLiteralControl = New DataBoundLiteralControl(4, 3)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 5%; text-align: right;"">" & vbCrLf & "                                        ")
            literal.SetStaticString(1, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 5%; text-align: right;"">" & vbCrLf & "                                        ")
            literal.SetStaticString(2, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 12%; text-align: right;"">" & vbCrLf & "                                        ")
            literal.SetStaticString(3, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 8%; text-align: right;"">" & vbCrLf & "                                        ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control23
            Return literal
        End Function

        Public Sub __DataBind__control23(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            container = CType(literal.BindingContainer, RepeaterItem)
            ' The three bound indexes must match the slot order set above: 0 is ITN_PACK, 1 is
            ' ITN_STRIP, 2 is QTY.
            literal.SetDataBoundString(0, Convert.ToString(container.DataItem("ITN_PACK"), CultureInfo.CurrentCulture))
            literal.SetDataBoundString(1, Convert.ToString(container.DataItem("ITN_STRIP"), CultureInfo.CurrentCulture))
            literal.SetDataBoundString(2, Convert.ToString(container.DataItem("QTY"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control24() As HtmlInputText
            ' A plain HTML text input rather than a server TextBox; its value still posts back
            ' under the row-scoped name, which carries the repeater item prefix.
            Dim input As HtmlInputText = New HtmlInputText()
            input.TemplateControl = Me
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            CType(input, IAttributeAccessor).SetAttribute("class", "NumOnly")
            input.ID = "txtMinStock"
            ' The keypress returns the result of the client numbersonly function, so a false
            ' result cancels the keystroke; selecting all text on focus lets a typed number
            ' replace the old one.
            CType(input, IAttributeAccessor).SetAttribute("onkeypress", "return numbersonly(event);")
            CType(input, IAttributeAccessor).SetAttribute("onfocus", "this.select();")
            CType(input, IAttributeAccessor).SetAttribute("style", "width: 88%; text-align: right;")
            AddHandler input.DataBinding, AddressOf __DataBinding__control24
            Return input
        End Function

        Public Sub __DataBinding__control24(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim input As HtmlInputText = CType(sender, HtmlInputText)
            container = CType(input.BindingContainer, RepeaterItem)
            Dim value As Object
            ' Int floors the value before Convert.ToInt32, so a MINSTOCK of 12.9 shows "12", 0.4
            ' floors to 0 and shows an empty box, and -0.5 floors to -1 and shows "-1". A value
            ' beyond the Int32 range makes Convert.ToInt32 throw OverflowException during binding.
            If Convert.ToInt32(Int(container.DataItem("MINSTOCK"))) <> 0 Then
                value = Convert.ToInt32(Int(container.DataItem("MINSTOCK")))
            Else
                value = ""
            End If
            ' When value is the empty string, Convert.ToString returns it unchanged, so the input
            ' renders blank rather than "0".
            input.Value = Convert.ToString(value, CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control25() As HtmlInputText
            Dim input As HtmlInputText = New HtmlInputText()
            input.TemplateControl = Me
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            CType(input, IAttributeAccessor).SetAttribute("class", "NumOnly")
            input.ID = "txtMaxStock"
            CType(input, IAttributeAccessor).SetAttribute("onkeypress", "return numbersonly(event);")
            CType(input, IAttributeAccessor).SetAttribute("onfocus", "this.select();")
            CType(input, IAttributeAccessor).SetAttribute("style", "width: 88%; text-align: right;")
            AddHandler input.DataBinding, AddressOf __DataBinding__control25
            Return input
        End Function

        Public Sub __DataBinding__control25(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim input As HtmlInputText = CType(sender, HtmlInputText)
            container = CType(input.BindingContainer, RepeaterItem)
            Dim value As Object
            ' Same floor-then-blank-on-zero rule as minimum stock, applied to MAXSTOCK; 250.75
            ' shows "250" and 0 shows nothing.
            If Convert.ToInt32(Int(container.DataItem("MAXSTOCK"))) <> 0 Then
                value = Convert.ToInt32(Int(container.DataItem("MAXSTOCK")))
            Else
                value = ""
            End If
            input.Value = Convert.ToString(value, CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control26() As HtmlInputText
            Dim input As HtmlInputText = New HtmlInputText()
            input.TemplateControl = Me
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            CType(input, IAttributeAccessor).SetAttribute("class", "NumOnly")
            input.ID = "txtReorderMin"
            CType(input, IAttributeAccessor).SetAttribute("onkeypress", "return numbersonly(event);")
            CType(input, IAttributeAccessor).SetAttribute("onfocus", "this.select();")
            CType(input, IAttributeAccessor).SetAttribute("style", "width: 88%; text-align: right;")
            AddHandler input.DataBinding, AddressOf __DataBinding__control26
            Return input
        End Function

        Public Sub __DataBinding__control26(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim input As HtmlInputText = CType(sender, HtmlInputText)
            container = CType(input.BindingContainer, RepeaterItem)
            Dim value As Object
            ' MINROL follows the same rule, so any value from 0 up to but below 1 leaves the
            ' reorder-minimum box empty.
            If Convert.ToInt32(Int(container.DataItem("MINROL"))) <> 0 Then
                value = Convert.ToInt32(Int(container.DataItem("MINROL")))
            Else
                value = ""
            End If
            input.Value = Convert.ToString(value, CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control27() As HtmlInputText
            Dim input As HtmlInputText = New HtmlInputText()
            input.TemplateControl = Me
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            ' Unlike the three inputs before it, this one and txtReorderMax get no NumOnly class;
            ' only the keypress handler restricts what is typed.
            input.ID = "txtReorderMedium"
            CType(input, IAttributeAccessor).SetAttribute("onkeypress", "return numbersonly(event);")
            CType(input, IAttributeAccessor).SetAttribute("onfocus", "this.select();")
            CType(input, IAttributeAccessor).SetAttribute("style", "width: 88%; text-align: right;")
            AddHandler input.DataBinding, AddressOf __DataBinding__control27
            Return input
        End Function

        Public Sub __DataBinding__control27(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim input As HtmlInputText = CType(sender, HtmlInputText)
            container = CType(input.BindingContainer, RepeaterItem)
            Dim value As Object
            ' MEDROL is floored and blanked on zero in the same way, for example 7.99 shows "7".
            If Convert.ToInt32(Int(container.DataItem("MEDROL"))) <> 0 Then
                value = Convert.ToInt32(Int(container.DataItem("MEDROL")))
            Else
                value = ""
            End If
            input.Value = Convert.ToString(value, CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control28() As HtmlInputText
            Dim input As HtmlInputText = New HtmlInputText()
            input.TemplateControl = Me
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "txtReorderMax"
            CType(input, IAttributeAccessor).SetAttribute("onkeypress", "return numbersonly(event);")
            CType(input, IAttributeAccessor).SetAttribute("onfocus", "this.select();")
            CType(input, IAttributeAccessor).SetAttribute("style", "width: 88%; text-align: right;")
            AddHandler input.DataBinding, AddressOf __DataBinding__control28
            Return input
        End Function

        Public Sub __DataBinding__control28(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim input As HtmlInputText = CType(sender, HtmlInputText)
            container = CType(input.BindingContainer, RepeaterItem)
            Dim value As Object
            ' MAXROL is floored and blanked on zero in the same way as the other four editable
            ' values.
            If Convert.ToInt32(Int(container.DataItem("MAXROL"))) <> 0 Then
                value = Convert.ToInt32(Int(container.DataItem("MAXROL")))
            Else
                value = ""
            End If
            input.Value = Convert.ToString(value, CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control17(ByVal ctrl As Control)
            ' The add order below defines the item row's column sequence: serial, category, item
            ' name with hidden code, pack, strip, quantity, minimum stock, maximum stock, then the
            ' three reorder levels.
            Dim slNoLiteral As DataBoundLiteralControl = __BuildControl__control18()
            Dim reorderMediumText, reorderMaxText As HtmlInputText
            Dim slNoHidden As HtmlInputHidden
            Dim categoryLiteral As DataBoundLiteralControl
            Dim itemLabel As Label
            Dim itemCodeHidden As HtmlInputHidden
            Dim quantityLiteral As DataBoundLiteralControl
            Dim minStockText, maxStockText, reorderMinText As HtmlInputText
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(slNoLiteral)
            slNoHidden = __BuildControl__control19()
            parser.AddParsedSubObject(slNoHidden)
            categoryLiteral = __BuildControl__control20()
            parser.AddParsedSubObject(categoryLiteral)
            itemLabel = __BuildControl__control21()
            parser.AddParsedSubObject(itemLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            itemCodeHidden = __BuildControl__control22()
            parser.AddParsedSubObject(itemCodeHidden)
            quantityLiteral = __BuildControl__control23()
            parser.AddParsedSubObject(quantityLiteral)
            minStockText = __BuildControl__control24()
            parser.AddParsedSubObject(minStockText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 8%; text-align: right;"">" & vbCrLf & "                                        "))
            maxStockText = __BuildControl__control25()
            parser.AddParsedSubObject(maxStockText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 8%; text-align: right;"">" & vbCrLf & "                                        "))
            reorderMinText = __BuildControl__control26()
            parser.AddParsedSubObject(reorderMinText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 8%; text-align: right;"">" & vbCrLf & "                                        "))
            reorderMediumText = __BuildControl__control27()
            parser.AddParsedSubObject(reorderMediumText)
            ' The last cell adds right padding so the final input is not flush against the table
            ' edge.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 8%; text-align: right; padding-right: 10px;"">" & vbCrLf & "                                        "))
            reorderMaxText = __BuildControl__control28()
            parser.AddParsedSubObject(reorderMaxText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                            "))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control29(ByVal ctrl As Control)
            Dim parser As IParserAccessor = ctrl
            ' Footer closes the tbody and table that the resource-based header opened.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </tbody> </table>" & vbCrLf & "                            "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlrptReorderUpdation() As Repeater
            ' Each data row instantiates __BuildControl__control17 afresh, so every row has its
            ' own set of inputs, named uniquely through its RepeaterItem.
            Dim updationRepeater As Repeater = New Repeater()
            rptReorderUpdation = updationRepeater
            updationRepeater.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control16))
            updationRepeater.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control17))
            updationRepeater.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control29))
            updationRepeater.ID = "rptReorderUpdation"
            Return updationRepeater
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtSave() As Button
            Dim saveButton As Button = New Button()
            btSave = saveButton
            saveButton.ApplyStyleSheetSkin(Me)
            saveButton.ID = "btSave"
            saveButton.CssClass = "NewButton"
            saveButton.Text = "Save [Alt+S]"
            saveButton.ToolTip = "Save"
            ' The Save button is rendered into the form but hidden by inline style, so it is not
            ' visible; it still exists in the page as a submit control.
            CType(saveButton, IAttributeAccessor).SetAttribute("Style", "display: none;")
            Return saveButton
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnClose() As Button
            Dim closeButton As Button = New Button()
            btnClose = closeButton
            closeButton.ApplyStyleSheetSkin(Me)
            closeButton.ID = "btnClose"
            closeButton.CssClass = "NewButton"
            closeButton.Text = "Cancel [Alt+L]"
            closeButton.ToolTip = "Cancel"
            ' Alt+L matches the "[Alt+L]" shown in the Cancel button text.
            closeButton.AccessKey = "L"
            CType(closeButton, IAttributeAccessor).SetAttribute("Style", "height: 30px; width: 100px;")
            Return closeButton
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnWindowClose() As Button
            Dim windowCloseButton As Button = New Button()
            btnWindowClose = windowCloseButton
            windowCloseButton.ApplyStyleSheetSkin(Me)
            windowCloseButton.ID = "btnWindowClose"
            windowCloseButton.CssClass = "NewButton"
            windowCloseButton.Text = "Close [Alt+O]"
            windowCloseButton.ToolTip = "Close"
            ' Uses the same access key O as btnCancel in the category view; both buttons exist in
            ' the page at once.
            windowCloseButton.AccessKey = "O"
            CType(windowCloseButton, IAttributeAccessor).SetAttribute("Style", "width: 100px; height: 30px;")
            Return windowCloseButton
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivReorderUpdationEntry() As HtmlGenericControl
            Dim div As HtmlGenericControl = New HtmlGenericControl("div")
            divReorderUpdationEntry = div
            div.TemplateControl = Me
            div.ID = "divReorderUpdationEntry"
            ' The inline style value spans a line break inside the string; browsers treat that
            ' whitespace as part of the declaration list.
            CType(div, IAttributeAccessor).SetAttribute("style", "width: 100%; height: 98%;" & vbCrLf & "                    box-sizing: border-box;")
            Dim updationRepeater As Repeater
            Dim saveButton, closeButton, windowCloseButton As Button
            Dim parser As IParserAccessor = div
            ' DivRpt is plain markup with overflow: auto, so the item table scrolls inside it
            ' instead of growing the page.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <div id=""DivRpt"" class=""LGBorder"" style=""width: 100%; box-sizing: border-box; overflow: auto;" & vbCrLf & "                        margin-left: 0px; margin-top: 3px;"">" & vbCrLf & "                        "))
            updationRepeater = __BuildControlrptReorderUpdation()
            parser.AddParsedSubObject(updationRepeater)
            ' A 25-character slice from offset 4967 of the shared resource separates the scrolling
            ' item table from the button group.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(4967, 25, True))
            saveButton = __BuildControlbtSave()
            parser.AddParsedSubObject(saveButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            closeButton = __BuildControlbtnClose()
            parser.AddParsedSubObject(closeButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            windowCloseButton = __BuildControlbtnWindowClose()
            parser.AddParsedSubObject(windowCloseButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                "))
            Return div
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnCategoryCode() As HtmlInputHidden
            Dim hidden As HtmlInputHidden = New HtmlInputHidden()
            ' One page-level hidden field sits outside both repeaters, separate from the per-row
            ' hdnCatCode fields, and is exposed as a field for page code.
            hdnCategoryCode = hidden
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnCategoryCode"
            Return hidden
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control8(ByVal ctrl As Control)
            Dim focusHidden As HtmlInputHidden
            Dim updationDiv, entryDiv As HtmlGenericControl
            Dim categoryCodeHidden As HtmlInputHidden
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            ' The focus selector field is placed first in the panel content, ahead of the summary
            ' div.
            focusHidden = __BuildControlhidFocus()
            parser.AddParsedSubObject(focusHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <div id=""SummaryDiv"" class=""LGBorder"" style=""width: 100%; box-sizing: border-box;" & vbCrLf & "                padding: 3px; overflow: auto; height: auto; margin-top: 35px;"">" & vbCrLf & "                "))
            ' Both views are built into the same summary div, category view first and entry view
            ' second, and both are present in the control tree together.
            updationDiv = __BuildControldivReorderUpdation()
            parser.AddParsedSubObject(updationDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            entryDiv = __BuildControldivReorderUpdationEntry()
            parser.AddParsedSubObject(entryDiv)
            ' The "No Data Found !" box is rendered hidden with display: none, placed after both
            ' views.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <div class=""cssNoContent"" id=""infodiv"" style=""margin-top: 59px; display: none"">" & vbCrLf & "                    No Data Found !" & vbCrLf & "                </div>" & vbCrLf & "                "))
            categoryCodeHidden = __BuildControlhdnCategoryCode()
            parser.AddParsedSubObject(categoryCodeHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </div>" & vbCrLf & "        "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlUpdatePanel1() As UpdatePanel
            Dim panel As UpdatePanel = New UpdatePanel()
            UpdatePanel1 = panel
            ' Everything in the content template sits inside the partial-update region, so
            ' postbacks from its buttons can refresh it without reloading the whole page.
            panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control8))
            panel.ID = "UpdatePanel1"
            Return panel
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlform1() As HtmlForm
            Dim htmlForm As HtmlForm = New HtmlForm()
            form1 = htmlForm
            htmlForm.ID = "form1"
            Dim manager As ScriptManager
            Dim progress As UpdateProgress
            Dim panel As UpdatePanel
            Dim parser As IParserAccessor = htmlForm
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            ' Order inside the form matters: ScriptManager first, then UpdateProgress, then
            ' UpdatePanel, with short whitespace or resource literals between them.
            manager = __BuildControlScriptManager1()
            parser.AddParsedSubObject(manager)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            progress = __BuildControldivLoadMessage()
            parser.AddParsedSubObject(progress)
            ' The gap between the progress control and the panel is a 5-character slice from
            ' offset 4992 of the shared resource.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(4992, 5, True))
            panel = __BuildControlUpdatePanel1()
            parser.AddParsedSubObject(panel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Return htmlForm
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal ctrl As pharmacystore_itemwisereorderlevelupdation_aspx)
            ' Called before any control is created, so culture-sensitive work later in the
            ' request, including the CurrentCulture conversions in the binding handlers, runs
            ' under the culture it sets.
            InitializeCulture()
            Dim head As HtmlHead
            Dim htmlForm As HtmlForm
            Dim parser As IParserAccessor = ctrl
            ' The doctype and opening html tag are literal text on the page itself, outside both
            ' head and form.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html>" & vbCrLf & "<html>" & vbCrLf))
            head = __BuildControlHead1()
            parser.AddParsedSubObject(head)
            ' divErrorMessage is plain markup between body and form, so it is not part of the
            ' form's postback fields.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    <div id=""divErrorMessage"" style="""">" & vbCrLf & "    </div>" & vbCrLf & "    "))
            htmlForm = __BuildControlform1()
            parser.AddParsedSubObject(htmlForm)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' Must come before the tree build, because every CreateResourceBasedLiteralControl
            ' call reads from the resource this pointer selects.
            Me.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            ' Attaches the shared dependency list, so edits to the markup or its code file are
            ' picked up by ASP.NET.
            Me.AddWrappedFileDependencies(__fileDependencies)
            ' Enables request validation, so form, query string and cookie values are checked for
            ' markup-like content when they are read during processing.
            Me.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' A constant that identifies this page type to ASP.NET; it is part of the page
            ' definition and not computed at run time.
            Return 1308802455
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            ' No extra work is done here; the request passes straight to the base page handling.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
