' Runs the blood bank cross-match details page: it shows one blood request with its patient,
' billing and cross-matched bags, and saves what staff decide for each bag. On first load
' InitializeData fills the header and repeater from BloodBankBLL, then LoadMandatoryFields caches
' the module's mandatory-field table in ViewState, which the save handler reads to decide whether
' a blank bill number blocks saving. The save handler turns each repeater row into a status DTO,
' sends the whole list in one update call, and on success calls InitializeData again so the grid
' shows the new state. Hidden fields carry the request code, admitted status, request count and
' issued count across postbacks. LoadAjax and HighlightMatches serve the nurse lookup as HTML list
' fragments outside the page life cycle.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports Cylaza.Mediware.CAS.Domain
Imports System.Globalization
Imports Cylaza.Mediware.CAS.Core
Imports System.Text.RegularExpressions

Partial Class BloodBank_CrossMatchDetails
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' Data is loaded only on the first request; Page_Load runs before click handlers, so
    ''' re-running InitializeData on a postback would overwrite what the user ticked before the
    ''' handlers could read it.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        If Not Page.IsPostBack Then
            ' Request(...) looks the key up across the query string, form, cookies and server
            ' variables.
            InitializeData(Request("RequestCode"))
            ' Runs after InitializeData so the mandatory-field styling it applies to the bill
            ' number is the last one set.
            LoadMandatoryFields()
        End If
    End Sub

    ''' <summary>
    ''' Fills the page for one request code and also serves as the refresh step after a successful
    ''' save. Only the first row of GetBloodRequests is used; with no rows nothing is filled and the
    ''' repeater is not rebound. Any exception is logged but not shown to the user, so a failure can
    ''' leave a partly filled form.
    ''' </summary>
    Public Sub InitializeData(requestCode As String)
        Try

            hidRequestCode.Value = requestCode
            ' Defaults to "N", so a blank patient ID is handled the same as a patient who is not
            ' admitted.
            Dim isadmittedstatus As String = "N"
            Dim objBloodBank = New BloodBankBLL()
            Dim _dtBloodRequest = New DataTable()
            Dim GeneralFunction = New GenFunction()
            _dtBloodRequest = objBloodBank.GetBloodRequests(hidRequestCode.Value.Trim(), Trim(Session("HoCode")))
            If _dtBloodRequest.Rows.Count > 0 Then

                txtPatientID.Value = CStr(_dtBloodRequest.Rows(0)("PatientID"))
                If Len(Trim(txtPatientID.Value)) > 0 Then
                    ' Returns "N" for a patient not admitted; any other value is kept both as the
                    ' admitted status and as the displayed IP number.
                    isadmittedstatus = objBloodBank.ConfirmWhetherAdmitted(Trim(txtPatientID.Value), Trim(Session("HoCode")))
                End If

                ' Not admitted: the bill number and date become required and editable, with the
                ' date prefilled as today in dd/MM/yyyy form.
                If isadmittedstatus = "N" Then
                    txtBillNo.Attributes("class") = "NewText Mandatory"
                    txtBillDate.Attributes("class") = "NewText Mandatory"
                    txtIPno.Value = ""
                    hidAdmittedStatus.Value = isadmittedstatus
                    txtBillDate.Value = Today.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
                    txtBillDate.Disabled = False
                    txtBillNo.Disabled = False
                Else
                    txtBillNo.Attributes("class") = "NewText"
                    txtBillDate.Attributes("class") = "NewText"
                    hidAdmittedStatus.Value = isadmittedstatus
                    txtIPno.Value = isadmittedstatus
                    txtBillDate.Value = ""
                    txtBillDate.Disabled = True
                    txtBillNo.Disabled = True
                    txtBillNo.Attributes("placeholder") = ""
                    txtBillDate.Attributes("placeholder") = ""
                End If

                txtPatientName.Value = CStr(_dtBloodRequest.Rows(0)("PatientName"))

                ' Age and BedNo may be DBNull and fall back to empty text.
                If Not IsDBNull(_dtBloodRequest.Rows(0)("Age")) Then
                    txtAge.Value = CStr(_dtBloodRequest.Rows(0)("Age"))
                Else
                    txtAge.Value = ""
                End If

                txtGender.Value = CStr(_dtBloodRequest.Rows(0)("Gender"))
                txtBloodGroup.Value = If(IsDBNull(_dtBloodRequest.Rows(0)("BloodGroup")), "", _dtBloodRequest.Rows(0)("BloodGroup"))
                If Not IsDBNull(_dtBloodRequest.Rows(0)("BedNo")) Then
                    txtWardRoom.Value = CStr(_dtBloodRequest.Rows(0)("BedNo"))
                Else
                    txtWardRoom.Value = ""
                End If

                txtIndication.Value = CStr(_dtBloodRequest.Rows(0)("Indication"))
                ' The stored component list uses the token -nbsp- as a separator, which is shown
                ' as " - ".
                txtComponents.Value = _dtBloodRequest.Rows(0)("RequstedComponents").ToString().Replace("-nbsp-", " - ")
                txtDoctor.Value = _dtBloodRequest.Rows(0)("Doctor") & ", " & _dtBloodRequest.Rows(0)("DPC_DESC")

                ' CNT is kept as the request count; it is later compared with the issued count to
                ' decide whether the request is closed.
                hdnreqcount.Value = CStr(_dtBloodRequest.Rows(0)("CNT"))
                txtRequestedAT.Value = GeneralFunction.GetDateString(CDate(_dtBloodRequest.Rows(0)("RequestedAT")), "dd/MM/yyyy hh:mm tt")
                txtRequiredAT.Value = GeneralFunction.GetDateString(CDate(_dtBloodRequest.Rows(0)("RequiredAT")), "dd/MM/yyyy hh:mm tt")

                ' A value of "F" in BRC_CROSSMATCHCOMPLETE marks the request as ended, so the
                ' end-request box is shown ticked and locked; DBNull becomes an empty string and
                ' leaves the box open.
                Dim issuestat = IIf(IsDBNull(_dtBloodRequest.Rows(0)("BRC_CROSSMATCHCOMPLETE")), "", _dtBloodRequest.Rows(0)("BRC_CROSSMATCHCOMPLETE"))
                If (issuestat = "F") Then
                    chkEndRequest.Checked = True
                    chkEndRequest.Disabled = True

                Else

                    chkEndRequest.Checked = False
                    chkEndRequest.Disabled = False

                End If


                ' Bill details are hidden on every load and shown only after BTNbillDetails finds
                ' a matching bill.
                DivBillDetails.Visible = False

                Dim dtblBloodBagStock = New DataTable()
                dtblBloodBagStock = objBloodBank.GetListOfCrossMatchedBags(hidRequestCode.Value.Trim(), Trim(Session("HoCode")))
                If (dtblBloodBagStock.Rows.Count > 0) Then

                    ' Inserts a serial-number column at position 0 and numbers rows from 1, so
                    ' three bags get SLNO 1, 2 and 3.
                    dtblBloodBagStock.Columns.Add("SLNO").SetOrdinal(0)
                    For i As Integer = 0 To dtblBloodBagStock.Rows.Count - 1
                        dtblBloodBagStock.Rows(i)("SLNO") = i + 1
                    Next


                    rptBloodBagStock.DataSource = dtblBloodBagStock
                    rptBloodBagStock.DataBind()

                    Dim totalIssuedCount As Integer = 0
                    ' Walks the bound items by the same index as the data rows; the pairing holds
                    ' because the repeater was just bound to this table without filtering or
                    ' sorting.
                    For k As Integer = 0 To rptBloodBagStock.Items.Count - 1
                        Dim statusMsg As String = CType(rptBloodBagStock.Items(k).FindControl("hidissuestat"), HtmlInputHidden).Value

                        ' hidissuestat holds "True" for a bag already issued; its issue, partial,
                        ' volume and nurse inputs are locked, and the saved nurse name and NR_SLNO
                        ' are restored from the matching row.
                        If (statusMsg = "True") Then
                            totalIssuedCount = totalIssuedCount + 1

                            CType(rptBloodBagStock.Items(k).FindControl("chkIssue"), CheckBox).Enabled = False
                            CType(rptBloodBagStock.Items(k).FindControl("ChkPartialIssue"), CheckBox).Enabled = False
                            CType(rptBloodBagStock.Items(k).FindControl("txtVolume"), HtmlInputText).Disabled = True
                            CType(rptBloodBagStock.Items(k).FindControl("txtNurse"), HtmlInputText).Disabled = True
                            CType(rptBloodBagStock.Items(k).FindControl("txtNurse"), HtmlInputText).Value = IIf(IsDBNull(dtblBloodBagStock.Rows(k)("NURSE")), "", dtblBloodBagStock.Rows(k)("NURSE"))
                            CType(rptBloodBagStock.Items(k).FindControl("hidNurse"), HtmlInputHidden).Value = IIf(IsDBNull(dtblBloodBagStock.Rows(k)("NR_SLNO")), "", dtblBloodBagStock.Rows(k)("NR_SLNO"))
                        End If
                        ' A bag that is already issued or partly issued can no longer be sent back
                        ' to stock or marked unuseful.
                        If CType(rptBloodBagStock.Items(k).FindControl("hidpartialstatus"), HtmlInputHidden).Value = "True" Or CType(rptBloodBagStock.Items(k).FindControl("hidissuestat"), HtmlInputHidden).Value = "True" Then
                            CType(rptBloodBagStock.Items(k).FindControl("chkSentBackStock"), CheckBox).Enabled = False
                            CType(rptBloodBagStock.Items(k).FindControl("chkMarkAsUnuseful"), CheckBox).Enabled = False
                        End If
                    Next
                    hdnIssuedCount.Value = totalIssuedCount

                    ' Both values are compared as strings: with CNT 3 and three issued bags, "3"
                    ' equals "3" and the end-request box is ticked, but unlike the
                    ' crossmatch-complete case it stays editable.
                    If (hdnreqcount.Value = hdnIssuedCount.Value) Then
                        chkEndRequest.Checked = True
                    End If

                    LBLnodataApproved.Visible = False
                Else
                    rptBloodBagStock.DataSource = Nothing
                    rptBloodBagStock.DataBind()
                    LBLnodataApproved.Visible = True
                End If

            End If

        Catch ex As Exception
            Dim GeneralFunction As New GenFunction()
            GeneralFunction.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub


    ''' <summary>
    ''' Saves the status of every bag in one call. An early exit during validation leaves nothing
    ''' saved, and the Finally block re-enables the button on every path, including those exits.
    ''' </summary>
    Protected Sub btnRegistration_ServerClick(sender As Object, e As EventArgs) Handles btnRegistration.ServerClick
        Try

            Dim _CrossMatchedBagsStatusDto = New BloodBankCrossMatchedBagsStatusDto()
            Dim _CrossMatchedBagsStatusDetailsDto = New List(Of BloodBankCrossMatchedBagsStatusDetailsDto)
            Dim _bloodBankBll = New BloodBankBLL()
            Dim generalFunction = New GenFunction()
            Dim Isdataupdated = False


            ' A blank bill number blocks saving only when the cached mandatory-field table has the
            ' BB_Billno row for this screen and the patient is not admitted; otherwise the save
            ' continues with a blank bill number.
            If (txtBillNo.Value.Trim().Length <= 0) Then
                If Not IsNothing(ViewState("Mandatory")) Then
                    Dim dt As DataTable = CType(ViewState("Mandatory"), DataTable)
                    Dim Drows() As DataRow
                    Drows = dt.Select("[MDC_SCREEN]='CROSS MATCH DETAILS' AND [MDC_FIELD]='BB_Billno' ")
                    If Drows.Count > 0 Then
                        If (Len(Trim(hidAdmittedStatus.Value)) > 0 AndAlso Trim(hidAdmittedStatus.Value) = "N") AndAlso (txtBillNo.Value.Trim().Length <= 0) Then
                            RunScript("ShowError('Warning','Bill# cannot be blank');")
                            txtBillNo.Focus()
                            Exit Sub
                        End If
                    End If
                End If
                ' Re-applies the mandatory-field state and refreshes the ViewState cache on this
                ' postback.
                LoadMandatoryFields()

            End If


            ' Counts only the bags ticked for issue in this submission; it is compared with the
            ' request count further down.
            Dim IssueCount As Integer = 0
            With rptBloodBagStock
                For i As Integer = 0 To rptBloodBagStock.Items.Count - 1
                    Dim _CrossMatchedBagsStatusDetails = New BloodBankCrossMatchedBagsStatusDetailsDto()
                    _CrossMatchedBagsStatusDetails.BagNo = CType(.Items(i).FindControl("hidBagNo"), HtmlInputHidden).Value.Trim()
                    _CrossMatchedBagsStatusDetails.RequestCode = hidRequestCode.Value.Trim()

                    ' A partial issue whose entered volume equals the bag's full volume in
                    ' hidBlVol is rejected, and the whole save stops even if the other rows are
                    ' valid. The two values are compared as raw text.
                    If (CType(.Items(i).FindControl("ChkPartialIssue"), CheckBox).Checked = True And CType(.Items(i).FindControl("chkIssue"), CheckBox).Checked = False And CType(.Items(i).FindControl("txtVolume"), HtmlInputText).Value = CType(.Items(i).FindControl("hidBlVol"), HtmlInputHidden).Value) Then
                        generalFunction.RunScript(Me, "ShowError('Error','Partial issue cannot be done with the complete bag ')", True)
                        Exit Sub
                    End If

                    ' When several boxes are ticked on one row, the first match wins in this
                    ' order: issue, send back, unuseful, partial issue. Status flags use "T"/"F"
                    ' while PartialIssue uses "Y"/"N"; the full actions send a volume of 0.
                    If CType(.Items(i).FindControl("chkIssue"), CheckBox).Checked = True Then
                        _CrossMatchedBagsStatusDetails.Issue = "T"
                        _CrossMatchedBagsStatusDetails.ReturnStock = "F"
                        _CrossMatchedBagsStatusDetails.Unuseful = "F"
                        _CrossMatchedBagsStatusDetails.Remarks = "Blood Component Bag Issued On " + Format(Date.Now, "dd/MM/yyyy hh:mm tt")
                        _CrossMatchedBagsStatusDetails.TimeOfAction = Date.Now
                        _CrossMatchedBagsStatusDetails.PartialIssue = "N"
                        _CrossMatchedBagsStatusDetails.Volume = 0
                        IssueCount += 1

                    ElseIf CType(.Items(i).FindControl("chkSentBackStock"), CheckBox).Checked = True Then
                        _CrossMatchedBagsStatusDetails.Issue = "F"
                        _CrossMatchedBagsStatusDetails.ReturnStock = "T"
                        _CrossMatchedBagsStatusDetails.Unuseful = "F"
                        _CrossMatchedBagsStatusDetails.Remarks = "Blood Component Sent Back To Stock On " + Format(Date.Now, "dd/MM/yyyy hh:mm tt")
                        _CrossMatchedBagsStatusDetails.TimeOfAction = Date.Now
                        _CrossMatchedBagsStatusDetails.PartialIssue = "N"
                        _CrossMatchedBagsStatusDetails.Volume = 0

                    ElseIf CType(.Items(i).FindControl("chkMarkAsUnuseful"), CheckBox).Checked = True Then
                        _CrossMatchedBagsStatusDetails.Issue = "F"
                        _CrossMatchedBagsStatusDetails.ReturnStock = "F"
                        _CrossMatchedBagsStatusDetails.Unuseful = "T"
                        _CrossMatchedBagsStatusDetails.Remarks = "Blood Component Marked As Unuseful On " + Format(Date.Now, "dd/MM/yyyy hh:mm tt")
                        _CrossMatchedBagsStatusDetails.TimeOfAction = Date.Now
                        _CrossMatchedBagsStatusDetails.PartialIssue = "N"
                        _CrossMatchedBagsStatusDetails.Volume = 0
                    ElseIf CType(.Items(i).FindControl("ChkPartialIssue"), CheckBox).Checked = True Then
                        _CrossMatchedBagsStatusDetails.Issue = "F"
                        _CrossMatchedBagsStatusDetails.ReturnStock = "F"
                        _CrossMatchedBagsStatusDetails.Unuseful = "F"
                        _CrossMatchedBagsStatusDetails.Remarks = "Partial Issue"
                        _CrossMatchedBagsStatusDetails.TimeOfAction = Date.Now
                        _CrossMatchedBagsStatusDetails.PartialIssue = "Y"
                        _CrossMatchedBagsStatusDetails.Volume = CType(.Items(i).FindControl("txtVolume"), HtmlInputText).Value
                    Else
                        _CrossMatchedBagsStatusDetails.Issue = "F"
                        _CrossMatchedBagsStatusDetails.ReturnStock = "F"
                        _CrossMatchedBagsStatusDetails.Unuseful = "F"
                        _CrossMatchedBagsStatusDetails.Remarks = "--"
                        _CrossMatchedBagsStatusDetails.TimeOfAction = Date.Now
                        _CrossMatchedBagsStatusDetails.PartialIssue = "N"
                        _CrossMatchedBagsStatusDetails.Volume = CType(.Items(i).FindControl("txtVolume"), HtmlInputText).Value
                    End If


                    ' The bill number and session values are copied onto each row rather than onto
                    ' the header DTO.
                    _CrossMatchedBagsStatusDetails.BillNo = txtBillNo.Value.Trim()
                    _CrossMatchedBagsStatusDetails.HospitalCode = Session("HoCode")
                    _CrossMatchedBagsStatusDetails.userName = Session("UserCode")
                    _CrossMatchedBagsStatusDetails.outlet = Session("OutletCode")
                    ' IPNO receives the admitted status: "N" for a patient not admitted, otherwise
                    ' the value returned by ConfirmWhetherAdmitted.
                    _CrossMatchedBagsStatusDetails.IPNO = Trim(hidAdmittedStatus.Value)
                    ' For issued bags hidNurse was restored by InitializeData; an empty value is
                    ' sent as an empty string.
                    If Len(CType(.Items(i).FindControl("hidNurse"), HtmlInputHidden).Value) > 0 Then
                        _CrossMatchedBagsStatusDetails.Nurse = CType(.Items(i).FindControl("hidNurse"), HtmlInputHidden).Value.Trim()
                    Else
                        _CrossMatchedBagsStatusDetails.Nurse = ""
                    End If

                    _CrossMatchedBagsStatusDetailsDto.Add(_CrossMatchedBagsStatusDetails)
                Next
            End With

            ' EndRequest is set when the user ticks the box, or when this submission's issue count
            ' equals the request count; for example, CNT 2 with two bags ticked for issue closes
            ' the request.
            If chkEndRequest.Checked = True Then
                _CrossMatchedBagsStatusDto.EndRequest = "T"
                _CrossMatchedBagsStatusDto.RequestCode = hidRequestCode.Value.Trim()

            End If

            If (hdnreqcount.Value = IssueCount) Then
                chkEndRequest.Checked = True
                _CrossMatchedBagsStatusDto.EndRequest = "T"
            End If


            _CrossMatchedBagsStatusDto.ListForStatusUpdation = _CrossMatchedBagsStatusDetailsDto
            ' The disable script is registered before the update, and the Finally block always
            ' registers the enabling script after it.
            RunScript("$('#btnRegistration').attr('disabled', 'disabled');")
            Isdataupdated = _bloodBankBll.UpdateCrossMatchedBagStatus(_CrossMatchedBagsStatusDto, Trim(Session("HoCode")))

            ' On success the page is rebuilt from the database, so newly issued rows lock and the
            ' counts refresh.
            If (Isdataupdated) Then
                RunScript("ShowSuccess();")
                InitializeData(hidRequestCode.Value.Trim())
            Else
                RunScript("ShowError('Warning','Sorry, Unable to save...Something went wrong ');")
                RunScript("$('#btnRegistration').removeAttr('disabled');")
            End If

        Catch ex As Exception
            ' The exception message is JavaScript-string encoded so that quotes inside it cannot
            ' end the ShowError argument early.
            RunScript("ShowError('Error','" & System.Web.HttpUtility.JavaScriptStringEncode(ex.Message) & "');")
            Dim generalFunction = New GenFunction()
            generalFunction.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        Finally
            RunScript("$('#btnRegistration').removeAttr('disabled');")
        End Try
    End Sub

    ''' <summary>
    ''' Registers a client script block through ScriptManager so it also runs after partial-page
    ''' updates. The key joins the current second and a random number so that several scripts
    ''' registered in one request are not dropped as duplicate keys. With addScriptTag set, the
    ''' script is wrapped in a jQuery ready handler.
    ''' </summary>
    Private Sub RunScript(ByVal script As String, Optional ByVal addScriptTag As Boolean = False)
        If (addScriptTag) Then
            script = "$(document).ready(function() {   " & script & "});"
        End If
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), DateTime.Now.ToString("yyyyMMddHHmmss") + CStr(Rnd(1500)), script, True)
    End Sub


    ''' <summary>
    ''' Looks up a bill by number and date and, if it belongs to the displayed patient, shows its
    ''' gross amount and patient name in DivBillDetails.
    ''' </summary>
    Protected Sub BTNbillDetails_ServerClick(sender As Object, e As EventArgs) Handles BTNbillDetails.ServerClick
        Dim objBloodBank As New BloodBankBLL()
        Dim dtbill As New DataTable
        Dim GeneralFunction As New GenFunction()
        Dim Sb As New System.Text.StringBuilder
        Dim billDate As Date = Nothing

        ' Val reads the leading number, so "123A" passes as 123 while "A123" gives 0; when this
        ' check fails the builder stays empty and an empty panel is made visible.
        If Val(txtBillNo.Value) > 0 And Len(txtBillDate.Value) > 0 Then
            Sb.Append("")
            ' The date must parse as dd/MM/yyyy; if it does not, the panel is cleared and hidden.
            If Not GeneralFunction.ConvertToDate(txtBillDate.Value.Trim(), billDate, "dd/MM/yyyy") Then
                DivBillDetails.Visible = False
                DivBillDetails.InnerHtml = ""
                RunScript("ShowError('Warning','Invalid Bill Date');")
                Exit Sub
            End If

            dtbill = objBloodBank.BillDetails(txtBillNo.Value.Trim(), billDate, Trim(Session("HoCode")))
            If dtbill.Rows.Count > 0 Then
                ' The bill's PT_NO must equal the page's patient ID after trimming; a DBNull PT_NO
                ' counts as a mismatch.
                If Not IsDBNull(dtbill.Rows(0)("PT_NO")) AndAlso txtPatientID.Value.Trim() = dtbill.Rows(0)("PT_NO").ToString().Trim() Then
                    Sb.Append("<table width=""200px"" align=""Center"">")
                    Sb.Append("<tr>")
                    Sb.Append("<td>")
                    Sb.Append("Bill Amount")
                    Sb.Append("</td>")
                    Sb.Append("<td>")
                    Sb.Append(" : ")
                    Sb.Append("</td>")
                    Sb.Append("<td>")
                    Sb.Append(dtbill.Rows(0)("BMN_GROAMT"))
                    Sb.Append("</td>")
                    Sb.Append("<td>")
                    Sb.Append("&nbsp;|&nbsp;Name")
                    Sb.Append("</td>")
                    Sb.Append("<td>")
                    Sb.Append(" : ")
                    Sb.Append("</td>")
                    Sb.Append("<td>")
                    ' The name is proper-cased and HTML-encoded before it goes into the markup.
                    Sb.Append(System.Web.HttpUtility.HtmlEncode(StrConv(dtbill.Rows(0)("PTC_NAME").ToString(), VbStrConv.ProperCase)))
                    Sb.Append("</td>")
                    Sb.Append("</tr>")
                    Sb.Append("</table>")
                Else
                    DivBillDetails.Visible = False
                    DivBillDetails.InnerHtml = ""
                    RunScript("ShowError('Warning','This bill is not match with selected patient ');")
                    Exit Sub
                End If
            Else
                DivBillDetails.Visible = False
                DivBillDetails.InnerHtml = ""
                RunScript("ShowError('Warning','Bill No / Bill Date is not Matching');")
                Exit Sub
            End If

        End If
        DivBillDetails.InnerHtml = Sb.ToString()
        DivBillDetails.Visible = True
    End Sub
    ''' <summary>
    ''' Fetches the BB module's mandatory-field rules, caches them in ViewState for the save
    ''' handler, and marks the bill number as required when this screen's BB_Billno rule exists. An
    ''' empty result clears the cache, which makes the save handler skip the bill-number check.
    ''' </summary>
    Private Sub LoadMandatoryFields()
        Dim objGenFunction As New GenFunction()
        Try

            Dim mandatoryFields As DataTable
            Dim objSettingsBll As SettingsBLL = New SettingsBLL()
            mandatoryFields = objSettingsBll.GetMandatoryFieldsForModule("BB")
            If mandatoryFields.Rows.Count > 0 Then
                ViewState("Mandatory") = mandatoryFields
                Dim Drows() As DataRow
                Drows = mandatoryFields.Select("[MDC_SCREEN]='CROSS MATCH DETAILS' AND [MDC_FIELD]='BB_Billno'")
                If Drows.Count > 0 Then
                    objGenFunction.RunScript(Me, "$('#txtBillNo').addClass('Mandatory');", True)
                    txtBillNo.Attributes.Add("class", "Mandatory")

                Else
                    objGenFunction.RunScript(Me, "$('#txtBillNo').removeClass('Mandatory');", True)
                    txtBillNo.Attributes.Remove("Mandatory")
                End If
            Else
                ViewState("Mandatory") = Nothing
                objGenFunction.RunScript(Me, "$('#txtBillNo').removeClass('Mandatory');", True)
            End If

        Catch ex As Exception
            ' Failures show a generic message and are logged; if the exception comes before the
            ' ViewState assignment, the earlier cached table is kept.
            objGenFunction.RunScript(Me, "ShowError('Error','Failed to load mandatory fields !');", True)
            objGenFunction.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
    ''' <summary>
    ''' Page method called from client script for the nurse lookup. Because it is Shared, it reads
    ''' Session through HttpContext, and it returns an HTML list fragment rather than data.
    ''' </summary>
    <System.Web.Services.WebMethod()> _
    Public Shared Function LoadAjax(paramData As Dictionary(Of String, String)) As String

        Dim ObjBlood As New BloodBankBLL()
        Dim nurseDt As New DataTable()
        Dim sb As New System.Text.StringBuilder
        sb.Append("")
        Try
            ' OutletCode serves as the session-alive test; when it is missing, a single red
            ' "Session Expired" item is returned.
            If IsNothing(System.Web.HttpContext.Current.Session("OutletCode")) Then
                sb.AppendLine("<Ul>")
                sb.AppendLine("<li><a><span style='color:red'>" + "Session Expired" + "</span></a><li>")
                sb.AppendLine("</Ul>")
                Return sb.ToString()
            End If

            ' Only the "Nurse" type produces output and any other type returns an empty string; a
            ' missing key throws and lands in the catch, which returns the failure item.
            Select Case paramData("Type")

                Case "Nurse"

                    ' The filter is upper-cased and its single quotes are doubled before it
                    ' reaches Bbank_NurseList.
                    nurseDt = ObjBlood.Bbank_NurseList(paramData("sFilter").ToUpper().Replace("'", "''"))

                    If nurseDt.Rows.Count > 0 Then
                        sb.AppendLine("<Ul>")
                    End If
                    For Each dr As DataRow In nurseDt.Rows
                        ' Each argument is JavaScript-string encoded so that names with quotes
                        ' stay inside the InsertNursename call, which receives the name, NR_SLNO
                        ' and CntrlID.
                        Dim script As String = "InsertNursename('" & System.Web.HttpUtility.JavaScriptStringEncode(dr("NR_NAME").ToString()) & "','" & System.Web.HttpUtility.JavaScriptStringEncode(dr("NR_SLNO").ToString()) & "', '" & System.Web.HttpUtility.JavaScriptStringEncode(paramData("CntrlID").ToString()) & "');"
                        ' The call sits in a javascript: URL, which the browser percent-decodes
                        ' before running it, so % is escaped as %25 and the whole script is
                        ' attribute-encoded for the href. The link text is the name with the
                        ' filter matches highlighted.
                        sb.AppendLine("<li><a href=""javascript:" & System.Web.HttpUtility.HtmlAttributeEncode(script.Replace("%", "%25")) & """>" & HighlightMatches(dr("NR_NAME").ToString(), paramData("sFilter").ToString()) & "</a></li>")

                    Next

                    ' An empty result gives a single red "No Data Found" item instead of an empty
                    ' list.
                    If nurseDt.Rows.Count > 0 Then
                        sb.AppendLine("</Ul>")
                    Else
                        sb.AppendLine("<Ul>")
                        sb.AppendLine("<li><a><span style='color:red'>" + "No Data Found" + "</span></a><li>")
                        sb.AppendLine("</Ul>")
                    End If
            End Select
            Return sb.ToString()
        Catch ex As Exception
            Dim generalFunction As GenFunction = New GenFunction()
            generalFunction.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            Return "<Ul>" & vbCrLf & "<li><a><span style='color:red'>" + "Failed to load nurses !" + "</span></a></li>" & vbCrLf & "</Ul>"
        End Try
    End Function

    ''' <summary>
    ''' Returns the text HTML-encoded, with each case-insensitive occurrence of filter wrapped in a
    ''' red span. The filter is regex-escaped so characters such as "." or "(" match literally.
    ''' Matched parts are replaced by the encoded filter as typed, so text "Anna" with filter "an"
    ''' gives the span around "an" followed by "na".
    ''' </summary>
    Private Shared Function HighlightMatches(text As String, filter As String) As String
        Dim result As New System.Text.StringBuilder()
        Dim highlight As String = "<span style='color:red'>" & System.Web.HttpUtility.HtmlEncode(filter) & "</span>"
        Dim last As Integer = 0
        For Each m As Match In Regex.Matches(text, Regex.Escape(filter), RegexOptions.IgnoreCase)
            ' Appends the encoded text between the end of the previous match and the start of this
            ' one, then moves last past the match.
            result.Append(System.Web.HttpUtility.HtmlEncode(text.Substring(last, m.Index - last)))
            result.Append(highlight)
            last = m.Index + m.Length
        Next
        ' Adds whatever follows the last match, or the whole text when nothing matched.
        result.Append(System.Web.HttpUtility.HtmlEncode(text.Substring(last)))
        Return result.ToString()
    End Function
End Class
