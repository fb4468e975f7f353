' The rules that the page's jobs rest on.
Public Class RuleTests

    <Fact>
    Sub AnAdmittedPatientShowsTheIpNumberWithTheBillFieldsLocked()
        Dim hospital As New Hospital()
        hospital.AddRequest(units:=1, bags:=1, ipNo:="IP77")
        Dim browser As New Browser()
        Dim page = browser.Open(hospital.Code)

        Assert.Equal("IP77", Browser.Input(page, "txtIPno")("value"))
        Dim billDate = Browser.Input(page, "txtBillDate")
        ' With an open admission, the bill date is disabled, left empty and loses the Mandatory
        ' class.
        Assert.True(billDate.ContainsKey("disabled") AndAlso billDate("value") = "" AndAlso billDate("class") = "NewText")
        Assert.True(Browser.Input(page, "txtBillNo").ContainsKey("disabled"))

        ' No bill number is posted, yet the save succeeds and stores the admission's IP number on
        ' the bag.
        Assert.Contains("ShowSuccess();", browser.PostBack(page, "btnRegistration", Browser.Row(1, "chkIssue"), "on"))
        Assert.Equal("IP77", hospital.Bag(1, "ip_no"))
    End Sub

    <Fact>
    Sub TheEndRequestBoxIsLockedOnAnEndedRequestAndTickedWhenEveryBagIsIssued()
        Dim ended As New Hospital()
        ' ended:=True stores crossmatch_complete as 'F', which the page shows as a ticked, locked
        ' box.
        ended.AddRequest(units:=2, bags:=1, ended:=True)
        Dim box = Browser.Input(New Browser().Open(ended.Code), "chkEndRequest")
        Assert.True(box.ContainsKey("checked") AndAlso box.ContainsKey("disabled"))

        Dim issued As New Hospital()
        issued.AddRequest(units:=1, bags:=1)
        ' With its one requested unit issued, the box is ticked but can still be changed.
        issued.Scalar("UPDATE cross_match SET issue = 'T' WHERE ho_code = @p0", issued.Code)
        box = Browser.Input(New Browser().Open(issued.Code), "chkEndRequest")
        Assert.True(box.ContainsKey("checked") AndAlso Not box.ContainsKey("disabled"))
    End Sub

    <Fact>
    Sub ARequestWithoutBagsSaysSo()
        Dim hospital As New Hospital()
        ' bags:=0 leaves the request with no cross_match rows.
        hospital.AddRequest(units:=1, bags:=0)
        Assert.Matches("<span id=""LBLnodataApproved""[^>]*>No Cross Matched Bags Added Yet</span>", New Browser().Open(hospital.Code))
    End Sub

    <Fact>
    Sub ABlankBillNumberStopsTheSaveOnlyWhenTheSettingMakesItMandatory()
        Dim without As New Hospital()
        without.AddRequest(units:=2, bags:=1)
        Dim browser As New Browser()
        ' Before the setting row exists, a save with no bill number succeeds.
        Assert.Contains("ShowSuccess();", browser.PostBack(browser.Open(without.Code), "btnRegistration", Browser.Row(1, "chkIssue"), "on"))

        Dim hospital As New Hospital()
        hospital.AddRequest(units:=2, bags:=1)
        ' The setting row carries no hospital code, so it applies to every hospital. The Finally
        ' removes it, and tests run one at a time so that no other test sees it.
        hospital.Scalar("INSERT INTO mandatory_field VALUES ('BB', 'CROSS MATCH DETAILS', 'BB_Billno')")
        Try
            Dim page = browser.Open(hospital.Code)
            Assert.Equal("Mandatory", Browser.Input(page, "txtBillNo")("class"))
            Assert.Contains("ShowError('Warning','Bill# cannot be blank');", browser.PostBack(page, "btnRegistration", Browser.Row(1, "chkIssue"), "on"))
            ' The refused save leaves the bag unissued.
            Assert.Equal("F", hospital.Bag(1, "issue"))
        Finally
            hospital.Scalar("DELETE FROM mandatory_field WHERE (module_code, mdc_screen, mdc_field) = ('BB', 'CROSS MATCH DETAILS', 'BB_Billno')")
        End Try
    End Sub

    <Fact>
    Sub APartialIssueOfTheWholeBagIsRefusedAndOfLessIsRecorded()
        Dim hospital As New Hospital()
        hospital.AddRequest(units:=2, bags:=1)
        Dim browser As New Browser()
        Dim page = browser.Open(hospital.Code)

        Assert.Contains("Partial issue cannot be done with the complete bag",
                        browser.PostBack(page, "btnRegistration", Browser.Row(1, "ChkPartialIssue"), "on", Browser.Row(1, "txtVolume"), "350"))
        Assert.Equal("N", hospital.Bag(1, "partial_issue"))

        page = browser.Open(hospital.Code)
        ' The page is reopened first, so this post starts from a fresh form. Issuing 100 ml of the
        ' 350 is accepted: the row keeps 100 as entered, hidBlVol keeps the bag's full 350, and
        ' sending back to stock is locked.
        page = browser.PostBack(page, "btnRegistration", Browser.Row(1, "ChkPartialIssue"), "on", Browser.Row(1, "txtVolume"), "100")
        Assert.Equal("Y 100", hospital.Bag(1, "partial_issue || ' ' || partial_volume"))
        Assert.Equal("100", Browser.Input(page, Browser.Row(1, "txtVolume"))("value"))
        Assert.Equal("350", Browser.Input(page, Browser.Row(1, "hidBlVol"))("value"))
        Assert.True(Browser.Input(page, Browser.Row(1, "chkSentBackStock")).ContainsKey("disabled"))
    End Sub

    <Fact>
    Sub OnlyTheFirstTickedActionIsRecordedForABag()
        Dim hospital As New Hospital()
        hospital.AddRequest(units:=5, bags:=4)
        Dim browser As New Browser()

        browser.PostBack(browser.Open(hospital.Code), "btnRegistration",
                         Browser.Row(1, "chkIssue"), "on", Browser.Row(1, "chkSentBackStock"), "on",
                         Browser.Row(2, "chkSentBackStock"), "on", Browser.Row(2, "chkMarkAsUnuseful"), "on",
                         Browser.Row(3, "chkMarkAsUnuseful"), "on")

        ' The flags concatenate into four letters: issue, return stock, unuseful, partial issue.
        Dim status = "issue || return_stock || unuseful || partial_issue || ' ' || status_remarks"
        ' Issue wins over Sent back, and Sent back wins over Unuseful, so each bag keeps only its
        ' first ticked action in that order.
        Assert.StartsWith("TFFN Blood Component Bag Issued On", hospital.Bag(1, status))
        Assert.StartsWith("FTFN Blood Component Sent Back To Stock On", hospital.Bag(2, status))
        Assert.StartsWith("FFTN Blood Component Marked As Unuseful On", hospital.Bag(3, status))
        ' An untouched bag is still written, with every flag off and remarks "--".
        Assert.Equal("FFFN --", hospital.Bag(4, status))
    End Sub

    <Fact>
    Sub TheRequestEndsWhenEndRequestIsTickedOrEveryRequestedBagIsIssued()
        Dim ticked As New Hospital()
        ticked.AddRequest(units:=2, bags:=2)
        Dim browser As New Browser()
        ' Ticking End request ends the request without any bag being issued.
        browser.PostBack(browser.Open(ticked.Code), "btnRegistration", "chkEndRequest", "on")

        Dim issued As New Hospital()
        issued.AddRequest(units:=2, bags:=3)
        ' Two of the three cross-matched bags are issued, which meets the two units requested, so
        ' the request ends on its own.
        browser.PostBack(browser.Open(issued.Code), "btnRegistration", Browser.Row(1, "chkIssue"), "on", Browser.Row(3, "chkIssue"), "on")

        Dim open As New Hospital()
        open.AddRequest(units:=2, bags:=2)
        ' Issuing one of two requested units leaves crossmatch_complete NULL.
        browser.PostBack(browser.Open(open.Code), "btnRegistration", Browser.Row(1, "chkIssue"), "on")

        Dim state = "SELECT crossmatch_complete FROM blood_request WHERE ho_code = @p0"
        Assert.Equal("F", ticked.Scalar(state, ticked.Code))
        Assert.Equal("F", issued.Scalar(state, issued.Code))
        Assert.Equal(DBNull.Value, open.Scalar(state, open.Code))
    End Sub

    <Fact>
    Sub ABagAlreadyIssuedKeepsItsIssueRecordOnALaterSave()
        Dim hospital As New Hospital()
        hospital.AddRequest(units:=3, bags:=2)
        Dim browser As New Browser()
        ' The first save issues bag 1 under bill 111.
        Dim page = browser.PostBack(browser.Open(hospital.Code), "btnRegistration", "txtBillNo", "111", Browser.Row(1, "chkIssue"), "on")

        ' The second save posts bill 222. Bag 2 takes it even though it is not ticked, while bag 1
        ' keeps 111 because the update skips issued rows.
        browser.PostBack(page, "btnRegistration", "txtBillNo", "222")

        Assert.Equal("111", hospital.Bag(1, "bill_no"))
        Assert.Equal("222", hospital.Bag(2, "bill_no"))
    End Sub

    <Fact>
    Sub ABillCheckWarnsOfAnInvalidDateAnUnknownBillAndAnotherPatientsBill()
        Dim hospital As New Hospital()
        hospital.AddRequest(units:=1, bags:=1)
        ' Bill 124 belongs to patient P2, not to the request's patient P1.
        hospital.Scalar("INSERT INTO bill VALUES (@p0, '124', current_date, 'P2', 99)", hospital.Code)
        Dim browser As New Browser()
        Dim page = browser.Open(hospital.Code)

        ' 31 February is not a valid date in dd/MM/yyyy.
        Assert.Contains("ShowError('Warning','Invalid Bill Date');", browser.PostBack(page, "BTNbillDetails", "txtBillNo", "124", "txtBillDate", "31/02/2026"))
        Assert.Contains("ShowError('Warning','Bill No / Bill Date is not Matching');", browser.PostBack(page, "BTNbillDetails", "txtBillNo", "125"))
        ' Each check posts from the same opened page, so no check's state carries into the next.
        Dim other = browser.PostBack(page, "BTNbillDetails", "txtBillNo", "124")
        Assert.Contains("ShowError('Warning','This bill is not match with selected patient ');", other)
        ' A bill belonging to another patient is refused, and its amount is not shown.
        Assert.DoesNotContain("Bill Amount", other)
    End Sub

    <Fact>
    Sub TheNurseLookUpSaysWhenNoNurseMatchesAndWhenTheSessionIsGone()
        Dim hospital As New Hospital()
        hospital.AddRequest(units:=1, bags:=1)
        Dim browser As New Browser()
        browser.Open(hospital.Code)
        ' This test adds no nurse and hospital codes are unique, so the upper-case code matches no
        ' nurse.
        Assert.Contains("No Data Found", browser.LoadAjax(hospital.Code))

        ' A new Browser never signs in, so the page method finds no session.
        Assert.Contains("Session Expired", New Browser().LoadAjax("an"))
    End Sub

End Class
