Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class laundry_uniformwashingvendorlist_aspx
        Inherits Global.Laundry_UniformWashingVendorList
        Implements System.Web.SessionState.IRequiresSessionState

        Private Shared __initialized As Boolean
        Private Shared __fileDependencies As Object

        Private Const HeadScript As String = "
    <script type=""text/javascript"">
        // Fits the list's area to the window.
        function resizeDiv() {
            var list = document.getElementById('divRpt');
            if (list) {
                list.style.overflow = 'auto';
                list.style.height = Math.max(window.innerHeight - list.getBoundingClientRect().top - 20, 100) + 'px';
            }
        }

        // Doc# takes digits only.
        function NumbersOnly(e) {
            var key = e.which || e.keyCode;
            return key < 32 || (key >= 48 && key <= 57);
        }

        // Opens the laundry module's entry screen for the document.
        function EditUniformWashing(docNo, transType, itemType) {
            window.location.href = 'UniformWashingVendor.aspx?DocNo=' + encodeURIComponent(docNo) +
                '&TransType=' + encodeURIComponent(transType) + '&ItemType=' + encodeURIComponent(itemType);
        }

        // A search always uses the hidden range, so it follows what is typed or picked into the visible one.
        // The listeners sit on the document, so they outlive the UpdatePanel's partial updates.
        function followRange(e) {
            var hidden = { txtFRMdate: 'hidFrmDate', txtTOdate: 'hidToDate' }[e.target.id];
            if (hidden) document.getElementById(hidden).value = e.target.value;
        }
        document.addEventListener('input', followRange);
        document.addEventListener('change', followRange);
    </script>
"

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Laundry/UniformWashingVendorList.aspx"
            If Not __initialized Then
                Dim dependencies(7) As String
                dependencies(0) = "~/Laundry/UniformWashingVendorList.aspx"
                dependencies(1) = "~/Laundry/LaundyHome.master"
                dependencies(2) = "~/Laundry/LaundyHome.master.vb"
                dependencies(3) = "~/UIComponents/Alerts.ascx"
                dependencies(4) = "~/UIComponents/Alerts.ascx.vb"
                dependencies(5) = "~/UIComponents/ToolBar.ascx"
                dependencies(6) = "~/UIComponents/ToolBar.ascx.vb"
                dependencies(7) = "~/Laundry/UniformWashingVendorList.aspx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            Me.Server.ScriptTimeout = 30000000
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(HeadScript))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnCounterChange() As HtmlInputText
            Dim ctl As HtmlInputText = New HtmlInputText()
            Me.btnCounterChange = ctl
            ctl.TemplateControl = Me
            ctl.ID = "btnCounterChange"
            CType(ctl, IAttributeAccessor).SetAttribute("style", "display: none;")
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtFRMdate() As HtmlInputText
            Dim ctl As HtmlInputText = New HtmlInputText()
            Me.txtFRMdate = ctl
            CType(ctl, IAttributeAccessor).SetAttribute("type", "text")
            ctl.ID = "txtFRMdate"
            ctl.Name = "txtFRMdate"
            CType(ctl, IAttributeAccessor).SetAttribute("style", "width: 15%;" & vbCrLf & "                    margin-left: 5px;")
            CType(ctl, IAttributeAccessor).SetAttribute("placeholder", "dd/mm/yyyy")
            CType(ctl, IAttributeAccessor).SetAttribute("onclick", "javascript:NewCal('txtFRMdate','ddmmyyyy')")
            CType(ctl, IAttributeAccessor).SetAttribute("tabindex", "1")
            CType(ctl, IAttributeAccessor).SetAttribute("class", "")
            CType(ctl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidFrmDate() As HtmlInputHidden
            Dim ctl As HtmlInputHidden = New HtmlInputHidden()
            Me.hidFrmDate = ctl
            CType(ctl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctl.ID = "hidFrmDate"
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtTOdate() As HtmlInputText
            Dim ctl As HtmlInputText = New HtmlInputText()
            Me.txtTOdate = ctl
            CType(ctl, IAttributeAccessor).SetAttribute("type", "text")
            ctl.ID = "txtTOdate"
            ctl.Name = "txtTOdate"
            CType(ctl, IAttributeAccessor).SetAttribute("style", "width: 15%;" & vbCrLf & "                    margin-left: 5px;")
            CType(ctl, IAttributeAccessor).SetAttribute("placeholder", "dd/mm/yyyy")
            CType(ctl, IAttributeAccessor).SetAttribute("onclick", "javascript:NewCal('txtTOdate','ddmmyyyy')")
            CType(ctl, IAttributeAccessor).SetAttribute("tabindex", "2")
            CType(ctl, IAttributeAccessor).SetAttribute("class", "")
            CType(ctl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidToDate() As HtmlInputHidden
            Dim ctl As HtmlInputHidden = New HtmlInputHidden()
            Me.hidToDate = ctl
            CType(ctl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctl.ID = "hidToDate"
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnSearchDate() As HtmlInputButton
            Dim ctl As HtmlInputButton = New HtmlInputButton()
            Me.btnSearchDate = ctl
            CType(ctl, IAttributeAccessor).SetAttribute("type", "button")
            ctl.ID = "btnSearchDate"
            CType(ctl, IAttributeAccessor).SetAttribute("style", "width:70px;")
            CType(ctl, IAttributeAccessor).SetAttribute("class", "NewButton")
            ctl.Value = "Show"
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDivResultEntry() As HtmlGenericControl
            Dim ctl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.DivResultEntry = ctl
            ctl.TemplateControl = Me
            ctl.ID = "DivResultEntry"
            CType(ctl, IAttributeAccessor).SetAttribute("style", "margin-top: -36px;position:absolute;  margin-left: 21%;" & vbCrLf & "                width: 45%;")
            Dim parser As IParserAccessor = CType(ctl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <span id="""" class=""UserName"" style=""cursor: default; margin-left: 10px; font-size: 12px;" & vbCrLf & "                    padding-right: 5px; font-weight: bold;  "">From</span>" & vbCrLf & "                "))
            parser.AddParsedSubObject(Me.__BuildControltxtFRMdate())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            parser.AddParsedSubObject(Me.__BuildControlhidFrmDate())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <span id="""" class=""UserName"" style=""cursor: default; margin-left: 10px; font-size: 12px;" & vbCrLf & "                    padding-right: 5px; font-weight: bold;   "">To</span>" & vbCrLf & "                "))
            parser.AddParsedSubObject(Me.__BuildControltxtTOdate())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            parser.AddParsedSubObject(Me.__BuildControlhidToDate())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            parser.AddParsedSubObject(Me.__BuildControlbtnSearchDate())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As HtmlTableCell
            Dim ctl As HtmlTableCell = New HtmlTableCell("td")
            CType(ctl, IAttributeAccessor).SetAttribute("style", "width: 30%;")
            Dim parser As IParserAccessor = CType(ctl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                Uniform Washing List from Vendor" & vbCrLf & "                            "))
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As HtmlTableCell
            Dim ctl As HtmlTableCell = New HtmlTableCell("td")
            Dim parser As IParserAccessor = CType(ctl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control5(ByVal __ctrl As HtmlTableCellCollection)
            __ctrl.Add(Me.__BuildControl__control6())
            __ctrl.Add(Me.__BuildControl__control7())
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As HtmlTableRow
            Dim ctl As HtmlTableRow = New HtmlTableRow()
            Me.__BuildControl__control5(ctl.Cells)
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control3(ByVal __ctrl As HtmlTableRowCollection)
            __ctrl.Add(Me.__BuildControl__control4())
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTable1() As HtmlTable
            Dim ctl As HtmlTable = New HtmlTable()
            Me.Table1 = ctl
            ctl.TemplateControl = Me
            ctl.ID = "Table1"
            Me.__BuildControl__control3(ctl.Rows)
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtDocNoSearch() As HtmlInputText
            Dim ctl As HtmlInputText = New HtmlInputText()
            Me.txtDocNoSearch = ctl
            CType(ctl, IAttributeAccessor).SetAttribute("style", "width: 100px")
            CType(ctl, IAttributeAccessor).SetAttribute("type", "text")
            ctl.Size = 10
            ctl.ID = "txtDocNoSearch"
            CType(ctl, IAttributeAccessor).SetAttribute("autofocus", "")
            ctl.Value = ""
            CType(ctl, IAttributeAccessor).SetAttribute("onkeypress", "return NumbersOnly(event);")
            CType(ctl, IAttributeAccessor).SetAttribute("tabindex", "15")
            CType(ctl, IAttributeAccessor).SetAttribute("placeholder", "Doc#")
            ctl.MaxLength = 10
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtDateSearch() As HtmlInputText
            Dim ctl As HtmlInputText = New HtmlInputText()
            Me.txtDateSearch = ctl
            CType(ctl, IAttributeAccessor).SetAttribute("style", "width: 150px;")
            ctl.Size = 15
            CType(ctl, IAttributeAccessor).SetAttribute("type", "text")
            ctl.MaxLength = 30
            ctl.ID = "txtDateSearch"
            CType(ctl, IAttributeAccessor).SetAttribute("tabindex", "16")
            CType(ctl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctl, IAttributeAccessor).SetAttribute("onclick", "javascript:NewCal('txtDateSearch','ddmmyyyy')")
            CType(ctl, IAttributeAccessor).SetAttribute("placeholder", "Reference Date")
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtEntryDate() As HtmlInputText
            Dim ctl As HtmlInputText = New HtmlInputText()
            Me.txtEntryDate = ctl
            CType(ctl, IAttributeAccessor).SetAttribute("style", "width: 100px;")
            ctl.Size = 15
            CType(ctl, IAttributeAccessor).SetAttribute("type", "text")
            ctl.MaxLength = 30
            ctl.ID = "txtEntryDate"
            CType(ctl, IAttributeAccessor).SetAttribute("tabindex", "17")
            CType(ctl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctl, IAttributeAccessor).SetAttribute("onclick", "javascript:NewCal('txtEntryDate','ddmmyyyy')")
            CType(ctl, IAttributeAccessor).SetAttribute("placeholder", "Entry Date")
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtVendorSearch() As HtmlInputText
            Dim ctl As HtmlInputText = New HtmlInputText()
            Me.txtVendorSearch = ctl
            CType(ctl, IAttributeAccessor).SetAttribute("type", "text")
            ctl.ID = "txtVendorSearch"
            CType(ctl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctl, IAttributeAccessor).SetAttribute("spellcheck", "false")
            CType(ctl, IAttributeAccessor).SetAttribute("tabindex", "18")
            CType(ctl, IAttributeAccessor).SetAttribute("style", "width: 250px;")
            ctl.MaxLength = 100
            ctl.Value = ""
            CType(ctl, IAttributeAccessor).SetAttribute("placeholder", "Vendor Name")
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtVendorActiveListSearch() As HtmlInputHidden
            Dim ctl As HtmlInputHidden = New HtmlInputHidden()
            Me.txtVendorActiveListSearch = ctl
            CType(ctl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctl.ID = "txtVendorActiveListSearch"
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtVendorHideListSearch() As HtmlInputHidden
            Dim ctl As HtmlInputHidden = New HtmlInputHidden()
            Me.txtVendorHideListSearch = ctl
            CType(ctl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctl.ID = "txtVendorHideListSearch"
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnSearch() As Button
            Dim ctl As Button = New Button()
            Me.btnSearch = ctl
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "btnSearch"
            ctl.CssClass = "NewButton"
            CType(ctl, IAttributeAccessor).SetAttribute("Style", "margin-left: 5px; cursor: pointer")
            ctl.TabIndex = 19
            ctl.AccessKey = "R"
            ctl.Text = "Search[Alt+R]"
            ctl.Width = New Unit(90.0R, UnitType.Pixel)
            ctl.Height = New Unit(29.0R, UnitType.Pixel)
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnClear() As Button
            Dim ctl As Button = New Button()
            Me.btnClear = ctl
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "btnClear"
            CType(ctl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            ctl.CssClass = "NewButton"
            CType(ctl, IAttributeAccessor).SetAttribute("Style", "cursor: pointer;")
            ctl.TabIndex = 6
            ctl.AccessKey = "C"
            ctl.Width = New Unit(90.0R, UnitType.Pixel)
            ctl.Height = New Unit(29.0R, UnitType.Pixel)
            ctl.Text = "Clear[Alt+C]"
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTxtInit() As HtmlInputHidden
            Dim ctl As HtmlInputHidden = New HtmlInputHidden()
            Me.TxtInit = ctl
            ctl.ID = "TxtInit"
            CType(ctl, IAttributeAccessor).SetAttribute("type", "hidden")
            CType(ctl, IAttributeAccessor).SetAttribute("style", "width: 36px;")
            CType(ctl, IAttributeAccessor).SetAttribute("siz", "10")
            ctl.Name = "TxtInit"
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control10(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            <table id=""tblList"" style=""width: 100%;"">" & vbCrLf & "                                                                <tr class=""TableHeader"">" & vbCrLf & "                                                                    <th>Doc#</th><th>Vendor</th><th>Type</th><th>No. of Items</th><th>Quantity</th><th>Rate To Be Paid</th><th>Rate Eligible</th><th>Reference Date</th><th>Entry Date</th><th></th>" & vbCrLf & "                                                                </tr>"))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As DataBoundLiteralControl
            Dim ctl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            ctl.TemplateControl = Me
            ctl.SetStaticString(0, vbCrLf & "                                                            <tr class=""TableData"">" & vbCrLf & "                                                                <td style=""text-align: left;"">" & vbCrLf & "                                                                  " & vbCrLf & "                                                                    " & vbCrLf & "                                                                    ")
            ctl.SetStaticString(1, vbCrLf & "                                                                    <input type=""hidden"" id=""hdnItemType"" value='")
            AddHandler ctl.DataBinding, AddressOf Me.__DataBind__control12
            Return ctl
        End Function

        Public Sub __DataBind__control12(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Right("000000" & Container.DataItem("DocNo"), 6), System.Globalization.CultureInfo.CurrentCulture)))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As DataBoundLiteralControl
            Dim ctl As DataBoundLiteralControl = New DataBoundLiteralControl(13, 12)
            ctl.TemplateControl = Me
            ctl.SetStaticString(0, "'/>" & vbCrLf & "                                                                </td>" & vbCrLf & "                                                                <td style=""text-align: left; max-width: 125px; overflow: hidden; text-overflow: ellipsis;"">" & vbCrLf & "                                                                    ")
            ctl.SetStaticString(1, vbCrLf & "                                                                </td>" & vbCrLf & "                                                                <td style=""text-align: left;"">" & vbCrLf & "                                                                    ")
            ctl.SetStaticString(2, vbCrLf & "                                                                </td>" & vbCrLf & "                                                                <td style=""text-align: right;"">" & vbCrLf & "                                                                    ")
            ctl.SetStaticString(3, vbCrLf & "                                                                </td>" & vbCrLf & "                                                                <td style=""text-align: right;"">" & vbCrLf & "                                                                    ")
            ctl.SetStaticString(4, vbCrLf & "                                                                </td>" & vbCrLf & "                                                                <td style=""text-align: right;"">" & vbCrLf & "                                                                    ")
            ctl.SetStaticString(5, vbCrLf & "                                                                </td>" & vbCrLf & "                                                                <td style=""text-align: right;"">" & vbCrLf & "                                                                    ")
            ctl.SetStaticString(6, vbCrLf & "                                                                </td>" & vbCrLf & "                                                                <td style=""text-align: right;"">" & vbCrLf & "                                                                    ")
            ctl.SetStaticString(7, vbCrLf & "                                                                </td>" & vbCrLf & "                                                                <td style=""text-align: right;"">" & vbCrLf & "                                                                    ")
            ctl.SetStaticString(8, vbCrLf & "                                                                </td>" & vbCrLf & "                                                                <td>" & vbCrLf & "                                                                  <input type=""hidden"" value='")
            ctl.SetStaticString(9, "'></input>" & vbCrLf & "                                                                    <img src=""../img/Edit.png"" class=""NewButton"" style=""margin-top: 1px; height: 14px;" & vbCrLf & "                                                                    margin-right: 6px;"" onclick=""EditUniformWashing('")
            ctl.SetStaticString(10, "','")
            ctl.SetStaticString(11, "','")
            ctl.SetStaticString(12, "');"" />" & vbCrLf & "                                                                </td>" & vbCrLf & "                                                            </tr>" & vbCrLf & "                                                        ")
            AddHandler ctl.DataBinding, AddressOf Me.__DataBind__control13
            Return ctl
        End Function

        Public Sub __DataBind__control13(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("VENDORNAME"), System.Globalization.CultureInfo.CurrentCulture)))
            target.SetDataBoundString(1, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("TransType"), System.Globalization.CultureInfo.CurrentCulture)))
            target.SetDataBoundString(2, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("NoOFitems"), System.Globalization.CultureInfo.CurrentCulture)))
            target.SetDataBoundString(3, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("Quantity"), System.Globalization.CultureInfo.CurrentCulture)))
            target.SetDataBoundString(4, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(If(Container.DataItem("TransType") = "Issue", Container.DataItem("RateToBePaid"), " "), System.Globalization.CultureInfo.CurrentCulture)))
            target.SetDataBoundString(5, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(If(Container.DataItem("TransType") = "Return", Container.DataItem("RateEligible"), " "), System.Globalization.CultureInfo.CurrentCulture)))
            target.SetDataBoundString(6, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("ReferenceDate"), System.Globalization.CultureInfo.CurrentCulture)))
            target.SetDataBoundString(7, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("EntryDate"), System.Globalization.CultureInfo.CurrentCulture)))
            target.SetDataBoundString(8, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("ITEMTYPE"), System.Globalization.CultureInfo.CurrentCulture)))
            target.SetDataBoundString(9, System.Web.HttpUtility.HtmlEncode(System.Web.HttpUtility.JavaScriptStringEncode(System.Convert.ToString(Container.DataItem("DocNo"), System.Globalization.CultureInfo.CurrentCulture))))
            target.SetDataBoundString(10, System.Web.HttpUtility.HtmlEncode(System.Web.HttpUtility.JavaScriptStringEncode(System.Convert.ToString(Container.DataItem("TransType"), System.Globalization.CultureInfo.CurrentCulture))))
            target.SetDataBoundString(11, System.Web.HttpUtility.HtmlEncode(System.Web.HttpUtility.JavaScriptStringEncode(System.Convert.ToString(Container.DataItem("ITEMTYPE"), System.Globalization.CultureInfo.CurrentCulture))))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control11(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(Me.__BuildControl__control12())
            parser.AddParsedSubObject(Me.__BuildControl__control13())
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__Render__control11))
        End Sub

        Private Sub __Render__control11(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            parameterContainer.Controls(0).RenderControl(__w)
            parameterContainer.Controls(1).RenderControl(__w)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control14(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            </table>" & vbCrLf & "                                                        "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlrptList() As Repeater
            Dim ctl As Repeater = New Repeater()
            Me.rptList = ctl
            ctl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control10))
            ctl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control11))
            ctl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control14))
            ctl.ID = "rptList"
            ctl.Visible = True
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldivRpt() As HtmlGenericControl
            Dim ctl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.divRpt = ctl
            ctl.ID = "divRpt"
            Dim parser As IParserAccessor = CType(ctl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            parser.AddParsedSubObject(Me.__BuildControlrptList())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlinfodiv() As HtmlGenericControl
            Dim ctl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.infodiv = ctl
            ctl.ID = "infodiv"
            CType(ctl, IAttributeAccessor).SetAttribute("class", "cssNoContent")
            CType(ctl, IAttributeAccessor).SetAttribute("style", "margin-top: 59px; display: block")
            Dim parser As IParserAccessor = CType(ctl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    No Data Found !"))
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As HtmlTableCell
            Dim ctl As HtmlTableCell = New HtmlTableCell("td")
            Dim parser As IParserAccessor = CType(ctl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            parser.AddParsedSubObject(Me.__BuildControltxtDocNoSearch())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            parser.AddParsedSubObject(Me.__BuildControltxtDateSearch())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            parser.AddParsedSubObject(Me.__BuildControltxtEntryDate())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            parser.AddParsedSubObject(Me.__BuildControltxtVendorSearch())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            parser.AddParsedSubObject(Me.__BuildControltxtVendorActiveListSearch())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            parser.AddParsedSubObject(Me.__BuildControltxtVendorHideListSearch())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            parser.AddParsedSubObject(Me.__BuildControlbtnSearch())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            parser.AddParsedSubObject(Me.__BuildControlbtnClear())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            parser.AddParsedSubObject(Me.__BuildControlTxtInit())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                <table style=""width: 100%;"">" & vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            <div>" & vbCrLf & "                                                "))
            parser.AddParsedSubObject(Me.__BuildControldivRpt())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
            parser.AddParsedSubObject(Me.__BuildControlinfodiv())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </div>" & vbCrLf & "                                        </td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                </table>" & vbCrLf & "                                " & vbCrLf & "                            "))
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control8(ByVal __ctrl As HtmlTableCellCollection)
            __ctrl.Add(Me.__BuildControl__control9())
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlSearchROW() As HtmlTableRow
            Dim ctl As HtmlTableRow = New HtmlTableRow()
            Me.SearchROW = ctl
            ctl.TemplateControl = Me
            ctl.ID = "SearchROW"
            Me.__BuildControl__control8(ctl.Cells)
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            parser.AddParsedSubObject(Me.__BuildControlbtnCounterChange())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "               "))
            parser.AddParsedSubObject(Me.__BuildControlDivResultEntry())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <div id=""DivDashBoardOP"" class=""LGShadow"" style=""width: 99%;box-sizing:border-box; "">" & vbCrLf & "                <h1>" & vbCrLf & "                    "))
            parser.AddParsedSubObject(Me.__BuildControlTable1())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </h1>" & vbCrLf & "                <div>" & vbCrLf & "                    <table style=""width: 100%;"">" & vbCrLf & "                        "))
            parser.AddParsedSubObject(Me.__BuildControlSearchROW())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </table>" & vbCrLf & "                   </div>" & vbCrLf & "            </div>" & vbCrLf & "        "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlUpdatePanel2() As UpdatePanel
            Dim ctl As UpdatePanel = New UpdatePanel()
            Me.UpdatePanel2 = ctl
            ctl.TemplateControl = Me
            ctl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control2))
            ctl.ID = "UpdatePanel2"
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "   " & vbCrLf & "    <div id=""divLoadStatus"" class=""divLoadStatus"" style=""display: none;"">" & vbCrLf & "        Refreshing....</div>" & vbCrLf & "   "))
            parser.AddParsedSubObject(Me.__BuildControlUpdatePanel2())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As laundry_uniformwashingvendorlist_aspx)
            __ctrl.Title = ""
            __ctrl.MasterPageFile = "~/Laundry/LaundyHome.master"
            __ctrl.EnableEventValidation = False
            Me.InitializeCulture()
            Me.AddContentTemplate("head", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Me.AddContentTemplate("ContentPlaceHolder1", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 1781661850
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
