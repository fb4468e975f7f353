Imports Cylaza.Mediware.CAS.Domain
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>
    ''' Every method opens its own connection through Database, and only UpdateCrossMatchedBagStatus
    ''' writes, running all its statements on one connection and transaction. Every query except the
    ''' nurse look-up is limited to the caller's hospital code.
    ''' </summary>
    Public Class BloodBankBLL

        ' The request with its patient, doctor, requested components (joined by "-nbsp-") and the
        ' number of units requested (CNT).
        Public Function GetBloodRequests(requestCode As String, hoCode As String) As DataTable
            ' Inner joins to patient and doctor mean that a request whose patient or doctor row is
            ' missing gives no row at all. The subquery folds the request's components into one
            ' value: 2 units of PRBC and 1 of FFP give "FFP (1)-nbsp-PRBC (2)", ordered by
            ' component, and a CNT of 3. A request with no components gives a null list and a CNT
            ' of 0. BedNo comes only from an admission not yet discharged, and is null otherwise.
            Return Database.Fill(
                "SELECT r.pt_no AS PatientID, p.name AS PatientName, p.age AS Age, p.gender AS Gender," &
                " p.blood_group AS BloodGroup, a.bed_no AS BedNo, r.indication AS Indication," &
                " c.components AS RequstedComponents, d.name AS Doctor, d.department AS DPC_DESC, COALESCE(c.units, 0) AS CNT," &
                " r.requested_at AS RequestedAT, r.required_at AS RequiredAT, r.crossmatch_complete AS BRC_CROSSMATCHCOMPLETE" &
                " FROM blood_request r" &
                " JOIN patient p ON p.ho_code = r.ho_code AND p.pt_no = r.pt_no" &
                " JOIN doctor d ON d.doctor_code = r.doctor_code" &
                " LEFT JOIN admission a ON a.ho_code = r.ho_code AND a.pt_no = r.pt_no AND a.discharged_at IS NULL" &
                " LEFT JOIN (SELECT ho_code, request_code, SUM(units) AS units," &
                "  string_agg(component || ' (' || units || ')', '-nbsp-' ORDER BY component) AS components" &
                "  FROM blood_request_component GROUP BY ho_code, request_code) c" &
                "  ON c.ho_code = r.ho_code AND c.request_code = r.request_code" &
                " WHERE r.ho_code = @hoCode AND r.request_code = @requestCode",
                New NpgsqlParameter("hoCode", hoCode), New NpgsqlParameter("requestCode", requestCode))
        End Function

        ' "N" when the patient has no current admission, else the admission's IP number.
        Public Function ConfirmWhetherAdmitted(patientId As String, hoCode As String) As String
            ' An admission counts as current while discharged_at is null, the same test
            ' GetBloodRequests uses for BedNo.
            Dim admission = Database.Fill("SELECT ip_no FROM admission WHERE ho_code = @hoCode AND pt_no = @patientId AND discharged_at IS NULL",
                                          New NpgsqlParameter("hoCode", hoCode), New NpgsqlParameter("patientId", patientId))
            ' When several admissions are open, only the first row returned is read.
            Return If(admission.Rows.Count > 0, CStr(admission.Rows(0)("ip_no")), "N")
        End Function

        ' A row a bag cross-matched for the request. BLVOL is the bag's volume; BlVol the volume partly
        ' issued when the bag was partly issued, else the bag's volume. Issue, PIssue, ReturnStock and
        ' Unuseful are the text True or False.
        Public Function GetListOfCrossMatchedBags(requestCode As String, hoCode As String) As DataTable
            ' The double quotes keep BLVOL and BlVol as two columns, because PostgreSQL folds
            ' unquoted names to lower case; Database.Fill then keeps both names. A 350 ml bag
            ' partly issued at 100 gives BLVOL 350 and BlVol 100. The inner join to blood_bag
            ' drops any cross-match row that has no bag row. The left join to nurse leaves NURSE
            ' null for a bag with no nurse recorded.
            Return Database.Fill(
                "SELECT m.bag_no AS BagNo, b.volume AS ""BLVOL""," &
                " CASE WHEN m.partial_issue = 'Y' THEN m.partial_volume ELSE b.volume END AS ""BlVol""," &
                " b.pint_no AS PintNo, b.component AS Component, b.blood_group AS BloodGroupName," &
                " m.saline_major AS SalineMajor, m.saline_minor AS SalineMinor, m.bovine_major AS BovineMajor," &
                " m.bovine_minor AS BovineMinor, m.combs_major AS CombsMajor, m.combs_minor AS CombsMinor," &
                " m.remarks AS BBCM_CROSSMATCHREMARKS," &
                " CASE WHEN m.issue = 'T' THEN 'True' ELSE 'False' END AS Issue," &
                " CASE WHEN m.partial_issue = 'Y' THEN 'True' ELSE 'False' END AS PIssue," &
                " CASE WHEN m.return_stock = 'T' THEN 'True' ELSE 'False' END AS ReturnStock," &
                " CASE WHEN m.unuseful = 'T' THEN 'True' ELSE 'False' END AS Unuseful," &
                " m.status_remarks AS Remarks, n.nr_name AS NURSE, m.nurse AS NR_SLNO" &
                " FROM cross_match m" &
                " JOIN blood_bag b ON b.ho_code = m.ho_code AND b.bag_no = m.bag_no" &
                " LEFT JOIN nurse n ON n.nr_slno = m.nurse" &
                " WHERE m.ho_code = @hoCode AND m.request_code = @requestCode" &
                " ORDER BY m.bag_no",
                New NpgsqlParameter("hoCode", hoCode), New NpgsqlParameter("requestCode", requestCode))
        End Function

        ' Records each bag's status in one transaction, leaving a bag that is already issued as it was,
        ' and ends the request when EndRequest is "T". Without a RequestCode of its own, the request to
        ' end is the one that the details carry.
        Public Function UpdateCrossMatchedBagStatus(status As BloodBankCrossMatchedBagsStatusDto, hoCode As String) As Boolean
            ' Nothing is saved unless Commit is reached. An exception from any statement leaves
            ' the Using blocks with the transaction uncommitted, and disposing it rolls back every
            ' bag update and the request end together.
            Using connection = Database.Open(), transaction = connection.BeginTransaction()
                ' ListForStatusUpdation must be set. Each entry updates at most one cross-match
                ' row, found by hospital, the entry's own request code and its bag number.
                For Each detail In status.ListForStatusUpdation
                    ' The issue <> 'T' condition keeps an issued bag untouched: a later save with
                    ' a new bill number changes the other bags but not that one.
                    Using command As New NpgsqlCommand(
                        "UPDATE cross_match SET issue = @issue, return_stock = @returnStock, unuseful = @unuseful," &
                        " partial_issue = @partialIssue, partial_volume = @volume, status_remarks = @remarks," &
                        " action_time = @timeOfAction, bill_no = @billNo, ip_no = @ipNo," &
                        " nurse = CAST(NULLIF(@nurse, '') AS integer), user_code = @userName, outlet_code = @outlet" &
                        " WHERE ho_code = @hoCode AND request_code = @requestCode AND bag_no = @bagNo AND issue <> 'T'", connection, transaction)
                        command.Parameters.AddWithValue("issue", detail.Issue)
                        command.Parameters.AddWithValue("returnStock", detail.ReturnStock)
                        command.Parameters.AddWithValue("unuseful", detail.Unuseful)
                        command.Parameters.AddWithValue("partialIssue", detail.PartialIssue)
                        command.Parameters.AddWithValue("volume", detail.Volume)
                        command.Parameters.AddWithValue("remarks", detail.Remarks)
                        command.Parameters.AddWithValue("timeOfAction", detail.TimeOfAction)
                        command.Parameters.AddWithValue("billNo", detail.BillNo)
                        command.Parameters.AddWithValue("ipNo", detail.IPNO)
                        ' NULLIF turns an empty nurse into NULL before the cast, so "" stores no
                        ' nurse and "7" stores nurse 7. Text that is not a number makes the cast
                        ' fail and rolls back the whole transaction.
                        command.Parameters.AddWithValue("nurse", detail.Nurse)
                        ' CObj gives both branches of If the type Object, so a missing user or
                        ' outlet is stored as NULL.
                        command.Parameters.AddWithValue("userName", If(CObj(detail.userName), DBNull.Value))
                        command.Parameters.AddWithValue("outlet", If(CObj(detail.outlet), DBNull.Value))
                        ' The hospital comes from the caller, not from the detail's HospitalCode.
                        command.Parameters.AddWithValue("hoCode", hoCode)
                        command.Parameters.AddWithValue("requestCode", detail.RequestCode)
                        command.Parameters.AddWithValue("bagNo", detail.BagNo)
                        command.ExecuteNonQuery()
                    End Using
                Next
                ' Only the exact text "T" ends the request; any other value, Nothing included,
                ' leaves it as it was.
                If status.EndRequest = "T" Then
                    Dim requestCode = status.RequestCode
                    If String.IsNullOrEmpty(requestCode) AndAlso status.ListForStatusUpdation.Count > 0 Then
                        requestCode = status.ListForStatusUpdation(0).RequestCode
                    End If
                    ' 'F' is the value that marks a request as ended, while open requests keep
                    ' NULL here.
                    Using command As New NpgsqlCommand("UPDATE blood_request SET crossmatch_complete = 'F' WHERE ho_code = @hoCode AND request_code = @requestCode", connection, transaction)
                        command.Parameters.AddWithValue("hoCode", hoCode)
                        command.Parameters.AddWithValue("requestCode", requestCode)
                        command.ExecuteNonQuery()
                    End Using
                End If
                ' Commit comes after the request end, so both changes land together or not at all.
                transaction.Commit()
            End Using
            ' The result is always True; a failure surfaces as an exception, never as False.
            Return True
        End Function

        ' The bill with that number dated that day: PT_NO, BMN_GROAMT (gross amount) and PTC_NAME.
        Public Function BillDetails(billNo As String, billDate As Date, hoCode As String) As DataTable
            ' Because the parameter is typed as a date, the bill date is compared by day only. A
            ' bill with no matching patient still returns a row, with PTC_NAME null. A wrong
            ' number or date returns no row.
            Return Database.Fill(
                "SELECT b.pt_no AS PT_NO, b.gross_amount AS BMN_GROAMT, p.name AS PTC_NAME FROM bill b" &
                " LEFT JOIN patient p ON p.ho_code = b.ho_code AND p.pt_no = b.pt_no" &
                " WHERE b.ho_code = @hoCode AND b.bill_no = @billNo AND b.bill_date = @billDate",
                New NpgsqlParameter("hoCode", hoCode), New NpgsqlParameter("billNo", billNo),
                New NpgsqlParameter("billDate", NpgsqlTypes.NpgsqlDbType.Date) With {.Value = billDate})
        End Function

        ' The nurses whose upper-cased name holds the filter, by name.
        Public Function Bbank_NurseList(filter As String) As DataTable
            ' The filter is compared as given against the upper-cased name, so the caller must
            ' upper-case it: "AN" finds ANITA and JOAN, while "an" finds neither. An empty filter
            ' matches every nurse, since strpos of an empty string is 1.
            Return Database.Fill("SELECT nr_name AS NR_NAME, nr_slno AS NR_SLNO FROM nurse WHERE strpos(upper(nr_name), @filter) > 0 ORDER BY nr_name",
                                 New NpgsqlParameter("filter", filter))
        End Function

    End Class

End Namespace
