// The page's client script, run in jsdom on the page as the test site serves it (SCLERO_URL),
// with jQuery, the page's script and the ASP.NET AJAX scripts loaded as a browser loads them.
const { test } = require('node:test');
const assert = require('node:assert');
const { execFileSync } = require('node:child_process');
const { JSDOM, VirtualConsole } = require('jsdom');

const page = process.env.SCLERO_URL + '/EMR/ScleroPatientRecord.aspx';
const patientNo = 'JS' + Date.now().toString().slice(-8);
execFileSync('psql', ['-h', '127.0.0.1', '-p', process.env.SCLERO_PGPORT, '-U', 'postgres', '-d', 'sclero', '-q', '-v', 'ON_ERROR_STOP=1', '-v', 'pt=' + patientNo], {
    input: `INSERT INTO mrd_patient (ptc_ptno, ptc_ptname, ptc_gender, ptd_dob, ptc_loadd1, ptc_mobile)
            VALUES (:'pt', 'Meera Das', 'F', current_date - interval '40 years', 'Vazhuthacaud', '9000000001');
            INSERT INTO sclero_patient (pt_no, spn_courseno, spc_lftprescomplnt, spc_lftcolordoppler)
            VALUES (:'pt', 1, 'LLP', 'GSV reflux');`
});

async function open(query) {
    const dom = new JSDOM(await (await fetch(page + query)).text(), {
        url: page + query, runScripts: 'dangerously', resources: 'usable', pretendToBeVisual: true,
        virtualConsole: new VirtualConsole(),
        beforeParse(window) {
            window.said = [];
            window.alert = (message) => window.said.push(message);
            window.print = () => window.said.push('print');
            window.close = () => window.said.push('close');
        }
    });
    await new Promise((resolve) => dom.window.addEventListener('load', resolve));
    await new Promise((resolve) => setTimeout(resolve, 50)); // jQuery's ready handlers run just after load here
    // jsdom lacks a form's named access to its fields, which the postback script uses
    const form = dom.window.document.forms[0];
    for (const name of ['__EVENTTARGET', '__EVENTARGUMENT']) {
        Object.defineProperty(form, name, { get: () => form.elements.namedItem(name) });
    }
    dom.window.scrollTo = () => {};
    return dom.window;
}

async function until(check) {
    for (let i = 0; i < 100 && !check(); i++) {
        await new Promise((resolve) => setTimeout(resolve, 100));
    }
    assert.ok(check());
}

function click(window, selector) {
    window.document.querySelector(selector).click();
}

test('Enter in Patient ID looks the patient up without submitting the form', async () => {
    const window = await open('?CallFrom=MainMenu');
    const box = window.document.getElementById('txtPatient');
    box.value = patientNo.toLowerCase();
    const enter = new window.KeyboardEvent('keydown', { key: 'Enter', keyCode: 13, which: 13, bubbles: true, cancelable: true });
    assert.strictEqual(box.dispatchEvent(enter), false); // the form's own Enter submission is cancelled
    await until(() => window.document.getElementById('txtPatientName').value == 'Meera Das');
    assert.strictEqual(window.document.getElementById('txtPatient').value, patientNo);
});

test('a visit fills the header through the GetPatient page method and shows the visit date', async () => {
    const window = await open(`?CallFrom=OPD&Pt_No=${patientNo}&VisitNo=1&VisitDate=05/12/2026&DoCode=D01`);
    await until(() => window.document.getElementById('txtPatientName').value == 'Meera Das');
    assert.strictEqual(window.document.getElementById('txtAgeGender').value, '40 Y/F');
    assert.strictEqual(window.document.getElementById('txtAddress').value, 'Vazhuthacaud');
    assert.strictEqual(window.document.getElementById('txtMobileNo').value, '9000000001');
    assert.match(window.document.getElementById('divVisitNumber').textContent, /05\/12\/2026/);
});

test('BMI follows weight and height, and they take digits and one dot', async () => {
    const window = await open('?CallFrom=MainMenu');
    const $ = window.$;
    $('#txtWeight').val('70').trigger('input');
    $('#txtHeight').val('175').trigger('input');
    assert.strictEqual($('#txtBMI').val(), '22.86');
    assert.ok($('#txtBMI').prop('readOnly'));
    const press = (value, key) => window.numDotOnly({ key, target: { value } });
    assert.deepStrictEqual([press('7', '5'), press('7', '.'), press('7.5', '.'), press('7', 'a'), press('7', 'Backspace')],
        [true, true, false, false, true]);
});

test('Color Doppler and GenBack Yes enable their boxes, and clear and disable them when undone', async () => {
    const window = await open('?CallFrom=MainMenu');
    const $ = window.$;
    assert.ok($('#txtLColorDoppler').prop('disabled'));
    click(window, '#chkColorDoppler');
    assert.ok(!$('#txtLColorDoppler').prop('disabled') && !$('#txtRColorDoppler').prop('disabled'));
    $('#txtLColorDoppler').val('GSV reflux');
    click(window, '#chkColorDoppler');
    assert.ok($('#txtLColorDoppler').prop('disabled'));
    assert.strictEqual($('#txtLColorDoppler').val(), '');

    assert.ok($('#chkGenBack input').prop('disabled'));
    click(window, '#rbtlGenBack input[value="Y"]');
    assert.ok(!$('#chkGenBack_0').prop('disabled'));
    click(window, '#chkGenBack_0');
    click(window, '#rbtlGenBack input[value="N"]');
    assert.ok($('#chkGenBack_0').prop('disabled'));
    assert.ok(!$('#chkGenBack_0').prop('checked'));
});

test('each pair holds at most one tick', async () => {
    const window = await open('?CallFrom=MainMenu');
    const checked = (id) => window.document.getElementById(id).checked;
    for (const [first, second] of [['chkLeftLeg', 'chkRightLeg'], ['chkPOL', 'chkSTS'], ['chkSkinNeg', 'chkSkinPos'], ['chkfondoY', 'chkfondoN']]) {
        click(window, '#' + first);
        click(window, '#' + second);
        assert.deepStrictEqual([checked(first), checked(second)], [false, true]);
    }
    click(window, '#chkLeftLeg');
    assert.ok(checked('chkPOL') === false && checked('chkSTS') && checked('chkLeftLeg'));
});

test('New Course, Clear Item, Alt+S, Print and Close', async () => {
    const window = await open('?CallFrom=MainMenu');
    window.__doPostBack = (target) => window.said.push('post ' + target);
    window.document.forms[0].addEventListener('submit', () => window.said.push('submit'));
    click(window, '#btnNew');
    assert.strictEqual(window.document.getElementById('hidNewCourse').value, 'N');
    const footer = ['txtDate', 'txtFollowRemarks', 'txtInvgst', 'hidFootItemSlno'].map((id) => window.document.querySelector(`[id$="_${id}"]`));
    footer.forEach((box) => box.value = '1');
    click(window, '[id$="_imgclear"]');
    assert.deepStrictEqual(footer.map((box) => box.value), ['', '', '', '']);
    window.document.body.dispatchEvent(new window.KeyboardEvent('keydown', { key: 's', altKey: true, keyCode: 83, which: 83, bubbles: true }));
    window.document.getElementById('btnPrint').disabled = false;
    click(window, '#btnPrint');
    click(window, '#btnClose');
    assert.deepStrictEqual(window.said, ['post btSave', 'print', 'close']);
});

test('the server\'s warning and success messages reach the user, and date pickers are drawn', async () => {
    const window = await open('?CallFrom=MainMenu');
    assert.ok(window.document.getElementById('txtDOA').classList.contains('hasDatepicker'));
    window.document.getElementById('txtPatient').value = 'NOSUCHPATIENT';
    click(window, '#btnhide');
    await until(() => window.said.length == 1);
    assert.deepStrictEqual(window.said, ['Warning: No sch patient found!']);
    window.document.getElementById('txtPatient').value = patientNo;
    click(window, '#btnhide');
    await until(() => window.document.getElementById('txtPatientName').value == 'Meera Das');
    click(window, '#btSave');
    await until(() => window.said.length == 2);
    assert.strictEqual(window.said[1], 'Record saved successfully.');
});

test('after a partial postback the boxes take their states again and the aids still work', async () => {
    const window = await open('?CallFrom=MainMenu');
    const $ = window.$;
    window.document.getElementById('txtPatient').value = patientNo;
    click(window, '#btnhide');
    await until(() => window.document.getElementById('txtPatientName').value == 'Meera Das');
    // the course loaded has a Doppler finding: the server ticks the box, the script enables the text boxes
    assert.ok($('#chkColorDoppler').prop('checked'));
    assert.ok(!$('#txtLColorDoppler').prop('disabled'));
    assert.strictEqual($('#txtLColorDoppler').val(), 'GSV reflux');
    assert.ok(window.document.getElementById('txtDOA').classList.contains('hasDatepicker'));
    click(window, '#chkColorDoppler');
    assert.ok($('#txtLColorDoppler').prop('disabled'));
    $('#txtWeight').val('80').trigger('input');
    $('#txtHeight').val('160').trigger('input');
    assert.strictEqual($('#txtBMI').val(), '31.25');
});
