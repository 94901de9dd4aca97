Imports Npgsql

Namespace Cylaza.Sysatro.CAS.Domain

    ''' <summary>
    ''' Each method opens its own connection through RunQuery and filters by the hospital code
    ''' passed in, so the class keeps no state between calls.
    ''' </summary>
    Public Class BloodBankBLL

        ''' <summary>
        ''' The months of this year and last year in which the hospital holds blood stock, newest first.
        ''' StockMonthYear is the month's digits followed by the four-digit year ("32026", "122025").
        ''' </summary>
        Public Function GetStockPeriod(ByVal hoCode As String) As DataTable
            ' DISTINCT over date_trunc('month') gives one row per month that has stock. The FM
            ' prefix removes padding, so March 2026 becomes "March 2026" and "32026", while
            ' December 2025 becomes "122025". The year filter uses the web server's clock, so only
            ' the current and previous calendar years appear.
            Return RunQuery("SELECT to_char(p.month_start, 'FMMonth YYYY') AS ""StockMonthName"", " & _
                            "to_char(p.month_start, 'FMMMYYYY') AS ""StockMonthYear"" " & _
                            "FROM (SELECT DISTINCT date_trunc('month', bs_stocked_date) AS month_start FROM blood_stock " & _
                            "WHERE ho_code = @hoCode AND extract(year FROM bs_stocked_date) IN (@year, @year - 1)) p " & _
                            "ORDER BY p.month_start DESC", _
                            New NpgsqlParameter("hoCode", hoCode), New NpgsqlParameter("year", Now.Year))
        End Function

        Public Function CheckMIexist(ByVal month As Integer, ByVal year As Integer, ByVal hoCode As String) As Integer
            ' A count(*) query always returns exactly one row, so Rows(0)(0) exists even when
            ' nothing matches. A result of zero means that month has no input for the hospital.
            Return RunQuery("SELECT count(*) FROM monthly_input WHERE cmn_month = @month AND cmn_year = @year AND ho_code = @hoCode", _
                            New NpgsqlParameter("month", month), New NpgsqlParameter("year", year), _
                            New NpgsqlParameter("hoCode", hoCode)).Rows(0)(0)
        End Function

        ''' <summary>
        ''' The hospital's monthly inputs; a month, year or reportID of 0 means any.
        ''' </summary>
        Public Function GetExistingMIs(ByVal month As Integer, ByVal year As Integer, ByVal reportID As Integer, ByVal hoCode As String) As DataTable
            ' Each "@x = 0 OR" clause turns a zero argument into no filter. For example, (3, 0, 0,
            ' "H001") returns H001's March inputs of every year. The inner join drops any input
            ' whose us_code has no users row, and sorting by cmn_code lists report IDs in
            ' ascending order.
            Return RunQuery("SELECT m.cmn_code AS ""CMN_CODE"", m.cmn_month AS ""CMN_MONTH"", m.cmn_year AS ""CMN_YEAR"", " & _
                            "m.cmd_date AS ""CMD_DATE"", m.us_code AS ""US_CODE"", u.usc_name AS ""USC_NAME"" " & _
                            "FROM monthly_input m JOIN users u ON u.us_code = m.us_code " & _
                            "WHERE m.ho_code = @hoCode AND (@month = 0 OR m.cmn_month = @month) " & _
                            "AND (@year = 0 OR m.cmn_year = @year) AND (@reportID = 0 OR m.cmn_code = @reportID) " & _
                            "ORDER BY m.cmn_code", _
                            New NpgsqlParameter("month", month), New NpgsqlParameter("year", year), _
                            New NpgsqlParameter("reportID", reportID), New NpgsqlParameter("hoCode", hoCode))
        End Function

        ''' <summary>
        ''' Parameter names match the @ placeholders without the @. Fill opens and closes the
        ''' connection itself, and the Using blocks dispose of everything even when Fill throws. The
        ''' exception then reaches the caller unchanged.
        ''' </summary>
        Private Function RunQuery(ByVal sql As String, ByVal ParamArray parameters() As NpgsqlParameter) As DataTable
            Dim dtResult As New DataTable
            Using connection As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("BloodBank").ConnectionString)
                Using command As New NpgsqlCommand(sql, connection)
                    command.Parameters.AddRange(parameters)
                    Using adapter As New NpgsqlDataAdapter(command)
                        ' With no matching rows, the table still gets the query's columns but has
                        ' zero rows.
                        adapter.Fill(dtResult)
                    End Using
                End Using
            End Using
            Return dtResult
        End Function

    End Class

End Namespace
