Option Explicit On

Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class pharmacystore_commongrnsearch_aspx
    Inherits Global.PharmacyStore_CommonGRNSearch

    ''' <summary>
    ''' Builds the one literal that renders a whole indent-requisition row. A
    ''' DataBoundLiteralControl built with (13, 12) renders static strings and bound strings in
    ''' turn: static 0, bound 0, static 1, bound 1, and so on, ending with static 12. Each
    ''' SetStaticString index here therefore has to line up with the SetDataBoundString index of the
    ''' same number in __DataBind__control19. Adding a column means raising both counts and shifting
    ''' every later index in both methods.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As DataBoundLiteralControl
        Dim literal As New DataBoundLiteralControl(13, 12)
        literal.TemplateControl = Me
        ' Static 0 opens the row. Bound 0 (SR_NO) fills data-slno, static 1 leads into data-srcno
        ' for SRC_SLNO, and static 2 leads into data-type for TYP. Client script can then read a
        ' row's keys from the tr itself without parsing cell text.
        literal.SetStaticString(0, vbCrLf & "                                    <tr data-slno='")
        literal.SetStaticString(1, "' data-srcno='")
        literal.SetStaticString(2, "' data-type='")
        ' Static 3 closes the tr and opens a read-only text box. Bound 3, the one-based row
        ' number, becomes its value, so the first row shows 1.
        literal.SetStaticString(3, "' class=""Indent"" >" & vbCrLf & vbCrLf & "                                        <td style='text-align: left; padding-left: 10px;'>" & vbCrLf & "                                           <input type=""text"" value='")
        literal.SetStaticString(4, "' class=""slnoTextBox"" id=""txttblsupPOSlno"" readonly=""readonly"" style=""width:2em;border:none;"" />" & vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style='text-align: left;'>" & vbCrLf & "                                            ")
        literal.SetStaticString(5, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style='text-align: left;'>" & vbCrLf & "                                            ")
        literal.SetStaticString(6, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            ")
        literal.SetStaticString(7, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style='text-align: left;'>" & vbCrLf & "                                             ")
        literal.SetStaticString(8, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style='text-align: right;'>" & vbCrLf & "                                            ")
        ' Static 9 closes the last text cell and opens the view image. Bounds 9 to 11 repeat
        ' SR_NO, SRC_SLNO and TYP as data attributes on the image, so a click handler bound to
        ' btnIndentView gets the same keys as the row.
        literal.SetStaticString(9, vbCrLf & "                                        </td>" & vbCrLf & "                                    <td style=""text-align:right;"">" & vbCrLf & "                                    <img src=""../img/view.png"" alt="""" title=""Click here to view store issue details""  data-slno='")
        literal.SetStaticString(10, "' data-srcno='")
        literal.SetStaticString(11, "' data-type='")
        literal.SetStaticString(12, "' class=""btnIndentView NewButton rowbutton"" style=""padding: 0px;margin-top: 1px;margin-bottom: 1px; margin-right: 6px;"">" & vbCrLf & "                                    </td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                ")
        ' The bound slots stay empty until this handler runs. That happens when the Repeater
        ' data-binds its items, after the literal has been added to its RepeaterItem.
        AddHandler literal.DataBinding, AddressOf Me.__DataBind__control19
        Return literal
    End Function

    ''' <summary>
    ''' Fills the 12 bound slots of one row from the current data item. Text columns are
    ''' HTML-encoded, so a value containing a quote or angle bracket cannot break out of the
    ''' single-quoted attributes. The row number and the two dates are not encoded, because they
    ''' contain only digits and slashes.
    ''' </summary>
    Public Sub __DataBind__control19(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As RepeaterItem
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        ' BindingContainer is the RepeaterItem that the item template was instantiated into. The
        ' cast fails if this literal is ever placed outside a Repeater item.
        container = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("SR_NO"), CultureInfo.CurrentCulture)))
        target.SetDataBoundString(1, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("SRC_SLNO"), CultureInfo.CurrentCulture)))
        target.SetDataBoundString(2, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("TYP"), CultureInfo.CurrentCulture)))
        ' ItemIndex counts from zero within the bound items. Adding one makes the displayed serial
        ' start at 1, so the third row shows 3.
        target.SetDataBoundString(3, Convert.ToString(container.ItemIndex + 1, CultureInfo.CurrentCulture))
        target.SetDataBoundString(4, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("SR_NO"), CultureInfo.CurrentCulture)))
        ' The date is formatted as dd/MM/yyyy with the invariant culture, so it does not follow
        ' the server's regional settings. For example, 5 March 2024 renders as 05/03/2024. CDate
        ' throws if SRD_DATE is DBNull, so every row needs a date.
        target.SetDataBoundString(5, Convert.ToString(CDate(container.DataItem("SRD_DATE")).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture), CultureInfo.CurrentCulture))
        ' StrConv with ProperCase capitalises the first letter of each word and lowercases the
        ' rest, so GENERAL WARD becomes General Ward. The conversion happens before encoding. CStr
        ' throws on a DBNull description.
        target.SetDataBoundString(6, HttpUtility.HtmlEncode(Convert.ToString(StrConv(CStr(container.DataItem("OUC_DESC")), VbStrConv.ProperCase), CultureInfo.CurrentCulture)))
        target.SetDataBoundString(7, HttpUtility.HtmlEncode(Convert.ToString(StrConv(CStr(container.DataItem("SRC_REQUEST")), VbStrConv.ProperCase), CultureInfo.CurrentCulture)))
        ' SECDATE gets the same fixed dd/MM/yyyy formatting as the requisition date, and it also
        ' must not be DBNull.
        target.SetDataBoundString(8, Convert.ToString(CDate(container.DataItem("SECDATE")).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture), CultureInfo.CurrentCulture))
        ' These values repeat bounds 0 to 2 for the image's data attributes. A change to the row
        ' keys has to be made in both places.
        target.SetDataBoundString(9, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("SR_NO"), CultureInfo.CurrentCulture)))
        target.SetDataBoundString(10, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("SRC_SLNO"), CultureInfo.CurrentCulture)))
        target.SetDataBoundString(11, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("TYP"), CultureInfo.CurrentCulture)))
    End Sub

    ''' <summary>
    ''' The Repeater calls this item template once per data row. Each call builds a fresh row
    ''' literal, so every RepeaterItem owns its own bound strings.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control18(ByVal __ctrl As Control)
        Dim itemLiteral As DataBoundLiteralControl = Me.__BuildControl__control19()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(itemLiteral)
    End Sub

    ''' <summary>
    ''' The footer only closes tbody and table. Whatever the header template emits has to open them
    ''' for the markup to balance.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control20(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </tbody>" & vbCrLf & "                                    </table>" & vbCrLf & "                                "))
    End Sub

    ''' <summary>
    ''' Creates the indent-requisition Repeater, whose header, item and footer templates are built
    ''' on demand through CompiledTemplateBuilder.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlrptIndentReq() As Repeater
        Dim built As New Repeater()
        ' The new instance is stored in the page field before anything else. Code-behind that
        ' binds rptIndentReq then works on the same control that is placed in the tree.
        rptIndentReq = built
        ' The templates are only delegates at this point. The header and footer run once per
        ' binding, and the item template runs once per data row.
        built.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control17))
        built.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control18))
        built.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control20))
        built.ID = "rptIndentReq"
        Return built
    End Function

    ''' <summary>
    ''' Wraps rptIndentReq in a server-side div. Code-behind can then show or hide the
    ''' pending-indent list as a whole through the divPending field.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControldivPending() As HtmlGenericControl
        Dim built As New HtmlGenericControl("div")
        divPending = built
        built.ID = "divPending"
        Dim indentRepeater As Repeater
        Dim parser As IParserAccessor = built
        ' These whitespace literals keep the rendered HTML indented the same way as the markup.
        ' Adding them as parsed sub-objects fixes their position relative to the repeater.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        indentRepeater = Me.__BuildControlrptIndentReq()
        parser.AddParsedSubObject(indentRepeater)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Return built
    End Function

    ''' <summary>
    ''' Builds the caption div shown above the issue-detail table. It is a server control, so the
    ''' divHeadIssueDetails field can toggle it separately from the table.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControldivHeadIssueDetails() As HtmlGenericControl
        Dim built As New HtmlGenericControl("div")
        divHeadIssueDetails = built
        built.ID = "divHeadIssueDetails"
        ' IAttributeAccessor writes the attribute as given. The SubText class comes out exactly as
        ' written on the rendered div.
        CType(built, IAttributeAccessor).SetAttribute("class", "SubText")
        Dim parser As IParserAccessor = built
        parser.AddParsedSubObject(New LiteralControl("Store Issue Details"))
        Return built
    End Function

    ''' <summary>
    ''' The issue-detail header markup is emitted from the page's string resource rather than an
    ''' inline string, so its text does not appear in this code.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control21(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(39338, 1792, True))
    End Sub

    ''' <summary>
    ''' Builds the issue-detail row literal. With 10 static and 9 bound strings, the row renders
    ''' static 0, bound 0, and so on up to static 9. The indexes here must stay in step with
    ''' __DataBind__control23.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control23() As DataBoundLiteralControl
        Dim literal As New DataBoundLiteralControl(10, 9)
        literal.TemplateControl = Me
        ' Bound 0 (IT_CODE) becomes the row's data-itcode attribute. It is the only key carried on
        ' this tr.
        literal.SetStaticString(0, vbCrLf & "                                    <tr  data-itcode='")
        literal.SetStaticString(1, "' >" & vbCrLf & vbCrLf & "                                        <td style='text-align: left; padding-left: 10px;'>" & vbCrLf & "                                           <input type=""text"" value='")
        literal.SetStaticString(2, "' class=""slnoTextBox"" id=""txttblsupPOSlno"" readonly=""readonly"" style=""width:2em;border:none;"" />" & vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style='text-align: left;'>" & vbCrLf & "                                            ")
        literal.SetStaticString(3, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style='text-align: left;'>" & vbCrLf & "                                            ")
        literal.SetStaticString(4, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            ")
        literal.SetStaticString(5, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style='text-align: left;'>" & vbCrLf & "                                            ")
        ' This cell is right-aligned for the unit label in bound 6. The two cells that follow are
        ' padded left by 100px for the quantities.
        literal.SetStaticString(6, vbCrLf & "                                        </td>" & vbCrLf & "                                    " & vbCrLf & "                                        <td style='text-align: right;'>" & vbCrLf & "                                               ")
        literal.SetStaticString(7, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style='text-align: left; padding-left: 100px;'>" & vbCrLf & "                                         ")
        literal.SetStaticString(8, vbCrLf & "                                        </td>" & vbCrLf & "                                           <td style='text-align: left; padding-left: 100px;'>" & vbCrLf & "                                       ")
        literal.SetStaticString(9, vbCrLf & "                                        </td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                ")
        AddHandler literal.DataBinding, AddressOf Me.__DataBind__control23
        Return literal
    End Function

    ''' <summary>
    ''' Fills one issue-detail row. Codes and descriptions are HTML-encoded. Quantities pass through
    ''' FormatNumber, which emits only digits and separators, so they are not encoded.
    ''' </summary>
    Public Sub __DataBind__control23(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As RepeaterItem
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        container = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("IT_CODE"), CultureInfo.CurrentCulture)))
        ' Bound 1 is the one-based serial. It fills the read-only text box that static 1 opens, so
        ' the first row shows 1.
        target.SetDataBoundString(1, Convert.ToString(container.ItemIndex + 1, CultureInfo.CurrentCulture))
        target.SetDataBoundString(2, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("ITC_ALIAS"), CultureInfo.CurrentCulture)))
        target.SetDataBoundString(3, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("ITC_DESC"), CultureInfo.CurrentCulture)))
        ' FormatNumber rounds to NoDecimal digits after the point, and TriState.False turns off
        ' digit grouping, so 12345 prints with no thousands separator. CDbl throws if ITN_QOH is
        ' DBNull, and the same holds for PQOH and the two quantity columns below.
        target.SetDataBoundString(4, Convert.ToString(FormatNumber(CDbl(container.DataItem("ITN_QOH")), NoDecimal, TriState.UseDefault, TriState.UseDefault, TriState.False), CultureInfo.CurrentCulture))
        target.SetDataBoundString(5, Convert.ToString(FormatNumber(CDbl(container.DataItem("PQOH")), NoDecimal, TriState.UseDefault, TriState.UseDefault, TriState.False), CultureInfo.CurrentCulture))
        ' Maps the unit-of-measure code to a label: B gives Box, S gives Pack, N gives No., and
        ' any other code gives an empty string. The DBNull test comes first, so a missing code
        ' also shows blank instead of reaching the string comparisons.
        target.SetDataBoundString(6, Convert.ToString(If(IsDBNull(container.DataItem("SRC_UOMTYPE")), "", If(container.DataItem("SRC_UOMTYPE") = "B", "Box", If(container.DataItem("SRC_UOMTYPE") = "S", "Pack", If(container.DataItem("SRC_UOMTYPE") = "N", "No.", "")))), CultureInfo.CurrentCulture))
        ' SRN_UOMQTY, the quantity in the chosen unit, and SRN_QTY use the same rounding and
        ' no-grouping format as the stock columns.
        target.SetDataBoundString(7, Convert.ToString(FormatNumber(CDbl(container.DataItem("SRN_UOMQTY")), NoDecimal, TriState.UseDefault, TriState.UseDefault, TriState.False), CultureInfo.CurrentCulture))
        target.SetDataBoundString(8, Convert.ToString(FormatNumber(CDbl(container.DataItem("SRN_QTY")), NoDecimal, TriState.UseDefault, TriState.UseDefault, TriState.False), CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Item template for rptIssueDetail. It builds one row literal per data row, the same way the
    ''' indent repeater does.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control22(ByVal __ctrl As Control)
        Dim itemLiteral As DataBoundLiteralControl = Me.__BuildControl__control23()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(itemLiteral)
    End Sub

    ''' <summary>
    ''' Like the indent footer, this one only closes tbody and table, so the header resource has to
    ''' open them.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control24(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </tbody>" & vbCrLf & "                                    </table>" & vbCrLf & "                                "))
    End Sub

    ''' <summary>
    ''' Creates rptIssueDetail and stores it in its page field before wiring the header, item and
    ''' footer builders.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlrptIssueDetail() As Repeater
        Dim built As New Repeater()
        rptIssueDetail = built
        built.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control21))
        built.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control22))
        built.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control24))
        built.ID = "rptIssueDetail"
        Return built
    End Function

    ''' <summary>
    ''' Assembles the indent-requisition panel. Children are added in order: the pending-indent div,
    ''' the issue-details caption, and a scrolling wrapper around the issue-detail repeater. The
    ''' order of the AddParsedSubObject calls is the order they render in.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControldivIndentReq() As HtmlGenericControl
        Dim built As New HtmlGenericControl("div")
        divIndentReq = built
        built.TemplateControl = Me
        built.ID = "divIndentReq"
        ' The panel is fixed at 200px tall, and content beyond that height is clipped rather than
        ' scrolled.
        CType(built, IAttributeAccessor).SetAttribute("style", "height: 200px; overflow: hidden; border: solid 1px #E0DCDC; margin-top: 2px;")
        Dim pendingDiv, issueHeadDiv As HtmlGenericControl
        Dim issueRepeater As Repeater
        Dim parser As IParserAccessor = built
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        pendingDiv = Me.__BuildControldivPending()
        parser.AddParsedSubObject(pendingDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                           "))
        issueHeadDiv = Me.__BuildControldivHeadIssueDetails()
        parser.AddParsedSubObject(issueHeadDiv)
        ' divIssueDetail is written as plain markup, not a server control, so code-behind has no
        ' field for it. Only client script can reach it by id. It caps the issue table at 250px
        ' and scrolls vertically.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                           <div id=""divIssueDetail"" style=""max-height:250px;overflow-y:scroll;"">" & vbCrLf & "                           "))
        issueRepeater = Me.__BuildControlrptIssueDetail()
        parser.AddParsedSubObject(issueRepeater)
        ' Closes the plain divIssueDetail wrapper that the earlier literal opened. The two
        ' literals must stay paired around the repeater.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                           </div>" & vbCrLf & vbCrLf & " "))
        Return built
    End Function

    ''' <summary>
    ''' Builds the Supplier Details caption div as a server control, so code-behind can show or hide
    ''' it through the divHeadSupplier field.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControldivHeadSupplier() As HtmlGenericControl
        Dim built As New HtmlGenericControl("div")
        divHeadSupplier = built
        built.TemplateControl = Me
        CType(built, IAttributeAccessor).SetAttribute("class", "SubText")
        built.ID = "divHeadSupplier"
        Dim parser As IParserAccessor = built
        parser.AddParsedSubObject(New LiteralControl("Supplier Details"))
        Return built
    End Function

    ''' <summary>
    ''' The supplier table header is emitted from the page's string resource, like the issue-detail
    ''' header.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control25(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(41130, 1625, True))
    End Sub

    ''' <summary>
    ''' Builds the supplier row literal with 10 static and 9 bound strings, interleaved the same way
    ''' as the other rows. Its bound strings are filled by __DataBind__control27 through the handler
    ''' added below.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control27() As DataBoundLiteralControl
        Dim literal As New DataBoundLiteralControl(10, 9)
        literal.TemplateControl = Me
        ' The row carries data-slno and data-supname attributes, which bounds 0 and 1 fill before
        ' the serial cell opens.
        literal.SetStaticString(0, vbCrLf & "                                    <tr data-slno='")
        literal.SetStaticString(1, "' data-supname='")
        literal.SetStaticString(2, "'>" & vbCrLf & vbCrLf & "                                        <td style='text-align: left; padding-left: 10px;'>" & vbCrLf & "                                           <input type=""text"" value='")
        literal.SetStaticString(3, "' class=""slnoTextBox"" id=""txttblsupPOSlno"" readonly=""readonly"" style=""width:2em;border:none;"" />" & vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style='text-align: left;'>" & vbCrLf & "                                            ")
        literal.SetStaticString(4, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style='text-align: left;'>" & vbCrLf & "                                           ")
        literal.SetStaticString(5, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            ")
        literal.SetStaticString(6, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style='text-align: left;'>" & vbCrLf & "                                              ")
        literal.SetStaticString(7, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style='text-align: right;'>" & vbCrLf & "                                              ")
        ' The view image ends the row. The last bound slot becomes its data-slno, which a
        ' btnQuotationView click handler can read to pick the quotation.
        literal.SetStaticString(8, vbCrLf & "                                        </td>" & vbCrLf & "                                       <td style='text-align: right;'>" & vbCrLf & "                                       <img src=""../img/view.png"" alt="""" title=""Click here to view quotation details""  data-slno='")
        literal.SetStaticString(9, "'  class=""btnQuotationView NewButton rowbutton"" style=""padding: 0px;margin-top: 1px;margin-bottom: 1px; margin-right: 6px;"">" & vbCrLf & "                                       </td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                ")
        ' Binding is deferred to the Repeater's DataBind, the same as for the indent and issue
        ' rows.
        AddHandler literal.DataBinding, AddressOf Me.__DataBind__control27
        Return literal
    End Function
End Class
End Namespace
