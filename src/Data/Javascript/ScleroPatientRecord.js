// Client script of the Sclero patient record page (EMR/ScleroPatientRecord.aspx).
// The form lives in an update panel: events are delegated to the document (bound once),
// and the states that hang on a tick are set again when a partial postback ends.

// Sets a state now, whenever the ticks of selector change, and after each partial postback.
function keepState(selector, setState) {
    $(document).off('change', selector).on('change', selector, setState);
    setState();
    if (window.Sys && Sys.WebForms) {
        Sys.WebForms.PageRequestManager.getInstance().add_endRequest(setState);
    }
}

// History: Gynae/Obs/GenBack Yes enables the relations list, No clears and disables it.
function checkHistory() {
    function setGenBack() {
        var yes = $('#rbtlGenBack input[value="Y"]').prop('checked');
        var relations = $('#chkGenBack input').prop('disabled', !yes);
        if (!yes) {
            relations.prop('checked', false);
        }
    }
    keepState('#rbtlGenBack input', setGenBack);
}

// Complaints: nothing to do on the client; the server asks for at least one.
function checkComplain() {
}

// Report: Color Doppler ticked enables its Lt./Rt. boxes, unticked clears and disables them.
function checkReport() {
    function setColorDoppler() {
        var ticked = $('#chkColorDoppler').prop('checked');
        var boxes = $('#txtLColorDoppler, #txtRColorDoppler').prop('disabled', !ticked);
        if (!ticked) {
            boxes.val('');
        }
    }
    keepState('#chkColorDoppler', setColorDoppler);
}

// Blood: nothing to do on the client.
function checkBlood() {
}

function Visit(visitDate) {
    if (visitDate) {
        $('#divVisitNumber').text('Visit Date: ' + visitDate);
    }
}

// The page as a whole: the patient header of a visit, Enter in Patient ID, BMI, one-of-two pairs, the follow-up
// footer's Clear Item, Alt+S for Save and the buttons.
function Calltype(callFrom) {
    $(document).off('.page')
        .on('keydown.page', '#txtPatient', function (e) {
            if (e.which == 13) {
                e.preventDefault();
                $('#btnhide').click();
            }
        })
        .on('input.page change.page', '#txtWeight, #txtHeight', setBMI)
        .on('click.page', '.chkLeg, .chkDrug, .chkskin, .chkfondo', function () {
            if (this.checked) {
                $('.' + this.className).not(this).prop('checked', false);
            }
        })
        .on('click.page', '[id$="_imgclear"]', function (e) {
            e.preventDefault();
            $(this).closest('tr').find('input').not(':image').val('');
        })
        .on('keydown.page', function (e) {
            if (e.altKey && e.which == 83) {
                e.preventDefault();
                $('#btSave').click();
            }
        })
        .on('click.page', '#btnNew', function () { $('#hidNewCourse').val('N'); })
        .on('click.page', '#btnPrint', function () { window.print(); })
        .on('click.page', '#btnClose', function () { window.close(); });
    if (callFrom != 'MainMenu') {
        $.ajax({
            type: 'POST',
            url: window.location.pathname + '/GetPatient',
            contentType: 'application/json; charset=utf-8',
            dataType: 'json',
            data: JSON.stringify({ paramData: { PtNo: $('#hidPatientNo').val() } }),
            success: function (result) {
                var patient = result.d;
                if (patient.RowStatus != 'Y') {
                    ShowError('Warning', 'No sch patient found!');
                    return;
                }
                $('#txtPatient').val(patient.PatientNo);
                $('#txtPatientName').val(patient.PatientName);
                $('#txtAgeGender').val(patient.AgeGender);
                $('#txtAddress').val(patient.Address);
                $('#txtMobileNo').val(patient.MobileNo);
            }
        });
    }
}

// BMI in kg/m2 from the weight in kg and the height in cm, two decimals.
function setBMI() {
    var weight = parseFloat($('#txtWeight').val());
    var height = parseFloat($('#txtHeight').val()) / 100;
    $('#txtBMI').val(weight > 0 && height > 0 ? (weight / (height * height)).toFixed(2) : '');
}

// Key press filter: digits and one dot; control keys pass.
function numDotOnly(e) {
    var key = e.key !== undefined ? e.key : String.fromCharCode(e.which || e.keyCode);
    if (key.length != 1 || /[0-9]/.test(key)) {
        return true;
    }
    return key == '.' && (e.target || e.srcElement).value.indexOf('.') < 0;
}

function ShowError(kind, message) {
    alert(kind + ': ' + message);
}

function ShowSuccess() {
    alert('Record saved successfully.');
}
