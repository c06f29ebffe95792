Imports Cylaza.Mediware.CAS.Domain
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Core
    ' The blood bank's data rules over PostgreSQL; each value goes in as a parameter @p0, @p1, ...
    Public Class BloodBankBLL
        ''' <summary>
        ''' Each call gives a new, unopened connection, and the caller disposes it.
        ''' </summary>
        Private Function NewConnection() As NpgsqlConnection
            Return New NpgsqlConnection(ConfigurationManager.ConnectionStrings("BloodBank").ConnectionString)
        End Function

        Private Function NewCommand(ByVal connection As NpgsqlConnection, ByVal sql As String, ByVal values() As Object) As NpgsqlCommand
            Dim command As New NpgsqlCommand(sql, connection)
            For i As Integer = 0 To values.Length - 1
                ' values(i) binds to @pi by position, so the SQL may name one parameter twice; a
                ' Nothing value is sent as SQL NULL.
                command.Parameters.AddWithValue("p" & i, If(values(i), DBNull.Value))
            Next
            Return command
        End Function

        ''' <summary>
        ''' Fill opens the closed connection itself and closes it again; with no values no
        ''' parameters are added, and the column names come from the SQL aliases.
        ''' </summary>
        Private Function GetTable(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
            Dim table As New DataTable
            Using connection As NpgsqlConnection = NewConnection()
                Using adapter As New NpgsqlDataAdapter(NewCommand(connection, sql, values))
                    adapter.Fill(table)
                End Using
            End Using
            Return table
        End Function

        Public Function GetDefaultLabTechnician(ByVal userCode As String) As DataTable
            ' Aliases are quoted because PostgreSQL folds unquoted names to lower case, and
            ' callers read these exact mixed-case column names.
            Return GetTable("SELECT lt_code AS ""LT_CODE"", ltc_desc AS ""LTC_DESC"" FROM bb_lab_technician WHERE user_code = @p0", userCode)
        End Function

        Public Function GetBloodInfections() As DataTable
            ' Returns every infection code and name, in no set order.
            Return GetTable("SELECT bic_code AS ""BIC_Code"", bic_name AS ""BIC_Name"" FROM bb_blood_infection")
        End Function

        Public Function GetBloodBackFrontTypes() As DataTable
            Return GetTable("SELECT bbfd_code AS ""BBFD_code"", bbfd_name AS ""BBFD_name"" FROM bb_back_front_type")
        End Function

        Public Function GetHemoUpperLowerLimit() As DataTable
            ' LIMIT 1 gives at most one row, and none while bb_hemo_limit is empty.
            Return GetTable("SELECT hemo_lower_limit AS ""HemoLowerLimit"", hemo_upper_limit AS ""HemoUpperLimit"", mw45to55bv AS ""MW45TO55BV"", " & _
                            "mwabove55bv AS ""MWABOVE55BV"", fwabove45bv AS ""FWABOVE45BV"" FROM bb_hemo_limit LIMIT 1")
        End Function

        ' P (Pending Screening): bags never screened; R (Re-Screening): bags held at an earlier screening.
        Public Function RePendingScreeingBags(ByVal rackCode As String, ByVal screenType As String, ByVal reserved1 As String, ByVal hoCode As String, ByVal bagCode As String, _
                                              ByVal reserved2 As String, ByVal reserved3 As String, ByVal reserved4 As String, ByVal reserved5 As String, _
                                              ByVal reserved6 As String, ByVal reserved7 As String) As DataTable
            ' rackCode binds to @p0, hoCode to @p1, bagCode to @p2 and screenType to @p3. An empty
            ' bagCode lists the whole rack, a Nothing one matches no row, and a type other than P
            ' or R matches nothing. Example: bags with issuestatus NULL, H, Y and U give only the
            ' NULL one for P and the H one for R.
            Return GetTable("SELECT bcsd_bag_no AS ""BagNo"", segment_no AS ""SegmentNo"", lot_no AS ""LotNo"", blood_group_code AS ""BloodGroupCode"", " & _
                            "blood_group_name AS ""BloodGroupName"", blood_volume AS ""BloodVolume"", component_code AS ""ComponentCode"", " & _
                            "component_type_code AS ""ComponetTypeCode"", component_name AS ""ComponentName"", to_char(expiry_date, 'DD/MM/YYYY') AS ""ExpiryDate"", " & _
                            "issuestatus AS ""ISSUESTATUS"", bcsd_remarks AS ""BCSD_REMARKS"" FROM bb_stock_detail " & _
                            "WHERE bcsd_rack_code = @p0 AND bcsd_ho_code = @p1 AND (@p2 = '' OR bcsd_bag_no = @p2) " & _
                            "AND ((@p3 = 'P' AND issuestatus IS NULL) OR (@p3 = 'R' AND issuestatus = 'H')) ORDER BY bcsd_bag_no", _
                            rackCode, hoCode, bagCode, screenType)
        End Function

        Public Function LastbagSummary(ByVal bagCode As String, ByVal hoCode As String) As DataTable
            ' Returns all screenings of the bag in that hospital, newest first, with bbrs_id
            ' breaking same-date ties, so Rows(0) is the latest and a bag with no screening gives
            ' no rows. Days 3, 9 and 5 of November come back as 09/11, 05/11 and 03/11.
            Return GetTable("SELECT to_char(bbrs_screendate, 'DD/MM/YYYY') AS ""LastSCreenDate"" FROM bb_rescreening " & _
                            "WHERE bbrs_bag_no = @p0 AND bbrs_ho_code = @p1 ORDER BY bbrs_screendate DESC, bbrs_id DESC", bagCode, hoCode)
        End Function

        Public Function GetReScreeningHistory(ByVal bagNo As String) As DataTable
            ' Unlike LastbagSummary, it ignores the hospital and returns the date as a date value.
            Return GetTable("SELECT bbrs_screendate AS ""BBRS_SCREENDATE"", bbrs_remarks AS ""BBRS_REMARKS"" FROM bb_rescreening " & _
                            "WHERE bbrs_bag_no = @p0 ORDER BY bbrs_screendate DESC, bbrs_id DESC", bagNo)
        End Function

        ' Stores the screening and gives the bag its new status and remarks, in one transaction.
        Public Function InsertReScreeningInfo(ByVal screening As BloodBankReScreeningDto, ByVal reserved As String, ByVal hoCode As String) As Boolean
            Try
                Using connection As NpgsqlConnection = NewConnection()
                    connection.Open()
                    Using transaction As NpgsqlTransaction = connection.BeginTransaction()
                        ' Only the date part of ScreenDate is stored, and the history row goes in
                        ' before the bag is updated.
                        NewCommand(connection, "INSERT INTO bb_rescreening (bbrs_bag_no, bbrs_ho_code, bbrs_screendate, bbrs_status, bbrs_remarks, bbrs_user) " & _
                                   "VALUES (@p0, @p1, @p2, @p3, @p4, @p5)", _
                                   {screening.BagNo, hoCode, screening.ScreenDate.Date, screening.ScreenedStatus, screening.Remarks, screening.User}).ExecuteNonQuery()
                        ' An UPDATE that finds no bag changes nothing and raises no error, so the
                        ' screening is still stored and True is returned.
                        NewCommand(connection, "UPDATE bb_stock_detail SET issuestatus = @p0, bcsd_remarks = @p1 WHERE bcsd_bag_no = @p2 AND bcsd_ho_code = @p3", _
                                   {screening.ScreenedStatus, screening.Remarks, screening.BagNo, hoCode}).ExecuteNonQuery()
                        ' Commit is reached only after both statements succeeded.
                        transaction.Commit()
                    End Using
                End Using
                Return True
            Catch ex As Exception
                ' Any failure, such as a BagNo of Nothing, is written to the log and reported only
                ' as False.
                Dim gen As New GenFunction
                gen.AddToLogFile("Method : InsertReScreeningInfo , Exception: " & ex.Message, ex, "", "")
                Return False
            End Try
        End Function
    End Class
End Namespace
