' Builds part of a page's control tree: a fixed-height purchase panel holding four section divs, a
' heading, and two Repeaters whose templates write raw HTML table rows. Each Repeater receives
' header, item and footer templates as builder delegates. When it is data-bound, the item template
' is built once per data row, and each DataBoundLiteralControl's DataBinding handler fills its
' numbered slots from that row between fixed markup fragments. Quotation rows turn one-letter unit
' codes into words and also keep the raw codes in hidden inputs; purchase rows format dates,
' descriptions and amounts. Children must be added in source order, because rendering follows that
' order and markup fragments open and close table cells across control boundaries.
Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    Partial Public Class pharmacystore_commongrnsearch_aspx
        Inherits Global.PharmacyStore_CommonGRNSearch

        ''' <summary>
        ''' Fills the seven slots of the literal that starts each quotation row. Me.Eval reads from
        ''' the data item of the container currently being bound, so it sees the same row as
        ''' container.DataItem. Slot order must match the literal's static fragments, or values land
        ''' in the wrong cells.
        ''' </summary>
        Public Sub __DataBind__control55(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As RepeaterItem
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            container = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, System.Convert.ToString(container.DataItem("QUC_SLNO"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(1, System.Convert.ToString(container.DataItem("IT_CODE"), CultureInfo.CurrentCulture))
            ' ItemIndex is zero-based, so the third row shows "3".
            target.SetDataBoundString(2, System.Convert.ToString(container.ItemIndex + 1, CultureInfo.CurrentCulture))
            target.SetDataBoundString(3, System.Convert.ToString(Me.Eval("ITC_DESC"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(4, System.Convert.ToString(Me.Eval("MFC_DESC"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(5, System.Convert.ToString(Me.Eval("MCC_ALIAS"), CultureInfo.CurrentCulture))
            ' Maps the unit code to a word: "B" gives "Box", "P" gives "Pack", "N" gives "No.".
            ' DBNull or any other code, such as "X", gives an empty cell. The comparison is
            ' late-bound against the raw column value.
            target.SetDataBoundString(6, System.Convert.ToString(If(IsDBNull(container.DataItem("QtyType")), "", If(container.DataItem("QtyType") = "B", "Box", If(container.DataItem("QtyType") = "P", "Pack", If(container.DataItem("QtyType") = "N", "No.", "")))), CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Creates the hidden input that carries the raw QtyType code next to its displayed word.
        ''' Because RepeaterItem is a naming container, each row's input gets a distinct client ID
        ''' even though every row uses the ID hdnQtyType.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control56() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnQtyType"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control56
            Return ctrl
        End Function

        ''' <summary>
        ''' Copies the raw code rather than the mapped word. A DBNull value converts to an empty
        ''' string, so rows with no code post back an empty value.
        ''' </summary>
        Public Sub __DataBinding__control56(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            container = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Me.Eval("QtyType"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control57() As DataBoundLiteralControl
            ' Three static fragments and two bound slots render alternately: static 0, bound 0,
            ' static 1, bound 1, static 2. Static 0 closes the cell that holds the quantity-type
            ' hidden input and opens the right-aligned quantity cell. Static 1 opens the cell for
            ' the free-quantity type.
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(3, 2)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""width:7%;text-align: right;"" >" & vbCrLf & "                                           ")
            ctrl.SetStaticString(1, vbCrLf & "                                        </td>" & vbCrLf & "                                        " & vbCrLf & "                                        <td style=""width:5%;"">" & vbCrLf & "                                     ")
            ctrl.SetStaticString(2, vbCrLf & "                                       " & vbCrLf & "                                       " & vbCrLf & "                                            ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control57
            Return ctrl
        End Function

        Public Sub __DataBind__control57(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As RepeaterItem
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            container = CType(target.BindingContainer, RepeaterItem)
            ' Slot 0 shows QUN_QTY after it passes through FormatQty. Slot 1 maps FreeType with
            ' the same code-to-word rules used for QtyType.
            target.SetDataBoundString(0, System.Convert.ToString(FormatQty(Me.Eval("QUN_QTY")), CultureInfo.CurrentCulture))
            target.SetDataBoundString(1, System.Convert.ToString(If(IsDBNull(container.DataItem("FreeType")), "", If(container.DataItem("FreeType") = "B", "Box", If(container.DataItem("FreeType") = "P", "Pack", If(container.DataItem("FreeType") = "N", "No.", "")))), CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Hidden input for the raw FreeType code. It renders inside the free-type cell opened by
        ''' the preceding literal, and it is named per row like hdnQtyType.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control58() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnFreeType"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control58
            Return ctrl
        End Function

        ''' <summary>
        ''' Same as the QtyType hidden input: the raw code is copied, and DBNull becomes an empty
        ''' value.
        ''' </summary>
        Public Sub __DataBinding__control58(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            container = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Me.Eval("FreeType"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control59() As DataBoundLiteralControl
            ' Two static fragments around one slot. The first closes the free-type cell and opens
            ' a centred cell, and the second closes that cell and the table row.
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                            </td>" & vbCrLf & "                                        <td style=""width:7%;text-align: center;"">" & vbCrLf & "                                            ")
            ctrl.SetStaticString(1, vbCrLf & "                                        </td>" & vbCrLf & "                              " & vbCrLf & "                                       " & vbCrLf & "                                    </tr>" & vbCrLf & "                                " & vbCrLf & "                            ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control59
            Return ctrl
        End Function

        Public Sub __DataBind__control59(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As RepeaterItem
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            container = CType(target.BindingContainer, RepeaterItem)
            ' QUN_FREEQTY is shown as converted by Convert.ToString, without the FormatQty step
            ' applied to QUN_QTY.
            target.SetDataBoundString(0, System.Convert.ToString(Me.Eval("QUN_FREEQTY"), CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Item template for quotation rows. The five children must keep this order: each literal's
        ''' leading &lt;/td&gt; closes the cell that holds the hidden input added just before it.
        ''' Reordering would leave inputs outside cells or break the row structure.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control54(ByVal __ctrl As Control)
            Dim qtyLiteral As DataBoundLiteralControl = Me.__BuildControl__control55()
            Dim qtyTypeHidden As HtmlInputHidden
            Dim freeLiteral As DataBoundLiteralControl
            Dim freeTypeHidden As HtmlInputHidden
            Dim freeQtyLiteral As DataBoundLiteralControl
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(qtyLiteral)
            qtyTypeHidden = Me.__BuildControl__control56()
            parser.AddParsedSubObject(qtyTypeHidden)
            freeLiteral = Me.__BuildControl__control57()
            parser.AddParsedSubObject(freeLiteral)
            freeTypeHidden = Me.__BuildControl__control58()
            parser.AddParsedSubObject(freeTypeHidden)
            freeQtyLiteral = Me.__BuildControl__control59()
            parser.AddParsedSubObject(freeQtyLiteral)
        End Sub

        ''' <summary>
        ''' Footer template, rendered once after all rows, which closes the table that the rows sit
        ''' in.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control60(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </table>" & vbCrLf & "                                "))
        End Sub

        ''' <summary>
        ''' Assigns the RptQuotationItems field before returning, so page code can set its data
        ''' source and bind it. No template is built here; each builder delegate runs when the
        ''' Repeater creates its header, each item, and its footer during data binding.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlRptQuotationItems() As Repeater
            Dim ctrl As Repeater = New Repeater()
            Me.RptQuotationItems = ctrl
            ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control53))
            ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control54))
            ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control60))
            ctrl.ID = "RptQuotationItems"
            Return ctrl
        End Function

        ''' <summary>
        ''' Wraps the quotation Repeater in a div so the whole section can be addressed through the
        ''' Quotationitems field and ID. The whitespace literals only reproduce the source layout.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlQuotationitems() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.Quotationitems = ctrl
            ctrl.ID = "Quotationitems"
            Dim itemsRepeater As Repeater
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            itemsRepeater = Me.__BuildControlRptQuotationItems()
            parser.AddParsedSubObject(itemsRepeater)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Return ctrl
        End Function

        ''' <summary>
        ''' Outer panel, fixed at 100px height with overflow hidden, so any section content taller
        ''' than that is clipped and not scrolled. The four section divs are added in this order and
        ''' render one after another.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlpurchasedetails() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.purchasedetails = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "purchasedetails"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "height: 100px; overflow: hidden; border: solid 1px #E0DCDC; margin-top: 2px;")
            Dim poDiv, tempGrnDiv, grnDiv, quotationDiv As HtmlGenericControl
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            poDiv = Me.__BuildControldivpurPO()
            parser.AddParsedSubObject(poDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            tempGrnDiv = Me.__BuildControldivpurTempGRN()
            parser.AddParsedSubObject(tempGrnDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            grnDiv = Me.__BuildControldivpurGRN()
            parser.AddParsedSubObject(grnDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                       "))
            quotationDiv = Me.__BuildControlQuotationitems()
            parser.AddParsedSubObject(quotationDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Return ctrl
        End Function

        ''' <summary>
        ''' Static heading div with the SubText class. It has no bound content, so its text never
        ''' changes with data.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControldivdetailpurchase() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.divdetailpurchase = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "divdetailpurchase"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "SubText")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("Details of Purchases"))
            Return ctrl
        End Function

        ''' <summary>
        ''' Header template for the purchase-detail Repeater. Its markup is taken from the page's
        ''' string resource rather than an inline literal.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control61(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(54415, 1777, True))
        End Sub

        ''' <summary>
        ''' Ten static fragments around nine bound slots produce one table row with nine cells. Each
        ''' fragment closes the previous cell and opens the next, and the last one closes the row.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control63() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(10, 9)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td style='text-align: left; padding-left: 10px;'>" & vbCrLf & "                                            ")
            ctrl.SetStaticString(1, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style='text-align: left;'>" & vbCrLf & "                                            ")
            ctrl.SetStaticString(2, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            ")
            ctrl.SetStaticString(3, vbCrLf & "                                        " & vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style='text-align: left;'>" & vbCrLf & "                                            ")
            ctrl.SetStaticString(4, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style='text-align: left;'>" & vbCrLf & "                                            ")
            ctrl.SetStaticString(5, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            ")
            ctrl.SetStaticString(6, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""text-align: right;"">" & vbCrLf & "                                            ")
            ctrl.SetStaticString(7, vbCrLf & "                                            " & vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""text-align: right;"">" & vbCrLf & "                                            ")
            ctrl.SetStaticString(8, vbCrLf & "                                            " & vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""text-align: right; padding-right: 10px;"">" & vbCrLf & "                                            ")
            ctrl.SetStaticString(9, vbCrLf & "                                            " & vbCrLf & "                                        </td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control63
            Return ctrl
        End Function

        ''' <summary>
        ''' Fills one purchase-detail row from the bound item. PDD_DOCDT and ITC_DESC pass through
        ''' CDate and CStr with no DBNull check, so those columns must hold values for every row.
        ''' The three numeric columns are guarded instead.
        ''' </summary>
        Public Sub __DataBind__control63(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As RepeaterItem
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            container = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, System.Convert.ToString(container.DataItem("TYPE"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(1, System.Convert.ToString(container.DataItem("PU_NO"), CultureInfo.CurrentCulture))
            ' The document date goes through CDate and is passed to GenFunction.GetDateString with
            ' the pattern "dd/MM/yyyy". A new GenFunction is created for each row.
            target.SetDataBoundString(2, System.Convert.ToString((New GenFunction).GetDateString(CDate(container.DataItem("PDD_DOCDT")), "dd/MM/yyyy"), CultureInfo.CurrentCulture))
            ' StrConv with ProperCase capitalises the first letter of each word, so "PARACETAMOL
            ' TAB" becomes "Paracetamol Tab".
            target.SetDataBoundString(3, System.Convert.ToString(StrConv(CStr(container.DataItem("ITC_DESC")), VbStrConv.ProperCase), CultureInfo.CurrentCulture))
            target.SetDataBoundString(4, System.Convert.ToString(container.DataItem("ITC_BATCHNO"), CultureInfo.CurrentCulture))
            ' The expiry value gets no explicit format, so it appears however Convert.ToString
            ' renders it under the current culture.
            target.SetDataBoundString(5, System.Convert.ToString(container.DataItem("ITD_EXPDATE"), CultureInfo.CurrentCulture))
            ' A DBNull quantity becomes 0 before formatting. Two decimals with digit grouping off
            ' turn 1234.5 into "1234.50" and null into "0.00". The free quantity and rate below
            ' follow the same rule.
            target.SetDataBoundString(6, System.Convert.ToString(FormatNumber(CDbl(If(IsDBNull(container.DataItem("PDN_QTY")), 0, container.DataItem("PDN_QTY"))), 2, TriState.UseDefault, TriState.UseDefault, TriState.False), CultureInfo.CurrentCulture))
            target.SetDataBoundString(7, System.Convert.ToString(FormatNumber(CDbl(If(IsDBNull(container.DataItem("PDN_FREE")), 0, container.DataItem("PDN_FREE"))), 2, TriState.UseDefault, TriState.UseDefault, TriState.False), CultureInfo.CurrentCulture))
            target.SetDataBoundString(8, System.Convert.ToString(FormatNumber(CDbl(If(IsDBNull(container.DataItem("PDN_RATE")), 0, container.DataItem("PDN_RATE"))), 2, TriState.UseDefault, TriState.UseDefault, TriState.False), CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Item template for purchase detail, made of a single literal per row, so all nine cells
        ''' come from one DataBinding handler.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control62(ByVal __ctrl As Control)
            Dim rowLiteral As DataBoundLiteralControl = Me.__BuildControl__control63()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(rowLiteral)
        End Sub

        ''' <summary>
        ''' Footer that closes the purchase-detail table after the last row.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control64(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </table>" & vbCrLf & "                                "))
        End Sub

        ''' <summary>
        ''' Assigns the rptpurindetail field before returning so page code can bind it. Header, item
        ''' and footer are built on demand from the three delegates, in the same way as the
        ''' quotation Repeater.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlrptpurindetail() As Repeater
            Dim ctrl As Repeater = New Repeater()
            Me.rptpurindetail = ctrl
            ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control61))
            ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control62))
            ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control64))
            ctrl.ID = "rptpurindetail"
            Return ctrl
        End Function

        ''' <summary>
        ''' Wraps the purchase-detail Repeater in a div exposed as divdetailPO.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControldivdetailPO() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.divdetailPO = ctrl
            ctrl.ID = "divdetailPO"
            Dim detailRepeater As Repeater
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            detailRepeater = Me.__BuildControlrptpurindetail()
            parser.AddParsedSubObject(detailRepeater)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Return ctrl
        End Function

        ''' <summary>
        ''' Header for another table, again loaded from the page's string resource instead of inline
        ''' text.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control65(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(56192, 1721, True))
        End Sub

        ''' <summary>
        ''' Same nine-cell row layout as the purchase-detail row. It differs only in that the first
        ''' cell has no left padding and the last cell has no right padding. Slot values are written
        ''' by the handler attached below.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control67() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(10, 9)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td style='text-align: left;'>" & vbCrLf & "                                            ")
            ctrl.SetStaticString(1, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style='text-align: left;'>" & vbCrLf & "                                            ")
            ctrl.SetStaticString(2, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            ")
            ctrl.SetStaticString(3, vbCrLf & "                                          " & vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style='text-align: left;'>" & vbCrLf & "                                            ")
            ctrl.SetStaticString(4, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style='text-align: left;'>" & vbCrLf & "                                            ")
            ctrl.SetStaticString(5, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            ")
            ctrl.SetStaticString(6, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""text-align: right;"">" & vbCrLf & "                                            ")
            ctrl.SetStaticString(7, vbCrLf & "                                            " & vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""text-align: right;"">" & vbCrLf & "                                            ")
            ctrl.SetStaticString(8, vbCrLf & "                                            " & vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""text-align: right;"">" & vbCrLf & "                                            ")
            ctrl.SetStaticString(9, vbCrLf & "                                            " & vbCrLf & "                                        </td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control67
            Return ctrl
        End Function
    End Class
End Namespace
