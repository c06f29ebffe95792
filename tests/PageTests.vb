Imports Cylaza.Mediware.CAS.Core
Imports Cylaza.Mediware.CAS.Domain

' The page's jobs through the running site (run.sh test starts it), each under a user and hospital of its own.
Public Class PageTests
    ''' <summary>
    ''' Each test gets a new instance, so it has its own hospital and a bag number built from it.
    ''' </summary>
    Private ReadOnly hoCode As String = NewCode()
    Private ReadOnly bagNo As String = hoCode & "B"
    Private ReadOnly bll As New BloodBankBLL

    Private Function BagQuery(ByVal screenType As String) As String
        ' Rack%20K decodes to Rack K, the rack name that Entry sends back in txtRackNo.
        Return "?ScreenType=" & screenType & "&rackCode=RK&rackname=Rack%20K&BagCode=" & bagNo
    End Function

    ' What the page's script sets once a bag is open, and a complete screening entry.
    Private Function Entry() As Dictionary(Of String, String)
        ' Builds a new dictionary on each call, so a test can change or remove fields without
        ' touching another test; a value of Nothing later removes a field from the post.
        Return New Dictionary(Of String, String) From {
            {"hidRackNo", "RK"}, {"txtRackNo", "Rack K"}, {"txtBagNO", bagNo}, {"hidBagNo", bagNo},
            {"txtHemoglobin", "14"}, {"txtTechnician", "Tech"}, {"chkScreeningOkay", "on"}}
    End Function

    Private Sub AddScreening(ByVal day As Integer, ByVal status As String, ByVal remarks As String)
        ' Goes through the BLL, so the bag's issuestatus also becomes the given status.
        Assert.True(bll.InsertReScreeningInfo(New BloodBankReScreeningDto With {.BagNo = bagNo, .ScreenDate = New DateTime(2026, 11, day), .ScreenedStatus = status, .Remarks = remarks, .User = "U1"}, "", hoCode))
    End Sub

    <Fact>
    Public Sub OpenFillsTheListsTodayTheLimitsAndTheUsersTechnician()
        ' @p0 fills two columns, and OpenFillsTheLists signs in with hoCode as the user code, so
        ' the page finds this technician.
        Scalar("INSERT INTO bb_lab_technician VALUES (@p0, @p1, @p0)", hoCode, "Tech " & hoCode)
        ' Rows go in Z before A; the test then expects the aa label before the zz one.
        Scalar("INSERT INTO bb_blood_infection VALUES (@p0 || 'Z', 'zz ' || @p0), (@p0 || 'A', 'aa ' || @p0)", hoCode)
        Scalar("INSERT INTO bb_back_front_type VALUES (@p0 || 'Z', 'zz ' || @p0), (@p0 || 'A', 'aa ' || @p0)", hoCode)
        ' Limits are added only when the table is empty; RETURNING 1 then gives 1, otherwise
        ' ExecuteScalar finds no row and gives Nothing, so cleanup deletes only a row this test
        ' added.
        Dim addedLimits As Object = Scalar("INSERT INTO bb_hemo_limit SELECT 12.5, 17.5, 350, 450, 350 WHERE NOT EXISTS (SELECT 1 FROM bb_hemo_limit) RETURNING 1")
        ' The shared lookup rows are removed even when an assertion fails.
        Try
            OpenFillsTheLists()
        Finally
            Scalar("DELETE FROM bb_blood_infection WHERE bic_code IN (@p0 || 'Z', @p0 || 'A')", hoCode)
            Scalar("DELETE FROM bb_back_front_type WHERE bbfd_code IN (@p0 || 'Z', @p0 || 'A')", hoCode)
            If addedLimits IsNot Nothing Then Scalar("DELETE FROM bb_hemo_limit")
        End Try
    End Sub

    Private Sub OpenFillsTheLists()
        Dim page As New PageClient(hoCode, hoCode)
        Assert.Equal(Today.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture), page.Value("txtScreeningDate"))
        Assert.Equal("Tech " & hoCode, page.Value("txtTechnician"))
        Assert.Equal(hoCode, page.Value("hidTechnician"))
        For Each list As String In {"ChkInfections", "chkBackFrontTypes"}
            Dim labels As List(Of String) = page.Labels(list)
            ' InRange from 0 to the zz index minus one requires both labels to be present and aa
            ' to come first.
            Assert.InRange(labels.IndexOf("aa " & hoCode), 0, labels.IndexOf("zz " & hoCode) - 1)
        Next
        Dim limits As DataRow = bll.GetHemoUpperLowerLimit().Rows(0)
        For Each limit As String In {"HemoLowerLimit", "HemoUpperLimit", "MW45TO55BV", "MWABOVE55BV", "FWABOVE45BV"}
            ' CDec compares the numbers, not their text, so 12.5 and 12.50 count as equal.
            Assert.Equal(CDec(limits(limit)), CDec(page.Value("hid" & limit)))
        Next
    End Sub

    <Fact>
    Public Sub OpenForAHeldBagFillsItsFieldsSummaryAndHold()
        AddBag(bagNo, "RK", Nothing, hoCode)
        Scalar("UPDATE bb_stock_detail SET component_name = 'Donor''s ""washed"" cells' WHERE bcsd_bag_no = @p0", bagNo)
        ' Saving the hold also sets the bag to H, so it shows for R and not for P.
        AddScreening(1, "H", "held: recheck")
        Dim page As New PageClient("U1", hoCode)

        Assert.Contains("InsertScreeingBags('" & bagNo & "','S1','L1','A+', 'A Positive','450','PRBC','C1', 'Donor\u0027s \""washed\"" cells', '31/03/2027', " &
                        "'Total Screening(s) : 1<br><br>Last Screen Date : 01/11/2026');", page.Open(BagQuery("R")))
        Assert.True(page.IsChecked("chkHold"))
        Assert.Equal("held: recheck", page.Value("txtHoldReason"))
        Assert.DoesNotContain("InsertScreeingBags('", page.Open(BagQuery("P")))
    End Sub

    <Fact>
    Public Sub HistoryPostBackShowsTheBagsScreeningsNewestFirst()
        AddBag(bagNo, "RK", Nothing, hoCode)
        AddScreening(1, "H", "first look")
        AddScreening(3, "H", "second look")
        Dim page As New PageClient("U1", hoCode)
        page.Open(BagQuery("R"))

        ' Screenings on 1 and 3 November must come back with 03/11 first.
        Dim history As String = page.PostBack("hidGetScreeningHistory", Entry())
        Assert.Matches("(?s)<label>03/11/2026</label>.*<label>second look</label>.*<label>01/11/2026</label>.*<label>first look</label>", history)
        Dim changes As Dictionary(Of String, String) = Entry()
        ' A bag number with no screenings gives Not Available.
        changes("txtBagNO") = hoCode & "NONE"
        Assert.Contains("<li><label>Not Available</label></li>", page.PostBack("hidGetScreeningHistory", changes))
    End Sub

    <Theory>
    <InlineData("txtHemoglobin", "", "ShowError('Warning',' Please enter Hemoglobin level');")>
    <InlineData("DRPcategory", "0", "ShowError('Warning','Please select category');")>
    <InlineData("chkScreeningOkay", Nothing, "ShowError('Warning','Please Select a Screening Status');")>
    <InlineData("chkScreeningNotOkay", "on", "ShowError('Warning','Reason cannot be blank if screening failed');")>
    <InlineData("chkHold", "on", "ShowError('Warning','Reason cannot be blank if screening hold');")>
    <InlineData("txtScreeningDate", "31/02/2026", "ShowError('Warning','Invalid Screening Date ');")>
    Public Sub SaveRefusesAnIncompleteEntryAndStoresNothing(ByVal field As String, ByVal value As String, ByVal message As String)
        AddBag(bagNo, "RK", Nothing, hoCode)
        Dim page As New PageClient("U1", hoCode)
        page.Open(BagQuery("P"))
        Dim changes As Dictionary(Of String, String) = Entry()
        ' Each data row spoils one field of an otherwise complete entry; Nothing removes a
        ' checkbox, leaving it unchecked.
        changes(field) = value

        Assert.Contains(message, page.PostBack("btnRegistration", changes))
        ' A refused save must leave no history row.
        Assert.Empty(bll.GetReScreeningHistory(bagNo).Rows)
    End Sub

    <Fact>
    Public Sub SaveStoresAHoldThenAPassThenAFailureWithItsReason()
        AddBag(bagNo, "RK", Nothing, hoCode)
        Dim page As New PageClient("U1", hoCode)
        page.Open(BagQuery("P"))
        Dim changes As Dictionary(Of String, String) = Entry()
        ' Posts a hold instead of a pass, with its reason.
        changes("chkScreeningOkay") = Nothing
        changes("chkHold") = "on"
        changes("txtHoldReason") = "recheck"

        Assert.Contains("ShowSuccess();", page.PostBack("btnRegistration", changes))
        ' The bag is found under R only because the saved hold set issuestatus to H.
        Dim bag As DataRow = bll.RePendingScreeingBags("RK", "R", "", hoCode, bagNo, "", "", "", "", "", "").Rows(0)
        Assert.Equal("Bag Marked as hold on " & Today.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture) & ", Reason : recheck", bag("BCSD_REMARKS"))

        page.Open(BagQuery("R"))
        changes = Entry()
        ' Unchecking hold on a complete entry passes the bag, giving Y in both the bag and its
        ' newest history row.
        changes("chkHold") = Nothing
        Assert.Contains("ShowSuccess();", page.PostBack("btnRegistration", changes))
        Assert.Equal("Y", Scalar("SELECT issuestatus FROM bb_stock_detail WHERE bcsd_bag_no = @p0", bagNo))
        Assert.Equal("Y", Scalar("SELECT bbrs_status FROM bb_rescreening WHERE bbrs_bag_no = @p0 ORDER BY bbrs_id DESC LIMIT 1", bagNo))

        ' changes still lacks chkHold from the pass, so this posts a failure with reason clotted,
        ' which gives U.
        changes("chkScreeningOkay") = Nothing
        changes("chkScreeningNotOkay") = "on"
        changes("txtReason") = "clotted"
        changes("txtRemarks") = "discard"
        Assert.Contains("ShowSuccess();", page.PostBack("btnRegistration", changes))
        Assert.Equal("U", Scalar("SELECT issuestatus FROM bb_stock_detail WHERE bcsd_bag_no = @p0", bagNo))
        Assert.EndsWith(", Reason : clotted", CStr(Scalar("SELECT bcsd_remarks FROM bb_stock_detail WHERE bcsd_bag_no = @p0", bagNo)))
    End Sub
End Class
