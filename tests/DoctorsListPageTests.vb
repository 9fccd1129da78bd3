''' <summary>
''' Drives the running DoctorsList page over HTTP as a browser does: GET, then postbacks of its form,
''' partial ones (through UpdatePanel1) where the page makes them. The site is started by scripts/run test.
''' </summary>
Public Class DoctorsListPageTests

    ''' <summary>
    ''' One shared client serves every test, so all requests go through it.
    ''' </summary>
    Private Shared ReadOnly Client As New HttpClient
    ''' <summary>
    ''' The SITE_URL environment variable wins when set; otherwise the local address is used.
    ''' </summary>
    Private Shared ReadOnly SiteUrl As String = If(Environment.GetEnvironmentVariable("SITE_URL"), "http://127.0.0.1:8080")
    Private Const PagePath As String = "/FrontDesk/DoctorsList.aspx"

    ''' <summary>
    ''' A plain GET of the page, waited on synchronously through Result.
    ''' </summary>
    Private Shared Function Open(Optional ByVal baseUrl As String = Nothing) As String
        Return Client.GetStringAsync(If(baseUrl, SiteUrl) & PagePath).Result
    End Function

    ''' <summary>
    ''' Posts the form back with the view state of the last answer; partialFor names the control of a partial postback
    ''' </summary>
    Private Shared Function PostBack(ByVal last As String, ByVal fields As Dictionary(Of String, String),
                                     Optional ByVal partialFor As String = Nothing, Optional ByVal baseUrl As String = Nothing) As HttpResponseMessage
        ' Each post starts with the four page fields blank, so any field a test omits is sent
        ' empty. View state is taken from a full page's hidden input or from a partial-postback
        ' delta segment "|hiddenField|__VIEWSTATE|value|". The capture stops at a quote or pipe.
        ' It is empty when neither form is found.
        Dim form As New Dictionary(Of String, String) From {
            {"txtDocName", ""}, {"cmbDepartment", ""}, {"cmbSpeciality", ""}, {"hidHeight", ""},
            {"__VIEWSTATE", Regex.Match(last, "(?:id=""__VIEWSTATE"" value=""|\|hiddenField\|__VIEWSTATE\|)([^""|]*)").Groups(1).Value}}
        ' Caller fields override the blank defaults and may add others, such as __EVENTTARGET or a
        ' button name.
        For Each field In fields
            form(field.Key) = field.Value
        Next
        Dim request As New HttpRequestMessage(HttpMethod.Post, If(baseUrl, SiteUrl) & PagePath)
        ' For a partial postback, the ScriptManger1 field (spelled as the page names it) carries
        ' "UpdatePanel1|control". Together with __ASYNCPOST and the X-MicrosoftAjax header, this
        ' makes the server answer with a delta rather than a full page.
        If partialFor IsNot Nothing Then
            form("ScriptManger1") = "UpdatePanel1|" & partialFor
            form("__ASYNCPOST") = "true"
            request.Headers.Add("X-MicrosoftAjax", "Delta=true")
        End If
        request.Content = New FormUrlEncodedContent(form)
        Dim response As HttpResponseMessage = Client.SendAsync(request).Result
        ' Any status other than 200 fails the test here, so callers only ever receive successful
        ' responses.
        Assert.Equal(Net.HttpStatusCode.OK, response.StatusCode)
        Return response
    End Function

    Private Shared Function Search(ByVal fields As Dictionary(Of String, String), Optional ByVal last As String = Nothing,
                                   Optional ByVal baseUrl As String = Nothing) As String
        ' Copies the fields, so the button entry never leaks into the caller's dictionary.
        Dim searchFields As New Dictionary(Of String, String)(fields)
        searchFields("btnDoctorSearch") = "Search[Alt+R]"
        ' Without a last answer, a freshly opened page supplies the view state. Posting the
        ' button's name with its caption marks it as the clicked control.
        Return PostBack(If(last, Open(baseUrl)), searchFields, "btnDoctorSearch", baseUrl).Content.ReadAsStringAsync().Result
    End Function

    ''' <summary>
    ''' Searches with the fields, then raises the event of eventTarget on the result
    ''' </summary>
    Private Shared Function SearchThen(ByVal eventTarget As String, ByVal fields As Dictionary(Of String, String),
                                       Optional ByVal partialFor As String = Nothing) As HttpResponseMessage
        ' Search works on a copy, so the follow-up post resends the same criteria without the
        ' search button. When partialFor is Nothing, that post is a full postback.
        Dim found As String = Search(fields)
        fields("__EVENTTARGET") = eventTarget
        Return PostBack(found, fields, partialFor)
    End Function

    ''' <summary>
    ''' The department list's own postback, as a browser makes it when the department changes
    ''' </summary>
    Private Shared Function ChangeDepartment(ByVal department As String) As String
        ' Always posts against a freshly opened page and returns the delta text.
        Return PostBack(Open(), New Dictionary(Of String, String) From {
            {"__EVENTTARGET", "cmbDepartment"}, {"cmbDepartment", department}}, "cmbDepartment").Content.ReadAsStringAsync().Result
    End Function

    Private Shared Function Options(ByVal html As String, ByVal listName As String) As String()
        ' The lazy match with Singleline spans line breaks and ends at the first closing select.
        ' The option texts come back in page order, including "--Select--".
        Dim list As String = Regex.Match(html, "<select name=""" & listName & """.*?</select>", RegexOptions.Singleline).Value
        Return Regex.Matches(list, "<option[^>]*>([^<]*)</option>").Select(Function(m) m.Groups(1).Value).ToArray()
    End Function

    Private Shared Function Doctors(ByVal html As String) As String()
        ' A doctor name is recognised as the text between "Dr. " and a closing span, and is
        ' returned without the prefix.
        Return Regex.Matches(html, "Dr\. ([^<]*)</span>").Select(Function(m) m.Groups(1).Value).ToArray()
    End Function

    <Fact>
    Public Sub Open_ListsActiveDepartmentsAndAllSpecialities()
        Dim html As String = Open()
        Assert.Equal({"--Select--", "GENERAL MEDICINE", "PAEDIATRICS", "SURGERY"}, Options(html, "cmbDepartment"))
        Assert.Equal({"--Select--", "CARDIOLOGY", "GENERAL SURGERY", "NEUROLOGY", "ORTHOPAEDICS"}, Options(html, "cmbSpeciality"))
    End Sub

    <Fact>
    Public Sub DepartmentChange_FiltersSpecialities()
        ' After the department code MED is chosen, only CARDIOLOGY and NEUROLOGY remain after the
        ' placeholder.
        Assert.Equal({"--Select--", "CARDIOLOGY", "NEUROLOGY"}, Options(ChangeDepartment("MED"), "cmbSpeciality"))
    End Sub

    <Fact>
    Public Sub Search_FillsGridWithDoctorDetails()
        Dim delta As String = Search(New Dictionary(Of String, String) From {{"txtDocName", "ANIL"}})
        Assert.Equal({"ANIL KUMAR"}, Doctors(delta))
        For Each detail In {"MBBS, MD", "0484-2401001", "9846000001", "GENERAL MEDICINE", "CARDIOLOGY", "KMC-1001"}
            Assert.Contains(">" & detail & "<", delta)
        Next
        ' The delta's startup script shows the result container.
        Assert.Contains("$('#SearchListGridDiv').show()", delta)
    End Sub

    <Fact>
    Public Sub Search_WarnsOnNoCriteriaAndOnNoMatch()
        ' An empty dictionary posts every criterion blank, which yields the no-criteria warning.
        Assert.Contains("ShowError('Warning','Please enter atleast one criteria')", Search(New Dictionary(Of String, String)))
        Dim delta As String = Search(New Dictionary(Of String, String) From {{"txtDocName", "NOBODY"}})
        Assert.Contains("ShowError('Warning','No doctors found in given criteria')", delta)
        Assert.Empty(Doctors(delta))
    End Sub

    <Fact>
    Public Sub NameSearch_IsContainsMatchWhateverTheCase_AndTakesAnApostrophe()
        ' "souz" finds D'SOUZA, so the name match is a substring match regardless of case. "d'sou"
        ' shows that an apostrophe in the input still matches.
        Assert.Equal({"CHARLES D'SOUZA"}, Doctors(Search(New Dictionary(Of String, String) From {{"txtDocName", "souz"}})))
        Assert.Equal({"CHARLES D'SOUZA"}, Doctors(Search(New Dictionary(Of String, String) From {{"txtDocName", "d'sou"}})))
    End Sub

    <Fact>
    Public Sub DepartmentAndSpeciality_NarrowTheResultTogether()
        ' Each filter alone counts its matches: MED gives 6 doctors and ORT gives 3.
        Assert.Equal(6, Doctors(Search(New Dictionary(Of String, String) From {{"cmbDepartment", "MED"}})).Length)
        Assert.Equal(3, Doctors(Search(New Dictionary(Of String, String) From {{"cmbSpeciality", "ORT"}})).Length)
        ' The search posts against the view state from ChangeDepartment("MED"), so the speciality
        ' list it works on is the one filtered to MED. Combining MED with CAR leaves three
        ' doctors.
        Assert.Equal({"ANIL KUMAR", "FAISAL RAHMAN", "KAVITHA RAO"},
                     Doctors(Search(New Dictionary(Of String, String) From {{"cmbDepartment", "MED"}, {"cmbSpeciality", "CAR"}}, ChangeDepartment("MED"))))
    End Sub

    <Fact>
    Public Sub Paging_UsesHidHeightAsPageSize()
        ' With hidHeight 4, the grid shows four rows per page.
        Dim fields As New Dictionary(Of String, String) From {{"txtDocName", "A"}, {"hidHeight", "4"}}
        Dim firstPage As String = Search(fields)
        Assert.Equal({"ANIL KUMAR", "BEENA MATHEW", "CHARLES D'SOUZA", "DEEPA NAIR"}, Doctors(firstPage))
        fields("__EVENTTARGET") = "grdDoctorsSearch"
        ' "Page$2" is the GridView paging argument for page two, counted from one. It is posted
        ' against the first page's view state.
        fields("__EVENTARGUMENT") = "Page$2"
        Dim secondPage As String = PostBack(firstPage, fields, "grdDoctorsSearch").Content.ReadAsStringAsync().Result
        Assert.Equal({"FAISAL RAHMAN", "GEETHA MENON", "HARI PRASAD", "INDU KRISHNAN"}, Doctors(secondPage))
    End Sub

    <Fact>
    Public Sub Clear_EmptiesGridAndResetsFields()
        Dim delta As String = SearchThen("btnClear", New Dictionary(Of String, String) From {{"txtDocName", "ANIL"}},
                                         "btnClear").Content.ReadAsStringAsync().Result
        Assert.Empty(Doctors(delta))
        ' After Clear, the name box is rendered with an empty value and the grid holds no doctor
        ' rows.
        Assert.Contains("id=""txtDocName"" type=""text"" pasteable="""" class=""input_single"" placeholder=""Doctor Name"" value=""""", delta)
        Assert.Contains("$('#SearchListGridDiv').hide();$('#divdemmy').hide();", delta)
    End Sub

    <Fact>
    Public Sub Close_HidesResultsAndResetsFields()
        Dim html As String = SearchThen("btnExit", New Dictionary(Of String, String) From {
            {"txtDocName", "ANIL"}, {"cmbDepartment", "MED"}}).Content.ReadAsStringAsync().Result
        Assert.Empty(Doctors(html))
        ' Close answers with a full page, so the text box is checked in its rendered input tag.
        Assert.Contains("value=""""", Regex.Match(html, "<input name=""txtDocName""[^>]*>").Value)
        ' This takes the first selected option in the page, which must be the placeholder once the
        ' department is reset.
        Assert.Equal("--Select--", Regex.Match(html, "<option selected=""selected""[^>]*>([^<]*)").Groups(1).Value)
        Assert.Contains("$('#SearchListGridDiv').hide();", html)
    End Sub

    <Fact>
    Public Sub ExportToExcel_GivesAllRowsAsAttachment()
        Dim response As HttpResponseMessage = SearchThen("btnExportExcel", New Dictionary(Of String, String) From {
            {"txtDocName", "A"}, {"hidHeight", "4"}})
        Assert.Equal("attachment", response.Content.Headers.ContentDisposition.DispositionType)
        Assert.Equal("DoctorSearchResult.xls", response.Content.Headers.ContentDisposition.FileName)
        Assert.Equal("application/vnd.ms-excel", response.Content.Headers.ContentType.MediaType)
        ' The attachment body must begin with a div wrapping the grid table. Singleline lets the
        ' match cross lines up to the first closing table.
        Dim grid As String = Regex.Match(response.Content.ReadAsStringAsync().Result, "^\s*<div>\s*<table.*?</table>", RegexOptions.Singleline).Value
        ' All 14 matching doctors appear even though hidHeight is 4, so the export is not split
        ' into pages.
        Assert.Equal(14, Doctors(grid).Length)
    End Sub

    <Fact>
    Public Sub DatabaseDown_SearchWarnsAndLogs()
        ' A second site instance, at DOWN_URL or port 8081, is the one whose database read fails.
        Dim downUrl As String = If(Environment.GetEnvironmentVariable("DOWN_URL"), "http://127.0.0.1:8081")
        Dim delta As String = Search(New Dictionary(Of String, String) From {{"txtDocName", "ANIL"}}, baseUrl:=downUrl)
        Assert.Contains("ShowError('Warning','Failed to search doctors')", delta)
        ' DOWN_DIR is that instance's folder. The failed search must leave its method name in the
        ' Error.log under App_Data.
        Dim log As String = IO.File.ReadAllText(IO.Path.Combine(Environment.GetEnvironmentVariable("DOWN_DIR"), "App_Data", "Error.log"))
        Assert.Contains("Method : DoctorSearch", log)
    End Sub

End Class
