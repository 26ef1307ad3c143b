// Date pickers (jQuery UI) on the page's date boxes, class "textdate", as dd/mm/yyyy;
// drawn at load and again after each partial postback, which replaces the boxes.
function DrawDatePicker() {
    $('.textdate').datepicker({ dateFormat: 'dd/mm/yy', changeMonth: true, changeYear: true });
}

$(function () {
    DrawDatePicker();
    if (window.Sys && Sys.WebForms) {
        Sys.WebForms.PageRequestManager.getInstance().add_endRequest(DrawDatePicker);
    }
});
