<%@ Page Language="VB" MasterPageFile="~/MasterPages/ClinicalMaster.Master" AutoEventWireup="false" CodeFile="CommonGRNSearch.aspx.vb" Inherits="PharmacyStore_CommonGRNSearch" %>

<asp:Content ID="Content1" ContentPlaceHolderID="ClinicalContent" runat="Server">

    <head runat="server">
        <title>Common Transaction Search</title>
        <link href="../CSS/EMRStyle.css" rel="stylesheet" type="text/css" />
        <link href="../CSS/EMRPatientRecord.css" rel="stylesheet" type="text/css" />
        <link href="../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css" rel="stylesheet"
            type="text/css" />
        <link href="../CSS/jquery-DT-pagination.css" rel="stylesheet" type="text/css" />

        <script type="text/javascript" language="javascript">
        function clearVal() {
            $('#txtsearch').val('');
            $('#txtItemcode, #txtItemSearch').val('');
            $('#txtDateFrom').val('<%= System.DateTime.Now.ToString("dd/MM/yyyy",System.Globalization.CultureInfo.InvariantCulture) %>');
            $('#txtDateTo').val('<%= System.DateTime.Now.ToString("dd/MM/yyyy",System.Globalization.CultureInfo.InvariantCulture) %>');
        }
        </script>
        <script type="text/javascript" language="javascript">
            $(document).ready(function() {
                $('body').on('focus', '.datepick', function() {
                    $('.datepick').datepicker();
                });
            });
            function getKeyCode(e) {
                var keycode;
                if (e == undefined)
                    return (event.keyCode);
                else
                    return (e.which);
            }

            function pageLoad(e) {
                $('#txtsearch').keyup(function(evt) {
                    var keyCode = getKeyCode(evt.keyCode);
                    var target;
                    if (evt.target)
                        target = evt.target;
                    else if (evt.srcElement)
                        target = evt.srcElement;

                    if (keyCode == 8) {
                        if (!target.readOnly) {
                            if (e.keyCode == 46 || e.keyCode == 8 || e.keyCode == 13 || e.keyCode == 9 || e.keyCode == 123) { } else {
                                document.getElementById('1#').focus();
                            }
                        }
                    }
                });

                $('[id*=txtItemcode]').keyup(function(evt) {
                    var code = getKeyCode(evt.keyCode);
                    var target;
                    if (evt.target)
                        target = evt.target;
                    else if (evt.srcElement)
                        target = evt.srcElement;

                    if (code == 8) {
                        if (!target.readOnly) {
                            if (e.keyCode == 46 || e.keyCode == 8 || e.keyCode == 13 || e.keyCode == 9 || e.keyCode == 123) { } else {
                                document.getElementById('txtItemcode').focus();
                            }
                        }
                    }
                });

                $('#txtItemcode, #txtItemSearch').autocomplete({
                    source: function(request, response) {
                        var sCurWord = request.term;
                        var RequestUrl = "";

                        switch (this.element[0].id) {
                        case "txtItemSearch":
                            RequestUrl = "PharmacyStoreAjaxRequest.aspx?ReqType=GetItemNameforCommonSearch&Word=" + escape(sCurWord.toUpperCase()) + "&stcode=" + '<%= Session("StoreCounter") %>';
                            break;
                        case "txtItemcode":
                            RequestUrl = "PharmacyStoreAjaxRequest.aspx?ReqType=GetItemCodeforCommonSearch&Word=" + escape(sCurWord.toUpperCase()) + "&stcode=" + '<%= Session("StoreCounter") %>';
                            break;
                        }

                        jQuery.ajax({
                            url: RequestUrl,
                            type: "POST",
                            dataType: "json",
                            contentType: "application/json; charset=utf-8",
                            processData: false,
                            data: "{}",
                            success: function(data) {
                                var result = $.map(data.d, function(item) { return { label: item.split("#")[1], val: item.split("#")[0] } });
                                response(result);
                            },

                            error: function(XMLHttpRequest, textStatus, errorThrown) {
                            }
                        });
                    },
                    minLength: 2,
                    select: function(event, ui) {
                        Item(ui.item.val, this.id);
                        ui.item.value = ui.item.label;
                        $(this).val(ui.item.value);
                        return false;
                    },
                    change: function(event, ui) {
                        var Items = $.trim($(this).val()).split('-');
                        if (Items.length <= 1) {
                            $(this).val('');
                        }
                        return false;
                    }
                });
            }
        </script>
    </head>
    <form id="frmGRNSearch" runat="server">
    <asp:ScriptManager ID="ScriptManager1" runat="server">
    </asp:ScriptManager>
    <asp:UpdateProgress ID="updateProgress1" runat="server">
        <ProgressTemplate>
                <div class="divLoadStatus" style="top: 40px">
                    Working...Please Wait...
                </div>
           </ProgressTemplate>
    </asp:UpdateProgress>
    <br />
    <div style="text-align: center">
        <table style="width: 90%; border-collapse: collapse; margin-right: 5px; height: 27px;
            margin-left: 5px" align="center">
            <tr>
                <td style="width: 100%" valign="top" align="center">
                    <div class="content-area" style="border-color: black; border-width: 1px; margin: 10px;">
                        <br />
                        <table style="width: 100%; table-layout: auto;">
                            <tr>
                                <td style="width: 30%;">
                                    <input type="hidden" id="hdnslno" runat="server" />
                                    <input id="hdnwisevalue" type="hidden" runat="server" />
                                    <input id="hidsearchtxt" type="hidden" runat="server" />
                                    <input id="hidsupname" type="hidden" runat="server" />
                                    <input id="hdndocno" type="hidden" runat="server" />
                                    <input id="hdntypewisevlue" type="hidden" runat="server" value="0" />
                                    <input id="hdnpdctype" type="hidden" runat="server" />
                                    <input id="hdnitcode" type="hidden" runat="server" />
                                    <input id="hdnitdetilcode" type="hidden" runat="server" />
                                    <input id="hdnpdcdocno" type="hidden" runat="server" />
                                    <input id="hdnpdcdoctype" type="hidden" runat="server" />
                                    <input id="hdnclick" type="hidden" runat="server" />
                                    <input id="hdnsupname1" type="hidden" runat="server" />
                                </td>
                            </tr>
                        </table>
                        <table style="width: 100%">
                            <tr>
                                <td style="width: 10%; text-align: center; background-color: #BEE1FF;" valign="top">
                                    <asp:DropDownList ID="ddlSearchType" runat="server" AutoPostBack="true"
                                        EnableViewState="true" Style="width: 10%;" TabIndex="1">
                                        <asp:ListItem Value="PendPO">Pending PO</asp:ListItem>
                                        <asp:ListItem>PO</asp:ListItem>
                                        <asp:ListItem Value="IndReq">Indent Requisition</asp:ListItem>
                                        <asp:ListItem>Quotation</asp:ListItem>
                                        <asp:ListItem Value="TmpGRN">Temporary GRN</asp:ListItem>
                                        <asp:ListItem>GRN</asp:ListItem>
                                    </asp:DropDownList>
                                </td>
                                <td style="width: 10%; text-align: center; background-color: #BEE1FF;" valign="top">
                                    <asp:DropDownList ID="ddlsearchWise" runat="server" Style="width: 10%;"
                                        TabIndex="2" AutoPostBack="True">
                                    </asp:DropDownList>
                                </td>
                                <td style="width: 10%; text-align: center; background-color: #BEE1FF;" valign="top">
                                    <input id="btnhidtype" type="button" runat="server" style="display: none; width: 10%;"
                                        tabindex="3" />
                                    <input type="button" id="btnsalesdisp" runat="server" style="display: none; width: 10%;" />
                                    <input type="button" id="btnpurdisp" runat="server" style="display: none; width: 10%;" />
                                    <input type="hidden" id="txthidSearchType" runat="server" />
                                    <input type="text" id="txtsearch" runat="server" autocomplete="off" class="Mandatory"
                                        style="width: 10%;" onblur="GetNumber(this,6);" />
                                    <input type="text" id="txtItemSearch" runat="server" class="Mandatory" autocomplete="off"
                                        style="width: 10%; display: none;" placeholder="Select Item" />
                                    <input type="text" id="txtItemcode" runat="server" autocomplete="off" class="Mandatory"
                                        style="width: 10%; display: none;" placeholder="Select Code" tabindex="4" />
                                    <input type="hidden" id="hidItemSearch" runat="server" />
                                    <input type="text" id="txtDateFrom" runat="server" style="width: 15%; display: none"
                                        placeholder="Date From" tabindex="5" />
                                </td>
                                <td style="text-align: center; background-color: #BEE1FF;" valign="top">
                                    <input type="text" id="txtDateTo" runat="server" style="width: 15%; display: none"
                                        placeholder="Date To" tabindex="6" />
                                </td>
                                <td style="text-align: center; background-color: #BEE1FF;" valign="top">
                                    <input type="button" id="BtnSearchTemp" runat="server" style="display: none;"
                                        accesskey="r" />
                                </td>
                                <td style="text-align: center; background-color: #BEE1FF; width: 28%" valign="top">
                                    <input type="button" id="imgClear" value="Clear [Alt+C]" class="NewButton" tabindex="8"
                                        accesskey="C" runat="server" />
                                    <input type="button" id="btnClearTemp" runat="server" style="display: none;"
                                        accesskey="c" tabindex="8" />
                                </td>
                                <td style="width: 30%;">
                                </td>
                            </tr>
                        </table>
                        <div id="divHead" runat="server" class="SubText">Pending Requests</div>
                        <div style="text-align: left">
                            <asp:Literal runat="server" ID="ltrdata"></asp:Literal>
                        </div>
                        <br />
                        <asp:Button ID="BtnSearch" runat="server" CausesValidation="False" Visible="False" />
                    </div>
                </td>
            </tr>
        </table>
        <br />
    </div>
    </form>
    <div id="modalDialog">
    </div>
</asp:Content>
