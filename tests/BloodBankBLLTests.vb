Imports Cylaza.Mediware.CAS.Core
Imports Cylaza.Mediware.CAS.Domain

' The business layer's rules against the real database; each test makes its own hospital and rows.
Public Class BloodBankBLLTests
    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test gets its own hospital code and its
    ''' rows cannot meet another test's.
    ''' </summary>
    Private ReadOnly hoCode As String = NewCode()
    Private ReadOnly bll As New BloodBankBLL

    Private Function BagNos(ByVal table As DataTable) As String()
        ' Keeps the returned order, so equality asserts also check the ORDER BY.
        Return table.Rows.Cast(Of DataRow)().Select(Function(r) r("BagNo").ToString()).ToArray()
    End Function

    <Fact>
    Public Sub PendingGivesOnlyNeverScreenedBagsAndReScreeningOnlyHeldOnes()
        ' One bag per status: never screened, held, passed and failed.
        AddBag("B1", "R1", Nothing, hoCode)
        AddBag("B2", "R1", "H", hoCode)
        AddBag("B3", "R1", "Y", hoCode)
        AddBag("B4", "R1", "U", hoCode)

        Dim pending As DataTable = bll.RePendingScreeingBags("R1", "P", "", hoCode, "", "", "", "", "", "", "")
        Assert.Equal({"B1"}, BagNos(pending))
        Assert.Equal("31/03/2027", pending.Rows(0)("ExpiryDate"))
        Assert.Equal({"B2"}, BagNos(bll.RePendingScreeingBags("R1", "R", "", hoCode, "", "", "", "", "", "", "")))
        ' A type other than P or R matches neither branch of the query.
        Assert.Empty(BagNos(bll.RePendingScreeingBags("R1", "0", "", hoCode, "", "", "", "", "", "", "")))
    End Sub

    <Fact>
    Public Sub BagsOfAnotherHospitalOrRackAreNotReturned()
        AddBag("B1", "R1", Nothing, hoCode)
        AddBag("B2", "R1", Nothing, hoCode)
        ' B3 is on another rack and B4 in another hospital; neither comes back, even when asked
        ' for by bag number.
        AddBag("B3", "R2", Nothing, hoCode)
        AddBag("B4", "R1", Nothing, hoCode & "X")

        Assert.Equal({"B1", "B2"}, BagNos(bll.RePendingScreeingBags("R1", "P", "", hoCode, "", "", "", "", "", "", "")))
        Assert.Equal({"B2"}, BagNos(bll.RePendingScreeingBags("R1", "P", "", hoCode, "B2", "", "", "", "", "", "")))
        Assert.Empty(BagNos(bll.RePendingScreeingBags("R1", "P", "", hoCode, "B3", "", "", "", "", "", "")))
        Assert.Empty(BagNos(bll.RePendingScreeingBags("R1", "P", "", hoCode, "B4", "", "", "", "", "", "")))
    End Sub

    <Fact>
    Public Sub InsertReScreeningInfoStoresTheScreeningAndChangesTheBag()
        ' The hospital code doubles as the bag number because GetReScreeningHistory does not
        ' filter by hospital.
        AddBag(hoCode, "R1", Nothing, hoCode)
        Dim screening As New BloodBankReScreeningDto With {.BagNo = hoCode, .ScreenDate = New DateTime(2026, 12, 1), .ScreenedStatus = "H", .Remarks = "on hold", .User = "U1"}

        Assert.True(bll.InsertReScreeningInfo(screening, "", hoCode))
        ' The hold status H moves the bag into the re-screening list.
        Dim bag As DataRow = bll.RePendingScreeingBags("R1", "R", "", hoCode, hoCode, "", "", "", "", "", "").Rows(0)
        Assert.Equal("H", bag("ISSUESTATUS"))
        Assert.Equal("on hold", bag("BCSD_REMARKS"))
        Dim history As DataTable = bll.GetReScreeningHistory(hoCode)
        Assert.Equal(New DateTime(2026, 12, 1), history.Rows(0)("BBRS_SCREENDATE"))
        Assert.Equal("on hold", history.Rows(0)("BBRS_REMARKS"))

        ' A BagNo of Nothing makes the save fail, and the call reports it as False.
        screening.BagNo = Nothing
        Assert.False(bll.InsertReScreeningInfo(screening, "", hoCode))
    End Sub

    <Fact>
    Public Sub ScreeningsComeNewestFirst()
        ' No bag row exists and the days are saved out of order, so each save succeeds through an
        ' UPDATE of zero rows and the order comes from the query.
        For Each day As Integer In {3, 9, 5}
            Assert.True(bll.InsertReScreeningInfo(New BloodBankReScreeningDto With {.BagNo = hoCode, .ScreenDate = New DateTime(2026, 11, day), .ScreenedStatus = "H", .Remarks = "day " & day, .User = "U1"}, "", hoCode))
        Next

        Assert.Equal({"09/11/2026", "05/11/2026", "03/11/2026"}, bll.LastbagSummary(hoCode, hoCode).Rows.Cast(Of DataRow)().Select(Function(r) r("LastSCreenDate").ToString()))
        ' The same bag in another hospital has no screenings.
        Assert.Empty(bll.LastbagSummary(hoCode, hoCode & "X").Rows)
        Assert.Equal({"day 9", "day 5", "day 3"}, bll.GetReScreeningHistory(hoCode).Rows.Cast(Of DataRow)().Select(Function(r) r("BBRS_REMARKS").ToString()))
    End Sub

    <Fact>
    Public Sub ConvertToDateReadsOnlyTheGivenFormat()
        Dim gen As New GenFunction
        Dim result As DateTime
        Assert.True(gen.ConvertToDate("15/12/2026", result, "dd/MM/yyyy"))
        Assert.Equal(New DateTime(2026, 12, 15), result)
        ' 31 February does not exist and 15 is no month, so both fail.
        Assert.False(gen.ConvertToDate("31/02/2026", result, "dd/MM/yyyy"))
        Assert.False(gen.ConvertToDate("12/15/2026", result, "dd/MM/yyyy"))
        Assert.False(gen.ConvertToDate("", result, "dd/MM/yyyy"))
    End Sub
End Class
