Imports System.Web

''' <summary>
''' End-to-end tests over HTTP against the running site and its seeded database; each test uses a
''' new Browser and so a session of its own.
''' </summary>
Public Class PageTests

    ' Signs in, loads the Nursing employees (E001 Anna, E002 Mary, E003 Rahul) and posts a save of
    ' quantities 0, 2 and 5, with the changes a case makes, as "field=value&field=value".
    Private Shared Function Save(ByVal remark As String, ByVal changes As String) As String
        Dim browser As New Browser
        browser.SignIn("U100")
        ' Posting btnLoadEmployes as the event target fills the repeater for NUR, whose rows ctl01
        ' to ctl03 the fields below address.
        browser.Post(New Dictionary(Of String, String) From {{"__EVENTTARGET", "btnLoadEmployes"}, {"hidDepartmentId", "NUR"}})
        Dim fields As New Dictionary(Of String, String) From {
            {"cmdSave", "Save [Alt+S]"}, {"txtRefDate", "14/12/2026"}, {"cmbType", "HOD"}, {"txtName", "Anna Joseph"}, {"HidReqById", "E001"},
            {"txtDepartment", "Nursing"}, {"hidDepartmentId", "NUR"}, {"txtRemark", remark},
            {"RptrequestGenerator$ctl01$hidItemCode", "U01"}, {"RptrequestGenerator$ctl01$txtQuantity", "0"},
            {"RptrequestGenerator$ctl02$hidItemCode", "U02"}, {"RptrequestGenerator$ctl02$txtQuantity", "2"},
            {"RptrequestGenerator$ctl03$hidItemCode", "U03"}, {"RptrequestGenerator$ctl03$txtQuantity", "5"}}
        ' An empty changes string yields no keys, "txtRefDate=" sets a field to blank, and "&"
        ' separates several changes.
        Dim changed = HttpUtility.ParseQueryString(changes)
        For Each key As String In changed
            fields(key) = changed(key)
        Next
        Return browser.Post(fields)
    End Function

    Private Shared Function Stored(ByVal remark As String) As String
        ' The query joins the header to its rows, so a header with no rows gives no result. A
        ' unique remark picks out one request, for example
        ' "2026-12-14|HOD|E001|U100|1:NUR:E002:U02:2.00".
        Return CStr(Browser.Scalar("SELECT CONCAT_WS('|', h.REF_DATE, h.HR_HOD, h.REQUESTER_CODE, h.USER_CODE, GROUP_CONCAT(CONCAT_WS(':', d.SERIAL, d.DEPT_CODE, d.EM_CODE, d.ITEM_CODE, d.QTY) ORDER BY d.SERIAL)) " &
                              "FROM LL_UNIFORM_REQ_HRHOD_HDR h JOIN LL_UNIFORM_REQ_HRHOD_DTL d ON d.REQ_ID = h.REQ_ID WHERE h.REMARKS = @value GROUP BY h.REQ_ID", remark))
    End Function

    <Fact>
    Public Sub OpenSendsToSignInThenShowsToday()
        Dim browser As New Browser
        ' Redirects are not followed, so the Location header of the first answer is visible.
        Assert.Contains("/Login.aspx", browser.Get(Browser.PageUrl).Headers.Location.ToString())
        browser.SignIn("U100")
        ' The date field must default to today in dd/MM/yyyy, with the apostrophes of the calendar
        ' call encoded as &#39;.
        Assert.Contains("id=""txtRefDate"" type=""text"" class=""Mandatory"" style=""width: 40%;"" onclick=""NewCal(&#39;txtRefDate&#39;, &#39;dd/MM/yyyy&#39;)"" value=""" & Date.Today.ToString("dd/MM/yyyy") & """", browser.Html)
    End Sub

    <Fact>
    Public Sub LoadShowsTheDepartmentsEmployees()
        Dim browser As New Browser
        browser.SignIn("U100")
        ' The department code carries blanks around it, and exactly E005 then E004 must come back.
        Dim html As String = browser.Post(New Dictionary(Of String, String) From {{"__EVENTTARGET", "btnLoadEmployes"}, {"hidDepartmentId", " LAB "}})
        Dim codes = Regex.Matches(html, "hidEmpCode"" [^>]*value=""(\w+)""").Select(Function(m) m.Groups(1).Value)
        Assert.Equal({"E005", "E004"}, codes)
        Assert.Contains("Priya Menon", html)
        Assert.DoesNotContain("Anna Joseph", html)
    End Sub

    <Fact>
    Public Sub SaveStoresKeptRowsAndRemarkAsTyped()
        ' The apostrophe checks that the remark is stored as typed; the GUID keeps the lookup
        ' unique across runs.
        Dim remark As String = "O'Neil " & Guid.NewGuid().ToString()
        Dim html As String = Save(remark, "")
        Assert.Contains("ShowError('Info','Data Saved Successfully')", html)
        ' The quantity 0 row for E001 is dropped, the kept rows are numbered 1 and 2, and the
        ' dd/MM/yyyy date is stored as 2026-12-14.
        Assert.Equal("2026-12-14|HOD|E001|U100|1:NUR:E002:U02:2.00,2:NUR:E003:U03:5.00", Stored(remark))
    End Sub

    <Fact>
    Public Sub CloseClosesTheCallingDialog()
        Dim browser As New Browser
        browser.SignIn("U100")
        Assert.Contains("window.parent.$('#CallingPageDiv').dialog('close');", browser.Post(New Dictionary(Of String, String) From {{"__EVENTTARGET", "cmdClose"}}))
    End Sub

    ''' <summary>
    ''' Each case changes one field of an otherwise valid save. In the quantity case, ctl02 loses
    ''' its item and ctl03 gets "abc", which leaves only the row with 0.
    ''' </summary>
    <Theory>
    <InlineData("txtRefDate=", "ShowError('Warning','Reference date cannot be blank ')")>
    <InlineData("txtRefDate=31/02/2026", "ShowError('Error','Invalid Referance Date')")>
    <InlineData("HidReqById=", "ShowError('Warning','Requested by cannot be blank')")>
    <InlineData("txtDepartment=", "ShowError('Warning','Requested department cannot be blank')")>
    <InlineData("RptrequestGenerator$ctl02$hidItemCode=&RptrequestGenerator$ctl03$txtQuantity=abc", "ShowError('Warning','No item have quantity grater than zero')")>
    <InlineData("RptrequestGenerator$ctl03$hidItemCode=ZZZ", "ShowError('Error','Error on save')")>
    Public Sub SaveRefusedStoresNothing(ByVal changes As String, ByVal message As String)
        Dim remark As String = Guid.NewGuid().ToString()
        Assert.Contains(message, Save(remark, changes))
        ' ExecuteScalar gives Nothing when no header has the remark, so a refused or rolled-back
        ' save must leave no header behind.
        Assert.Null(Browser.Scalar("SELECT REQ_ID FROM LL_UNIFORM_REQ_HRHOD_HDR WHERE REMARKS = @value", remark))
    End Sub

    <Fact>
    Public Sub LookupAnswersEachListByTerm()
        Dim browser As New Browser
        browser.SignIn("U100")
        For Each lookup In {({"employee&term=riya", "[{""id"":""E005"",""value"":""Priya Menon"",""label"":""Priya Menon (E005)""}]"}),
                            ({"department&term=ursi", "[{""id"":""NUR"",""value"":""Nursing"",""label"":""Nursing (NUR)""}]"}),
                            ({"item&term=coat", "[{""id"":""U03"",""value"":""Lab Coat"",""label"":""Lab Coat (U03)""}]"}),
                            ({"item&term=x'y", "[]"})}
            ' The handler checks the session, so each request goes out with the signed-in cookie;
            ' the term "x'y" must give an empty array.
            browser.Get("/Laundry/UniformLookup.ashx?list=" & lookup(0))
            Assert.Equal(lookup(1), browser.Html)
        Next
    End Sub

End Class
