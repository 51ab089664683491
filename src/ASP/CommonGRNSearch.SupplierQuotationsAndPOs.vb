Option Explicit On


Namespace ASP
Partial Public Class pharmacystore_commongrnsearch_aspx
    Inherits Global.PharmacyStore_CommonGRNSearch

    ''' <summary>
    ''' Fills the data slots of one quotation row's literal when that literal data-binds. DataItem
    ''' is indexed by column name, and these names are the upper-case forms of the columns
    ''' GetQutationList selects (quc_slno, suc_name, qu_no, qud_date, qud_expiry, qun_amount). Slot
    ''' n is written right after static string n of the literal, so the order of these calls follows
    ''' the row's markup, not the order of the columns.
    ''' </summary>
    Public Sub __DataBind__control27(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        ' BindingContainer is the nearest container that binds data. The cast holds only while the
        ' literal sits directly in a Repeater item template; under any other container CType
        ' throws InvalidCastException.
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Slots 0 and 8 both take QUC_SLNO, and slots 1 and 5 both take SUC_NAME, so one value
        ' appears in two places in the row. Changing the column means changing both calls.
        ' ProperCase turns "CITY DRUG HOUSE" into "City Drug House" before encoding.
        target.SetDataBoundString(0, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("QUC_SLNO"), System.Globalization.CultureInfo.CurrentCulture)))
        target.SetDataBoundString(1, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(StrConv(Container.DataItem("SUC_NAME"), VbStrConv.ProperCase), System.Globalization.CultureInfo.CurrentCulture)))
        ' ItemIndex counts from zero within the repeater, so the third row shows 3. The value is
        ' plain digits, so it is not HTML-encoded.
        target.SetDataBoundString(2, System.Convert.ToString(Container.ItemIndex + 1, System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(3, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("QU_NO"), System.Globalization.CultureInfo.CurrentCulture)))
        ' The date goes through a new GenFunction created for every row, with the pattern
        ' dd/MM/yyyy passed to GetDateString.
        target.SetDataBoundString(4, System.Convert.ToString(New GenFunction().GetDateString(Container.DataItem("QUD_DATE"), "dd/MM/yyyy"), System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(5, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(StrConv(Container.DataItem("SUC_NAME"), VbStrConv.ProperCase), System.Globalization.CultureInfo.CurrentCulture)))
        ' DateCheck and RoundAmount are members of the page's base class. Their results are
        ' inserted as returned, with no HtmlEncode.
        target.SetDataBoundString(6, System.Convert.ToString(Me.DateCheck(Container.DataItem("QUD_EXPIRY")), System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(7, System.Convert.ToString(Me.RoundAmount(Container.DataItem("QUN_AMOUNT")), System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(8, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("QUC_SLNO"), System.Globalization.CultureInfo.CurrentCulture)))
    End Sub

    ''' <summary>
    ''' Item template builder. Each time the repeater creates an item, it calls this with the item
    ''' as __ctrl, so every row gets its own literal from __BuildControl__control27 and its own
    ''' DataBinding handler.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control26(ByVal __ctrl As System.Web.UI.Control)
        Dim literal As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control27()
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(literal)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control28(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' Footer of the quotation list: it emits the closing tbody and table tags, so the rows
        ' rendered between header and footer fall inside that table. The whitespace only keeps the
        ' output indented.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    </tbody>" & vbCrLf & "                                    </table>" & vbCrLf & "                                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlrptQuotation() As System.Web.UI.WebControls.Repeater
        Dim ctrl As System.Web.UI.WebControls.Repeater
        ctrl = New System.Web.UI.WebControls.Repeater()
        ' The field is set before the templates, so page code can reach the repeater (set
        ' DataSource, call DataBind) through rptQuotation. CompiledTemplateBuilder runs a build
        ' method only when the repeater instantiates that template: header and footer once per
        ' binding, even with no rows, and the item template once per data row.
        Me.rptQuotation = ctrl
        ctrl.HeaderTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control25))
        ctrl.ItemTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control26))
        ctrl.FooterTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control28))
        ctrl.ID = "rptQuotation"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControldivSupQuotation() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As System.Web.UI.HtmlControls.HtmlGenericControl
        ctrl = New System.Web.UI.HtmlControls.HtmlGenericControl("div")
        ' divSupQuotation wraps only the quotation repeater. The field gives page code this div as
        ' a server control.
        Me.divSupQuotation = ctrl
        ctrl.ID = "divSupQuotation"
        Dim child As System.Web.UI.WebControls.Repeater
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            "))
        child = Me.__BuildControlrptQuotation()
        parser.AddParsedSubObject(child)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControldivQuotation() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As System.Web.UI.HtmlControls.HtmlGenericControl
        ctrl = New System.Web.UI.HtmlControls.HtmlGenericControl("div")
        Me.divQuotation = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "divQuotation"
        ' Fixed 100px height with overflow hidden: content taller than that is clipped, not
        ' scrolled. Rows beyond what fits stay in the markup but out of view.
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "height: 100px; overflow: hidden; border: solid 1px #E0DCDC; margin-top: 2px;")
        Dim child As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                       "))
        ' The nesting is divQuotation, then divSupQuotation, then rptQuotation. Each builder adds
        ' its child between whitespace literals, and the order of the AddParsedSubObject calls is
        ' the order of the rendered markup.
        child = Me.__BuildControldivSupQuotation()
        parser.AddParsedSubObject(child)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        " & vbCrLf & vbCrLf & "                     "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control29(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' Header template of the purchase-order repeater. Its static markup is read from the
        ' page's resource block at the given offset and length, not from a string literal, so its
        ' text is not visible in this call.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(42755, 1731, True))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control31() As System.Web.UI.DataBoundLiteralControl
        Dim ctrl As System.Web.UI.DataBoundLiteralControl
        ' Eleven static and ten bound strings render interleaved: static 0, bound 0, static 1, and
        ' so on up to bound 9 and static 10. Thus bound 0 lands in the row's data-slno, 1 in
        ' data-supname, 2 in the read-only input's value, 3 to 8 in the cells, and 9 in the
        ' image's data-slno.
        ctrl = New System.Web.UI.DataBoundLiteralControl(11, 10)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                                    <tr data-slno='")
        ctrl.SetStaticString(1, "' data-supname='")
        ctrl.SetStaticString(2, "'>" & vbCrLf & vbCrLf & "                                        <td style='text-align: left; padding-left: 10px;'>" & vbCrLf & "                                           <input type=""text"" value='")
        ctrl.SetStaticString(3, "' class=""slnoTextBox"" id=""txttblsupPOSlno"" readonly=""readonly"" style=""width:2em;border:none;"" />" & vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style='text-align: left;'>" & vbCrLf & "                                            ")
        ctrl.SetStaticString(4, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style='text-align: left;'>" & vbCrLf & "                                            ")
        ctrl.SetStaticString(5, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            ")
        ctrl.SetStaticString(6, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style='text-align: left;'>" & vbCrLf & "                                            ")
        ctrl.SetStaticString(7, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style='text-align: right;'>" & vbCrLf & "                                            ")
        ctrl.SetStaticString(8, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style='text-align: left; padding-left: 100px;'>" & vbCrLf & "                                            ")
        ctrl.SetStaticString(9, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style='text-align: left;'>" & vbCrLf & "                                         <img src=""../img/view.png"" alt="""" title=""Click here to PO details""  data-slno='")
        ctrl.SetStaticString(10, "'  class=""btnPOView NewButton rowbutton"" style=""padding: 0px;margin-top: 1px;margin-bottom: 1px; margin-right: 6px;"">" & vbCrLf & "                                        </td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control31
        Return ctrl
    End Function

    ''' <summary>
    ''' Binds one purchase-order row. The column names match, in upper case, those
    ''' GetSupplierDetailsforCommonSearch selects (puc_slno, suc_name, po_no, pod_date,
    ''' pod_validupto, pon_amount, poc_close). PUC_SLNO feeds both the row and the image so that
    ''' each carries the order's key.
    ''' </summary>
    Public Sub __DataBind__control31(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("PUC_SLNO"), System.Globalization.CultureInfo.CurrentCulture)))
        target.SetDataBoundString(1, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(StrConv(Container.DataItem("SUC_NAME"), VbStrConv.ProperCase), System.Globalization.CultureInfo.CurrentCulture)))
        target.SetDataBoundString(2, System.Convert.ToString(Container.ItemIndex + 1, System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(3, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("PO_NO"), System.Globalization.CultureInfo.CurrentCulture)))
        ' POD_DATE, and POD_VALIDUPTO below, arrive as text already formatted DD/MM/YYYY by
        ' to_char in the query, so they are only encoded here. The quotation date, by contrast, is
        ' formatted through GetDateString.
        target.SetDataBoundString(4, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("POD_DATE"), System.Globalization.CultureInfo.CurrentCulture)))
        target.SetDataBoundString(5, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(StrConv(Container.DataItem("SUC_NAME"), VbStrConv.ProperCase), System.Globalization.CultureInfo.CurrentCulture)))
        target.SetDataBoundString(6, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("POD_VALIDUPTO"), System.Globalization.CultureInfo.CurrentCulture)))
        ' PON_AMOUNT is a SUM over the order's lines, which is NULL for an order with no lines;
        ' IsDBNull turns that into 0, shown as 0.00. Two decimals with digit grouping off means
        ' 1234.5 renders as 1234.50, not 1,234.50.
        target.SetDataBoundString(7, System.Convert.ToString(FormatNumber(CDbl(If(IsDBNull(Container.DataItem("PON_AMOUNT")), 0, Container.DataItem("PON_AMOUNT"))), 2, TriState.UseDefault, TriState.UseDefault, TriState.False), System.Globalization.CultureInfo.CurrentCulture))
        ' The closed flag becomes a disabled checkbox, checked only when POC_CLOSE equals "Y"; any
        ' other value gives the unchecked one. The string is markup itself, so it is inserted
        ' without encoding.
        target.SetDataBoundString(8, System.Convert.ToString(IIf(Container.DataItem("POC_CLOSE") = "Y", "<input type='checkbox' id='Checkbox1' checked='checked' disabled='disabled' />", "<input type='checkbox' runat='server' id='Checkbox2'  disabled='disabled'/>"), System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(9, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("PUC_SLNO"), System.Globalization.CultureInfo.CurrentCulture)))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control30(ByVal __ctrl As System.Web.UI.Control)
        ' Item template for rptsupPO: it adds one freshly built control31 literal to each repeater
        ' item.
        Dim literal As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control31()
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(literal)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control32(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' Footer for the purchase-order list, closing its tbody and table the same way the
        ' quotation footer does.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    </tbody>" & vbCrLf & "                                    </table>" & vbCrLf & "                                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlrptsupPO() As System.Web.UI.WebControls.Repeater
        Dim ctrl As System.Web.UI.WebControls.Repeater
        ctrl = New System.Web.UI.WebControls.Repeater()
        ' Built the same way as rptQuotation: field first, then a header from resource markup,
        ' rows from control30, and a footer that closes the table.
        Me.rptsupPO = ctrl
        ctrl.HeaderTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control29))
        ctrl.ItemTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control30))
        ctrl.FooterTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control32))
        ctrl.ID = "rptsupPO"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControldivPO() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As System.Web.UI.HtmlControls.HtmlGenericControl
        ctrl = New System.Web.UI.HtmlControls.HtmlGenericControl("div")
        ' divPO wraps only rptsupPO. Unlike divQuotation, it sets no style and no TemplateControl.
        Me.divPO = ctrl
        ctrl.ID = "divPO"
        Dim child As System.Web.UI.WebControls.Repeater
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            "))
        ' The repeater is placed between two whitespace literals, so it renders in the middle of
        ' the div's content.
        child = Me.__BuildControlrptsupPO()
        parser.AddParsedSubObject(child)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control33(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' Header of the temporary GRN repeater, again static markup taken from the page's resource
        ' block by offset and length.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(44486, 1607, True))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control35() As System.Web.UI.DataBoundLiteralControl
        Dim ctrl As System.Web.UI.DataBoundLiteralControl
        ' Twelve static and eleven bound strings. The layout is the same as the purchase-order
        ' row, plus bound 10, which sits between static 10 (ending in class=') and static 11, so
        ' it becomes the image's class attribute.
        ctrl = New System.Web.UI.DataBoundLiteralControl(12, 11)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                                    <tr data-slno='")
        ctrl.SetStaticString(1, "' data-supname='")
        ctrl.SetStaticString(2, "'>" & vbCrLf & "                                        <td style='text-align: left; padding-left: 10px;'>" & vbCrLf & "                                            " & vbCrLf & "                                            <input type=""text"" value='")
        ctrl.SetStaticString(3, "' class=""slnoTextBox"" id=""txttblTempGRNSlno"" readonly=""readonly"" style=""width:2em;border:none;"" />" & vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style='text-align: left;'>" & vbCrLf & "                                            ")
        ctrl.SetStaticString(4, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style='text-align: left;'>" & vbCrLf & "                                            ")
        ctrl.SetStaticString(5, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            ")
        ctrl.SetStaticString(6, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style='text-align: left;'>" & vbCrLf & "                                            ")
        ctrl.SetStaticString(7, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style='text-align: right;'>" & vbCrLf & "                                            ")
        ctrl.SetStaticString(8, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style='text-align: left; font-size: 12px; height: 20px; padding-left: 100px;'>" & vbCrLf & "                                            ")
        ctrl.SetStaticString(9, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                         <img src=""../img/view.png"" alt="""" title=""Click here to view""  data-slno='")
        ctrl.SetStaticString(10, "'  class='")
        ctrl.SetStaticString(11, "' style=""padding: 0px;margin-top: 1px;margin-bottom: 1px; margin-right: 6px;"">" & vbCrLf & "                                        </td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control35
        Return ctrl
    End Function

    ''' <summary>
    ''' Binds one temporary GRN row from the same columns as a purchase-order row, with the same
    ''' slot meanings for 0 to 9. It also reads GRC_CANCEL to choose the image's class in slot 10.
    ''' </summary>
    Public Sub __DataBind__control35(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("PUC_SLNO"), System.Globalization.CultureInfo.CurrentCulture)))
        target.SetDataBoundString(1, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(StrConv(Container.DataItem("SUC_NAME"), VbStrConv.ProperCase), System.Globalization.CultureInfo.CurrentCulture)))
        target.SetDataBoundString(2, System.Convert.ToString(Container.ItemIndex + 1, System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(3, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("PO_NO"), System.Globalization.CultureInfo.CurrentCulture)))
        target.SetDataBoundString(4, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("POD_DATE"), System.Globalization.CultureInfo.CurrentCulture)))
        target.SetDataBoundString(5, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(StrConv(Container.DataItem("SUC_NAME"), VbStrConv.ProperCase), System.Globalization.CultureInfo.CurrentCulture)))
        target.SetDataBoundString(6, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("POD_VALIDUPTO"), System.Globalization.CultureInfo.CurrentCulture)))
        ' The same null handling and number format as purchase-order amounts: a missing sum shows
        ' as 0.00, and there is no digit grouping.
        target.SetDataBoundString(7, System.Convert.ToString(FormatNumber(CDbl(If(IsDBNull(Container.DataItem("PON_AMOUNT")), 0, Container.DataItem("PON_AMOUNT"))), 2, TriState.UseDefault, TriState.UseDefault, TriState.False), System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(8, System.Convert.ToString(IIf(Container.DataItem("POC_CLOSE") = "Y", "<input type='checkbox' id='Checkbox1' checked='checked' disabled='disabled' />", "<input type='checkbox' runat='server' id='Checkbox2'  disabled='disabled'/>"), System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(9, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("PUC_SLNO"), System.Globalization.CultureInfo.CurrentCulture)))
        ' The image gets btnEdit only when the document is neither cancelled nor closed, meaning
        ' both flags are "N". Any other pair, for example GRC_CANCEL "N" with POC_CLOSE "Y", gives
        ' btnEdit1. And evaluates both comparisons, and IIf evaluates both class strings, before
        ' one is chosen.
        target.SetDataBoundString(10, System.Convert.ToString(IIf(Container.DataItem("GRC_CANCEL") = "N" And Container.DataItem("POC_CLOSE") = "N", "NewButton btnEdit rowbutton", "NewButton btnEdit1 rowbutton"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control34(ByVal __ctrl As System.Web.UI.Control)
        ' Item template for rptsupTempGRN: it adds one control35 literal per data row.
        Dim literal As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control35()
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(literal)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control36(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' This footer emits only the closing table tag, with no tbody end tag, unlike the other
        ' two footers.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    </table>" & vbCrLf & "                                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlrptsupTempGRN() As System.Web.UI.WebControls.Repeater
        Dim ctrl As System.Web.UI.WebControls.Repeater
        ctrl = New System.Web.UI.WebControls.Repeater()
        ' The field is assigned before the templates, as for the other repeaters, so page code
        ' binds the temporary GRN list through rptsupTempGRN.
        Me.rptsupTempGRN = ctrl
        ctrl.HeaderTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control33))
        ctrl.ItemTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control34))
        ctrl.FooterTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control36))
        ctrl.ID = "rptsupTempGRN"
        Return ctrl
    End Function

End Class
End Namespace
