Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions
Imports Npgsql

' A browser's side of the page as the test site serves it (SCLERO_URL): the form's fields as a browser
' would post them (disabled fields left out), full postbacks, and the values the page sends back.
Public Class PageClient
    ''' <summary>
    ''' The base address comes from SCLERO_URL, so every client targets the same page.
    ''' </summary>
    Public Shared ReadOnly PageUrl As String = Environment.GetEnvironmentVariable("SCLERO_URL") & "/EMR/ScleroPatientRecord.aspx"
    ''' <summary>
    ''' Each PageClient has its own cookie container, which keeps one browser session across its
    ''' requests.
    ''' </summary>
    Private ReadOnly client As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer()})
    Private ReadOnly url As String
    Public Html As String
    Public Fields As Dictionary(Of String, String)

    Public Sub New(query As String)
        url = PageUrl & query
        ' Blocks on the request, as do the other calls of this class.
        Load(client.GetStringAsync(url).Result)
    End Sub

    ''' <summary>
    ''' Rebuilds Fields from scratch on every response, so a posted value survives only if the page
    ''' sends it back.
    ''' </summary>
    Private Sub Load(text As String)
        Html = text
        Fields = New Dictionary(Of String, String)
        For Each input As Match In Regex.Matches(text, "<input[^>]*>")
            Dim name As String = Attribute(input.Value, "name")
            Dim type As String = If(Attribute(input.Value, "type"), "text")
            ' An input with no type counts as text. Buttons are left out so that only the one a
            ' test clicks gets posted.
            If name Is Nothing OrElse input.Value.Contains("disabled=") OrElse {"button", "submit", "image"}.Contains(type) Then Continue For
            If (type = "checkbox" OrElse type = "radio") AndAlso Not input.Value.Contains("checked=") Then Continue For
            ' Unchecked boxes and radios were skipped above, as a browser does. A checked one with
            ' no value posts "on", and a text or hidden input with no value posts "".
            Fields(name) = If(Attribute(input.Value, "value"), If(type = "text" OrElse type = "hidden", "", "on"))
        Next
        ' The non-greedy match stops at each textarea's own closing tag. Its content is decoded to
        ' the text a browser would post.
        For Each area As Match In Regex.Matches(text, "<textarea[^>]*name=""([^""]*)""[^>]*>(.*?)</textarea>", RegexOptions.Singleline)
            Fields(area.Groups(1).Value) = WebUtility.HtmlDecode(area.Groups(2).Value)
        Next
    End Sub

    Private Shared Function Attribute(tag As String, name As String) As String
        ' The leading \s keeps "data-name" from matching "name". Only double-quoted attributes are
        ' found, and a missing one gives Nothing rather than "".
        Dim found As Match = Regex.Match(tag, "\s" & name & "=""([^""]*)""")
        Return If(found.Success, WebUtility.HtmlDecode(found.Groups(1).Value), Nothing)
    End Function

    ' Posts the form back as __doPostBack(target) does.
    Public Sub PostBack(target As String)
        ' ASP.NET reads __EVENTTARGET to decide which control raised the postback.
        Fields("__EVENTTARGET") = target
        Fields("__EVENTARGUMENT") = ""
        ' The whole Fields dictionary is posted form-encoded to the same address, query included.
        Load(client.PostAsync(url, New FormUrlEncodedContent(Fields)).Result.Content.ReadAsStringAsync().Result)
    End Sub

    ' Clicks an image button, the first whose name ends in "$" & id (the follow-up grid's buttons).
    Public Sub ClickImage(id As String)
        Dim name As String = FieldName(id)
        ' A browser posts name.x and name.y for a clicked image button, and ASP.NET treats their
        ' presence as the click. The keys last only until Load replaces Fields.
        Fields(name & ".x") = "1"
        Fields(name & ".y") = "1"
        PostBack("")
    End Sub

    Public Function FieldName(id As String) As String
        ' Takes the first match in the HTML and gives "" when none is found.
        Return Regex.Match(Html, "name=""([^""]*\$" & Regex.Escape(id) & ")""").Groups(1).Value
    End Function

    Public Sub Tick(listName As String, ParamArray values As String())
        For Each value As String In values
            ' The item must render its name before its value attribute. If no item matches,
            ' Attribute gives Nothing and the dictionary throws on the Nothing key. Items already
            ' ticked stay ticked.
            Dim input As String = Regex.Match(Html, "<input[^>]*name=""" & Regex.Escape(listName) & "\$\d+""[^>]*value=""" & value & """[^>]*>").Value
            Fields(Attribute(input, "name")) = value
        Next
    End Sub

    ' What the page shows in a field, or Nothing when it isn't there.
    Public Function Value(id As String) As String
        Dim input As Match = InputTag(id)
        ' An input without a value attribute reads as "". If no input matches, a textarea with
        ' that id is tried.
        If input.Success Then Return If(Attribute(input.Value, "value"), "")
        Dim area As Match = Regex.Match(Html, "<textarea[^>]*id=""" & id & """[^>]*>(.*?)</textarea>", RegexOptions.Singleline)
        Return If(area.Success, WebUtility.HtmlDecode(area.Groups(1).Value), Nothing)
    End Function

    Private Function InputTag(id As String) As Match
        ' The id is put into the pattern unescaped, so callers pass client ids with "_" where the
        ' name has "$".
        Return Regex.Match(Html, "<input[^>]*id=""" & id & """[^>]*>")
    End Function

    Public Function IsChecked(id As String) As Boolean
        ' Checked is read from the presence of the checked attribute, whatever its value.
        Return InputTag(id).Value.Contains("checked=")
    End Function

    Public Function IsDisabled(id As String) As Boolean
        Return InputTag(id).Value.Contains("disabled=")
    End Function

    ' The follow-up rows shown: date, remarks and investigation of each.
    Public Function FollowUps() As List(Of String)
        ' Singleline lets a row span lines, and the non-greedy gaps keep each date, remarks and
        ' investigation triple within one row. With no rows the list is empty.
        Return Regex.Matches(Html, "hidDate[^>]*value=""([^""]*)"".*?hidRemarks[^>]*value=""([^""]*)"".*?hidInvgst[^>]*value=""([^""]*)""", RegexOptions.Singleline).
            Cast(Of Match)().Select(Function(m) m.Groups(1).Value & " " & m.Groups(2).Value & " " & m.Groups(3).Value).ToList()
    End Function

    Public Function PostJson(method As String, json As String) As String
        Dim content As New StringContent(json, Text.Encoding.UTF8, "application/json")
        ' Page methods are posted to the page address plus "/" and the method name. The raw
        ' response text is returned for the caller to deserialize.
        Return client.PostAsync(PageUrl & "/" & method, content).Result.Content.ReadAsStringAsync().Result
    End Function
End Class

' The test database (SCLERO_PGPORT): patients for the tests, and what the page stored.
Public Module TestDb
    ''' <summary>
    ''' A local server whose port comes from SCLERO_PGPORT.
    ''' </summary>
    Private ReadOnly connectionString As String = "Host=127.0.0.1;Port=" & Environment.GetEnvironmentVariable("SCLERO_PGPORT") & ";Database=sclero;Username=postgres"

    ''' <summary>
    ''' Opens a new connection per call. Unlike DataAccess, values are bound as given, with no
    ''' mapping of "" or unset dates to NULL. It returns the first column of the first row, or
    ''' Nothing when there is no row.
    ''' </summary>
    Public Function Scalar(sql As String, ParamArray values As Object()) As Object
        Using conn As New NpgsqlConnection(connectionString)
            conn.Open()
            Using cmd As New NpgsqlCommand(sql, conn)
                For i As Integer = 0 To values.Length - 1
                    cmd.Parameters.AddWithValue("p" & i, values(i))
                Next
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ' A new patient, born 45 years ago today; returns the patient number.
    Public Function NewPatient() As String
        ' "T" plus nine random hex characters in upper case. The fixed name, gender, address and
        ' mobile are what the lookup tests assert.
        Dim patientNo As String = "T" & Guid.NewGuid().ToString("N").Substring(0, 9).ToUpper()
        Scalar("INSERT INTO mrd_patient (ptc_ptno, sac_alias, ptc_ptname, ptc_gender, ptd_dob, ptc_loadd1, ptc_loadd2, ptc_mobile) " &
               "VALUES (@p0, 'Mr.', 'Anil Kumar', 'M', current_date - interval '45 years', 'TC 12/345', 'Pattom', '9895000000')", patientNo)
        Return patientNo
    End Function
End Module
