Imports System.Globalization
Imports Npgsql

''' <summary>Where the stack that scripts/test.sh started listens, and its database.</summary>
Public Module Site

    Public ReadOnly Property BaseUrl As String
        Get
            Return "http://127.0.0.1:" & Setting("IPCN_WEB_PORT", "8090")
        End Get
    End Property

    Public ReadOnly Property ConnectionString As String
        Get
            Return "Host=127.0.0.1;Port=" & Setting("CAS_DB_PORT", "5443") & ";Database=ipcreditnote;Username=postgres;Pooling=false"
        End Get
    End Property

    Private Function Setting(name As String, fallback As String) As String
        Dim value As String = Environment.GetEnvironmentVariable(name)
        Return If(String.IsNullOrEmpty(value), fallback, value)
    End Function

    ''' <summary>An amount as the page shows it, read as a number ("2850", "2850.00", "1,000.00").</summary>
    Public Function Amount(text As String) As Decimal
        Return Decimal.Parse(text.Replace(",", "").Trim(), NumberStyles.Number, CultureInfo.InvariantCulture)
    End Function

    ''' <summary>A number as the page script writes it: fixed, two decimals, no grouping.</summary>
    Public Function Fixed(value As Decimal) As String
        Return Math.Round(value, 2, MidpointRounding.AwayFromZero).ToString("0.00", CultureInfo.InvariantCulture)
    End Function

End Module

''' <summary>Parameterised SQL against the test database.</summary>
Public Module Db

    ''' <summary>Runs a command; args are name/value pairs (names without the @).</summary>
    Public Sub Execute(sql As String, ParamArray args() As Object)
        Using connection As New NpgsqlConnection(Site.ConnectionString)
            connection.Open()
            Using command As NpgsqlCommand = Build(connection, sql, args)
                command.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Public Function Scalar(sql As String, ParamArray args() As Object) As Object
        Using connection As New NpgsqlConnection(Site.ConnectionString)
            connection.Open()
            Using command As NpgsqlCommand = Build(connection, sql, args)
                Return command.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>The rows of a query, each as a column-name to value dictionary.</summary>
    Public Function Rows(sql As String, ParamArray args() As Object) As List(Of Dictionary(Of String, Object))
        Dim result As New List(Of Dictionary(Of String, Object))()
        Using connection As New NpgsqlConnection(Site.ConnectionString)
            connection.Open()
            Using command As NpgsqlCommand = Build(connection, sql, args)
                Using reader As NpgsqlDataReader = command.ExecuteReader()
                    While reader.Read()
                        Dim row As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
                        For i As Integer = 0 To reader.FieldCount - 1
                            row(reader.GetName(i)) = reader.GetValue(i)
                        Next
                        result.Add(row)
                    End While
                End Using
            End Using
        End Using
        Return result
    End Function

    Private Function Build(connection As NpgsqlConnection, sql As String, args() As Object) As NpgsqlCommand
        Dim command As New NpgsqlCommand(sql, connection)
        For i As Integer = 0 To args.Length - 1 Step 2
            command.Parameters.AddWithValue(CStr(args(i)), If(args(i + 1), DBNull.Value))
        Next
        Return command
    End Function

    ''' <summary>A number no other row of this database has used: keys, bill numbers and names
    ''' are made from it, so every test works on rows of its own.</summary>
    Public Function NextId() As Integer
        Execute("create sequence if not exists test_ids start 101")
        Return Convert.ToInt32(Scalar("select nextval('test_ids')"))
    End Function

End Module
