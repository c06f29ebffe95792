// Stand-in for the outside date-picker script that the page calls as NewCal(id, format);
// that script can't be had here. It opens the browser's own date picker beside the field and
// writes the chosen date into the field as dd/mm/yyyy.
function NewCal(id, format) {
    var field = document.getElementById(id);
    var picker = document.createElement('input');
    var parts = field.value.split('/');
    picker.type = 'date';
    if (parts.length === 3) {
        picker.value = parts[2] + '-' + parts[1] + '-' + parts[0];
    }
    picker.onchange = function () {
        var date = picker.value.split('-');
        if (date.length === 3) {
            field.value = date[2] + '/' + date[1] + '/' + date[0];
        }
        picker.blur();
    };
    picker.onblur = function () {
        if (picker.parentNode) {
            picker.parentNode.removeChild(picker);
        }
    };
    field.parentNode.insertBefore(picker, field.nextSibling);
    picker.focus();
    if (picker.showPicker) {
        picker.showPicker();
    }
}
