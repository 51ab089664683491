Option Explicit On

Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class pharmacystore_commongrnsearch_aspx
    Inherits Global.PharmacyStore_CommonGRNSearch

    ''' <summary>
    ''' Runs when the item literal built by __BuildControl__control67 is data-bound. It fills that
    ''' literal's data-bound slots 0 to 8 from the current repeater row, looking up each column by
    ''' name on the RepeaterItem's DataItem. Each slot renders between two of the literal's static
    ''' strings, so the slot number decides which table cell a value lands in.
    ''' </summary>
    Public Sub __DataBind__control67(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        ' Text columns pass through Convert.ToString with the current culture, so a DBNull value
        ' renders as an empty cell instead of raising an error.
        target.SetDataBoundString(0, Convert.ToString(container.DataItem("TYPE"), CultureInfo.CurrentCulture))
        target.SetDataBoundString(1, Convert.ToString(container.DataItem("PU_NO"), CultureInfo.CurrentCulture))
        ' PDD_DOCDT must hold a value that CDate can convert, because CDate raises
        ' InvalidCastException on DBNull. The converted date is then passed to GetDateString with
        ' the dd/MM/yyyy pattern.
        target.SetDataBoundString(2, Convert.ToString((New GenFunction()).GetDateString(CDate(container.DataItem("PDD_DOCDT")), "dd/MM/yyyy"), CultureInfo.CurrentCulture))
        ' StrConv with ProperCase capitalises the first letter of each word and lowercases the
        ' rest, so MEDICINE TAB becomes Medicine Tab. CStr on a DBNull description raises
        ' InvalidCastException.
        target.SetDataBoundString(3, Convert.ToString(StrConv(CStr(container.DataItem("ITC_DESC")), VbStrConv.ProperCase), CultureInfo.CurrentCulture))
        target.SetDataBoundString(4, Convert.ToString(container.DataItem("ITC_BATCHNO"), CultureInfo.CurrentCulture))
        ' The expiry date is written unformatted, so its text depends on the stored value's type
        ' and on the current culture.
        target.SetDataBoundString(5, Convert.ToString(container.DataItem("ITD_EXPDATE"), CultureInfo.CurrentCulture))
        ' Numeric columns turn DBNull into 0 before CDbl, then FormatNumber gives two decimals,
        ' and TriState.False turns off digit grouping. So 1234.5 renders as 1234.50 and a null
        ' quantity as 0.00, with the decimal mark taken from the current culture.
        target.SetDataBoundString(6, Convert.ToString(FormatNumber(CDbl(If(IsDBNull(container.DataItem("PDN_QTY")), 0, container.DataItem("PDN_QTY"))), 2, TriState.UseDefault, TriState.UseDefault, TriState.False), CultureInfo.CurrentCulture))
        ' Free quantity here, and rate in slot 8, follow the same null-to-zero, two-decimal rule
        ' as the quantity in slot 6.
        target.SetDataBoundString(7, Convert.ToString(FormatNumber(CDbl(If(IsDBNull(container.DataItem("PDN_FREE")), 0, container.DataItem("PDN_FREE"))), 2, TriState.UseDefault, TriState.UseDefault, TriState.False), CultureInfo.CurrentCulture))
        target.SetDataBoundString(8, Convert.ToString(FormatNumber(CDbl(If(IsDBNull(container.DataItem("PDN_RATE")), 0, container.DataItem("PDN_RATE"))), 2, TriState.UseDefault, TriState.UseDefault, TriState.False), CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Item template of rptdetailTGRN. For each repeater item it builds a fresh literal and adds it
    ''' to that item's container, which is what makes the literal's BindingContainer a RepeaterItem
    ''' in __DataBind__control67.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control66(ByVal __ctrl As Control)
        Dim literal As DataBoundLiteralControl = Me.__BuildControl__control67()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(literal)
    End Sub

    ''' <summary>
    ''' Footer template of rptdetailTGRN. It writes only a closing table tag and indentation, so for
    ''' the rendered markup to balance, the matching opening tag must be written before it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control68(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </table>" & vbCrLf & "                                "))
    End Sub

    ''' <summary>
    ''' Creates the repeater and stores it in the rptdetailTGRN field so other code in the class can
    ''' reach it. It then wires the header, item and footer templates to their builder methods;
    ''' those builders run when the repeater instantiates its templates, not here.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlrptdetailTGRN() As Repeater
        Dim rpt As New Repeater()
        Me.rptdetailTGRN = rpt
        rpt.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control65))
        rpt.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control66))
        rpt.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control68))
        rpt.ID = "rptdetailTGRN"
        Return rpt
    End Function

    ''' <summary>
    ''' Builds the divdetailTGRN wrapper as whitespace literal, then repeater, then whitespace
    ''' literal. AddParsedSubObject order is render order, which keeps the repeater's output between
    ''' the two indents.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldivdetailTGRN() As HtmlGenericControl
        Dim div As New HtmlGenericControl("div")
        Me.divdetailTGRN = div
        div.ID = "divdetailTGRN"
        Dim rpt As Repeater
        Dim parser As IParserAccessor = div
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        rpt = Me.__BuildControlrptdetailTGRN()
        parser.AddParsedSubObject(rpt)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Return div
    End Function

    ''' <summary>
    ''' Header template of rptDetailGRN, taken from the page's string resource as 2008 characters
    ''' starting at offset 57913. It ends just before offset 59921, where the next header slice
    ''' starts. If the resource text changes, these numbers must stay in step with the @@ offsets
    ''' that StringResource pads to; True marks the slice as ASCII only.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control69(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(57913, 2008, True))
    End Sub

    ''' <summary>
    ''' Builds the detail-row literal with 11 static and 10 data-bound strings. Rendering alternates
    ''' static 0, bound 0, static 1 and so on up to bound 9 and static 10, so there is one more
    ''' static string than bound ones. Each static piece closes one td and opens the next.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control71() As DataBoundLiteralControl
        Dim target As New DataBoundLiteralControl(11, 10)
        target.TemplateControl = Me
        target.SetStaticString(0, vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td style='text-align: left; padding-left: 10px;'>" & vbCrLf & "                                            ")
        target.SetStaticString(1, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style='text-align: left;'>" & vbCrLf & "                                            ")
        target.SetStaticString(2, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""text-align: left;"">" & vbCrLf & "                                            ")
        target.SetStaticString(3, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""text-align: right;"">" & vbCrLf & "                                            ")
        target.SetStaticString(4, vbCrLf & "                                            " & vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style='text-align: right;'>" & vbCrLf & "                                            ")
        target.SetStaticString(5, vbCrLf & "                                            " & vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style='text-align: right;'>" & vbCrLf & "                                            ")
        target.SetStaticString(6, vbCrLf & "                                            " & vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""text-align: right;"">" & vbCrLf & "                                            ")
        target.SetStaticString(7, vbCrLf & "                                            " & vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""text-align: right;"">" & vbCrLf & "                                            ")
        target.SetStaticString(8, vbCrLf & "                                            " & vbCrLf & "                                        </td>" & vbCrLf & vbCrLf & "                                        <td style=""text-align: right;"">" & vbCrLf & "                                            ")
        target.SetStaticString(9, vbCrLf & "                                            " & vbCrLf & "                                        </td>" & vbCrLf & "                                        " & vbCrLf & "                                        <td style=""text-align: right;"">" & vbCrLf & "                                            ")
        target.SetStaticString(10, vbCrLf & "                                            " & vbCrLf & "                                        </td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                ")
        ' Bound slots stay empty until DataBind reaches this literal and raises DataBinding, which
        ' runs __DataBind__control71 for the row.
        AddHandler target.DataBinding, AddressOf Me.__DataBind__control71
        Return target
    End Function

    ''' <summary>
    ''' Fills the ten bound slots of a detail row. Slots 0 to 2 are raw text (batch, expiry,
    ''' barcode); slots 3 to 9 are numbers that turn DBNull into 0 and render with two decimals and
    ''' no digit grouping.
    ''' </summary>
    Public Sub __DataBind__control71(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        ' Batch and expiry are written unformatted here, so the expiry text depends on the stored
        ' type and the current culture.
        target.SetDataBoundString(0, Convert.ToString(container.DataItem("ITC_BATCHNO"), CultureInfo.CurrentCulture))
        target.SetDataBoundString(1, Convert.ToString(container.DataItem("ITD_EXPDATE"), CultureInfo.CurrentCulture))
        target.SetDataBoundString(2, Convert.ToString(container.DataItem("PDN_BARCODE"), CultureInfo.CurrentCulture))
        target.SetDataBoundString(3, Convert.ToString(FormatNumber(CDbl(If(IsDBNull(container.DataItem("PDN_QTY")), 0, container.DataItem("PDN_QTY"))), 2, TriState.UseDefault, TriState.UseDefault, TriState.False), CultureInfo.CurrentCulture))
        target.SetDataBoundString(4, Convert.ToString(FormatNumber(CDbl(If(IsDBNull(container.DataItem("PDN_FREE")), 0, container.DataItem("PDN_FREE"))), 2, TriState.UseDefault, TriState.UseDefault, TriState.False), CultureInfo.CurrentCulture))
        target.SetDataBoundString(5, Convert.ToString(FormatNumber(CDbl(If(IsDBNull(container.DataItem("PDN_RATE")), 0, container.DataItem("PDN_RATE"))), 2, TriState.UseDefault, TriState.UseDefault, TriState.False), CultureInfo.CurrentCulture))
        ' Tax amount, discount amount, MRP and value follow the same rule. A value that is neither
        ' null nor numeric makes CDbl raise InvalidCastException and stops binding for the row.
        target.SetDataBoundString(6, Convert.ToString(FormatNumber(CDbl(If(IsDBNull(container.DataItem("PDN_TAXAMT")), 0, container.DataItem("PDN_TAXAMT"))), 2, TriState.UseDefault, TriState.UseDefault, TriState.False), CultureInfo.CurrentCulture))
        target.SetDataBoundString(7, Convert.ToString(FormatNumber(CDbl(If(IsDBNull(container.DataItem("pdn_disamt")), 0, container.DataItem("pdn_disamt"))), 2, TriState.UseDefault, TriState.UseDefault, TriState.False), CultureInfo.CurrentCulture))
        target.SetDataBoundString(8, Convert.ToString(FormatNumber(CDbl(If(IsDBNull(container.DataItem("ITN_MRP")), 0, container.DataItem("ITN_MRP"))), 2, TriState.UseDefault, TriState.UseDefault, TriState.False), CultureInfo.CurrentCulture))
        target.SetDataBoundString(9, Convert.ToString(FormatNumber(CDbl(If(IsDBNull(container.DataItem("value")), 0, container.DataItem("value"))), 2, TriState.UseDefault, TriState.UseDefault, TriState.False), CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Item template of rptDetailGRN; it adds one new bound literal to each item's container.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control70(ByVal __ctrl As Control)
        Dim literal As DataBoundLiteralControl = Me.__BuildControl__control71()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(literal)
    End Sub

    ''' <summary>
    ''' Footer of rptDetailGRN, writing only the closing table tag.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control72(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </table>" & vbCrLf & "                                "))
    End Sub

    ''' <summary>
    ''' Creates rptDetailGRN and wires header __BuildControl__control69, item
    ''' __BuildControl__control70 and footer __BuildControl__control72. The field is set before the
    ''' templates, so it refers to this instance from the start.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlrptDetailGRN() As Repeater
        Dim rpt As New Repeater()
        Me.rptDetailGRN = rpt
        rpt.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control69))
        rpt.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control70))
        rpt.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control72))
        rpt.ID = "rptDetailGRN"
        Return rpt
    End Function

    ''' <summary>
    ''' Wraps rptDetailGRN in the divdetailGRN div, using the same whitespace, repeater, whitespace
    ''' order as divdetailTGRN.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldivdetailGRN() As HtmlGenericControl
        Dim div As New HtmlGenericControl("div")
        Me.divdetailGRN = div
        div.ID = "divdetailGRN"
        Dim rpt As Repeater
        Dim parser As IParserAccessor = div
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        rpt = Me.__BuildControlrptDetailGRN()
        parser.AddParsedSubObject(rpt)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Return div
    End Function

    ''' <summary>
    ''' Header of the third repeater, taken from the resource slice at 59921. That is 57913 + 2008,
    ''' so it begins right where the rptDetailGRN header slice ends and runs 2066 characters,
    ''' through offset 61986.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control73(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(59921, 2066, True))
    End Sub

    ''' <summary>
    ''' Builds a row literal with 15 static and 14 bound strings. Statics 2, 4 and so on up to 12
    ''' end inside a title attribute, so even bound slots 2 to 12 fill a tooltip and the odd slot
    ''' after each fills that cell's text. Slots 0 and 1 fill the first two cells.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control75() As DataBoundLiteralControl
        Dim target As New DataBoundLiteralControl(15, 14)
        target.TemplateControl = Me
        target.SetStaticString(0, vbCrLf & vbCrLf & "                                    <tr id=""lstrow"">" & vbCrLf & "                                        <td style=""width:3%;text-align:center;padding-right:2px;"">" & vbCrLf & "                                            ")
        target.SetStaticString(1, vbCrLf & "                                            " & vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""width:20%;"" >" & vbCrLf & "                                         ")
        target.SetStaticString(2, vbCrLf & "                                        </td>" & vbCrLf & "                                      " & vbCrLf & "                                        <td style=""width:10%;text-align: right;"" title='")
        target.SetStaticString(3, "' > " & vbCrLf & "                                         ")
        target.SetStaticString(4, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td  style=""width:10%;text-align: right;"" title='")
        target.SetStaticString(5, "' >" & vbCrLf & "                                         ")
        target.SetStaticString(6, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""width:10%;text-align: right;"" title='")
        target.SetStaticString(7, "'>" & vbCrLf & "                                       ")
        target.SetStaticString(8, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""width:10%;text-align: right;"" title='")
        target.SetStaticString(9, "'>" & vbCrLf & "                                          ")
        target.SetStaticString(10, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""width:10%;text-align: right;"" title='")
        target.SetStaticString(11, "'>" & vbCrLf & "                                           ")
        target.SetStaticString(12, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""width:10%;text-align: right;"" title='")
        target.SetStaticString(13, "'>" & vbCrLf & "                                       ")
        target.SetStaticString(14, vbCrLf & "                                        </td>" & vbCrLf & "                                       " & vbCrLf & "                                    </tr>" & vbCrLf & "                                " & vbCrLf & "                            ")
        AddHandler target.DataBinding, AddressOf Me.__DataBind__control75
        Return target
    End Function

    ''' <summary>
    ''' Binds the third repeater's row through Me.Eval, which resolves the column against the data
    ''' item currently being bound. Eval throws InvalidOperationException when called outside a
    ''' data-binding context. A null result becomes an empty string through Convert.ToString.
    ''' </summary>
    Public Sub __DataBind__control75(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        ' The serial number is the zero-based ItemIndex plus 1, so the first row shows 1 and the
        ' tenth shows 10.
        target.SetDataBoundString(0, Convert.ToString(container.ItemIndex + 1, CultureInfo.CurrentCulture))
        target.SetDataBoundString(1, Convert.ToString(Me.Eval("ITC_DESC"), CultureInfo.CurrentCulture))
        ' Rate appears raw in both the tooltip (slot 2) and the cell (slot 3).
        target.SetDataBoundString(2, Convert.ToString(Me.Eval("QUN_RATE"), CultureInfo.CurrentCulture))
        target.SetDataBoundString(3, Convert.ToString(Me.Eval("QUN_RATE"), CultureInfo.CurrentCulture))
        ' The MRP tooltip keeps the raw value, while the cell text goes through formatRate.
        target.SetDataBoundString(4, Convert.ToString(Me.Eval("QUN_MRP"), CultureInfo.CurrentCulture))
        target.SetDataBoundString(5, Convert.ToString(formatRate(Me.Eval("QUN_MRP")), CultureInfo.CurrentCulture))
        ' Tax description and tax amount are each written raw into both tooltip and cell.
        target.SetDataBoundString(6, Convert.ToString(Me.Eval("TXC_DESC"), CultureInfo.CurrentCulture))
        target.SetDataBoundString(7, Convert.ToString(Me.Eval("TXC_DESC"), CultureInfo.CurrentCulture))
        target.SetDataBoundString(8, Convert.ToString(Me.Eval("QUN_TAXAMT"), CultureInfo.CurrentCulture))
        target.SetDataBoundString(9, Convert.ToString(Me.Eval("QUN_TAXAMT"), CultureInfo.CurrentCulture))
        ' Discount percent and discount amount pair a raw tooltip with FormatQty cell text.
        target.SetDataBoundString(10, Convert.ToString(Me.Eval("QUN_DISPER"), CultureInfo.CurrentCulture))
        target.SetDataBoundString(11, Convert.ToString(FormatQty(Me.Eval("QUN_DISPER")), CultureInfo.CurrentCulture))
        target.SetDataBoundString(12, Convert.ToString(Me.Eval("DiscAmount"), CultureInfo.CurrentCulture))
        target.SetDataBoundString(13, Convert.ToString(FormatQty(Me.Eval("DiscAmount")), CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Item template of the third repeater; it adds one bound row literal per item.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control74(ByVal __ctrl As Control)
        Dim literal As DataBoundLiteralControl = Me.__BuildControl__control75()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(literal)
    End Sub

    ''' <summary>
    ''' Footer of the third repeater, writing only the closing table tag.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control76(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </table>" & vbCrLf & "                                "))
    End Sub
End Class
End Namespace
