<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' One test a job of the cross-match page, through the running site.
Public Class JobTests

    ''' <summary>
    ''' Row 2 of the bag list carries bag B2 and serial number 2. Because the patient is not
    ''' admitted, the bill date defaults to today in day/month/year and is marked mandatory.
    ''' </summary>
    <Fact>
    Sub OpeningARequestShowsThePatientTheBillFieldsAndTheBags()
        Dim hospital As New Hospital()
        hospital.AddRequest(units:=2, bags:=2)
        ' Remarks holding < and an apostrophe check that the page HTML-encodes them in both the
        ' tooltip and the cell.
        hospital.Scalar("UPDATE cross_match SET remarks = 'Hb < 7, donor''s sample matched' WHERE ho_code = @p0", hospital.Code)
        Dim page = New Browser().Open(hospital.Code)

        Assert.Equal("ANITA KUMAR", Browser.Input(page, "txtPatientName")("value"))
        Assert.Equal("PRBC (2)", Browser.Input(page, "txtComponents")("value"))
        Assert.Equal("Dr. Rao, Surgery", Browser.Input(page, "txtDoctor")("value"))
        Dim billDate = Browser.Input(page, "txtBillDate")
        Assert.Equal(Date.Today.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture), billDate("value"))
        Assert.Equal("NewText Mandatory", billDate("class"))
        Assert.False(Browser.Input(page, "txtBillNo").ContainsKey("disabled"))
        Assert.Equal("B2", Browser.Input(page, Browser.Row(2, "hidBagNo"))("value"))
        Assert.Equal("2", Browser.Input(page, Browser.Row(2, "hidSLno"))("value"))
        Assert.DoesNotContain("No Cross Matched Bags Added Yet", page)
        Assert.Contains("<td title='Hb &lt; 7, donor&#39;s sample matched'", page)
        ' The 64 spaces match the page's indentation exactly. The cell shows the first ten
        ' characters of the remarks followed by dots.
        Assert.Contains(">" & vbCrLf & Space(64) & "Hb &lt; 7, do...", page)
    End Sub

    <Fact>
    Sub SavingIssuesABagWithItsNurseAndLocksItsRow()
        Dim hospital As New Hospital()
        hospital.AddRequest(units:=2, bags:=2)
        Dim nurse = hospital.AddNurse("MARY")
        Dim browser As New Browser()

        ' The nurse is posted as an id in the hidden field, the way the look-up fills it.
        Dim page = browser.PostBack(browser.Open(hospital.Code), "btnRegistration", "txtBillNo", "123",
                                    Browser.Row(1, "chkIssue"), "on", Browser.Row(1, "hidNurse"), CStr(nurse))

        Assert.Contains("ShowSuccess();", page)
        Assert.Equal("T", hospital.Bag(1, "issue"))
        Assert.Equal(nurse, hospital.Bag(1, "nurse"))
        ' The IP number is N because the patient has no open admission. User and outlet come from
        ' the session values set at sign-in.
        Assert.Equal("123|N|USER1|OUTLET1", hospital.Bag(1, "bill_no || '|' || ip_no || '|' || user_code || '|' || outlet_code"))
        Assert.Equal("F", hospital.Bag(2, "issue"))
        Dim issue = Browser.Input(page, Browser.Row(1, "chkIssue"))
        Assert.True(issue.ContainsKey("disabled") AndAlso issue.ContainsKey("checked"))
        Assert.Equal("MARY " & hospital.Code, Browser.Input(page, Browser.Row(1, "txtNurse"))("value"))
    End Sub

    <Fact>
    Sub CheckingABillShowsItsAmountAndPatient()
        Dim hospital As New Hospital()
        hospital.AddRequest(units:=1, bags:=1)
        ' The bill is dated today so that it matches the bill date the page fills in by default.
        hospital.Scalar("INSERT INTO bill VALUES (@p0, '123', current_date, 'P1', 1500.50)", hospital.Code)
        Dim browser As New Browser()

        Dim page = browser.PostBack(browser.Open(hospital.Code), "BTNbillDetails", "txtBillNo", "123")

        ' The page shows the name in a different case from the stored ANITA KUMAR.
        Assert.Matches("<div id=""DivBillDetails""[^>]*>.*Bill Amount.*1500.50.*Anita Kumar.*</div>", page)
    End Sub

    <Fact>
    Sub LookingUpANurseListsTheMatchingNurses()
        Dim hospital As New Hospital()
        hospital.AddRequest(units:=1, bags:=1)
        Dim nurse = hospital.AddNurse("ANITA")
        Dim browser As New Browser()
        browser.Open(hospital.Code)

        ' The filter is sent in lower case yet still matches the upper-case name, and the answer
        ' marks the matched part in red as it was typed.
        Dim list = browser.LoadAjax(hospital.Code.ToLower())

        Assert.Contains("InsertNursename(&#39;ANITA " & hospital.Code & "&#39;,&#39;" & nurse & "&#39;", list)
        Assert.Contains("ANITA <span style='color:red'>" & hospital.Code.ToLower() & "</span>", list)
    End Sub

    <Fact>
    Sub CloseGoesBackToTheAddressGivenAsBackto()
        Dim hospital As New Hospital()
        hospital.AddRequest(units:=1, bags:=1)
        ' Quotes and apostrophes check that the page escapes the address inside a script string;
        ' Regex.Unescape undoes that escaping.
        Dim backTo = "../Requests.aspx?ward='W1'&list=""all"""

        Dim page = New Browser().Open(hospital.Code, "RequestCode=R1&backto=" & Uri.EscapeDataString(backTo))

        Assert.Equal(backTo, Regex.Unescape(Regex.Match(page, "var backTo = '([^']*)';").Groups(1).Value))
    End Sub

End Class
