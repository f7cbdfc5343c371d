// Called by ASP.NET AJAX after every load and partial postback, so the lookups survive a Search.
function pageLoad() {
    BindLookup('#txtCategory', 'GetCategories', '#hdnCategory');
    BindLookup('#txtItemAlias', 'GetAliases', null);
    BindLookup('#txtItem', 'GetItems', '#hdnItemCode');
}

function BindLookup(box, method, codeField) {
    $(box).autocomplete({
        minLength: 1,
        source: function (request, response) {
            $.ajax({
                type: 'POST',
                url: 'ReagentStockNotification.aspx/' + method,
                data: JSON.stringify({ text: request.term }),
                contentType: 'application/json; charset=utf-8',
                dataType: 'json',
                success: function (result) { response(result.d); },
                error: function () { response([]); }
            });
        },
        select: function (event, ui) {
            if (codeField) $(codeField).val(ui.item.code);
        }
    }).on('input', function () {
        if ($(this).val() === '' && codeField) $(codeField).val('');
    });
}
