Namespace ASP
Partial Public Class pharmacystore_commongrnsearch_aspx
    Inherits Global.PharmacyStore_CommonGRNSearch

    '''<summary>
    '''__BuildControldivTempGRN control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControldivTempGRN() As System.Web.UI.HtmlControls.HtmlGenericControl
        ' Builds the div that hosts the rptsupTempGRN repeater and stores it in the page field
        ' divTempGRN. divsuppler adds this div as its second child, so it renders between divPO
        ' and divGRN.
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlGenericControl

        Dim __parser As System.Web.UI.IParserAccessor

        __ctrl = New System.Web.UI.HtmlControls.HtmlGenericControl("div")
        ' The page field is set before any children are added, so code-behind that reaches
        ' divTempGRN gets this same instance with its repeater already inside.
        Me.divTempGRN = __ctrl
        __parser = __ctrl

        __ctrl.ID = "divTempGRN"

        Dim __ctrl1 As System.Web.UI.WebControls.Repeater

        ' The whitespace literals on either side of the repeater only reproduce the page's
        ' indentation in the output; they add text nodes but no structure.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            "))

        ' The repeater comes from its own builder, and adding it through IParserAccessor makes it
        ' a child of this div, so its rows render inside the div.
        __ctrl1 = Me.__BuildControlrptsupTempGRN

        __parser.AddParsedSubObject(__ctrl1)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))

        __BuildControldivTempGRN = __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control37(ByVal __ctrl As System.Web.UI.Control)
        ' Supplies the body of rptsupGRN's header. The Repeater calls this each time it creates
        ' its header item, passing that item as __ctrl. The content is a literal read from the
        ' page's string resource by offset and length, not inline text.
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl

        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(46093, 1742, True))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control39() As System.Web.UI.DataBoundLiteralControl
        ' Builds one table row of the supplier GRN list. A DataBoundLiteralControl renders static
        ' 0, bound 0, static 1, and so on up to bound 10 and then static 11. Each bound value
        ' therefore lands between the static piece that opens its attribute or cell and the piece
        ' that closes it.
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl

        ' The two counts must match the indexes used here and in __DataBind__control39: static
        ' strings 0 to 11 and bound strings 0 to 10. Adding a column means raising both counts and
        ' shifting every later index.
        __ctrl = New System.Web.UI.DataBoundLiteralControl(12, 11)

        __ctrl.TemplateControl = Me

        ' Static 0 opens the row and its data-slno attribute. Bound 0 (PUC_SLNO) fills it, and
        ' static 1 closes it and opens data-supname.
        __ctrl.SetStaticString(0, Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    <tr data-slno='")

        __ctrl.SetStaticString(1, "' data-supname='")

        ' Static 2 closes the tr tag and opens a read-only serial text box. Its value attribute is
        ' filled by bound 2, the one-based row number.
        __ctrl.SetStaticString(2, "'>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        <td style='text-align: left; padding-left: 10px;'>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            <input type=""text"" value='")

        ' Statics 3 through 8 each close one cell and open the next. Bound 3 to bound 8 therefore
        ' fill the PO number, PO date, supplier name, bill number, bill date and amount cells, in
        ' that order.
        __ctrl.SetStaticString(3, "' class=""slnoTextBox""  id=""txttblsupGRNSlno"" readonly=""readonly"" style=""width:2em;border:none;"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        <td style='text-align: left;'>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            ")

        __ctrl.SetStaticString(4, Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        <td style='text-align: left;'>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            ")

        __ctrl.SetStaticString(5, Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        <td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            ")

        __ctrl.SetStaticString(6, Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        <td style='text-align: left;'>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            ")

        __ctrl.SetStaticString(7, Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        <td style='text-align: right;'>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            ")

        __ctrl.SetStaticString(8, Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        <td style='text-align: right; padding-right: 10px;'>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            ")

        ' The last cell holds a view image. Its data-slno repeats PUC_SLNO (bound 9), and static
        ' 10 opens data-status for bound 10.
        __ctrl.SetStaticString(9, Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        <td style=""text-align: right;"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        <img src=""../img/view.png"" alt="""" title=""Click here to view"" " & _
                                 " data-slno='")

        __ctrl.SetStaticString(10, "' data-status='")

        __ctrl.SetStaticString(11, "' class=""btnGRN""   style=""padding: 0px;margin-top: 1px;margin-bottom: 1px; margin-right: 6px;"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                ")

        ' The bound slots are filled only when DataBinding reaches this literal. Without this
        ' handler they are never set, and only the static markup is output.
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control39

        __BuildControl__control39 = __ctrl
    End Function

    Public Sub __DataBind__control39(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Runs once per repeater item during DataBind and writes the 11 values the row markup
        ' expects. Its indexes must stay aligned with the static strings set in
        ' __BuildControl__control39.
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)

        ' BindingContainer is the RepeaterItem that owns the row. Container.DataItem is therefore
        ' the current record, and Container.ItemIndex is its zero-based position. The cast fails
        ' if this literal is placed in any other kind of container.
        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        ' Text columns pass through HtmlEncode, so characters such as < and & in the data are
        ' written as entities instead of raw markup.
        __ctrl.SetDataBoundString(0, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("PUC_SLNO"), System.Globalization.CultureInfo.CurrentCulture)))

        ' StrConv with ProperCase capitalises the first letter of each word and lowers the rest,
        ' so "CITY MEDICAL STORES" becomes "City Medical Stores". The CType to String has no
        ' DBNull check, so SUC_NAME needs a string value in every row.
        __ctrl.SetDataBoundString(1, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(StrConv((CType(Container.DataItem("SUC_NAME"), String)), VbStrConv.ProperCase), System.Globalization.CultureInfo.CurrentCulture)))

        ' ItemIndex is zero-based, so the first row shows 1 and the third row (ItemIndex 2) shows
        ' 3. The number follows binding order, not PUC_SLNO.
        __ctrl.SetDataBoundString(2, System.Convert.ToString((Container.ItemIndex + 1), System.Globalization.CultureInfo.CurrentCulture))

        __ctrl.SetDataBoundString(3, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("PO_NO"), System.Globalization.CultureInfo.CurrentCulture)))

        __ctrl.SetDataBoundString(4, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("POD_DATE"), System.Globalization.CultureInfo.CurrentCulture)))

        ' The supplier name is converted again for the visible cell, using the same proper-case
        ' rule as the data-supname attribute.
        __ctrl.SetDataBoundString(5, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(StrConv((CType(Container.DataItem("SUC_NAME"), String)), VbStrConv.ProperCase), System.Globalization.CultureInfo.CurrentCulture)))

        __ctrl.SetDataBoundString(6, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("PUC_BILLNO"), System.Globalization.CultureInfo.CurrentCulture)))

        __ctrl.SetDataBoundString(7, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("PUD_BILLDATE"), System.Globalization.CultureInfo.CurrentCulture)))

        ' A DBNull amount becomes 0 before the Double conversion and shows as 0.00. FormatNumber
        ' keeps two decimals with digit grouping off, so 1234.5 renders as 1234.50 rather than
        ' 1,234.50. The decimal sign follows the current culture.
        __ctrl.SetDataBoundString(8, System.Convert.ToString(FormatNumber(CType(If(IsDBNull(Container.DataItem("PON_AMOUNT")), 0, Container.DataItem("PON_AMOUNT")), Double), 2, Microsoft.VisualBasic.TriState.UseDefault, Microsoft.VisualBasic.TriState.UseDefault, Microsoft.VisualBasic.TriState.False), System.Globalization.CultureInfo.CurrentCulture))

        ' The view image's data-slno carries the same PUC_SLNO as the row's data-slno, so the row
        ' and its image expose one key.
        __ctrl.SetDataBoundString(9, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("PUC_SLNO"), System.Globalization.CultureInfo.CurrentCulture)))

        ' LCase makes the match ignore case on the data side: "Editable" or "EDITABLE" yields
        ' "EditRow". Every other value, including an empty string, yields "View". IIf returns one
        ' of these two literals, and the value is written without HtmlEncode.
        __ctrl.SetDataBoundString(10, System.Convert.ToString(IIf(LCase(Container.DataItem("GRNStatus")) = "editable", "EditRow", "View"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control38(ByVal __ctrl As System.Web.UI.Control)
        ' Supplies the body of each item. Each time the Repeater creates an item, it calls this
        ' with the new RepeaterItem and adds a fresh row literal, so every row gets its own
        ' DataBinding handler.
        Dim __ctrl1 As System.Web.UI.DataBoundLiteralControl
        Dim __parser As System.Web.UI.IParserAccessor

        __ctrl1 = Me.__BuildControl__control39

        __parser = __ctrl

        __parser.AddParsedSubObject(__ctrl1)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control40(ByVal __ctrl As System.Web.UI.Control)
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl

        ' The footer markup is just the closing table tag after the last row, so any table element
        ' opened earlier in the header is ended here.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    </table>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                "))
    End Sub

    '''<summary>
    '''__BuildControlrptsupGRN control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlrptsupGRN() As System.Web.UI.WebControls.Repeater
        ' Creates rptsupGRN with header, item and footer templates. Each CompiledTemplateBuilder
        ' wraps a builder method that the Repeater calls when it instantiates that part, so no row
        ' exists until the Repeater builds its items.
        Dim __ctrl As System.Web.UI.WebControls.Repeater

        __ctrl = New System.Web.UI.WebControls.Repeater
        ' The field is set first so the page's rptsupGRN is this instance. divGRN's builder then
        ' places it in the control tree.
        Me.rptsupGRN = __ctrl

        ' The templates hold only delegates. The Repeater invokes __control37 for the header,
        ' __control38 for each data item and __control40 for the footer, in that order. With an
        ' empty data source it still creates the header and footer, so only the table shell
        ' renders.
        __ctrl.HeaderTemplate = New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control37)

        __ctrl.ItemTemplate = New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control38)

        __ctrl.FooterTemplate = New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control40)

        __ctrl.ID = "rptsupGRN"

        __BuildControlrptsupGRN = __ctrl
    End Function

    '''<summary>
    '''__BuildControldivGRN control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControldivGRN() As System.Web.UI.HtmlControls.HtmlGenericControl
        ' Builds divGRN around rptsupGRN with the same shape as divTempGRN; divsuppler adds it as
        ' its third child.
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlGenericControl

        Dim __parser As System.Web.UI.IParserAccessor

        __ctrl = New System.Web.UI.HtmlControls.HtmlGenericControl("div")
        Me.divGRN = __ctrl
        __parser = __ctrl

        __ctrl.ID = "divGRN"

        Dim __ctrl1 As System.Web.UI.WebControls.Repeater

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            "))

        ' Calling the repeater builder here both creates rptsupGRN and assigns its page field
        ' before the repeater is added under this div.
        __ctrl1 = Me.__BuildControlrptsupGRN

        __parser.AddParsedSubObject(__ctrl1)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))

        __BuildControldivGRN = __ctrl
    End Function

    '''<summary>
    '''__BuildControldivsuppler control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControldivsuppler() As System.Web.UI.HtmlControls.HtmlGenericControl
        ' Builds the fixed-height container that holds divPO, divTempGRN and divGRN.
        ' AddParsedSubObject appends children, so the order of the three calls sets their order in
        ' the rendered markup.
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlGenericControl

        Dim __parser As System.Web.UI.IParserAccessor

        __ctrl = New System.Web.UI.HtmlControls.HtmlGenericControl("div")
        Me.divsuppler = __ctrl
        __parser = __ctrl

        __ctrl.TemplateControl = Me

        __ctrl.ID = "divsuppler"

        ' The inline style fixes the height at 100px with overflow hidden, so any child content
        ' taller than that is clipped rather than scrolled.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "height: 100px; overflow: hidden; border: solid 1px #E0DCDC; margin-top: 2px;")

        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlGenericControl

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))

        __ctrl1 = Me.__BuildControldivPO

        __parser.AddParsedSubObject(__ctrl1)

        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlGenericControl

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))

        ' The divTempGRN and divGRN builders also set their own page fields, so after this method
        ' both divs and their repeaters are reachable from the page.
        __ctrl2 = Me.__BuildControldivTempGRN

        __parser.AddParsedSubObject(__ctrl2)

        Dim __ctrl3 As System.Web.UI.HtmlControls.HtmlGenericControl

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))

        __ctrl3 = Me.__BuildControldivGRN

        __parser.AddParsedSubObject(__ctrl3)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))

        __BuildControldivsuppler = __ctrl
    End Function

    '''<summary>
    '''__BuildControldivpurchase1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControldivpurchase1() As System.Web.UI.HtmlControls.HtmlGenericControl
        ' Builds the caption div that shows the fixed text "Purchases". Its only child is that
        ' literal.
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlGenericControl

        Dim __parser As System.Web.UI.IParserAccessor

        __ctrl = New System.Web.UI.HtmlControls.HtmlGenericControl("div")
        Me.divpurchase1 = __ctrl
        __parser = __ctrl

        __ctrl.TemplateControl = Me

        __ctrl.ID = "divpurchase1"

        ' SetAttribute through IAttributeAccessor writes directly into the tag's attribute
        ' collection, so the div renders with class="SubText".
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "SubText")

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("Purchases"))

        __BuildControldivpurchase1 = __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control41(ByVal __ctrl As System.Web.UI.Control)
        ' Follows the same pattern as rptsupGRN's header: the content is a literal read by offset
        ' and length from the page's string resource, not inline text.
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl

        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(47835, 1712, True))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control43() As System.Web.UI.DataBoundLiteralControl
        ' Builds one row of the purchase-order item list. With 17 static and 16 bound strings,
        ' rendering alternates from static 0 and bound 0 up to bound 15 and then static 16. Each
        ' index pair must line up with __DataBind__control43.
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl

        __ctrl = New System.Web.UI.DataBoundLiteralControl(17, 16)

        __ctrl.TemplateControl = Me

        __ctrl.SetStaticString(0, Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    <tr data-docno='")

        __ctrl.SetStaticString(1, "' data-supname1='")

        ' data-pdctype, data-pdcdocno and data-pdcdoctype are written as empty attributes on every
        ' row. Only data-docno, data-supname1 and data-itcode receive values.
        __ctrl.SetStaticString(2, "' data-pdctype='' data-itcode='")

        __ctrl.SetStaticString(3, "' data-pdcdocno='' data-pdcdoctype=''>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        <td style=""padding-left: 10px;"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            ")

        ' After the serial-number cell, statics 4 to 7 open the description, unit, tax and rate
        ' cells in turn.
        __ctrl.SetStaticString(4, Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        <td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            ")

        __ctrl.SetStaticString(5, Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        <td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            ")

        __ctrl.SetStaticString(6, Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        <td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            ")

        __ctrl.SetStaticString(7, Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        <td style=""text-align: right;"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            ")

        ' The quantity, free, pending and pending-free cells each take two bound values separated
        ' only by whitespace. Each holds a type value (ITC_PURTYPE or ITC_FRETYPE) followed by the
        ' formatted number.
        __ctrl.SetStaticString(8, Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        <td style=""text-align: right;"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            ")

        __ctrl.SetStaticString(9, Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            ")

        __ctrl.SetStaticString(10, Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        <td style=""text-align: right;"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            ")

        __ctrl.SetStaticString(11, Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            ")

        __ctrl.SetStaticString(12, Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        <td style=""text-align: right;"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            ")

        __ctrl.SetStaticString(13, Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            ")

        __ctrl.SetStaticString(14, Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        <td style=""text-align: right; pad" & _
                                "ding-right: 10px;"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            ")

        __ctrl.SetStaticString(15, Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            ")

        ' Static 16 closes the last cell and the row; no bound value follows it.
        __ctrl.SetStaticString(16, Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                " & _
                                "")

        ' The DataBinding handler fills all 16 bound strings when the Repeater binds the item that
        ' contains this literal.
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control43

        __BuildControl__control43 = __ctrl
    End Function

    Public Sub __DataBind__control43(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Fills the purchase-order row for the current RepeaterItem under the same rules as the
        ' GRN row. Text is HtmlEncoded, numbers are formatted to two decimals, and the indexes
        ' must match the static strings.
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)

        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        ' POC_SLNO goes into data-docno and IT_CODE into data-itcode, so each row carries its
        ' document and item keys as attributes.
        __ctrl.SetDataBoundString(0, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("POC_SLNO"), System.Globalization.CultureInfo.CurrentCulture)))

        __ctrl.SetDataBoundString(1, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(StrConv((CType(Container.DataItem("SUC_NAME"), String)), VbStrConv.ProperCase), System.Globalization.CultureInfo.CurrentCulture)))

        __ctrl.SetDataBoundString(2, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("IT_CODE"), System.Globalization.CultureInfo.CurrentCulture)))

        ' The row number is ItemIndex + 1, so numbering restarts at 1 on every bind, whatever the
        ' document numbers are.
        __ctrl.SetDataBoundString(3, System.Convert.ToString((Container.ItemIndex + 1), System.Globalization.CultureInfo.CurrentCulture))

        ' ITC_DESC goes through the same CType and ProperCase conversion as SUC_NAME, so it also
        ' needs a string in every row. "PARACETAMOL 500MG TAB" becomes "Paracetamol 500mg Tab".
        __ctrl.SetDataBoundString(4, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(StrConv((CType(Container.DataItem("ITC_DESC"), String)), VbStrConv.ProperCase), System.Globalization.CultureInfo.CurrentCulture)))

        __ctrl.SetDataBoundString(5, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("unc_alias"), System.Globalization.CultureInfo.CurrentCulture)))

        ' IIf evaluates both branches before choosing, so TXC_DESC and TX_CODE are both read. When
        ' TXC_STATUS equals "Y" the cell shows TXC_DESC; any other value, such as "N", shows
        ' TX_CODE.
        __ctrl.SetDataBoundString(6, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(IIf(Container.DataItem("TXC_STATUS") = "Y", Container.DataItem("TXC_DESC"), Container.DataItem("TX_CODE")), System.Globalization.CultureInfo.CurrentCulture)))

        ' A DBNull rate becomes 0 and renders as 0.00. A rate of 1500 renders as 1500.00 because
        ' digit grouping is off.
        __ctrl.SetDataBoundString(7, System.Convert.ToString(FormatNumber(CType(If(IsDBNull(Container.DataItem("PDN_RATE")), 0, Container.DataItem("PDN_RATE")), Double), 2, Microsoft.VisualBasic.TriState.UseDefault, Microsoft.VisualBasic.TriState.UseDefault, Microsoft.VisualBasic.TriState.False), System.Globalization.CultureInfo.CurrentCulture))

        __ctrl.SetDataBoundString(8, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("ITC_PURTYPE"), System.Globalization.CultureInfo.CurrentCulture)))

        ' The ordered quantity follows the purchase type in the same cell. A DBNull becomes 0, and
        ' 12 renders as 12.00.
        __ctrl.SetDataBoundString(9, System.Convert.ToString(FormatNumber(CType(If(IsDBNull(Container.DataItem("PDN_QTY")), 0, Container.DataItem("PDN_QTY")), Double), 2, Microsoft.VisualBasic.TriState.UseDefault, Microsoft.VisualBasic.TriState.UseDefault, Microsoft.VisualBasic.TriState.False), System.Globalization.CultureInfo.CurrentCulture))

        __ctrl.SetDataBoundString(10, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("ITC_FRETYPE"), System.Globalization.CultureInfo.CurrentCulture)))

        ' The free quantity follows ITC_FRETYPE, and a DBNull PDN_FREE shows as 0.00.
        __ctrl.SetDataBoundString(11, System.Convert.ToString(FormatNumber(CType(If(IsDBNull(Container.DataItem("PDN_FREE")), 0, Container.DataItem("PDN_FREE")), Double), 2, Microsoft.VisualBasic.TriState.UseDefault, Microsoft.VisualBasic.TriState.UseDefault, Microsoft.VisualBasic.TriState.False), System.Globalization.CultureInfo.CurrentCulture))

        __ctrl.SetDataBoundString(12, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("ITC_PURTYPE"), System.Globalization.CultureInfo.CurrentCulture)))

        ' pendqty and pendfree come from the same DataItem under the same DBNull-to-zero rule. A
        ' row with null or zero pending values shows 0.00 in both cells.
        __ctrl.SetDataBoundString(13, System.Convert.ToString(FormatNumber(CType(If(IsDBNull(Container.DataItem("pendqty")), 0, Container.DataItem("pendqty")), Double), 2, Microsoft.VisualBasic.TriState.UseDefault, Microsoft.VisualBasic.TriState.UseDefault, Microsoft.VisualBasic.TriState.False), System.Globalization.CultureInfo.CurrentCulture))

        __ctrl.SetDataBoundString(14, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("ITC_FRETYPE"), System.Globalization.CultureInfo.CurrentCulture)))

        __ctrl.SetDataBoundString(15, System.Convert.ToString(FormatNumber(CType(If(IsDBNull(Container.DataItem("pendfree")), 0, Container.DataItem("pendfree")), Double), 2, Microsoft.VisualBasic.TriState.UseDefault, Microsoft.VisualBasic.TriState.UseDefault, Microsoft.VisualBasic.TriState.False), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control42(ByVal __ctrl As System.Web.UI.Control)
        ' Supplies the body of each purchase-order item. Each new RepeaterItem gets its own row
        ' literal from __BuildControl__control43, and with it its own binding handler.
        Dim __ctrl1 As System.Web.UI.DataBoundLiteralControl
        Dim __parser As System.Web.UI.IParserAccessor

        __ctrl1 = Me.__BuildControl__control43

        __parser = __ctrl

        __parser.AddParsedSubObject(__ctrl1)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control44(ByVal __ctrl As System.Web.UI.Control)
        ' Writes only the closing table tag after the last purchase-order row, the same markup as
        ' rptsupGRN's footer.
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    </table>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                "))
    End Sub

End Class
End Namespace
