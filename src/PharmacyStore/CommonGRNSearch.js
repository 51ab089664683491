// Scripts of the Common Transaction Search page (CommonGRNSearch.aspx), called by its code-behind
// through RunScript and by its controls. The UpdatePanel's content is replaced on each partial
// postback, so rows and buttons are reached through the document.

// Page_Load's first call, on every load: hides the last warning and binds the buttons.
function set() {
    $('#divMessage').hide();
    $('#btnSearch').off('click').on('click', function () {
        $('#hidsearchtxt').val($('#txtsearch').val());
        $('#BtnSearchTemp').click();
    });
    $('#imgClear').off('click').on('click', clearVal);
}

// Turns the result tables into scrolling tables that fit their panels.
function SetDataTable() {
    $('#UpdatePanel table.display').each(function () {
        if (!$.fn.dataTable.isDataTable(this)) {
            $(this).DataTable({ paging: false, searching: false, info: false, ordering: false, scrollY: '60px', scrollCollapse: true });
        }
    });
}

// The date fields: a date picker, and today where they are empty.
function updateDates() {
    $('#txtDateFrom, #txtDateTo').datepicker({ dateFormat: 'dd/mm/yy' }).each(function () {
        if (this.value == '') {
            this.value = $.datepicker.formatDate('dd/mm/yy', new Date());
        }
    });
}

// Shows the fields that the "search by" needs: 0 item code, 1 item name (both within dates),
// otherwise a number.
function changeCombo() {
    var searchWise = $('#ddlsearchWise').val();
    var byItem = searchWise == '0' || searchWise == '1';
    $('#txtsearch').toggle(!byItem);
    $('#txtItemcode').toggle(searchWise == '0');
    $('#txtItemSearch').toggle(searchWise == '1');
    $('#txtDateFrom, #txtDateTo, #lblFromDate, #lblToDate').toggle(byItem);
}

// The "search by" list was filled anew: clears what was searched and shows its fields.
function changecombo2() {
    $('#txtsearch, #txtItemSearch, #txtItemcode, #hidItemSearch, #hidsearchtxt').val('');
    changeCombo();
}

function highlightRows(rows, attribute, value) {
    $(rows).removeClass('selected').filter(function () { return $(this).attr(attribute) == value; }).addClass('selected');
}

// Marks the document shown (hdnslno), its line shown (hdnitcode) and that item's issue line.
function highlighttd() {
    highlightRows('tr[data-slno]', 'data-slno', $('#hdnslno').val());
}

function highlighttdPur() {
    highlightRows('tr[data-docno]', 'data-itcode', $('#hdnitcode').val());
}

function highlighttdDet() {
    highlightRows('#divIssueDetail tr[data-itcode]', 'data-itcode', $('#hdnitcode').val());
}

function ShowError(title, message) {
    $('#divMessage').text(title + ': ' + message).show();
}

// A number typed with fewer than length digits is filled with leading zeros.
function GetNumber(field, length) {
    var value = $.trim(field.value);
    if (/^\d+$/.test(value) && value.length < length) {
        field.value = (new Array(length + 1).join('0') + value).slice(-length);
    }
}

// An item picked in the look-up (fieldId: txtItemSearch or txtItemcode): its code is searched.
function Item(value, fieldId) {
    $('#hidItemSearch').val(value);
}

// A document picked (its row or its view button) shows its lines; a line picked shows its details.
$(document).on('click', 'tr[data-slno]', function () {
    $('#hdnslno').val($(this).attr('data-slno'));
    $('#hidsupname').val($(this).attr('data-supname') || '');
    $('#btnsalesdisp').click();
});

$(document).on('click', 'tr[data-docno]', function () {
    var row = $(this);
    $.each(['docno', 'supname1', 'itcode', 'pdctype', 'pdcdocno', 'pdcdoctype'], function (index, name) {
        $('#hdn' + name).val(row.attr('data-' + name) || '');
    });
    $('#btnpurdisp').click();
});

// Alt+R searches, as the Search button says.
$(document).on('keydown', function (e) {
    if (e.altKey && (e.which == 82)) {
        $('#btnSearch').click();
        return false;
    }
});
