Imports Npgsql
Imports NpgsqlTypes

''' <summary>
''' Laundry data for the vendor washing list, read from PostgreSQL through the "Laundry" connection string.
''' </summary>
Public Class LaundryBLL

    Private Shared Function OpenConnection() As NpgsqlConnection
        Dim connection As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("Laundry").ConnectionString)
        connection.Open()
        Return connection
    End Function

    ''' <summary>
    ''' The head office's look-back setting as a positive day count.
    ''' </summary>
    Public Function GetLaundryQueryBackdays(ByVal hoCode As String) As Integer
        Using connection As NpgsqlConnection = OpenConnection()
            Using command As New NpgsqlCommand("SELECT query_backdays FROM laundry_settings WHERE ho_code = @hoCode", connection)
                command.Parameters.AddWithValue("hoCode", hoCode)
                Return CInt(command.ExecuteScalar())
            End Using
        End Using
    End Function

    ''' <summary>
    ''' The vendor washing documents, ordered by document number. A date left at its default, a document
    ''' number of 0 and an empty vendor are not given and do not filter.
    ''' </summary>
    Public Function GetSearchGridUniformIRVendor(ByVal fromDate As Date, ByVal toDate As Date, ByVal vendor As String,
                                                 ByVal docNo As Integer, ByVal refDate As Date, ByVal entryDate As Date) As DataTable
        Const sql As String =
            "SELECT doc_no AS ""DocNo"", vendor_name AS ""VENDORNAME"", trans_type AS ""TransType""," &
            " no_of_items AS ""NoOFitems"", quantity AS ""Quantity"", rate_to_be_paid AS ""RateToBePaid""," &
            " rate_eligible AS ""RateEligible"", to_char(reference_date, 'DD/MM/YYYY') AS ""ReferenceDate""," &
            " to_char(entry_date, 'DD/MM/YYYY') AS ""EntryDate"", item_type AS ""ITEMTYPE""" &
            " FROM uniform_washing_vendor" &
            " WHERE (@fromDate IS NULL OR trans_date >= @fromDate) AND (@toDate IS NULL OR trans_date <= @toDate)" &
            " AND (@vendor = '' OR strpos(lower(vendor_name), lower(@vendor)) > 0)" &
            " AND (@docNo = 0 OR doc_no = @docNo)" &
            " AND (@refDate IS NULL OR reference_date = @refDate)" &
            " AND (@entryDate IS NULL OR entry_date = @entryDate)" &
            " ORDER BY doc_no"
        Using connection As NpgsqlConnection = OpenConnection()
            Using command As New NpgsqlCommand(sql, connection)
                AddDate(command, "fromDate", fromDate)
                AddDate(command, "toDate", toDate)
                command.Parameters.AddWithValue("vendor", If(vendor, ""))
                command.Parameters.AddWithValue("docNo", docNo)
                AddDate(command, "refDate", refDate)
                AddDate(command, "entryDate", entryDate)
                Dim table As New DataTable
                Using reader As NpgsqlDataReader = command.ExecuteReader()
                    table.Load(reader)
                End Using
                Return table
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Adds a date parameter; the Date default means not given and goes as NULL.
    ''' </summary>
    Private Shared Sub AddDate(ByVal command As NpgsqlCommand, ByVal name As String, ByVal value As Date)
        command.Parameters.Add(name, NpgsqlDbType.Date).Value = If(value = Nothing, CObj(DBNull.Value), value.Date)
    End Sub

End Class
