// Client script of the Radiology Report Return page. The update panel replaces its content on every
// search, so its controls are wired through handlers on the document.

function NumbersOnly(e) {
    var key = e.which || e.keyCode;
    return key < 32 || (key >= 48 && key <= 57);
}

function ShowError(title, message) {
    alert(title + '\n\n' + message);
}

function FromDatePicker() {
    $('#txtFromDate').datepicker({ dateFormat: 'dd/mm/yy', minDate: parseInt($('#hidBackDays').val(), 10) || null });
}

function ToDatePicker() {
    $('#txtToDate').datepicker({ dateFormat: 'dd/mm/yy' });
}

function CheckStatus(box) {
    $('#btSave').prop('disabled', $('#tbReports input[id*=chkSelect]:checked').length == 0);
}

$(document).ready(function () {
    FromDatePicker();
    ToDatePicker();
});

// The date fields show only for Patient Name, and typing is digits-only only for Bill#.
function FollowSearchType() {
    var type = $('#hidSearchType').val();
    $('#divDate').toggle(type == 'N');
    if (type == 'B')
        $('#txtSearchType').attr('onkeypress', 'return NumbersOnly(event);');
    else
        $('#txtSearchType').removeAttr('onkeypress');
}

// Called by ASP.NET AJAX after every load and partial postback: the server renders txtSearchType digits-only
// whatever the type, and Mono's CssStyleCollection.Remove leaves divDate hidden for Patient Name.
function pageLoad() {
    FollowSearchType();
}

$(document).on('change', '#cmbSearchType', function () {
    $('#hidSearchType').val($(this).val());
    $('#lblSearchType').text($(this).find('option:selected').text());
    $('#txtSearchType').val('');
    FollowSearchType();
});

$(document).on('click', '#tbReports input[id*=chkAll]', function () {
    $('#tbReports input[id*=chkSelect]').prop('checked', this.checked);
    CheckStatus(this);
});

$(document).on('click', '#btSave', function () {
    var data = [];
    $('#tbReports input[id*=chkSelect]:checked').each(function () {
        var row = $(this).closest('tr');
        var value = function (id) { return row.find('input[id*=' + id + '_]').val(); };
        data.push({
            bmcslno: value('hidBmcSlno'), bmccnt: value('hidBmcCnt'), pdcode: value('hidPdCode'), pdcodesub: value('hidPdCodeSub'),
            delby: $.trim(row.children('td').eq(9).text()), deltime: value('hidDelTime'), FlCode: value('hidFlCode'), scanNo: value('hdnScanNo')
        });
    });
    $.ajax({
        type: 'POST',
        url: 'RadiologyReportReturn.aspx/ReportReturn',
        contentType: 'application/json; charset=utf-8',
        dataType: 'json',
        data: JSON.stringify({ data: data }),
        success: function (result) {
            if (result.d == 'Success') {
                ShowError('Success', 'The reports are returned.');
                $('#btnrefresh').click();
            }
            else
                ShowError('Failure', 'The reports could not be returned.');
        },
        error: function () { ShowError('Failure', 'The reports could not be returned.'); }
    });
});
