Imports Npgsql

' Rows that the tests make for themselves, each under codes of its own.
Public Module TestData
    Public Function NewCode() As String
        ' Returns T followed by the first 12 hex digits of a new GUID, 13 characters in all.
        Return "T" & Guid.NewGuid().ToString("N").Substring(0, 12)
    End Function

    Public Function Scalar(ByVal sql As String, ByVal ParamArray values() As Object) As Object
        Using connection As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("BloodBank").ConnectionString)
            connection.Open()
            Using command As New NpgsqlCommand(sql, connection)
                For i As Integer = 0 To values.Length - 1
                    command.Parameters.AddWithValue("p" & i, If(values(i), DBNull.Value))
                Next
                Return command.ExecuteScalar()
            End Using
        End Using
    End Function

    Public Sub AddBag(ByVal bagNo As String, ByVal rackCode As String, ByVal status As String, ByVal hoCode As String)
        ' Every bag gets the same details and an expiry of 2027-03-31; a status of Nothing stores
        ' NULL, which marks a bag never screened.
        Scalar("INSERT INTO bb_stock_detail (bcsd_bag_no, bcsd_ho_code, bcsd_rack_code, segment_no, lot_no, blood_group_code, blood_group_name, " &
               "blood_volume, component_code, component_type_code, component_name, expiry_date, issuestatus) " &
               "VALUES (@p0, @p1, @p2, 'S1', 'L1', 'A+', 'A Positive', 450, 'PRBC', 'C1', 'Packed Red Cells', DATE '2027-03-31', @p3)",
               bagNo, hoCode, rackCode, status)
    End Sub
End Module
