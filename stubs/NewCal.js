// Stand-in for the date-picker library whose NewCal(id, format) the page's markup calls; that library
// is outside code that no registry serves. It asks for a dd/mm/yyyy date, puts it into the box and
// raises the box's change event.
function NewCal(id, format) {
    var box = document.getElementById(id);
    var date = window.prompt('Date (dd/mm/yyyy)', box.value);
    if (date !== null) {
        box.value = date;
        box.dispatchEvent(new Event('change', { bubbles: true }));
    }
}
