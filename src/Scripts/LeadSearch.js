// The Lead Search page's own script: the warnings and the date picker that the code-behind calls.
function ShowError(title, message) {
    $('<div></div>').text(message).dialog({
        title: title,
        modal: true,
        buttons: { OK: function () { $(this).dialog('close'); } }
    });
}

function dateload() {
    $('#txtLeaddate').datepicker({ dateFormat: 'dd/mm/yy' });
}

$(function () {
    dateload();
    // The grid's page size: the 22px rows that fit in the results area, less the header and pager rows.
    $('#hidHeight').val(Math.floor($('#SearchListDiv').height() / 22) - 2);
});
