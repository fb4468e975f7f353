' Drives the running site over HTTP as a browser would: signs in through the sign-in stand-in, opens
' the cross-match page and posts it back with the page's own fields.
Friend Class Browser
    Public Const Site As String = "http://127.0.0.1:8080"
    Public Const PageUrl As String = "/BloodBank/CrossMatchDetails.aspx"

    Private ReadOnly client As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer()}) With {.BaseAddress = New Uri(Site)}
    Private url As String

    ' Signs in to the hospital and opens the request; query adds to the page's address.
    Function Open(hoCode As String, Optional query As String = "RequestCode=R1") As String
        url = PageUrl & "?" & query
        Return Fetch(client.GetAsync("/SignIn.aspx?HoCode=" & hoCode & "&UserCode=USER1&OutletCode=OUTLET1&ReturnUrl=" & Uri.EscapeDataString(url)))
    End Function

    ' Posts the page back as its control named target would, with the fields changed (Nothing unticks).
    Function PostBack(page As String, target As String, ParamArray changes() As String) As String
        Dim form = Fields(page)
        form("__EVENTTARGET") = target
        form("__EVENTARGUMENT") = ""
        For i = 0 To changes.Length - 1 Step 2
            form.Remove(changes(i))
            If changes(i + 1) IsNot Nothing Then form(changes(i)) = changes(i + 1)
        Next
        Return Fetch(client.PostAsync(url, New FormUrlEncodedContent(form)))
    End Function

    ' The page method's answer for a nurse look-up, as the page's script sends it.
    Function LoadAjax(filter As String) As String
        Dim body = "{""paramData"":{""Type"":""Nurse"",""sFilter"":""" & filter & """,""CntrlID"":""rptBloodBagStock_ctl01_txtNurse_0""}}"
        Dim answer = Fetch(client.PostAsync(PageUrl & "/LoadAjax", New StringContent(body, Text.Encoding.UTF8, "application/json")))
        Return CStr(New Web.Script.Serialization.JavaScriptSerializer().Deserialize(Of Dictionary(Of String, Object))(answer)("d"))
    End Function

    Private Shared Function Fetch(request As Threading.Tasks.Task(Of HttpResponseMessage)) As String
        Dim response = request.Result
        response.EnsureSuccessStatusCode()
        Return response.Content.ReadAsStringAsync().Result
    End Function

    ' The name of a control in the n-th row of the bag list.
    Shared Function Row(n As Integer, control As String) As String
        Return "rptBloodBagStock$ctl" & n.ToString("00") & "$" & control
    End Function

    ' The attributes of the input with that name.
    Shared Function Input(page As String, name As String) As Dictionary(Of String, String)
        Return Inputs(page).Single(Function(a) a.ContainsKey("name") AndAlso a("name") = name)
    End Function

    ' What a browser posts: enabled inputs, with checkboxes only when ticked.
    Shared Function Fields(page As String) As Dictionary(Of String, String)
        Dim form As New Dictionary(Of String, String)
        For Each a In Inputs(page).Where(Function(i) i.ContainsKey("name") AndAlso Not i.ContainsKey("disabled"))
            Select Case a("type")
                Case "button", "submit"
                Case "checkbox"
                    If a.ContainsKey("checked") Then form(a("name")) = "on"
                Case Else
                    form(a("name")) = If(a.ContainsKey("value"), a("value"), "")
            End Select
        Next
        Return form
    End Function

    Private Shared Function Inputs(page As String) As IEnumerable(Of Dictionary(Of String, String))
        Return Regex.Matches(page, "<input([^>]*)>").Cast(Of Match).Select(
            Function(m) Regex.Matches(m.Groups(1).Value, "(\w+)=""([^""]*)""").Cast(Of Match).ToDictionary(
                Function(a) a.Groups(1).Value, Function(a) WebUtility.HtmlDecode(a.Groups(2).Value)))
    End Function

End Class
