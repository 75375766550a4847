Imports System.Configuration
Imports System.Globalization
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>
    ''' Opens connections to the screen's PostgreSQL database and runs parameterised commands.
    ''' The connection string is web.config's "CAS"; the environment variable CAS_DB_PORT, when
    ''' set, overrides its port.
    ''' </summary>
    Friend NotInheritable Class CasDb

        ''' <summary>
        ''' The private constructor stops instances being made, so every member here is called
        ''' through the class itself.
        ''' </summary>
        Private Sub New()
        End Sub

        ''' <summary>
        ''' A missing or empty "CAS" entry fails at once with ConfigurationErrorsException.
        ''' CAS_DB_PORT is trimmed before it is parsed, so " 5433 " sets port 5433, while text that
        ''' is not an integer makes Integer.Parse throw.
        ''' </summary>
        Friend Shared Function ConnectionString() As String
            Dim setting As ConnectionStringSettings = ConfigurationManager.ConnectionStrings("CAS")
            If setting Is Nothing OrElse String.IsNullOrEmpty(setting.ConnectionString) Then
                Throw New ConfigurationErrorsException("The connection string CAS is not configured.")
            End If
            Dim builder As New NpgsqlConnectionStringBuilder(setting.ConnectionString)
            Dim port As String = Environment.GetEnvironmentVariable("CAS_DB_PORT")
            If Not String.IsNullOrEmpty(port) Then
                builder.Port = Integer.Parse(port.Trim(), CultureInfo.InvariantCulture)
            End If
            Return builder.ConnectionString
        End Function

        ''' <summary>
        ''' The connection comes back already open, and the caller owns it and must dispose it. The
        ''' Query and Scalar overloads without a connection do this with Using.
        ''' </summary>
        Friend Shared Function Open() As NpgsqlConnection
            Dim connection As New NpgsqlConnection(ConnectionString())
            connection.Open()
            Return connection
        End Function

        ''' <summary>Builds a command; args are name/value pairs (names without the @).</summary>
        Friend Shared Function Command(connection As NpgsqlConnection, transaction As NpgsqlTransaction, sql As String, args() As Object) As NpgsqlCommand
            ' The transaction may be Nothing; the overloads that open their own connection always
            ' pass Nothing.
            Dim cmd As New NpgsqlCommand(sql, connection, transaction)
            If args IsNot Nothing Then
                ' An odd-length list is rejected before any parameter is added. For example {"ho",
                ' "H1", "at"} has length 3 and throws.
                If args.Length Mod 2 <> 0 Then Throw New ArgumentException("Parameters come in name/value pairs.")
                For i As Integer = 0 To args.Length - 1 Step 2
                    Dim value As Object = args(i + 1)
                    ' Nothing is turned into DBNull.Value so the parameter binds as SQL NULL.
                    ' Names are used as given, so "us" matches @us in the SQL.
                    cmd.Parameters.AddWithValue(CStr(args(i)), If(value Is Nothing, DBNull.Value, value))
                Next
            End If
            Return cmd
        End Function

        Friend Shared Function Query(sql As String, ParamArray args() As Object) As DataTable
            ' The Return inside Using still disposes the connection, but only after the table has
            ' been filled.
            Using connection As NpgsqlConnection = Open()
                Return Query(connection, Nothing, sql, args)
            End Using
        End Function

        Friend Shared Function Query(connection As NpgsqlConnection, transaction As NpgsqlTransaction, sql As String, ParamArray args() As Object) As DataTable
            Using cmd As NpgsqlCommand = Command(connection, transaction, sql, args)
                Using adapter As New NpgsqlDataAdapter(cmd)
                    Dim table As New DataTable()
                    ' The table's locale follows the request's current culture, the same culture
                    ' Number, Text and DateValue try first.
                    table.Locale = CultureInfo.CurrentCulture
                    adapter.Fill(table)
                    Return table
                End Using
            End Using
        End Function

        ''' <summary>
        ''' The result is the first column of the first row. CheckUserShift relies on count(*)
        ''' always returning one row.
        ''' </summary>
        Friend Shared Function Scalar(sql As String, ParamArray args() As Object) As Object
            Using connection As NpgsqlConnection = Open()
                Return Scalar(connection, Nothing, sql, args)
            End Using
        End Function

        Friend Shared Function Scalar(connection As NpgsqlConnection, transaction As NpgsqlTransaction, sql As String, ParamArray args() As Object) As Object
            Using cmd As NpgsqlCommand = Command(connection, transaction, sql, args)
                Return cmd.ExecuteScalar()
            End Using
        End Function

        ''' <summary>
        ''' Execute exists only with an explicit connection, so writes run on a connection and
        ''' transaction the caller controls. It returns the count of affected rows.
        ''' </summary>
        Friend Shared Function Execute(connection As NpgsqlConnection, transaction As NpgsqlTransaction, sql As String, ParamArray args() As Object) As Integer
            Using cmd As NpgsqlCommand = Command(connection, transaction, sql, args)
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        ''' <summary>Text of a value for a text parameter: Nothing stays Nothing (NULL).</summary>
        Friend Shared Function Text(value As Object) As String
            ' DBNull is also mapped to Nothing, so a value read back from a DataTable stays NULL
            ' rather than becoming text.
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return Nothing
            Return Convert.ToString(value, CultureInfo.CurrentCulture)
        End Function

        ''' <summary>
        ''' A number for a numeric column. The page hands numbers over as text (or as numbers);
        ''' empty text is NULL, NaN and Infinity (a percentage of a zero amount) are NULL, other
        ''' text that is no number is an error.
        ''' </summary>
        Friend Shared Function Number(value As Object, name As String) As Object
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return DBNull.Value
            ' Double and Single are checked first so that NaN and Infinity become NULL.
            ' Convert.ToDecimal would throw on them, and it also throws OverflowException for
            ' magnitudes beyond Decimal's range.
            If TypeOf value Is Double OrElse TypeOf value Is Single Then
                Dim d As Double = Convert.ToDouble(value)
                If Double.IsNaN(d) OrElse Double.IsInfinity(d) Then Return DBNull.Value
                Return Convert.ToDecimal(d)
            End If
            ' Decimal and the integral types convert exactly, with no parsing.
            If TypeOf value Is Decimal OrElse TypeOf value Is Integer OrElse TypeOf value Is Long OrElse TypeOf value Is Short Then
                Return Convert.ToDecimal(value)
            End If
            Dim s As String = Convert.ToString(value, CultureInfo.CurrentCulture).Trim()
            If s = "" Then Return DBNull.Value
            Dim result As Decimal
            ' Text is tried in the current culture first, then in the invariant culture.
            ' NumberStyles.Number allows sign, separators and a decimal point but no exponent, so
            ' "1,234.50" parses here while "1e3" falls through.
            If Decimal.TryParse(s, NumberStyles.Number, CultureInfo.CurrentCulture, result) Then Return result
            If Decimal.TryParse(s, NumberStyles.Number, CultureInfo.InvariantCulture, result) Then Return result
            Dim dbl As Double
            ' The Float style does accept an exponent, so "1e3" gives 1000, and the invariant
            ' "NaN" or "Infinity" becomes NULL.
            If Double.TryParse(s, NumberStyles.Float, CultureInfo.InvariantCulture, dbl) Then
                If Double.IsNaN(dbl) OrElse Double.IsInfinity(dbl) Then Return DBNull.Value
                Return Convert.ToDecimal(dbl)
            End If
            ' This catches the current culture's NaN symbol and any text containing the infinity
            ' sign, which is what a percentage of a zero amount produces when it is rendered as
            ' text.
            If s = CultureInfo.CurrentCulture.NumberFormat.NaNSymbol OrElse s.Contains("∞") Then Return DBNull.Value
            Throw New FormatException(name & ": '" & s & "' is not a number.")
        End Function

        ''' <summary>
        ''' A date for a date column: a Date as it is, or text "dd/MM/yyyy[ hh:mm:ss tt]" as the page
        ''' writes cheque and expiry dates. Empty is NULL.
        ''' </summary>
        Friend Shared Function DateValue(value As Object, name As String) As Object
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return DBNull.Value
            ' Only the date part is kept. The time of a Date, and any time parsed from text below,
            ' is dropped.
            If TypeOf value Is Date Then Return CDate(value).Date
            Dim s As String = Convert.ToString(value, CultureInfo.CurrentCulture).Trim()
            If s = "" Then Return DBNull.Value
            ' The formats are tried in order. The first format uses a 12-hour clock with an AM/PM
            ' designator, which must match the culture's designators. The invariant pass below
            ' accepts AM and PM when the current culture writes them differently.
            Dim formats() As String = {"dd/MM/yyyy hh:mm:ss tt", "dd/MM/yyyy HH:mm:ss", "dd/MM/yyyy"}
            Dim result As Date
            If Date.TryParseExact(s, formats, CultureInfo.CurrentCulture, DateTimeStyles.AllowWhiteSpaces, result) Then Return result.Date
            If Date.TryParseExact(s, formats, CultureInfo.InvariantCulture, DateTimeStyles.AllowWhiteSpaces, result) Then Return result.Date
            Throw New FormatException(name & ": '" & s & "' is not a date.")
        End Function

        ''' <summary>The session id of the current web request, or "" outside a web session.</summary>
        Friend Shared Function CurrentSessionId() As String
            ' HttpContext.Current is Nothing outside a request, and Session is Nothing where
            ' session state is unavailable. Both cases give "".
            Dim context As System.Web.HttpContext = System.Web.HttpContext.Current
            If context Is Nothing OrElse context.Session Is Nothing Then Return ""
            Return context.Session.SessionID
        End Function

        ''' <summary>The session's hospital code, or "" outside a web session.</summary>
        Friend Shared Function CurrentHospital() As String
            Dim context As System.Web.HttpContext = System.Web.HttpContext.Current
            If context Is Nothing OrElse context.Session Is Nothing Then Return ""
            ' Convert.ToString of a missing session key gives "", so the result is never Nothing.
            Return Convert.ToString(context.Session("HoCode"))
        End Function

    End Class

End Namespace
