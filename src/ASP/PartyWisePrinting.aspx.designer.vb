Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class pharmacystore_partywiseprinting_aspx
        Inherits Global.PharmacyStore_PartyWisePrinting

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/PharmacyStore/PartyWisePrinting.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                Dim dependencies(1) As String
                dependencies(0) = "~/PharmacyStore/PartyWisePrinting.aspx"
                dependencies(1) = "~/PharmacyStore/PartyWisePrinting.aspx.vb"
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

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As HtmlTitle
            Dim title As New HtmlTitle()
            Dim parser As IParserAccessor = title
            parser.AddParsedSubObject(New LiteralControl("Supplier Wise Print"))
            Return title
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As HtmlMeta
            Dim meta As New HtmlMeta()
            DirectCast(meta, IAttributeAccessor).SetAttribute("http-equiv", "Content-Type")
            meta.Content = "text/html; charset=utf-8"
            Return meta
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../css/EMRStyle.css"
            DirectCast(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            DirectCast(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../css/EMRPatientRecord.css"
            DirectCast(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            DirectCast(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../css/NSStyle.css"
            DirectCast(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            DirectCast(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
            DirectCast(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            DirectCast(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../CSS/jquery-DT-pagination.css"
            DirectCast(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            DirectCast(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../CSS/jquery.datetimepicker.css"
            DirectCast(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            DirectCast(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As HtmlHead
            Dim head As New HtmlHead("head")
            Dim title As HtmlTitle = __BuildControl__control3()
            Dim meta As HtmlMeta
            Dim mainStyleLink, recordStyleLink, nsStyleLink, jqueryUiLink, paginationLink, pickerLink As HtmlLink
            Dim parser As IParserAccessor = head
            parser.AddParsedSubObject(title)
            meta = __BuildControl__control4()
            parser.AddParsedSubObject(meta)
            mainStyleLink = __BuildControl__control5()
            parser.AddParsedSubObject(mainStyleLink)
            recordStyleLink = __BuildControl__control6()
            parser.AddParsedSubObject(recordStyleLink)
            nsStyleLink = __BuildControl__control7()
            parser.AddParsedSubObject(nsStyleLink)
            jqueryUiLink = __BuildControl__control8()
            parser.AddParsedSubObject(jqueryUiLink)
            paginationLink = __BuildControl__control9()
            parser.AddParsedSubObject(paginationLink)
            pickerLink = __BuildControl__control10()
            parser.AddParsedSubObject(pickerLink)
            head.SetRenderMethodDelegate(New RenderMethod(AddressOf __Render__control2))
            Return head
        End Function

        Private Sub __Render__control2(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            parameterContainer.Controls(0).RenderControl(__w)
            parameterContainer.Controls(1).RenderControl(__w)
            parameterContainer.Controls(2).RenderControl(__w)
            parameterContainer.Controls(3).RenderControl(__w)
            parameterContainer.Controls(4).RenderControl(__w)
            Me.WriteUTF8ResourceString(__w, 652, 160, True)
            parameterContainer.Controls(5).RenderControl(__w)
            __w.Write(vbCrLf & "    <script type=""text/javascript"" src=""../jqueryui/js/jquery.dataTables.js""></script>" & vbCrLf & "    <script src=""../jqueryui/js/jquery-DT-pagination.js"" type=""text/javascript""></script>" & vbCrLf & "    ")
            parameterContainer.Controls(6).RenderControl(__w)
            parameterContainer.Controls(7).RenderControl(__w)
            Me.WriteUTF8ResourceString(__w, 1270, 1750, True)
            __w.Write(DateTime.Now.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture))
            __w.Write("');" & vbCrLf & "            //            $('#txtTo').val('")
            __w.Write(DateTime.Now.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture))
            Me.WriteUTF8ResourceString(__w, 3249, 905, True)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlScriptManager1() As ScriptManager
            Dim manager As New ScriptManager()
            ScriptManager1 = manager
            manager.ID = "ScriptManager1"
            Return manager
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control11(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <div class=""divLoadStatus"" style=""top: 40px"">" & vbCrLf & "                Working...Please Wait...</div>" & vbCrLf & "        "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlupdateProgress1() As UpdateProgress
            Dim progress As New UpdateProgress()
            updateProgress1 = progress
            progress.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control11))
            progress.ID = "updateProgress1"
            Return progress
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtFrom() As HtmlInputText
            Dim input As New HtmlInputText()
            txtFrom = input
            input.Name = "txtFrom"
            DirectCast(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "txtFrom"
            input.MaxLength = 10
            DirectCast(input, IAttributeAccessor).SetAttribute("placeholder", "dd/mm/yyyy")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtTo() As HtmlInputText
            Dim input As New HtmlInputText()
            txtTo = input
            input.Name = "txtTo"
            DirectCast(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "txtTo"
            input.MaxLength = 10
            DirectCast(input, IAttributeAccessor).SetAttribute("placeholder", "dd/mm/yyyy")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivsearch() As HtmlGenericControl
            Dim div As New HtmlGenericControl("div")
            divsearch = div
            div.TemplateControl = Me
            div.ID = "divsearch"
            DirectCast(div, IAttributeAccessor).SetAttribute("class", "SubDivStyle LGBorder")
            Dim fromInput, toInput As HtmlInputText
            Dim parser As IParserAccessor = div
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(5370, 850, True))
            fromInput = __BuildControltxtFrom()
            parser.AddParsedSubObject(fromInput)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                          </td>" & vbCrLf & "                          <td>" & vbCrLf & "                          To Date" & vbCrLf & "                          </td>" & vbCrLf & "                          <td>" & vbCrLf & "                            "))
            toInput = __BuildControltxtTo()
            parser.AddParsedSubObject(toInput)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(6741, 1150, True))
            Return div
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivViewSupplier() As HtmlGenericControl
            Dim div As New HtmlGenericControl("div")
            divViewSupplier = div
            div.ID = "divViewSupplier"
            DirectCast(div, IAttributeAccessor).SetAttribute("style", "display: block;" & vbCrLf & "                                overflow-y: auto; float: left;")
            Dim parser As IParserAccessor = div
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Return div
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivsupplier1() As HtmlGenericControl
            Dim div As New HtmlGenericControl("div")
            divsupplier1 = div
            div.TemplateControl = Me
            DirectCast(div, IAttributeAccessor).SetAttribute("class", "bedshift_popup_lft LGBorder")
            div.ID = "divsupplier1"
            Dim viewDiv As HtmlGenericControl
            Dim parser As IParserAccessor = div
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            viewDiv = __BuildControldivViewSupplier()
            parser.AddParsedSubObject(viewDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Return div
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlfDate() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            fDate = hidden
            DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "fDate"
            Return hidden
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltDate() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            tDate = hidden
            DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "tDate"
            Return hidden
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdncode1() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hdncode1 = hidden
            DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdncode1"
            Return hidden
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control13(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(8817, 841, True))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(6, 5)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                                        <tr class=""TableData"" style=""height:20px;"">" & vbCrLf & "                                                            <td style=""text-align: left; font-size:12px;"">" & vbCrLf & "                                                                ")
            literal.SetStaticString(1, vbCrLf & "                                                            </td>" & vbCrLf & "                                                            <td style=""text-align: left;font-size:12px;"">" & vbCrLf & "                                                                ")
            literal.SetStaticString(2, vbCrLf & "                                                            </td>" & vbCrLf & "                                                            <td style=""text-align: left;font-size:12px;"">" & vbCrLf & "                                                                ")
            literal.SetStaticString(3, vbCrLf & "                                                            </td>" & vbCrLf & "                                                            <td style=""text-align: left;font-size:12px;"">" & vbCrLf & "                                                                ")
            literal.SetStaticString(4, vbCrLf & "                                                            </td>" & vbCrLf & "                                                             <td style=""text-align: left;font-size:12px; text-align:right; padding-right:25px;"">" & vbCrLf & "                                                                ")
            literal.SetStaticString(5, vbCrLf & "                                                            </td>" & vbCrLf & "                                                        </tr>" & vbCrLf & "                                                    ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control15
            Return literal
        End Function

        Public Sub __DataBind__control15(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Container = CType(literal.BindingContainer, RepeaterItem)
            literal.SetDataBoundString(0, Convert.ToString(Container.ItemIndex + 1, System.Globalization.CultureInfo.CurrentCulture))
            literal.SetDataBoundString(1, Convert.ToString(Container.DataItem("OR_DATE"), System.Globalization.CultureInfo.CurrentCulture))
            literal.SetDataBoundString(2, Convert.ToString(Container.DataItem("MCC_ALIAS"), System.Globalization.CultureInfo.CurrentCulture))
            literal.SetDataBoundString(3, Convert.ToString(StrConv(CStr(Container.DataItem("ITC_DESC")), VbStrConv.ProperCase), System.Globalization.CultureInfo.CurrentCulture))
            literal.SetDataBoundString(4, Convert.ToString(Container.DataItem("ORN_MANUAL"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control14(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control15()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control16(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        </table>" & vbCrLf & "                                                    "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlrptList() As Repeater
            Dim list As New Repeater()
            rptList = list
            list.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control13))
            list.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control14))
            list.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control16))
            list.ID = "rptList"
            Return list
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivview() As HtmlGenericControl
            Dim div As New HtmlGenericControl("div")
            divview = div
            div.TemplateControl = Me
            div.ID = "divview"
            DirectCast(div, IAttributeAccessor).SetAttribute("style", "height:480px; width:100%; overflow:auto; margin-top:2px;border: 1px rgb(208, 210, 211) inset;")
            Dim fromHidden, toHidden, codeHidden As HtmlInputHidden
            Dim list As Repeater
            Dim parser As IParserAccessor = div
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                  "))
            fromHidden = __BuildControlfDate()
            parser.AddParsedSubObject(fromHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                  "))
            toHidden = __BuildControltDate()
            parser.AddParsedSubObject(toHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                   "))
            codeHidden = __BuildControlhdncode1()
            parser.AddParsedSubObject(codeHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                <div style=""margin-top:2px;"">" & vbCrLf & "                     "))
            list = __BuildControlrptList()
            parser.AddParsedSubObject(list)
            parser.AddParsedSubObject(New LiteralControl("</div>" & vbCrLf & "             "))
            Return div
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlcmdPrint() As Button
            Dim btn As New Button()
            cmdPrint = btn
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "cmdPrint"
            DirectCast(btn, IAttributeAccessor).SetAttribute("Style", "width: 100px; cursor: pointer;")
            btn.TabIndex = 11
            btn.Text = "Print [Alt+P]"
            btn.CssClass = "NewButton"
            btn.AccessKey = "P"
            Return btn
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlcmdClose() As Button
            Dim btn As New Button()
            cmdClose = btn
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "cmdClose"
            DirectCast(btn, IAttributeAccessor).SetAttribute("Style", "width: 100px; cursor: pointer;")
            btn.Text = "Close [Alt+O]"
            btn.TabIndex = 14
            btn.CssClass = "NewButton"
            btn.UseSubmitBehavior = False
            btn.AccessKey = "O"
            Return btn
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnsearchshow() As Button
            Dim btn As New Button()
            btnsearchshow = btn
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "btnsearchshow"
            DirectCast(btn, IAttributeAccessor).SetAttribute("Style", "width: 100px; cursor: pointer;")
            btn.TabIndex = 11
            btn.Text = "Search"
            btn.CssClass = "NewButton"
            Return btn
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDivBottomSave() As HtmlGenericControl
            Dim div As New HtmlGenericControl("div")
            DivBottomSave = div
            div.TemplateControl = Me
            div.ID = "DivBottomSave"
            DirectCast(div, IAttributeAccessor).SetAttribute("class", "LGShadow")
            DirectCast(div, IAttributeAccessor).SetAttribute("style", "height: 40px; width: 100%;" & vbCrLf & "                    overflow: hidden;")
            Dim printButton, closeButton, searchButton As Button
            Dim parser As IParserAccessor = div
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <table width=""100%"" border=""0"" cellspacing=""0"" cellpadding=""2"" style=""height: 100%;"">" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td>" & vbCrLf & "                                "))
            printButton = __BuildControlcmdPrint()
            parser.AddParsedSubObject(printButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            closeButton = __BuildControlcmdClose()
            parser.AddParsedSubObject(closeButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                     "))
            searchButton = __BuildControlbtnsearchshow()
            parser.AddParsedSubObject(searchButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                    </table>" & vbCrLf & "                "))
            Return div
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnhideshow() As Button
            Dim btn As New Button()
            btnhideshow = btn
            btn.TemplateControl = Me
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "btnhideshow"
            DirectCast(btn, IAttributeAccessor).SetAttribute("Style", "display:none;")
            btn.TabIndex = 11
            btn.Text = "Show"
            btn.CssClass = "NewButton"
            Return btn
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnclose() As Button
            Dim btn As New Button()
            btnclose = btn
            btn.TemplateControl = Me
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "btnclose"
            btn.Text = "Close [Alt+O]"
            btn.TabIndex = 14
            btn.CssClass = "NewButton"
            btn.UseSubmitBehavior = False
            btn.AccessKey = "O"
            Return btn
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdncode() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hdncode = hidden
            hidden.TemplateControl = Me
            DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdncode"
            Return hidden
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control12(ByVal __ctrl As Control)
            Dim searchDiv, supplierDiv, viewDiv, bottomDiv As HtmlGenericControl
            Dim hideShowButton, closeButton As Button
            Dim codeHidden As HtmlInputHidden
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(5038, 268, True))
            searchDiv = __BuildControldivsearch()
            parser.AddParsedSubObject(searchDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            supplierDiv = __BuildControldivsupplier1()
            parser.AddParsedSubObject(supplierDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                   " & vbCrLf & "           " & vbCrLf & "               " & vbCrLf & "                  "))
            viewDiv = __BuildControldivview()
            parser.AddParsedSubObject(viewDiv)
            parser.AddParsedSubObject(New LiteralControl("  " & vbCrLf & vbCrLf & "                "))
            bottomDiv = __BuildControlDivBottomSave()
            parser.AddParsedSubObject(bottomDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "              </div>" & vbCrLf & "                <div class=""footerStyle LGBorder"" >" & vbCrLf & "                 <input type=""button"" id=""btnShow"" value=""Print [Alt+P]"" class=""NewButton""  accesskey=""P""/>" & vbCrLf & "                        "))
            hideShowButton = __BuildControlbtnhideshow()
            parser.AddParsedSubObject(hideShowButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            closeButton = __BuildControlbtnclose()
            parser.AddParsedSubObject(closeButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            codeHidden = __BuildControlhdncode()
            parser.AddParsedSubObject(codeHidden)
            parser.AddParsedSubObject(New LiteralControl(" " & vbCrLf & "                    </div>" & vbCrLf & "            "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As AsyncPostBackTrigger
            Dim trigger As New AsyncPostBackTrigger()
            trigger.ControlID = "btnhideshow"
            trigger.EventName = "Click"
            Return trigger
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As AsyncPostBackTrigger
            Dim trigger As New AsyncPostBackTrigger()
            trigger.ControlID = "btnsearchshow"
            trigger.EventName = "Click"
            Return trigger
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control17(ByVal __ctrl As UpdatePanelTriggerCollection)
            Dim hideShowTrigger As AsyncPostBackTrigger = __BuildControl__control18()
            __ctrl.Add(hideShowTrigger)
            Dim searchTrigger As AsyncPostBackTrigger = __BuildControl__control19()
            __ctrl.Add(searchTrigger)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlUpdatePanel1() As UpdatePanel
            Dim panel As New UpdatePanel()
            UpdatePanel1 = panel
            panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control12))
            panel.ID = "UpdatePanel1"
            __BuildControl__control17(panel.Triggers)
            Return panel
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlform1() As HtmlForm
            Dim form As New HtmlForm()
            form1 = form
            form.ID = "form1"
            Dim manager As ScriptManager
            Dim progress As UpdateProgress
            Dim panel As UpdatePanel
            Dim parser As IParserAccessor = form
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            manager = __BuildControlScriptManager1()
            parser.AddParsedSubObject(manager)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "       <div id=""div1"" class=""divLoadStatus"" style=""display: none; top: 40px"">" & vbCrLf & "        Refreshing....</div>" & vbCrLf & "    "))
            progress = __BuildControlupdateProgress1()
            parser.AddParsedSubObject(progress)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "   " & vbCrLf & "        <div id=""divMessage"" class=""divNormalMessage"" style=""display: none"">" & vbCrLf & "        </div>" & vbCrLf & "      " & vbCrLf & "        "))
            panel = __BuildControlUpdatePanel1()
            parser.AddParsedSubObject(panel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    " & vbCrLf & "    "))
            Return form
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As pharmacystore_partywiseprinting_aspx)
            InitializeCulture()
            Dim head As HtmlHead
            Dim form As HtmlForm
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
            head = __BuildControl__control2()
            parser.AddParsedSubObject(head)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(4161, 12, True))
            form = __BuildControlform1()
            parser.AddParsedSubObject(form)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -1599611660
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub

    End Class

End Namespace
