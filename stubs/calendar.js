// Stand-in for the date-picker library that the laundry pages call as NewCal(id, format); the real one
// is outside code. NewCal opens a month under the field; picking a day writes it as dd/mm/yyyy into the
// field and raises the field's change event. Only the dd/mm/yyyy form is written, whatever the format.
function NewCal(id, format) {
    var field = document.getElementById(id);
    var old = document.getElementById('NewCalPicker');
    if (old) old.parentNode.removeChild(old);
    var parts = /^(\d{2})\/(\d{2})\/(\d{4})$/.exec(field.value);
    var shown = parts ? new Date(+parts[3], parts[2] - 1, 1) : new Date();
    shown.setDate(1);
    var picker = document.createElement('div');
    picker.id = 'NewCalPicker';
    var box = field.getBoundingClientRect();
    picker.style.cssText = 'position:absolute;z-index:1000;background:#fff;border:1px solid #888;padding:4px;font:12px sans-serif;' +
        'left:' + (box.left + window.scrollX) + 'px;top:' + (box.bottom + window.scrollY) + 'px';
    document.body.appendChild(picker);

    function two(n) { return (n < 10 ? '0' : '') + n; }

    function draw() {
        var year = shown.getFullYear(), month = shown.getMonth();
        var html = '<div style="text-align:center"><button type="button" data-move="-1">&lt;</button> ' +
            two(month + 1) + '/' + year + ' <button type="button" data-move="1">&gt;</button>' +
            ' <button type="button" data-move="0">x</button></div><table><tr>';
        var first = new Date(year, month, 1).getDay();
        var days = new Date(year, month + 1, 0).getDate();
        for (var blank = 0; blank < first; blank++) html += '<td></td>';
        for (var day = 1; day <= days; day++) {
            html += '<td><button type="button" data-day="' + day + '">' + day + '</button></td>';
            if ((first + day) % 7 === 0) html += '</tr><tr>';
        }
        picker.innerHTML = html + '</tr></table>';
    }

    picker.onclick = function (e) {
        var target = e.target;
        if (target.hasAttribute('data-day')) {
            field.value = two(+target.getAttribute('data-day')) + '/' + two(shown.getMonth() + 1) + '/' + shown.getFullYear();
            picker.parentNode.removeChild(picker);
            field.dispatchEvent(new Event('change', { bubbles: true }));
        } else if (target.getAttribute('data-move') === '0') {
            picker.parentNode.removeChild(picker);
        } else if (target.hasAttribute('data-move')) {
            shown.setMonth(shown.getMonth() + +target.getAttribute('data-move'));
            draw();
        }
    };
    draw();
}
