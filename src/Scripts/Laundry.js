// The uniform request page's client code: its messages, the date picker, digits-only
// quantities and the pickers that fill the hidden ids.
function ShowError(title, message) {
    $('<div></div>').text(message).dialog({
        title: title, modal: true,
        buttons: { OK: function () { $(this).dialog('close'); } }
    });
}

// The format is .NET's (dd/MM/yyyy); jQuery UI writes the same as dd/mm/yy.
function NewCal(id, format) {
    var input = $('#' + id);
    if (!input.hasClass('hasDatepicker'))
        input.datepicker({ dateFormat: format.replace('MM', 'mm').replace('yyyy', 'yy') });
    input.datepicker('show');
}

function numOnly(e) {
    var code = e.which || e.keyCode;
    return code < 32 || (code >= 48 && code <= 57);
}

// A text box that picks from one list of the lookup handler: a pick fills the hidden id,
// typing after it clears the id.
function picker(text, hidden, list, picked) {
    text.autocomplete({
        source: function (request, response) {
            $.getJSON('UniformLookup.ashx', { list: list, term: request.term }, response);
        },
        select: function (event, ui) {
            text.val(ui.item.value);
            hidden.val(ui.item.id);
            if (picked) picked();
            return false;
        }
    }).on('input', function () { hidden.val(''); });
}

// ASP.NET AJAX calls pageLoad after the first load and after each UpdatePanel refresh.
function pageLoad() {
    picker($('#txtName'), $('#HidReqById'), 'employee');
    picker($('#txtDepartment'), $('#hidDepartmentId'), 'department', function () { $('#btnLoadEmployes').click(); });
    $('input[name$="$txtItem"]').each(function () {
        picker($(this), $('input[name="' + this.name.replace(/txtItem$/, 'hidItemCode') + '"]'), 'item');
    });
}
