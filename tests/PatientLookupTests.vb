Imports System.Web.Script.Serialization

''' <summary>
''' Tests of finding a patient on the record page, of its GetPatient page method, and of
''' GenFunction.ConvertToDate.
''' </summary>
Public Class PatientLookupTests

    <Fact>
    Public Sub MainMenuRendersAnEmptyFormFocusedOnPatientId()
        Dim page As New PageClient("?CallFrom=MainMenu")
        Assert.Equal("", page.Value("txtPatient"))
        Assert.Contains("$('#txtPatient').focus();", page.Html)
        ' The grid header shows with no rows, and the footer's date field is present for adding
        ' one.
        Assert.Contains("Sl.No", page.Html)
        Assert.Empty(page.FollowUps())
        Assert.NotEmpty(page.FieldName("txtDate"))
    End Sub

    <Fact>
    Public Sub LookupFillsTheHeader()
        Dim patientNo As String = NewPatient()
        Dim page As New PageClient("?CallFrom=MainMenu")
        ' A lower-case number with spaces is still found, and the box then shows it trimmed and in
        ' upper case.
        page.Fields("txtPatient") = " " & patientNo.ToLower() & " "
        page.PostBack("btnhide")
        Assert.Equal(patientNo, page.Value("txtPatient"))
        Assert.Equal("Anil Kumar", page.Value("txtPatientName"))
        Assert.Equal("45 Y/M", page.Value("txtAgeGender"))
        Assert.Equal("TC 12/345,Pattom", page.Value("txtAddress"))
        Assert.Equal("9895000000", page.Value("txtMobileNo"))
        ' "N" because this patient has no course yet.
        Assert.Equal("N", page.Value("hidNewCourse"))
    End Sub

    <Fact>
    Public Sub UnknownNumberWarnsAndEmptyBoxChangesNothing()
        Dim page As New PageClient("?CallFrom=MainMenu")
        page.Fields("txtPatient") = NewPatient()
        page.PostBack("btnhide")
        ' Posting an empty box keeps the previous patient and shows no warning.
        page.Fields("txtPatient") = ""
        page.PostBack("btnhide")
        Assert.Equal("Anil Kumar", page.Value("txtPatientName"))
        Assert.DoesNotContain("No sch patient found!", page.Html)

        ' An unknown number warns and clears the header.
        page.Fields("txtPatient") = "NOSUCHPATIENT"
        page.PostBack("btnhide")
        Assert.Contains("ShowError('Warning','No sch patient found!')", page.Html)
        Assert.Equal("", page.Value("txtPatientName"))
    End Sub

    <Fact>
    Public Sub GetPatientPageMethodGivesDetailsOrRowStatusN()
        Dim patientNo As String = NewPatient()
        Dim page As New PageClient("?CallFrom=MainMenu")
        Dim json As New JavaScriptSerializer()
        ' The method takes paramData with PtNo and returns its fields under "d". RowStatus is "Y"
        ' when the patient is found and "N" otherwise.
        Dim found = json.Deserialize(Of Dictionary(Of String, Dictionary(Of String, String)))(
            page.PostJson("GetPatient", "{""paramData"":{""PtNo"":""" & patientNo & """}}"))("d")
        Assert.Equal("Y", found("RowStatus"))
        Assert.Equal("Anil Kumar", found("PatientName"))
        Assert.Equal("45 Y/M", found("AgeGender"))
        Assert.Equal("TC 12/345,Pattom", found("Address"))
        Dim missing = json.Deserialize(Of Dictionary(Of String, Dictionary(Of String, String)))(
            page.PostJson("GetPatient", "{""paramData"":{""PtNo"":""NOSUCHPATIENT""}}"))("d")
        Assert.Equal("N", missing("RowStatus"))
    End Sub

    <Fact>
    Public Sub ConvertToDateKeepsTheValueForEmptyOrInvalidText()
        Dim gen As New GenFunction
        ' VB date literals are month first, so this is 4 March 2025.
        Dim value As Date = #3/4/2025#
        Assert.False(gen.ConvertToDate("", value, "dd/MM/yyyy"))
        Assert.False(gen.ConvertToDate("31/02/2025", value, "dd/MM/yyyy"))
        ' The format is exact, so the ISO form fails just as the impossible 31 February does.
        Assert.False(gen.ConvertToDate("2025-03-04", value, "dd/MM/yyyy"))
        Assert.Equal(#3/4/2025#, value)
        Assert.True(gen.ConvertToDate("05/12/2026", value, "dd/MM/yyyy"))
        ' "05/12/2026" is read day first as 5 December 2026.
        Assert.Equal(#12/5/2026#, value)
    End Sub

End Class
