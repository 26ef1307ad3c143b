Imports System.Web.HttpContext
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports System.Web.Script.Serialization
Imports System
Imports System.Collections.Generic

Partial Class EMR_ScleroPatientRecord
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState
    ''' <summary>
    ''' Shared helper the page uses to register client scripts, parse and format dd/MM/yyyy dates,
    ''' and write exception messages to the log file.
    ''' </summary>
    Dim objGenFun As New GenFunction

    ''' <summary>
    ''' Runs only on the first request. It binds an empty follow-up grid, then picks the mode from
    ''' the CallFrom query value. "MainMenu" shows the patient search box and waits for a number to
    ''' be typed. Any other caller passes Pt_No, and optionally VisitNo, IPNo, DoCode and VisitDate,
    ''' in the query string, so the record loads at once. Postbacks skip all of this and keep the
    ''' control state the page restores.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            ' Bound first so the repeater renders its footer entry row even when no record exists.
            ' LoadScleroPatData may rebind it with stored rows afterwards.
            LoadFollowUp()
            If Request("CallFrom") = "MainMenu" Then
                objGenFun.RunScript(Me, "$('#divPatient').show();", True)
                objGenFun.RunScript(Me, "$('#txtPatient').focus();", True)
            Else
                objGenFun.RunScript(Me, "$('#divPatient').hide();", True)
                ' No search box in this mode, so LoadScleroPatData reads the patient number from
                ' Request("Pt_No").
                LoadScleroPatData()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Binds the repeater to a table with no rows but the same five columns that
    ''' rptFollowup_ItemCommand rebuilds, so only the header and footer templates render. ClearData
    ''' and LoadScleroPatData call it to reset the follow-up list when there is no stored course.
    ''' </summary>
    Sub LoadFollowUp()
        Dim dt As New DataTable
        dt.Columns.Add("SlNo")
        dt.Columns.Add("FollowupDate")
        dt.Columns.Add("Remarks")
        dt.Columns.Add("Investigation")
        dt.Columns.Add("IsRemoved")
        rptFollowup.DataSource = dt
        rptFollowup.DataBind()
    End Sub

    ''' <summary>
    ''' Handles the patient search in MainMenu mode. PatientNumberConvert normalises the typed
    ''' number, the header boxes are filled from the first row of GetPatientDetails, and the
    ''' sclerotherapy record for that number is then loaded. An empty search box does nothing. An
    ''' empty converted number clears the form and shows a warning.
    ''' </summary>
    Protected Sub btnhide_ServerClick(sender As Object, e As EventArgs) Handles btnhide.ServerClick
        Dim objMrd As New Cylaza.Mediware.CAS.Domain.MRDPatientLinkingBLL
        Dim dtPatDetails As New DataTable
        Dim objPat As New Cylaza.Mediware.CAS.Domain.PatientBLL
        Dim PatientNo As String = ""
        Dim Address As String = ""
        Dim Gender As String = ""

        If txtPatient.Value <> "" Then
            PatientNo = objPat.PatientNumberConvert(txtPatient.Value)

            If PatientNo <> "" Then
                dtPatDetails = objMrd.GetPatientDetails(PatientNo)
                If dtPatDetails IsNot Nothing Then
                    If dtPatDetails.Rows.Count > 0 Then
                        ' ClearData also empties txtPatient, so the converted number is written
                        ' back on the next line. In MainMenu mode LoadScleroPatData reads the
                        ' number from txtPatient.
                        ClearData()
                        Dim row As DataRow = dtPatDetails.Rows(0)
                        txtPatient.Value = PatientNo
                        If IsDBNull(row("ptc_ptname")) = False Then
                            txtPatientName.Value = row("ptc_ptname")
                        Else
                            txtPatientName.Value = ""
                        End If
                        ' Gender is kept in a local so it can be joined with age. If age is null,
                        ' the age/gender box stays empty as ClearData left it.
                        If IsDBNull(row("Gender")) = False Then
                            Gender = row("Gender")
                        End If
                        If IsDBNull(row("age")) = False Then
                            txtAgeGender.Value = row("age") & "/" & Gender
                        End If
                        ' Address lines are joined with commas in order 1 to 4, skipping null
                        ' lines. For example "A", "B", null, "D" gives "A,B,D".
                        If IsDBNull(row("PTC_LOADD1")) = False Then
                            Address = row("PTC_LOADD1")
                        End If
                        If IsDBNull(row("PTC_LOADD2")) = False Then
                            Address = Address & "," & row("PTC_LOADD2")
                        End If
                        If IsDBNull(row("PTC_LOADD3")) = False Then
                            Address = Address & "," & row("PTC_LOADD3")
                        End If
                        If IsDBNull(row("PTC_LOADD4")) = False Then
                            Address = Address & "," & row("PTC_LOADD4")
                        End If
                        txtAddress.Value = Address
                        If IsDBNull(row("PTC_MOBILE")) = False Then
                            txtMobileNo.Value = row("PTC_MOBILE")
                        End If

                    End If
                End If
                ' Runs whenever the converted number is non-empty, even if GetPatientDetails
                ' returned no row, so a stored record can still load without header details.
                LoadScleroPatData()
            Else
                ClearData()
                RunScript("ShowError('Warning','No sch patient found!')", True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Page method for client-side lookups. It reads "PtNo" from the posted dictionary, converts
    ''' it, and returns a flat string dictionary. RowStatus is "Y" when a row was found and "N" when
    ''' the lookup returned an empty table. If the lookup returned Nothing, the dictionary comes
    ''' back empty with no RowStatus. Keys for null Gender, age or mobile columns are left out
    ''' rather than sent empty. PatientName and Address are present whenever RowStatus is "Y".
    ''' </summary>
    <System.Web.Services.WebMethod()>
    Public Shared Function GetPatient(paramData As Dictionary(Of String, String)) As Dictionary(Of String, String)
        Dim objMrd As New Cylaza.Mediware.CAS.Domain.MRDPatientLinkingBLL
        Dim dtPatDetails As New DataTable
        Dim objPat As New Cylaza.Mediware.CAS.Domain.PatientBLL
        Dim PatientNo As String = ""
        Dim Address As String = ""
        Dim PatientDetails As Dictionary(Of String, String)

        ' If the posted dictionary has no "PtNo" key, the indexer throws KeyNotFoundException, and
        ' this method does not catch it.
        PatientNo = objPat.PatientNumberConvert(paramData("PtNo"))
        dtPatDetails = objMrd.GetPatientDetails(PatientNo)
        PatientDetails = New Dictionary(Of String, String)
        If dtPatDetails IsNot Nothing Then
            If dtPatDetails.Rows.Count > 0 Then
                Dim row As DataRow = dtPatDetails.Rows(0)
                PatientDetails.Add("RowStatus", "Y")
                PatientDetails.Add("PatientNo", PatientNo)
                If IsDBNull(row("ptc_ptname")) = False Then
                    PatientDetails.Add("PatientName", row("ptc_ptname"))
                Else
                    PatientDetails.Add("PatientName", "")
                End If
                If IsDBNull(row("Gender")) = False Then
                    PatientDetails.Add("Gender", row("Gender"))
                End If
                If IsDBNull(row("age")) = False Then
                    PatientDetails.Add("AgeGender", row("age") & "/" & row("Gender"))
                End If
                ' Same comma join as the search handler: "A", null, "C", "D" gives "A,C,D".
                If IsDBNull(row("PTC_LOADD1")) = False Then
                    Address = row("PTC_LOADD1")
                End If
                If IsDBNull(row("PTC_LOADD2")) = False Then
                    Address = Address & "," & row("PTC_LOADD2")
                End If
                If IsDBNull(row("PTC_LOADD3")) = False Then
                    Address = Address & "," & row("PTC_LOADD3")
                End If
                If IsDBNull(row("PTC_LOADD4")) = False Then
                    Address = Address & "," & row("PTC_LOADD4")
                End If
                PatientDetails.Add("Address", Address)
                If IsDBNull(row("PTC_MOBILE")) = False Then
                    PatientDetails.Add("MobileNo", row("PTC_MOBILE"))
                End If
            Else
                PatientDetails.Add("RowStatus", "N")
            End If

        End If

        Return PatientDetails

    End Function

    ''' <summary>
    ''' Builds a one-row, all-string DataTable of patient details, including the day, month and year
    ''' age parts, inside a DataSet. It writes the DataSet's XML straight to the response. The row
    ''' is created up front but is added and written only when the lookup returns at least one row;
    ''' otherwise nothing is written.
    ''' </summary>
    Private Sub GetPatient(PatientNo As String)
        Dim objMrd As New Cylaza.Mediware.CAS.Domain.MRDPatientLinkingBLL
        Dim dtPatDetails As New DataTable
        Dim objPat As New Cylaza.Mediware.CAS.Domain.PatientBLL
        PatientNo = objPat.PatientNumberConvert(PatientNo)
        dtPatDetails = objMrd.GetPatientDetails(PatientNo)

        Dim row As DataRow
        Dim xmldata As New DataSet
        Dim dt_PatBasic As New DataTable

        dt_PatBasic.Columns.Add("PatientNo")
        dt_PatBasic.Columns.Add("PatName")
        dt_PatBasic.Columns.Add("Gender")
        dt_PatBasic.Columns.Add("age")
        dt_PatBasic.Columns.Add("Add1")
        dt_PatBasic.Columns.Add("Add2")
        dt_PatBasic.Columns.Add("Add3")
        dt_PatBasic.Columns.Add("Add4")
        dt_PatBasic.Columns.Add("Mobile")
        dt_PatBasic.Columns.Add("DayAge")
        dt_PatBasic.Columns.Add("MonthAge")
        dt_PatBasic.Columns.Add("YearAge")


        row = dt_PatBasic.NewRow()

        If dtPatDetails IsNot Nothing Then
            If dtPatDetails.Rows.Count > 0 Then
                Dim row_Pat As DataRow = dtPatDetails.Rows(0)
                row("PatientNo") = PatientNo

                If IsDBNull(row_Pat("ptc_ptname")) = False Then
                    ' When an alias is present it is put before the name with two spaces between,
                    ' so alias "X" and name "Y" give "X  Y".
                    If IsDBNull(row_Pat("sac_alias")) = False Then
                        row("PatName") = row_Pat("sac_alias") & "  " & row_Pat("ptc_ptname")
                    Else
                        row("PatName") = row_Pat("ptc_ptname")
                    End If
                End If
                If IsDBNull(row_Pat("Gender")) = False Then
                    row("Gender") = row_Pat("Gender")
                End If
                If IsDBNull(row_Pat("age")) = False Then
                    row("age") = row_Pat("age")
                End If
                If IsDBNull(row_Pat("PTC_LOADD1")) = False Then
                    row("Add1") = row_Pat("PTC_LOADD1")
                End If
                If IsDBNull(row_Pat("PTC_LOADD2")) = False Then
                    row("Add2") = row_Pat("PTC_LOADD2")
                End If
                If IsDBNull(row_Pat("PTC_LOADD3")) = False Then
                    row("Add3") = row_Pat("PTC_LOADD3")
                End If
                If IsDBNull(row_Pat("PTC_LOADD4")) = False Then
                    row("Add4") = row_Pat("PTC_LOADD4")
                End If
                If IsDBNull(row_Pat("PTC_MOBILE")) = False Then
                    row("Mobile") = row_Pat("PTC_MOBILE")
                End If
                If IsDBNull(row_Pat("DayAge")) = False Then
                    row("DayAge") = row_Pat("DayAge")
                End If
                If IsDBNull(row_Pat("MonthAge")) = False Then
                    row("MonthAge") = row_Pat("MonthAge")
                End If
                If IsDBNull(row_Pat("YearAge")) = False Then
                    row("YearAge") = row_Pat("YearAge")
                End If

                dt_PatBasic.Rows.Add(row)

                ' The DataSet and table are never named, so the XML element names come from the
                ' DataSet defaults.
                xmldata.Tables.Add(dt_PatBasic)
                Response.Write(xmldata.GetXml)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Gathers every form field into a ScleroPatientDTO and hands it to ScleroPatientBLL.SaveData.
    ''' For visits opened from outside the main menu it also sends an OpConsultDto. Multi-select
    ''' lists are stored as pipe-joined values, which LoadScleroPatData splits back. The save stops
    ''' when no complaint is ticked on either side, or when a visible follow-up row has no date.
    ''' After a successful save the record is reloaded, so the hidden course fields and follow-ups
    ''' match what was stored. Any exception is logged and reported as a generic failure.
    ''' </summary>
    Sub SaveData()
        Dim eScleroDto As New Cylaza.Mediware.CAS.Core.ScleroPatientDTO
        Dim eScleroBll As New Cylaza.Mediware.CAS.Domain.ScleroPatientBLL
        Dim eOpd As New Cylaza.Mediware.CAS.Core.OpConsultDto
        Dim eFollowup As New Cylaza.Mediware.CAS.Core.Followup
        Dim strHistory As String
        Dim strComplaints As String
        Dim strLeftComplaints As String
        Dim strRightComplaints As String
        Dim strBlood As String
        Dim strProcedureTo As String
        Dim i As Integer
        Dim dtpDOA As DateTime
        Dim dtpDOD As DateTime
        Dim dtpOPDate As DateTime
        Dim Listitem As ListItem
        Try
            ' A Pt_No in the query string takes priority. In MainMenu mode there is none, so the
            ' typed number is used.
            If Request("Pt_No") <> "" Then
                eScleroDto.PT_NO = Request("Pt_No")
            Else
                eScleroDto.PT_NO = txtPatient.Value
            End If

            ' Val reads the leading number, so "65kg" gives 65 and "abc" gives 0. A zero or
            ' negative result leaves the DTO field unset. Height and BMI follow the same rule.
            If txtWeight.Value <> "" Then
                If Val(txtWeight.Value) > 0 Then
                    eScleroDto.SPN_WEIGHT = Val(txtWeight.Value)
                End If
            End If

            If txtHeight.Value <> "" Then
                If Val(txtHeight.Value) > 0 Then
                    eScleroDto.SPN_HEIGHT = Val(txtHeight.Value)
                End If
            End If

            If txtBMI.Value <> "" Then
                If Val(txtBMI.Value) > 0 Then
                    eScleroDto.SPN_BMI = Val(txtBMI.Value)
                End If
            End If

            ' LoadScleroPatData sets "E" when a stored course exists. Only then is its course
            ' number sent, so the save targets that course.
            If hidNewCourse.Value = "E" Then
                eScleroDto.SPN_COURSENO = Val(hidCourseNo.Value)
            End If

            strLeftComplaints = ""
            ' Selected values are joined with "|" in list order. Ticking items "A" and "C" gives
            ' "A|C"; ticking none gives an empty string. Every checkbox list below uses the same
            ' pattern.
            For Each Listitem In chkLeftComplaints.Items
                If Listitem.Selected = True Then
                    If strLeftComplaints.Length > 0 Then
                        strLeftComplaints = strLeftComplaints & "|" & Listitem.Value
                    Else
                        strLeftComplaints = Listitem.Value
                    End If
                End If
            Next
            eScleroDto.SPC_LFTPRESCOMPLNT = strLeftComplaints

            strRightComplaints = ""
            For Each Listitem In chkRightComplaints.Items
                If Listitem.Selected = True Then
                    If strRightComplaints.Length > 0 Then
                        strRightComplaints = strRightComplaints & "|" & Listitem.Value
                    Else
                        strRightComplaints = Listitem.Value
                    End If
                End If
            Next
            eScleroDto.SPC_RGTPRESCOMPLNT = strRightComplaints

            ' At least one side must have a complaint. The warning is registered without the ready
            ' wrapper. The tabs are then rebuilt on the first tab so the user lands on the
            ' complaint lists.
            If strLeftComplaints.Length = 0 And strRightComplaints.Length = 0 Then
                RunScript("ShowError('Warning','Select Complaints')")
                RunScript("$('#tabs').tabs();DrawDatePicker();$('#tabs').tabs({ active: 0});", True)
                RunScript("$('#chkLeftComplaints').focus();", True)
                Exit Sub
            End If

            eScleroDto.SPC_OCCUP = txtOccupation.Value.Trim

            If txtDOA.Value <> "" Then
                ' Dates are parsed day-first with the fixed dd/MM/yyyy pattern. LoadScleroPatData
                ' writes them back in the same pattern, so a loaded record can be saved unchanged.
                objGenFun.ConvertToDate(txtDOA.Value, dtpDOA, "dd/MM/yyyy")
                eScleroDto.SPD_DOA = dtpDOA
            End If

            If txtDOD.Value <> "" Then
                objGenFun.ConvertToDate(txtDOD.Value, dtpDOD, "dd/MM/yyyy")
                eScleroDto.SPD_DOD = dtpDOD
            End If

            If txtOPDate.Value <> "" Then
                objGenFun.ConvertToDate(txtOPDate.Value, dtpOPDate, "dd/MM/yyyy")
                eScleroDto.SPD_OPDATE = dtpOPDate
            End If

            '--- Sclero_lineopaconsultation
            If Request("VisitNo") <> "" Then
                ' Visit and IP numbers come only from the query string. In MainMenu mode both are
                ' stored as empty strings.
                eScleroDto.VSC_SLNO = Request("VisitNo")
            Else
                eScleroDto.VSC_SLNO = ""
            End If

            If Request("IPNo") <> "" Then
                eScleroDto.IP_NO = Request("IPNo")
            Else
                eScleroDto.IP_NO = ""
            End If

            strHistory = ""
            For Each Listitem In chkHistory.Items
                If Listitem.Selected = True Then
                    If strHistory.Length > 0 Then
                        strHistory = strHistory & "|" & Listitem.Value
                    Else
                        strHistory = Listitem.Value
                    End If
                End If
            Next

            eScleroDto.SPC_HISTORY = strHistory.Trim
            '-------Radiobutton genBackground test
            If rbtlGenBack.SelectedValue <> "" Then
                ' Any selected value other than "N" is saved as True. No selection saves False.
                eScleroDto.SPC_ISGENBAKGROUND = IIf(rbtlGenBack.SelectedValue = "N", False, True)
            Else
                eScleroDto.SPC_ISGENBAKGROUND = False
            End If
            '---------Check box 
            strComplaints = ""
            For Each Listitem In chkGenBack.Items
                If Listitem.Selected = True Then
                    If strComplaints.Length > 0 Then
                        strComplaints = strComplaints & "|" & Listitem.Value
                    Else
                        strComplaints = Listitem.Value
                    End If
                End If
            Next

            eScleroDto.SPC_GENTICBKGROUND = strComplaints.Trim

            eScleroDto.SPC_LTCEAP = txtLtCEAP.Value.Trim

            eScleroDto.SPC_RTCEAP = txtRtCEAP.Value.Trim

            eScleroDto.SPC_BP = txtBP.Value.Trim

            strBlood = ""
            For Each Listitem In chkBlood.Items
                If Listitem.Selected = True Then
                    If strBlood.Length > 0 Then
                        strBlood = strBlood & "|" & Listitem.Value
                    Else
                        strBlood = Listitem.Value
                    End If
                End If
            Next

            eScleroDto.SPC_BLOOD = strBlood.Trim

            eScleroDto.SPC_LFTCOLORDOPPLER = txtLColorDoppler.Value

            eScleroDto.SPC_RGTCOLORDOPPLER = txtRColorDoppler.Value

            eScleroDto.SPC_ECG = txtECG.Value

            If txtTherapyOn.Value <> "" Then
                ' The parsed therapy date goes straight into the DTO field. An empty box skips the
                ' call and leaves the field as it was.
                objGenFun.ConvertToDate(txtTherapyOn.Value, eScleroDto.SPD_THERAPYDATE, "dd/MM/yyyy")
            End If

            ' Left is checked first, so if both leg boxes are ticked only "L" is stored.
            ' LoadScleroPatData restores "L", "R" or neither.
            If chkLeftLeg.Checked = True Then
                eScleroDto.SPC_THERAPYON = "L"
            ElseIf chkRightLeg.Checked = True Then
                eScleroDto.SPC_THERAPYON = "R"
            Else
                eScleroDto.SPC_THERAPYON = ""
            End If

            If txtLProcOn.Value <> "" Then
                objGenFun.ConvertToDate(txtLProcOn.Value, eScleroDto.SPD_LFTPROCDDATE, "dd/MM/yyyy")
            End If
            eScleroDto.SPC_LFTPROCDNO = txtLProcNo.Value.Trim

            If txtRProcOn.Value <> "" Then
                objGenFun.ConvertToDate(txtRProcOn.Value, eScleroDto.SPD_RGTPROCDDATE, "dd/MM/yyyy")
            End If
            eScleroDto.SPC_RGTPROCDNO = txtRProcNo.Value.Trim

            strProcedureTo = ""
            For Each Listitem In chkprocedureto.Items
                If Listitem.Selected = True Then
                    If strProcedureTo.Length > 0 Then
                        strProcedureTo = strProcedureTo & "|" & Listitem.Value
                    Else
                        strProcedureTo = Listitem.Value
                    End If
                End If
            Next
            eScleroDto.SPC_PROCDOFFERTO = strProcedureTo.Trim
            eScleroDto.SPC_REMARKS = txtRemarks.Value.Trim

            ' The paired boxes use the same first-wins order: POL over STS, positive over negative
            ' skin test, and Y over N.
            If chkPOL.Checked Then
                eScleroDto.SPC_DRUGUSED = "POL"
            ElseIf chkSTS.Checked Then
                eScleroDto.SPC_DRUGUSED = "STS"
            Else
                eScleroDto.SPC_DRUGUSED = ""
            End If

            If chkSkinPos.Checked = True Then
                eScleroDto.SPC_SKINTEST = "P"
            ElseIf chkSkinNeg.Checked = True Then
                eScleroDto.SPC_SKINTEST = "N"
            Else
                eScleroDto.SPC_SKINTEST = ""
            End If

            If chkfondoY.Checked = True Then
                eScleroDto.SPC_FONDOPARINEX = "Y"
            ElseIf chkfondoN.Checked = True Then
                eScleroDto.SPC_FONDOPARINEX = "N"
            Else
                eScleroDto.SPC_FONDOPARINEX = ""
            End If

            strComplaints = ""
            For Each Listitem In chkAdverse.Items
                If Listitem.Selected = True Then
                    If strComplaints.Length > 0 Then
                        strComplaints = strComplaints & "|" & Listitem.Value
                    Else
                        strComplaints = Listitem.Value
                    End If
                End If
            Next
            eScleroDto.SPC_ADVERSREACTNS = strComplaints.Trim

            eScleroDto.SPC_CONSULTATIONS = txtConsultations.Value.Trim

            eScleroDto.SPC_NOTES = txtNotes.Value.Trim

            eScleroDto.SPC_PREVSURGERY = txtPrevSurgeries.Value.Trim

            eScleroDto.SPC_REFERRDFROM = txtReferred.Value.Trim

            eScleroDto.SPC_SAMPLERGCB = txtRGCB.Value.Trim

            ' Unlike the other dates, this conversion runs even when the box is empty, so the
            ' result for empty text depends on ConvertToDate.
            objGenFun.ConvertToDate(txtClass.Value, eScleroDto.SPD_CLASSATTENDED, "dd/MM/yyyy")

            '--New Row or not
            If hidNewCourse.Value = "N" Then
                ' LoadScleroPatData sets "N" when no stored course exists, which marks this save
                ' as the start of a new course. "E" or an unset field both send False.
                eScleroDto.NEWCOURSE = True
            Else
                eScleroDto.NEWCOURSE = False
            End If

            '--Followup 
            With rptFollowup
                ' Rows that DeleteItem flagged as removed are skipped so they are not saved. Every
                ' kept row must have a date. The first empty date aborts the whole save with a
                ' warning before anything reaches the business layer. Each row's order value is
                ' taken from its hidden serial number.
                If rptFollowup.Items.Count > 0 Then
                    For i = 0 To rptFollowup.Items.Count - 1
                        eFollowup = New Cylaza.Mediware.CAS.Core.Followup
                        If CType(.Items(i).FindControl("hidIsRemoved"), HtmlInputHidden).Value <> "Y" Then
                            If CType(.Items(i).FindControl("hidDate"), HtmlInputHidden).Value = "" Then
                                RunScript("ShowError('Warning','Followup date cannot be empty')", True)
                                Exit Sub
                            End If
                            objGenFun.ConvertToDate(CType(.Items(i).FindControl("hidDate"), HtmlInputHidden).Value, eFollowup.SPD_FOLLOWUPDATE, "dd/MM/yyyy")
                            eFollowup.SPC_REMARKS = CType(.Items(i).FindControl("hidRemarks"), HtmlInputHidden).Value
                            eFollowup.SPC_INVESTIGATIONS = CType(.Items(i).FindControl("hidInvgst"), HtmlInputHidden).Value
                            eFollowup.SPN_ORDER = CType(.Items(i).FindControl("hidItemSlno"), HtmlInputHidden).Value
                            eScleroDto.lstFollowUp.Add(eFollowup)
                        End If
                    Next
                End If
            End With

            '--OPD

            If Request("DoCode") <> "" Then
                eScleroDto.DO_CODE = Request("DoCode")
            Else
                ' When the query string has no doctor code, the code is taken from the session.
                eScleroDto.DO_CODE = Session("DoCode")
            End If


            ' Calls from outside the main menu pass the visit details so the business layer
            ' receives the consultation. In MainMenu mode Nothing is passed instead.
            If Request("CallFrom") <> "MainMenu" Then
                eOpd.PatientNo = Request("Pt_No")
                eOpd.DoctorCode = Request("DoCode")
                eOpd.VisitSlNo = Request("VisitNo")
                If Request("VisitDate") <> "" Then
                    objGenFun.ConvertToDate(Request("VisitDate"), eOpd.VisitDate, "dd/MM/yyyy")
                End If
            Else
                eOpd = Nothing
            End If

            ' On success the record is reloaded before the scripts run. That sets hidNewCourse
            ' back to "E" with the stored course number, so a second save updates the same course
            ' instead of opening another.
            If eScleroBll.SaveData(eScleroDto, eOpd) = True Then
                LoadScleroPatData()
                RunScript("ShowSuccess();", True)
                RunScript("DrawDatePicker();", True)
                btnPrint.Disabled = False
            Else
                btnPrint.Disabled = True
                RunScript("ShowError('Error','Failed to save/update data');", True)

            End If

        Catch ex As Exception
            objGenFun.AddToLogFile("ScleroPatientRecord SaveData :" & ex.Message)
            ' Registered without the document-ready wrapper, unlike most calls in this page.
            RunScript("ShowError('Error','Failed to SaveData.');", False)
        End Try
    End Sub

    ''' <summary>
    ''' Registers a script to run in the browser. When addScriptTag is True, the script is wrapped
    ''' in a jQuery document-ready callback. The final True passed to RegisterClientScriptBlock
    ''' makes ASP.NET add the script element itself. The key joins the current time to the second
    ''' with a Rnd value, so several calls in one request register separate blocks instead of being
    ''' dropped as duplicate keys.
    ''' </summary>
    Private Sub RunScript(Script As String, Optional ByVal addScriptTag As Boolean = False)
        If addScriptTag Then Script = "$(document).ready(function() {   " & Script & "});"
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), DateTime.Now.ToString("yyyyMMddHHmmss") & Rnd(1500), Script, True)
    End Sub

    ''' <summary>
    ''' Resets every input, including the patient header, to empty or unticked. It disables the
    ''' genetic-background list and the colour-doppler boxes, as LoadScleroPatData does when those
    ''' fields are null. The hidden course fields hidNewCourse and hidCourseNo are not touched. The
    ''' follow-up grid is reset through LoadFollowUp. Errors are logged and swallowed.
    ''' </summary>
    Public Sub ClearData()
        Try
            txtWeight.Value = String.Empty
            txtHeight.Value = String.Empty
            txtBMI.Value = String.Empty
            txtOccupation.Value = String.Empty
            txtDOA.Value = String.Empty
            txtDOD.Value = String.Empty
            chkHistory.ClearSelection()
            chkLeftComplaints.ClearSelection()
            chkRightComplaints.ClearSelection()
            rbtlGenBack.ClearSelection()
            chkGenBack.ClearSelection()
            chkGenBack.Enabled = False
            txtLtCEAP.Value = String.Empty
            txtRtCEAP.Value = String.Empty
            txtBP.Value = String.Empty
            chkBlood.ClearSelection()
            chkColorDoppler.Checked = False
            txtLColorDoppler.Value = String.Empty
            txtLColorDoppler.Disabled = True
            txtRColorDoppler.Value = String.Empty
            txtRColorDoppler.Disabled = True
            txtECG.Value = String.Empty
            txtTherapyOn.Value = String.Empty
            chkLeftLeg.Checked = False
            chkRightLeg.Checked = False
            txtLProcNo.Value = String.Empty
            txtLProcOn.Value = String.Empty
            txtRProcNo.Value = String.Empty
            txtRProcOn.Value = String.Empty
            chkprocedureto.ClearSelection()
            txtRemarks.Value = String.Empty
            chkPOL.Checked = False
            chkSTS.Checked = False
            chkSkinNeg.Checked = False
            chkSkinPos.Checked = False
            chkfondoN.Checked = False
            chkfondoY.Checked = False
            chkAdverse.ClearSelection()
            txtConsultations.Value = String.Empty
            txtNotes.Value = String.Empty
            txtPrevSurgeries.Value = String.Empty
            txtReferred.Value = String.Empty
            txtRGCB.Value = String.Empty
            txtClass.Value = String.Empty
            ' The patient number is cleared as well. Callers that keep working with the same
            ' patient must restore it afterwards, as btnhide_ServerClick does.
            txtPatient.Value = String.Empty
            txtPatientName.Value = String.Empty
            txtAgeGender.Value = String.Empty
            txtAddress.Value = String.Empty
            txtMobileNo.Value = String.Empty
            txtOPDate.Value = String.Empty
            LoadFollowUp()


        Catch ex As Exception
            objGenFun.AddToLogFile("ClearData:  :" & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Fills the form from the stored sclerotherapy record. The patient number comes from the
    ''' search box in MainMenu mode and from the query string otherwise; it and the doctor code are
    ''' copied into hidden fields. If a row exists, the course is marked existing ("E") with its
    ''' number and that course's follow-ups are bound. If the table is empty, the course is marked
    ''' new ("N", number "0") and the grid is emptied. A Nothing result changes no course state.
    ''' Exceptions are only logged, which can leave the form partly filled.
    ''' </summary>
    Public Sub LoadScleroPatData()
        Dim eScleroBll As New Cylaza.Mediware.CAS.Domain.ScleroPatientBLL
        Dim dtScleroPatBasic As New DataTable
        Dim dtFollowup As DataTable
        Dim row As DataRow
        Dim strHistory() As String
        Dim strLeftComplaints() As String
        Dim strRightComplaints() As String
        Dim strGenBack() As String
        Dim strBlood() As String
        Dim strProcedureTo() As String
        Dim strAdverseReactns() As String
        Dim Pt_No As String = ""
        Dim i As Integer
        Try
            If Request("CallFrom") = "MainMenu" Then
                Pt_No = txtPatient.Value.Trim
            Else
                Pt_No = Request("Pt_No")
                ' The visit date from the query is shown first. If a record row exists, it is
                ' replaced by the stored OP date, or emptied when that date is null.
                If Request("VisitDate") <> "" Then
                    txtOPDate.Value = Request("VisitDate")
                End If
            End If
            hidPatientNo.Value = Pt_No
            If Request("DoCode") <> "" Then
                hidDoCode.Value = Request("DoCode").Trim
            Else
                hidDoCode.Value = Session("DoCode")
            End If
            dtScleroPatBasic = eScleroBll.GetScleroPatData(Pt_No)

            If dtScleroPatBasic IsNot Nothing Then
                If dtScleroPatBasic.Rows.Count > 0 Then
                    row = dtScleroPatBasic.Rows(0)
                    hidNewCourse.Value = "E"
                    ' The stored course number is kept in a hidden field so SaveData can send it
                    ' back and follow-ups load for the same course.
                    hidCourseNo.Value = row("SPN_COURSENO")

                    btnPrint.Disabled = False
                    '---------WEIGHT
                    If IsDBNull(row("SPN_WEIGHT")) = False Then
                        ' Zero or negative values are shown as empty, mirroring SaveData, which
                        ' stores only positive numbers.
                        txtWeight.Value = IIf(Val(row("SPN_WEIGHT")) > 0, row("SPN_WEIGHT"), String.Empty)
                    Else
                        txtWeight.Value = String.Empty
                    End If

                    '------HEIGHT
                    If IsDBNull(row("SPN_HEIGHT")) = False Then
                        txtHeight.Value = IIf(Val(row("SPN_HEIGHT")) > 0, row("SPN_HEIGHT"), String.Empty)
                    Else
                        txtHeight.Value = String.Empty
                    End If

                    '------BMI
                    If IsDBNull(row("SPN_BMI")) = False Then
                        txtBMI.Value = IIf(Val(row("SPN_BMI")) > 0, row("SPN_BMI"), String.Empty)
                    Else
                        txtBMI.Value = String.Empty
                    End If

                    txtOccupation.Value = IIf(IsDBNull(row("SPC_OCCUP")) = True, String.Empty, row("SPC_OCCUP"))
                    If IsDBNull(row("SPD_DOA")) = False Then
                        ' Shown in dd/MM/yyyy so SaveData can parse the text back with the same
                        ' pattern.
                        txtDOA.Value = objGenFun.GetDateString(CDate(dtScleroPatBasic.Rows(0)("SPD_DOA")), "dd/MM/yyyy")
                    Else
                        txtDOA.Value = String.Empty
                    End If
                    If IsDBNull(row("SPD_DOD")) = False Then
                        txtDOD.Value = objGenFun.GetDateString(CDate(dtScleroPatBasic.Rows(0)("SPD_DOD")), "dd/MM/yyyy")
                    Else
                        txtDOD.Value = String.Empty
                    End If

                    '-----------CheckBoxList History
                    If IsDBNull(row("SPC_HISTORY")) = False Then
                        ' The stored value is split on "|" and each part found in the list is
                        ' ticked. Parts no longer in the list are ignored, so "A|Z" against items
                        ' A and B ticks only A.
                        chkHistory.ClearSelection()
                        strHistory = row("SPC_HISTORY").ToString.Split("|")
                        For i = 0 To strHistory.Length - 1
                            If chkHistory.Items.FindByValue(strHistory(i)) IsNot Nothing Then chkHistory.Items.FindByValue(strHistory(i)).Selected = True
                        Next
                    Else
                        chkHistory.ClearSelection()
                    End If

                    '--------------- Complaints
                    If IsDBNull(row("SPC_LFTPRESCOMPLNT")) = False Then
                        chkLeftComplaints.ClearSelection()
                        strLeftComplaints = row("SPC_LFTPRESCOMPLNT").ToString.Split("|")
                        For i = 0 To strLeftComplaints.Length - 1
                            If chkLeftComplaints.Items.FindByValue(strLeftComplaints(i)) IsNot Nothing Then chkLeftComplaints.Items.FindByValue(strLeftComplaints(i)).Selected = True
                        Next
                    Else
                        chkLeftComplaints.ClearSelection()
                    End If

                    If IsDBNull(row("SPC_RGTPRESCOMPLNT")) = False Then
                        chkRightComplaints.ClearSelection()
                        strRightComplaints = row("SPC_RGTPRESCOMPLNT").ToString.Split("|")
                        For i = 0 To strRightComplaints.Length - 1
                            If chkRightComplaints.Items.FindByValue(strRightComplaints(i)) IsNot Nothing Then chkRightComplaints.Items.FindByValue(strRightComplaints(i)).Selected = True
                        Next
                    Else
                        chkRightComplaints.ClearSelection()
                    End If
                    '-----------Check condition for Gen BackGround
                    If IsDBNull(row("SPC_ISGENBAKGROUND")) = False Then
                        '--- Yes/No
                        rbtlGenBack.SelectedValue = IIf(row("SPC_ISGENBAKGROUND") = "Y", "Y", "N")
                        'Display checkbox List
                        If row("SPC_ISGENBAKGROUND") = "Y" And IsDBNull(row("SPC_GENTICBKGROUND")) = False Then
                            ' The list is filled only when the flag is "Y". The radio list, set
                            ' just above, shows "N" for any other non-null flag.
                            strGenBack = row("SPC_GENTICBKGROUND").ToString.Split("|")
                            For i = 0 To strGenBack.Length - 1
                                If chkGenBack.Items.FindByValue(strGenBack(i)) IsNot Nothing Then chkGenBack.Items.FindByValue(strGenBack(i)).Selected = True
                            Next
                        End If
                        ' Enabled whenever the flag is non-null, even when it is "N". It is
                        ' disabled only when the flag is null.
                        chkGenBack.Enabled = True
                    Else
                        rbtlGenBack.ClearSelection()
                        chkGenBack.Enabled = False
                    End If


                    txtLtCEAP.Value = IIf(IsDBNull(row("SPC_LTCEAP")) = True, String.Empty, row("SPC_LTCEAP"))
                    txtRtCEAP.Value = IIf(IsDBNull(row("SPC_RTCEAP")) = True, String.Empty, row("SPC_RTCEAP"))
                    txtBP.Value = IIf(IsDBNull(row("SPC_BP")) = True, String.Empty, row("SPC_BP"))
                    If IsDBNull(row("SPC_BLOOD")) = False Then
                        chkBlood.ClearSelection()
                        strBlood = row("SPC_BLOOD").ToString.Split("|")
                        For i = 0 To strBlood.Length - 1
                            If chkBlood.Items.FindByValue(strBlood(i)) IsNot Nothing Then chkBlood.Items.FindByValue(strBlood(i)).Selected = True
                        Next
                    Else
                        chkBlood.ClearSelection()
                    End If
                    ' If either side has a value, the doppler box is ticked and both side boxes
                    ' are enabled. A null side is shown empty.
                    If (IsDBNull(row("SPC_LFTCOLORDOPPLER")) = False) Or (IsDBNull(row("SPC_RGTCOLORDOPPLER")) = False) Then
                        chkColorDoppler.Checked = True
                        txtLColorDoppler.Disabled = False
                        txtRColorDoppler.Disabled = False
                        txtLColorDoppler.Value = IIf(IsDBNull(row("SPC_LFTCOLORDOPPLER")) = True, String.Empty, row("SPC_LFTCOLORDOPPLER"))
                        txtRColorDoppler.Value = IIf(IsDBNull(row("SPC_RGTCOLORDOPPLER")) = True, String.Empty, row("SPC_RGTCOLORDOPPLER"))
                    Else
                        chkColorDoppler.Checked = False
                        txtRColorDoppler.Disabled = True
                        txtLColorDoppler.Disabled = True
                    End If

                    txtECG.Value = IIf(IsDBNull(row("SPC_ECG")) = True, String.Empty, row("SPC_ECG"))

                    '---------Line Opa
                    If IsDBNull(row("SPD_THERAPYDATE")) = False Then
                        txtTherapyOn.Value = objGenFun.GetDateString(CDate(dtScleroPatBasic.Rows(0)("SPD_THERAPYDATE")), "dd/MM/yyyy")
                    Else
                        txtTherapyOn.Value = String.Empty
                    End If
                    If IsDBNull(row("SPC_THERAPYON")) = False Then
                        ' Only "L" and "R" tick a box. Any other stored value leaves both
                        ' unticked.
                        If row("SPC_THERAPYON") = "L" Then
                            chkLeftLeg.Checked = True
                            chkRightLeg.Checked = False
                        Else
                            chkLeftLeg.Checked = False
                            chkRightLeg.Checked = (row("SPC_THERAPYON") = "R")
                        End If
                    Else
                        chkLeftLeg.Checked = False
                        chkRightLeg.Checked = False
                    End If
                    txtLProcNo.Value = IIf(IsDBNull(row("SPC_LFTPROCDNO")) = True, String.Empty, row("SPC_LFTPROCDNO"))

                    ' The procedure dates are assigned from the column directly rather than
                    ' through GetDateString. The text shown therefore follows the default string
                    ' conversion of the stored value.
                    txtLProcOn.Value = IIf(IsDBNull(row("SPD_LFTPROCDDATE")) = True, String.Empty, row("SPD_LFTPROCDDATE"))

                    txtRProcNo.Value = IIf(IsDBNull(row("SPC_RGTPROCDNO")) = True, String.Empty, row("SPC_RGTPROCDNO"))

                    txtRProcOn.Value = IIf(IsDBNull(row("SPD_RGTPROCDDATE")) = True, String.Empty, row("SPD_RGTPROCDDATE"))

                    If IsDBNull(row("SPC_PROCDOFFERTO")) = False Then
                        chkprocedureto.ClearSelection()
                        strProcedureTo = row("SPC_PROCDOFFERTO").ToString.Split("|")
                        For i = 0 To strProcedureTo.Length - 1
                            If chkprocedureto.Items.FindByValue(strProcedureTo(i)) IsNot Nothing Then chkprocedureto.Items.FindByValue(strProcedureTo(i)).Selected = True
                        Next
                    Else
                        chkprocedureto.ClearSelection()
                    End If

                    txtRemarks.Value = IIf(IsDBNull(row("SPC_REMARKS")) = True, String.Empty, row("SPC_REMARKS"))

                    If IsDBNull(row("SPC_DRUGUSED")) = False Then
                        ' Any non-null value other than "POL" ticks STS, so exactly one box is
                        ' ticked whenever a value is stored.
                        If row("SPC_DRUGUSED") = "POL" Then
                            chkPOL.Checked = True
                            chkSTS.Checked = False
                        Else
                            chkPOL.Checked = False
                            chkSTS.Checked = True
                        End If
                    Else
                        chkPOL.Checked = False
                        chkSTS.Checked = False
                    End If

                    If IsDBNull(row("SPC_SKINTEST")) = False Then
                        ' Any non-null value other than "P" is shown as negative. The fondo field
                        ' below works the same way with "Y".
                        If row("SPC_SKINTEST") = "P" Then
                            chkSkinNeg.Checked = False
                            chkSkinPos.Checked = True
                        Else
                            chkSkinNeg.Checked = True
                            chkSkinPos.Checked = False
                        End If
                    Else
                        chkSkinNeg.Checked = False
                        chkSkinPos.Checked = False
                    End If

                    If IsDBNull(row("SPC_FONDOPARINEX")) = False Then
                        If row("SPC_FONDOPARINEX") = "Y" Then
                            chkfondoN.Checked = False
                            chkfondoY.Checked = True
                        Else
                            chkfondoN.Checked = True
                            chkfondoY.Checked = False
                        End If
                    Else
                        chkfondoN.Checked = False
                        chkfondoY.Checked = False
                    End If

                    If IsDBNull(row("SPC_ADVERSREACTNS")) = False Then
                        chkAdverse.ClearSelection()
                        strAdverseReactns = row("SPC_ADVERSREACTNS").ToString.Split("|")
                        For i = 0 To strAdverseReactns.Length - 1
                            If chkAdverse.Items.FindByValue(strAdverseReactns(i)) IsNot Nothing Then chkAdverse.Items.FindByValue(strAdverseReactns(i)).Selected = True
                        Next
                    Else
                        chkAdverse.ClearSelection()
                    End If

                    txtConsultations.Value = IIf(IsDBNull(row("SPC_CONSULTATIONS")) = True, String.Empty, row("SPC_CONSULTATIONS"))

                    txtNotes.Value = IIf(IsDBNull(row("SPC_NOTES")) = True, String.Empty, row("SPC_NOTES"))

                    txtPrevSurgeries.Value = IIf(IsDBNull(row("SPC_PREVSURGERY")) = True, String.Empty, row("SPC_PREVSURGERY"))

                    txtReferred.Value = IIf(IsDBNull(row("SPC_REFERRDFROM")) = True, String.Empty, row("SPC_REFERRDFROM"))

                    txtRGCB.Value = IIf(IsDBNull(row("SPC_SAMPLERGCB")) = True, String.Empty, row("SPC_SAMPLERGCB"))
                    If IsDBNull(row("SPD_CLASSATTENDED")) = False Then
                        txtClass.Value = objGenFun.GetDateString(CDate(dtScleroPatBasic.Rows(0)("SPD_CLASSATTENDED")), "dd/MM/yyyy")
                    Else
                        txtClass.Value = String.Empty
                    End If

                    If IsDBNull(row("SPD_OPDATE")) = False Then
                        txtOPDate.Value = objGenFun.GetDateString(CDate(dtScleroPatBasic.Rows(0)("SPD_OPDATE")), "dd/MM/yyyy")
                    Else
                        txtOPDate.Value = String.Empty

                    End If

                    '--------Reading Follow Up 
                    dtFollowup = eScleroBll.LoadFollowupdata(Pt_No, Val(hidCourseNo.Value))
                    ' Follow-ups are fetched for this patient and the stored course number,
                    ' replacing the empty grid bound in Page_Load.
                    rptFollowup.DataSource = dtFollowup
                    rptFollowup.DataBind()
                Else
                    ' No stored row, so the next save starts a new course, with course number "0"
                    ' kept for it.
                    hidNewCourse.Value = "N"
                    hidCourseNo.Value = "0"
                    LoadFollowUp()
                End If

            End If

        Catch ex As Exception
            objGenFun.AddToLogFile("LoadScleroPatData:  :" & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Handles the follow-up grid's row commands. The footer template row holds the entry inputs
    ''' and a hidden serial number, and is reached as the repeater's last control. AddRow appends
    ''' the footer entry, or overwrites a row when the footer carries that row's serial number from
    ''' EditItem. EditItem copies a row into the footer, and DeleteItem flags a row as removed
    ''' without dropping it. Rows are rebuilt from hidden fields in each item because the repeater
    ''' keeps no data source between postbacks. Every branch ends by re-activating the follow-up
    ''' tab.
    ''' </summary>
    Protected Sub rptFollowup_ItemCommand(ByVal source As Object, ByVal e As System.Web.UI.WebControls.RepeaterCommandEventArgs) Handles rptFollowup.ItemCommand
        Dim dtData As New DataTable
        Dim dr As DataRow
        Dim intSLNo As Integer = 0
        Dim dtFixedRows As DataTable
        Try

            Dim Date1 As Date
            Dim Date2 As Date
            Dim Date3 As Date
            Dim fRow0 As Control
            Dim fRow1 As Control
            dtFixedRows = New DataTable

            dtData.Columns.Add("SlNo")
            dtData.Columns.Add("FollowupDate")
            dtData.Columns.Add("Remarks")
            dtData.Columns.Add("Investigation")
            dtData.Columns.Add("IsRemoved")

            Select Case e.CommandName

                Case "AddRow"

                    ' The footer is found by position, so this depends on the footer template
                    ' being the repeater's last child control.
                    fRow1 = rptFollowup.Controls(rptFollowup.Controls.Count - 1).Controls(0)

                    ' A follow-up date is required. When it is empty, the follow-up tab is
                    ' re-selected, the date box gets focus, and the grid is left as it was.
                    If CType(fRow1.FindControl("txtDate"), HtmlInputText).Value = "" Then
                        RunScript("ShowError('Info','Enter follow up date');", True)
                        RunScript("$('#rptFollowup_txtDate').focus();", True)
                        RunScript("$('#tabs').tabs();DrawDatePicker();$('#tabs').tabs({ active: 1});", True)
                        RunScript("$('#rptFollowup_txtDate').focus();", True)
                        Exit Sub
                    End If
                    fRow1 = Nothing

                    With rptFollowup
                        dtData.Clear()
                        ' Existing rows are copied from their hidden fields, including removed
                        ' rows with their flag, and renumbered 1 to n in display order.
                        For Index As Integer = 0 To rptFollowup.Items.Count - 1
                            dr = dtData.NewRow()
                            intSLNo = intSLNo + 1
                            dr("SlNo") = intSLNo
                            objGenFun.ConvertToDate(CType(.Items(Index).FindControl("hidDate"), HtmlInputHidden).Value, Date1, "dd/MM/yyyy")
                            dr("FollowupDate") = Date1
                            dr("Remarks") = CType(.Items(Index).FindControl("hidRemarks"), HtmlInputHidden).Value
                            dr("Investigation") = CType(.Items(Index).FindControl("hidInvgst"), HtmlInputHidden).Value
                            dr("IsRemoved") = CType(.Items(Index).FindControl("hidIsRemoved"), HtmlInputHidden).Value

                            dtData.Rows.Add(dr)
                        Next

                    End With



                    fRow0 = rptFollowup.Controls(rptFollowup.Controls.Count - 1).Controls(0)

                    ' If the footer's serial number matches a renumbered row, that row is edited
                    ' in place; otherwise a new row gets the next number. With three rows and an
                    ' empty footer serial, the new row gets SlNo 4. With footer serial "2", row 2
                    ' is overwritten.
                    If dtData.Select("SlNo='" & (CType(fRow0.FindControl("hidFootItemSlNo"), HtmlInputHidden).Value) & "' ").Count = 0 Then
                        dr = dtData.NewRow()
                        intSLNo = intSLNo + 1
                        dr("SlNo") = intSLNo
                    Else
                        dr = dtData.Select("SlNo='" & (CType(fRow0.FindControl("hidFootItemSlNo"), HtmlInputHidden).Value) & "'  ")(0)
                    End If
                    ' The same lookup is repeated so a row is added only when no match was found.
                    ' A matched row is already in the table.
                    If dtData.Select("SlNo='" & (CType(fRow0.FindControl("hidFootItemSlNo"), HtmlInputHidden).Value) & "' ").Count = 0 Then
                        dtData.Rows.Add(dr)
                    End If

                    objGenFun.ConvertToDate(CType(fRow0.FindControl("txtDate"), HtmlInputText).Value, Date2, "dd/MM/yyyy")
                    dr("FollowupDate") = Date2
                    dr("Investigation") = CType(fRow0.FindControl("txtInvgst"), HtmlInputText).Value
                    ' Adding or editing always makes the row visible again.
                    dr("IsRemoved") = "N"
                    dr("Remarks") = CType(fRow0.FindControl("txtFollowRemarks"), HtmlInputText).Value

                    dtData.AcceptChanges()

                    rptFollowup.DataSource = dtData
                    rptFollowup.DataBind()

                ' No rebind happens here; the footer inputs are filled on the current controls.
                ' The next AddRow then uses the copied serial number to update this row instead of
                ' appending a new one.
                Case "EditItem"

                    With rptFollowup
                        dtData.Clear()
                        For Index As Integer = 0 To rptFollowup.Items.Count - 1

                            ' CommandArgument is compared as a string with the item's hidden
                            ' serial number, so only an exact match is copied into the footer.
                            If e.CommandArgument = CType(.Items(Index).FindControl("hidItemSlno"), HtmlInputHidden).Value Then
                                fRow0 = rptFollowup.Controls(rptFollowup.Controls.Count - 1).Controls(0)
                                CType(fRow0.FindControl("hidFootItemSlno"), HtmlInputHidden).Value = CType(rptFollowup.Items(Index).FindControl("hidItemSlno"), HtmlInputHidden).Value
                                CType(fRow0.FindControl("txtDate"), HtmlInputText).Value = CType(rptFollowup.Items(Index).FindControl("hidDate"), HtmlInputHidden).Value
                                CType(fRow0.FindControl("txtInvgst"), HtmlInputText).Value = CType(rptFollowup.Items(Index).FindControl("hidInvgst"), HtmlInputHidden).Value
                                CType(fRow0.FindControl("txtFollowRemarks"), HtmlInputText).Value = CType(rptFollowup.Items(Index).FindControl("hidRemarks"), HtmlInputHidden).Value
                            End If
                        Next

                    End With

                ' Soft delete: rows keep their original serial numbers and the chosen row is
                ' flagged "Y". ItemDataBound then hides it and SaveData skips it, while the row
                ' stays in the hidden state for later postbacks.
                Case "DeleteItem"

                    With rptFollowup
                        dtData.Clear()
                        For Index As Integer = 0 To rptFollowup.Items.Count - 1
                            dr = dtData.NewRow()
                            dr("SlNo") = CType(.Items(Index).FindControl("hidItemSlno"), HtmlInputHidden).Value
                            objGenFun.ConvertToDate(CType(.Items(Index).FindControl("hidDate"), HtmlInputHidden).Value, Date3, "dd/MM/yyyy")
                            dr("FollowupDate") = Date3
                            dr("Remarks") = CType(.Items(Index).FindControl("hidRemarks"), HtmlInputHidden).Value
                            dr("Investigation") = CType(.Items(Index).FindControl("hidInvgst"), HtmlInputHidden).Value
                            dr("IsRemoved") = CType(.Items(Index).FindControl("hidIsRemoved"), HtmlInputHidden).Value
                            If e.CommandArgument = CType(.Items(Index).FindControl("hidItemSlno"), HtmlInputHidden).Value Then
                                dr("IsRemoved") = "Y"
                            End If
                            dtData.Rows.Add(dr)
                        Next
                        dtData.AcceptChanges()

                        rptFollowup.DataSource = dtData
                        rptFollowup.DataBind()

                    End With


            End Select


            ' Rebuilds the tabs and date pickers after the postback, switches to the follow-up tab
            ' (index 1) and puts focus in the footer date box.
            RunScript("$('#tabs').tabs();DrawDatePicker();$('#tabs').tabs({ active: 1});", True)
            RunScript("$('#rptFollowup_txtDate').focus();", True)

        Catch ex As Exception
            objGenFun.AddToLogFile("ScleroPatientRecord.aspx.vb rptFollowup_ItemCommand: " & ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Hides data rows whose removed flag is "Y". Header and footer items are not checked, so the
    ''' footer entry row always shows.
    ''' </summary>
    Protected Sub rptFollowup_ItemDataBound(sender As Object, e As RepeaterItemEventArgs) Handles rptFollowup.ItemDataBound
        If e.Item.ItemType = ListItemType.Item Or e.Item.ItemType = ListItemType.AlternatingItem Then
            If CType(e.Item.FindControl("hidIsRemoved"), HtmlInputHidden).Value = "Y" Then
                e.Item.Visible = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Only resets the inputs. The hidden course fields keep their values.
    ''' </summary>
    Protected Sub btnClear_ServerClick(sender As Object, e As EventArgs) Handles btnClear.ServerClick
        ClearData()
    End Sub

    ''' <summary>
    ''' Save button. All validation and user feedback happen inside SaveData.
    ''' </summary>
    Protected Sub btSave_ServerClick(sender As Object, e As EventArgs) Handles btSave.ServerClick
        SaveData()
    End Sub

End Class
