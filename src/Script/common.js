// The site's shared script: jQuery, the message box (ShowError) and the date-and-time picker.
(function () {
    var base = top.basepath;
    document.write("<link rel='stylesheet' href='" + base + "/jquery/jquery-ui/jquery-ui.min.css'/>");
    document.write("<link rel='stylesheet' href='" + base + "/jquery/jquery-ui/jquery-ui-timepicker-addon.min.css'/>");
    document.write("<scr" + "ipt type='text/javascript' src='" + base + "/jquery/jquery.min.js'></scr" + "ipt>");
})();

// kind: Info, Warning or Error
function ShowError(kind, message) {
    var colours = { Info: '#2e7d32', Warning: '#b26a00', Error: '#c62828' };
    $('#ShowErrorBox').remove();
    $('<div id="ShowErrorBox" class="ShowError' + kind + '" title="Click to close"></div>')
        .text(message)
        .css({ position: 'fixed', top: '10px', left: '50%', transform: 'translateX(-50%)', zIndex: 2000, padding: '10px 20px',
            color: '#fff', background: colours[kind] || colours.Error, borderRadius: '4px', cursor: 'pointer' })
        .click(function () { $(this).remove(); })
        .appendTo('body');
}

// A date-and-time picker (dd/MM/yyyy hh:mm tt) on the page's enabled time fields.
function DrawDatetimePicker() {
    var attach = function () {
        $('#txttimestarted, #txttimenoticed, #txtreceiptdate').not(':disabled')
            .datetimepicker({ dateFormat: 'dd/mm/yy', timeFormat: 'hh:mm TT', controlType: 'select', oneLine: true });
    };
    if ($.timepicker) {
        attach();
    } else {
        $.ajax({ url: top.basepath + '/jquery/jquery-ui/jquery-ui-timepicker-addon.min.js', dataType: 'script', cache: true }).done(attach);
    }
}
