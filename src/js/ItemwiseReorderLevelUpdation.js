// The page's client script: messages, digits only in the level boxes, focus after each load and
// partial postback, Select All, Save with Alt+S and Close. Events are delegated on document, so they
// keep working when the UpdatePanel replaces its content.

// Shows a message of the given type ('Info', 'Warning' or 'Error') at the top of the page.
function ShowError(type, message) {
    var div = document.getElementById('divErrorMessage');
    div.className = type;
    div.textContent = type + ': ' + message;
}

// The level boxes' onkeypress: lets only digits (and keys such as Enter) through.
function numbersonly(e) {
    var key = e.which || e.keyCode;
    return key < 32 || (key >= 48 && key <= 57);
}

// Called by ASP.NET AJAX after each load and partial postback: focuses what hidFocus names.
function pageLoad() {
    var selector = document.getElementById('hidFocus').value;
    var target = selector && document.querySelector(selector);
    if (target) {
        target.focus();
    }
}

document.addEventListener('click', function (e) {
    var target = e.target;
    if (target.matches('.SelAll input')) {
        var boxes = document.querySelectorAll('.chkboxClass input');
        for (var i = 0; i < boxes.length; i++) {
            boxes[i].checked = target.checked;
        }
    } else if (target.id === 'btnCancel' || target.id === 'btnWindowClose') {
        e.preventDefault();
        window.close();
    }
});

// Alt+S clicks the hidden Save button, which is there only while the entry panel is shown.
document.addEventListener('keydown', function (e) {
    var save = document.getElementById('btSave');
    if (e.altKey && e.keyCode === 83 && save) {
        e.preventDefault();
        save.click();
    }
});
