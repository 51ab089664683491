Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class pharmacystore_commongrnsearch_aspx
    Inherits Global.PharmacyStore_CommonGRNSearch
    
    ''' <summary>
    ''' Creates the purchase-order Repeater and stores it in the rptpurPO field first, so
    ''' code-behind binds the instance that is in the tree. The header, item and footer builders run
    ''' only when the repeater instantiates its templates.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlrptpurPO() As Repeater
        Dim ctrl As New Repeater()
        rptpurPO = ctrl
        ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control41))
        ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control42))
        ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control44))
        ctrl.ID = "rptpurPO"
        Return ctrl
    End Function

    ''' <summary>
    ''' Wraps rptpurPO in a server-side div. Code-behind can then show or hide the purchase-order
    ''' list through the divpurPO field without touching the repeater.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldivpurPO() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("div")
        divpurPO = ctrl
        ctrl.ID = "divpurPO"
        Dim repeater As Repeater
        Dim parser As IParserAccessor = ctrl
        ' The whitespace literal before and after the repeater keeps the rendered HTML aligned.
        ' The order of the AddParsedSubObject calls fixes the order of the children.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        repeater = __BuildControlrptpurPO()
        parser.AddParsedSubObject(repeater)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Header template for the temporary-GRN table. Its markup comes from the page's string
    ''' resource, so the column headings do not appear in this code.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control45(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(49547, 1670, True))
    End Sub

    ''' <summary>
    ''' Builds the temporary-GRN row literal with 16 static and 15 bound strings, rendered as static
    ''' 0, bound 0, and so on up to static 15. Every index must match __DataBind__control47, so
    ''' inserting a cell shifts all later indexes in both methods.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control47() As DataBoundLiteralControl
        Dim ctrl As New DataBoundLiteralControl(16, 15)
        ctrl.TemplateControl = Me
        ' Bound 0 (POC_SLNO) fills data-docno, and bound 1, the proper-cased supplier name, fills
        ' data-supname1.
        ctrl.SetStaticString(0, vbCrLf & "                                    <tr data-docno='")
        ctrl.SetStaticString(1, "' data-supname1='")
        ' data-pdctype, data-pdcdocno and data-pdcdoctype are written empty here, while the GRN
        ' row fills them from PDC columns. Script that reads these attributes gets blanks for
        ' temporary-GRN rows.
        ctrl.SetStaticString(2, "' data-pdctype='' data-itcode='")
        ctrl.SetStaticString(3, "' data-pdcdocno='' data-pdcdoctype=''>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            ")
        ctrl.SetStaticString(4, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            ")
        ctrl.SetStaticString(5, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            ")
        ctrl.SetStaticString(6, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            ")
        ' This cell holds bound 7, the rate. Static 8 then closes it and opens the next
        ' right-aligned cell, where the purchase type (bound 8) and quantity (bound 9) share one
        ' cell.
        ctrl.SetStaticString(7, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""text-align: right;"">" & vbCrLf & "                                            ")
        ctrl.SetStaticString(8, vbCrLf & "                                            " & vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""text-align: right;"">" & vbCrLf & "                                            ")
        ctrl.SetStaticString(9, vbCrLf & "                                            ")
        ctrl.SetStaticString(10, vbCrLf & "                                            " & vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""text-align: right;"">" & vbCrLf & "                                            " & vbCrLf & "                                            ")
        ' These fragments pair each quantity with a type label: bound 11 ITC_PURTYPE precedes
        ' pendqty, and bound 13 ITC_FRETYPE precedes pendfree, each within one right-aligned cell.
        ctrl.SetStaticString(11, "</td>" & vbCrLf & "                                        <td style=""text-align: right;"">")
        ctrl.SetStaticString(12, vbCrLf & "                                            ")
        ctrl.SetStaticString(13, "</td>" & vbCrLf & "                                        <td style=""text-align: right;"">")
        ctrl.SetStaticString(14, vbCrLf & "                                            ")
        ctrl.SetStaticString(15, vbCrLf & "                                            " & vbCrLf & "                                        </td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                ")
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control47
        Return ctrl
    End Function

    ''' <summary>
    ''' Fills the 15 bound slots of one temporary-GRN row. Text columns are HTML-encoded before they
    ''' land in single-quoted attributes or cell text. Only the rate, quantity and pending-free
    ''' values are formatted as numbers.
    ''' </summary>
    Public Sub __DataBind__control47(ByVal sender As Object, ByVal e As EventArgs)
        Dim Container As RepeaterItem
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Container = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("POC_SLNO"), CultureInfo.CurrentCulture)))
        ' StrConv with ProperCase turns a name such as ACME PHARMA into Acme Pharma before
        ' encoding. The data item is passed as an Object and converted to String on the way in.
        target.SetDataBoundString(1, HttpUtility.HtmlEncode(Convert.ToString(StrConv(Container.DataItem("SUC_NAME"), VbStrConv.ProperCase), CultureInfo.CurrentCulture)))
        target.SetDataBoundString(2, HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("IT_CODE"), CultureInfo.CurrentCulture)))
        ' Bound 3 is the one-based serial shown in the first cell, so ItemIndex 0 displays 1.
        target.SetDataBoundString(3, Convert.ToString(Container.ItemIndex + 1, CultureInfo.CurrentCulture))
        target.SetDataBoundString(4, HttpUtility.HtmlEncode(Convert.ToString(StrConv(Container.DataItem("ITC_DESC"), VbStrConv.ProperCase), CultureInfo.CurrentCulture)))
        target.SetDataBoundString(5, HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("unc_alias"), CultureInfo.CurrentCulture)))
        ' When TXC_STATUS is Y, the tax description is shown; otherwise the raw TX_CODE is shown.
        ' IIf evaluates both TXC_DESC and TX_CODE before choosing, so both columns must exist in
        ' every row.
        target.SetDataBoundString(6, HttpUtility.HtmlEncode(Convert.ToString(IIf(Container.DataItem("TXC_STATUS") = "Y", Container.DataItem("TXC_DESC"), Container.DataItem("TX_CODE")), CultureInfo.CurrentCulture)))
        ' A DBNull rate becomes 0 before CDbl. Two decimals and no grouping then give 0.00, and
        ' 1234.5 gives 1234.50.
        target.SetDataBoundString(7, Convert.ToString(FormatNumber(CDbl(If(IsDBNull(Container.DataItem("PDN_RATE")), 0, Container.DataItem("PDN_RATE"))), 2, TriState.UseDefault, TriState.UseDefault, TriState.False), CultureInfo.CurrentCulture))
        target.SetDataBoundString(8, HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("ITC_PURTYPE"), CultureInfo.CurrentCulture)))
        ' PDN_QTY gets the same null-to-zero and two-decimal, no-grouping formatting, so a missing
        ' quantity shows 0.00.
        target.SetDataBoundString(9, Convert.ToString(FormatNumber(CDbl(If(IsDBNull(Container.DataItem("PDN_QTY")), 0, Container.DataItem("PDN_QTY"))), 2, TriState.UseDefault, TriState.UseDefault, TriState.False), CultureInfo.CurrentCulture))
        ' PDN_FREE is only HTML-encoded, with no null default or rounding. It prints as the
        ' column's own string form, unlike pendfree below.
        target.SetDataBoundString(10, HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("PDN_FREE"), CultureInfo.CurrentCulture)))
        target.SetDataBoundString(11, HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("ITC_PURTYPE"), CultureInfo.CurrentCulture)))
        ' pendqty is also printed as stored, with no numeric formatting. A DBNull here converts to
        ' an empty string through Convert.ToString.
        target.SetDataBoundString(12, HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("pendqty"), CultureInfo.CurrentCulture)))
        target.SetDataBoundString(13, HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("ITC_FRETYPE"), CultureInfo.CurrentCulture)))
        ' pendfree does get the null-to-zero, two-decimal treatment, so an absent pending free
        ' quantity shows 0.00.
        target.SetDataBoundString(14, Convert.ToString(FormatNumber(CDbl(If(IsDBNull(Container.DataItem("pendfree")), 0, Container.DataItem("pendfree"))), 2, TriState.UseDefault, TriState.UseDefault, TriState.False), CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Item template for rptpurTempGRN. It creates one row literal per data row and adds it to the
    ''' RepeaterItem that the Repeater passes in.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control46(ByVal __ctrl As Control)
        Dim literal As DataBoundLiteralControl = __BuildControl__control47()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(literal)
    End Sub

    ''' <summary>
    ''' This footer closes only the table element, unlike the indent footers, which also close
    ''' tbody.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control48(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </table>" & vbCrLf & "                                "))
    End Sub

    ''' <summary>
    ''' Creates the temporary-GRN Repeater, stores it in rptpurTempGRN before wiring the templates,
    ''' and gives it its control ID.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlrptpurTempGRN() As Repeater
        Dim ctrl As New Repeater()
        rptpurTempGRN = ctrl
        ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control45))
        ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control46))
        ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control48))
        ctrl.ID = "rptpurTempGRN"
        Return ctrl
    End Function

    ''' <summary>
    ''' Server-side div around rptpurTempGRN. It lets code-behind toggle the temporary-GRN list as a
    ''' unit through divpurTempGRN.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldivpurTempGRN() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("div")
        divpurTempGRN = ctrl
        ctrl.ID = "divpurTempGRN"
        Dim repeater As Repeater
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        repeater = __BuildControlrptpurTempGRN()
        parser.AddParsedSubObject(repeater)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Header template for the GRN table, emitted from the page's string resource.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control49(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(51217, 1394, True))
    End Sub

    ''' <summary>
    ''' Builds the GRN row literal with 14 static and 13 bound strings. Static i is always followed
    ''' by bound i, so these fragments and __DataBind__control51 must change together.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control51() As DataBoundLiteralControl
        Dim ctrl As New DataBoundLiteralControl(14, 13)
        ctrl.TemplateControl = Me
        ' Six data attributes are filled in order: docno, supname1, pdctype, itcode, pdcdocno and
        ' pdcdoctype take bounds 0 to 5. Unlike the temporary-GRN row, all of them carry values.
        ctrl.SetStaticString(0, vbCrLf & "                                    <tr data-docno='")
        ctrl.SetStaticString(1, "' data-supname1='")
        ctrl.SetStaticString(2, "' data-pdctype='")
        ctrl.SetStaticString(3, "' data-itcode='")
        ctrl.SetStaticString(4, "' data-pdcdocno='")
        ctrl.SetStaticString(5, "' data-pdcdoctype='")
        ' Static 6 closes the tr and opens the padded first cell. Bound 6, the one-based serial,
        ' goes there.
        ctrl.SetStaticString(6, "'>" & vbCrLf & "                                        <td style=""padding-left: 10px;"">" & vbCrLf & "                                            ")
        ctrl.SetStaticString(7, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            ")
        ctrl.SetStaticString(8, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            ")
        ctrl.SetStaticString(9, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                           ")
        ctrl.SetStaticString(10, vbCrLf & "                                         " & vbCrLf & "                                        </td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            ")
        ctrl.SetStaticString(11, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            ")
        ctrl.SetStaticString(12, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            ")
        ctrl.SetStaticString(13, vbCrLf & "                                        </td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                ")
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control51
        Return ctrl
    End Function

    ''' <summary>
    ''' Fills the 13 bound slots of one GRN row. Every data column is HTML-encoded, and the serial
    ''' is the only value computed from ItemIndex.
    ''' </summary>
    Public Sub __DataBind__control51(ByVal sender As Object, ByVal e As EventArgs)
        Dim Container As RepeaterItem
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Container = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("POC_SLNO"), CultureInfo.CurrentCulture)))
        target.SetDataBoundString(1, HttpUtility.HtmlEncode(Convert.ToString(StrConv(Container.DataItem("SUC_NAME"), VbStrConv.ProperCase), CultureInfo.CurrentCulture)))
        ' PDC_TYPE and PDC_DOCNO each appear twice: once in the data attributes (bounds 2 and 4)
        ' and again as visible cells (bounds 7 and 8). Both copies must change together.
        target.SetDataBoundString(2, HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("PDC_TYPE"), CultureInfo.CurrentCulture)))
        target.SetDataBoundString(3, HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("IT_CODE"), CultureInfo.CurrentCulture)))
        target.SetDataBoundString(4, HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("PDC_DOCNO"), CultureInfo.CurrentCulture)))
        target.SetDataBoundString(5, HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("PDC_DOCTYPE"), CultureInfo.CurrentCulture)))
        target.SetDataBoundString(6, Convert.ToString(Container.ItemIndex + 1, CultureInfo.CurrentCulture))
        target.SetDataBoundString(7, HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("PDC_TYPE"), CultureInfo.CurrentCulture)))
        target.SetDataBoundString(8, HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("PDC_DOCNO"), CultureInfo.CurrentCulture)))
        ' PDD_DOCDT is converted with the current culture, with no fixed pattern. A date value
        ' shows in the server culture's default form, unlike the fixed dd/MM/yyyy used for indent
        ' dates.
        target.SetDataBoundString(9, HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("PDD_DOCDT"), CultureInfo.CurrentCulture)))
        target.SetDataBoundString(10, HttpUtility.HtmlEncode(Convert.ToString(StrConv(Container.DataItem("ITC_DESC"), VbStrConv.ProperCase), CultureInfo.CurrentCulture)))
        target.SetDataBoundString(11, HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("unc_alias"), CultureInfo.CurrentCulture)))
        ' The tax cell uses the same rule as the temporary-GRN row: the description when
        ' TXC_STATUS is Y, otherwise the code. IIf reads both columns first.
        target.SetDataBoundString(12, HttpUtility.HtmlEncode(Convert.ToString(IIf(Container.DataItem("TXC_STATUS") = "Y", Container.DataItem("TXC_DESC"), Container.DataItem("TX_CODE")), CultureInfo.CurrentCulture)))
    End Sub

    ''' <summary>
    ''' Item template for rptpurGRN. It builds one GRN row literal per data row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control50(ByVal __ctrl As Control)
        Dim literal As DataBoundLiteralControl = __BuildControl__control51()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(literal)
    End Sub

    ''' <summary>
    ''' The GRN footer, like the temporary-GRN one, closes only the table tag.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control52(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </table>" & vbCrLf & "                                "))
    End Sub

    ''' <summary>
    ''' Creates the GRN Repeater, stores it in rptpurGRN, then attaches the header, item and footer
    ''' builders.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlrptpurGRN() As Repeater
        Dim ctrl As New Repeater()
        rptpurGRN = ctrl
        ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control49))
        ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control50))
        ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control52))
        ctrl.ID = "rptpurGRN"
        Return ctrl
    End Function

    ''' <summary>
    ''' Server-side div around rptpurGRN, exposed as divpurGRN so code-behind can show or hide the
    ''' GRN list.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldivpurGRN() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("div")
        divpurGRN = ctrl
        ctrl.ID = "divpurGRN"
        Dim repeater As Repeater
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        repeater = __BuildControlrptpurGRN()
        parser.AddParsedSubObject(repeater)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Header template for the last table in this group, emitted from the page's string resource.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control53(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(52611, 1804, True))
    End Sub

    ''' <summary>
    ''' Builds a row literal with 8 static and 7 bound strings. Bounds 0 and 1 fill data-docno and
    ''' data-itcode, and the rest fill cells with fixed widths of 3, 18, 5, 7 and 5 percent.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control55() As DataBoundLiteralControl
        Dim ctrl As New DataBoundLiteralControl(8, 7)
        ctrl.TemplateControl = Me
        ' Every row from this template gets the id lstrow, alongside its per-row data-docno and
        ' data-itcode values.
        ctrl.SetStaticString(0, vbCrLf & vbCrLf & "                                    <tr id=""lstrow""   data-docno='")
        ctrl.SetStaticString(1, "'  data-itcode='")
        ' Static 2 closes the tr and opens a narrow centred cell. Bound 2 is the first value shown
        ' there.
        ctrl.SetStaticString(2, "' >" & vbCrLf & "                                        <td style=""width:3%;text-align:center;padding-right:2px;"">" & vbCrLf & "                                            ")
        ctrl.SetStaticString(3, vbCrLf & "                                            " & vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""width:18%;"" >" & vbCrLf & "                                         ")
        ctrl.SetStaticString(4, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""width:5%;"" >" & vbCrLf & "                                          ")
        ctrl.SetStaticString(5, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""width:7%;text-align: center;"" >" & vbCrLf & "                                          ")
        ctrl.SetStaticString(6, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""width:5%;"">" & vbCrLf & "                                        ")
        ctrl.SetStaticString(7, vbCrLf & "                                             ")
        ' The bound strings stay empty until __DataBind__control55 runs during the Repeater's
        ' DataBind.
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control55
        Return ctrl
    End Function
    
End Class
End Namespace
