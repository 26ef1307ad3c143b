''' <summary>
''' End-to-end tests of the course record page: they drive it over HTTP through PageClient and check
''' stored rows with TestDb.Scalar. Each test makes its own patient with NewPatient, so tests don't
''' see each other's courses. FoundPatient opens the page from the main menu and posts the patient
''' number to the btnhide lookup, as a user does. Later postbacks carry that page's fields. The
''' tests cover the complaint check on save, course numbering, reloading stored values into
''' controls, editing the follow-up grid, the visit-linked entry, and clearing.
''' </summary>
Public Class CourseRecordTests

    ''' <summary>
    ''' The btnhide postback runs the patient lookup. The returned page holds the found patient's
    ''' header and latest course.
    ''' </summary>
    Private Shared Function FoundPatient(patientNo As String) As PageClient
        Dim page As New PageClient("?CallFrom=MainMenu")
        page.Fields("txtPatient") = patientNo
        page.PostBack("btnhide")
        Return page
    End Function

    ''' <summary>
    ''' count(*) comes back as a PostgreSQL bigint, so the tests compare against 0L, 1L and 2L.
    ''' </summary>
    Private Shared Function Courses(patientNo As String) As Long
        Return Scalar("SELECT count(*) FROM sclero_patient WHERE pt_no = @p0", patientNo)
    End Function

    <Fact>
    Public Sub SaveWithoutComplaintWarnsAndStoresNothing()
        Dim patientNo As String = NewPatient()
        Dim page As PageClient = FoundPatient(patientNo)
        ' Only history is ticked and no complaint is, which the page rejects before storing
        ' anything.
        page.Tick("chkHistory", "DM")
        page.PostBack("btSave")
        Assert.Contains("ShowError('Warning','Select Complaints')", page.Html)
        Assert.Equal(0L, Courses(patientNo))
    End Sub

    <Fact>
    Public Sub FirstSaveMakesCourseOneAndItsValuesComeBackThenASecondSaveUpdatesIt()
        Dim patientNo As String = NewPatient()
        Dim page As PageClient = FoundPatient(patientNo)
        ' Tick posts list items by value. Per the checks below, "LLP" and "LITC" are items 0 and 3
        ' of chkLeftComplaints, and "HT" and "ALR" are items 1 and 7 of chkHistory.
        page.Tick("chkLeftComplaints", "LLP", "LITC")
        page.Tick("chkHistory", "HT", "ALR")
        page.Tick("chkBlood", "HIV")
        page.Fields("rbtlGenBack") = "Y"
        page.Fields("txtWeight") = "70.5"
        ' Dates are posted as dd/MM/yyyy text and are expected back in the same form after the
        ' reload.
        page.Fields("txtDOA") = "01/12/2026"
        page.Fields("txtLProcOn") = "03/12/2026"
        page.Fields("txtClass") = "04/12/2026"
        page.Fields("chkColorDoppler") = "on"
        page.Fields("txtLColorDoppler") = "GSV reflux"
        page.Fields("chkRightLeg") = "on"
        page.Fields("chkSTS") = "on"
        page.Fields("chkSkinPos") = "on"
        page.Fields("chkfondoN") = "on"
        page.Fields("txtNotes") = "Compression stockings"
        page.PostBack("btSave")
        Assert.Contains("ShowSuccess();", page.Html)
        Assert.False(page.IsDisabled("btnPrint"))
        Assert.Equal(1L, Courses(patientNo))

        ' A fresh lookup proves the values come from the database and not from the posted fields.
        page = FoundPatient(patientNo)
        Assert.Equal("1", page.Value("hidCourseNo"))
        ' "E" marks an existing course, where a patient without one gets "N".
        Assert.Equal("E", page.Value("hidNewCourse"))
        Assert.True(page.IsChecked("chkLeftComplaints_0") And page.IsChecked("chkLeftComplaints_3"))
        Assert.False(page.IsChecked("chkLeftComplaints_1"))
        Assert.True(page.IsChecked("chkHistory_1") And page.IsChecked("chkHistory_7") And page.IsChecked("chkBlood_3"))
        Assert.True(page.IsChecked("rbtlGenBack_0"))
        Assert.Equal("70.5", page.Value("txtWeight"))
        Assert.Equal("01/12/2026", page.Value("txtDOA"))
        Assert.Equal("03/12/2026", page.Value("txtLProcOn"))
        Assert.Equal("04/12/2026", page.Value("txtClass"))
        ' A date that was never entered comes back as an empty box.
        Assert.Equal("", page.Value("txtDOD"))
        Assert.True(page.IsChecked("chkColorDoppler"))
        Assert.Equal("GSV reflux", page.Value("txtLColorDoppler"))
        Assert.True(page.IsChecked("chkRightLeg") And page.IsChecked("chkSTS") And page.IsChecked("chkSkinPos") And page.IsChecked("chkfondoN"))
        Assert.False(page.IsChecked("chkLeftLeg") Or page.IsChecked("chkPOL") Or page.IsChecked("chkSkinNeg") Or page.IsChecked("chkfondoY"))
        Assert.Equal("Compression stockings", page.Value("txtNotes"))

        page.Fields("txtNotes") = "Review in a month"
        page.Fields("txtLColorDoppler") = "GSV reflux"
        ' Saving from the reloaded page updates course 1 in place: the count stays 1 and the notes
        ' change.
        page.PostBack("btSave")
        Assert.Contains("ShowSuccess();", page.Html)
        Assert.Equal(1L, Courses(patientNo))
        Assert.Equal("Review in a month", FoundPatient(patientNo).Value("txtNotes"))

        ' Looking up another patient on the same page must not carry over the previous course's
        ' values.
        page.Fields("txtPatient") = NewPatient()
        page.PostBack("btnhide")
        Assert.Equal("", page.Value("txtWeight"))
        Assert.False(page.IsChecked("chkRightLeg"))
    End Sub

    <Fact>
    Public Sub StoredCourseLoadsWholeWithAValueOutOfItsListAndFollowUpsShownAsText()
        Dim patientNo As String = NewPatient()
        ' "OLD" has no matching checkbox in the history list, yet the page still loads and ticks
        ' DM, which is item 0. An empty therapy-on value leaves both leg boxes clear.
        Scalar("INSERT INTO sclero_patient (pt_no, spn_courseno, spc_history, spc_therapyon, spc_notes) VALUES (@p0, 1, 'DM|OLD', '', 'Loaded')", patientNo)
        Scalar("INSERT INTO sclero_followup (pt_no, spn_courseno, spn_order, spd_followupdate, spc_remarks, spc_investigations) " &
               "VALUES (@p0, 1, 1, '2027-01-05', '<b>Review</b>', '<i>Duplex</i>')", patientNo)
        Dim page As PageClient = FoundPatient(patientNo)
        Assert.True(page.IsChecked("chkHistory_0"))
        Assert.Equal("Loaded", page.Value("txtNotes"))
        Assert.False(page.IsChecked("chkLeftLeg") Or page.IsChecked("chkRightLeg"))
        ' The tags in the follow-up text must appear HTML-encoded, not as markup.
        Assert.Contains("&lt;b&gt;Review&lt;/b&gt;", page.Html)
        Assert.Contains("&lt;i&gt;Duplex&lt;/i&gt;", page.Html)
    End Sub

    <Fact>
    Public Sub NewCourseMakesTheNextSaveCourseTwo()
        Dim patientNo As String = NewPatient()
        Dim page As PageClient = FoundPatient(patientNo)
        page.Tick("chkRightComplaints", "RBL")
        page.PostBack("btSave")
        ' "N" asks for a new course on the next save. The count becomes 2, and the lookup then
        ' shows course 2 as the latest.
        page.Fields("hidNewCourse") = "N"
        page.Fields("txtOccupation") = "Teacher"
        page.PostBack("btSave")
        Assert.Equal(2L, Courses(patientNo))
        page = FoundPatient(patientNo)
        Assert.Equal("2", page.Value("hidCourseNo"))
        Assert.Equal("Teacher", page.Value("txtOccupation"))
    End Sub

    <Fact>
    Public Sub FollowUpsAreAddedEditedRemovedAndKeptWithTheCourse()
        Dim patientNo As String = NewPatient()
        Dim page As PageClient = FoundPatient(patientNo)
        ' Adding with no date shows an info message and adds no row.
        page.ClickImage("imgAdd")
        Assert.Contains("ShowError('Info','Enter follow up date')", page.Html)
        Assert.Empty(page.FollowUps())

        For Each row As String() In {({"05/01/2027", "first"}), ({"05/02/2027", "second"}), ({"05/03/2027", "third"})}
            ' Grid fields have generated names, and FieldName finds the one ending in "$txtDate".
            ' In FollowUps each row reads "date remarks investigation", so an empty investigation
            ' leaves a trailing space.
            page.Fields(page.FieldName("txtDate")) = row(0)
            page.Fields(page.FieldName("txtFollowRemarks")) = row(1)
            page.ClickImage("imgAdd")
        Next
        Assert.Equal({"05/01/2027 first ", "05/02/2027 second ", "05/03/2027 third "}, page.FollowUps())

        ' The first imgEdit belongs to the first row and loads its date into the editor. Adding
        ' again then updates that row in place rather than appending a fourth.
        page.ClickImage("imgEdit")
        Assert.Equal("05/01/2027", page.Value(page.FieldName("txtDate").Replace("$", "_")))
        page.Fields(page.FieldName("txtInvgst")) = "Duplex scan"
        page.ClickImage("imgAdd")
        Assert.Equal({"05/01/2027 first Duplex scan", "05/02/2027 second ", "05/03/2027 third "}, page.FollowUps())

        page.ClickImage("imgDelete")
        Assert.Equal({"05/02/2027 second ", "05/03/2027 third "}, page.FollowUps())

        ' A complaint is ticked because saving requires one. The reload proves the deleted row was
        ' never stored.
        page.Tick("chkLeftComplaints", "LOED")
        page.PostBack("btSave")
        page = FoundPatient(patientNo)
        Assert.Equal({"05/02/2027 second ", "05/03/2027 third "}, page.FollowUps())
        ' A delete after the reload changes only the grid until the next save.
        page.ClickImage("imgDelete")
        Assert.Equal({"05/03/2027 third "}, page.FollowUps())
    End Sub

    <Fact>
    Public Sub VisitAddressTakesTheVisitDateAndRecordsTheConsultation()
        Dim patientNo As String = NewPatient()
        ' The visit address gives the patient, visit number, visit date and doctor in the query
        ' string.
        Dim query As String = "?CallFrom=OPD&Pt_No=" & patientNo & "&VisitNo=7&VisitDate=05/12/2026&DoCode=D01"
        Dim page As New PageClient(query)
        Assert.Equal("05/12/2026", page.Value("txtOPDate"))
        Assert.Equal(patientNo, page.Value("hidPatientNo"))
        page.Tick("chkLeftComplaints", "LULC")
        page.PostBack("btSave")
        Assert.Contains("ShowSuccess();", page.Html)
        ' The date shows in PostgreSQL's ISO form, which proves 05/12/2026 was read day first as 5
        ' December.
        Assert.Equal("D01 7 2026-12-05 1", Scalar("SELECT do_code || ' ' || vsc_slno || ' ' || vsd_visitdate || ' ' || spn_courseno FROM sclero_opconsult WHERE pt_no = @p0", patientNo))

        ' Reopening the same visit address loads course 1 and keeps the visit date.
        page = New PageClient(query)
        Assert.Equal("1", page.Value("hidCourseNo"))
        Assert.True(page.IsChecked("chkLeftComplaints_5"))
        Assert.Equal("05/12/2026", page.Value("txtOPDate"))
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheForm()
        Dim patientNo As String = NewPatient()
        Dim page As PageClient = FoundPatient(patientNo)
        page.Tick("chkLeftComplaints", "LLP")
        page.Fields("txtOccupation") = "Farmer"
        page.Fields("txtRemarks") = "Varicosities both legs"
        page.PostBack("btSave")
        ' btnClear empties the patient, the header and the course fields.
        page.PostBack("btnClear")
        Assert.Equal("", page.Value("txtPatient"))
        Assert.Equal("", page.Value("txtPatientName"))
        Assert.Equal("", page.Value("txtOccupation"))
        Assert.Equal("", page.Value("txtRemarks"))
        Assert.False(page.IsChecked("chkLeftComplaints_0"))
    End Sub

End Class
