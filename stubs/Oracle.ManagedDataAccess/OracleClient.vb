' Stand-in for Oracle's data provider (Oracle.ManagedDataAccess.Client), which is not served for
' .NET Framework here, and no Oracle server can be had: it holds only the members Query.vb calls
' and hands the work on to Npgsql and a PostgreSQL server (stubs/start-db.sh).
Imports System.Text.RegularExpressions
Imports Npgsql

Namespace Oracle.ManagedDataAccess.Client

    ''' <summary>
    ''' Unlike Oracle's OracleConnection, this class does not implement IDisposable; only Close ends
    ''' the connection.
    ''' </summary>
    Public Class OracleConnection
        Friend ReadOnly Connection As New NpgsqlConnection
        Private _ConnectionString As String = ""

        ' The descriptor's HOST, PORT and SERVICE_NAME and the User Id and Password become the
        ' server's host, port, database, user and password.
        Public Property ConnectionString As String
            Get
                Return _ConnectionString
            End Get
            Set(value As String)
                _ConnectionString = value
                Dim builder As New NpgsqlConnectionStringBuilder
                builder.Host = Part(value, "\(\s*HOST\s*=\s*([^)]*)\)")
                builder.Port = CInt(Part(value, "\(\s*PORT\s*=\s*([^)]*)\)"))
                builder.Database = Part(value, "\(\s*SERVICE_NAME\s*=\s*([^)]*)\)")
                builder.Username = Part(value, "User Id\s*=\s*([^;]*)")
                builder.Password = Part(value, "Password\s*=\s*([^;]*)")
                Connection.ConnectionString = builder.ConnectionString
            End Set
        End Property

        Private Shared Function Part(text As String, pattern As String) As String
            Return Regex.Match(text, pattern, RegexOptions.IgnoreCase).Groups(1).Value.Trim
        End Function

        Public Sub Open()
            Connection.Open()
        End Sub

        Public Sub Close()
            Connection.Close()
        End Sub
    End Class

    Public Class OracleParameter
        Friend ReadOnly Parameter As NpgsqlParameter

        Public Sub New(name As String, value As Object)
            Parameter = New NpgsqlParameter(name, value)
        End Sub
    End Class

    Public Class OracleParameterCollection
        Private ReadOnly _Parameters As NpgsqlParameterCollection

        Friend Sub New(parameters As NpgsqlParameterCollection)
            _Parameters = parameters
        End Sub

        Public Function Add(parameter As OracleParameter) As OracleParameter
            _Parameters.Add(parameter.Parameter)
            Return parameter
        End Function
    End Class

    Public Class OracleCommand
        Implements IDisposable
        Private ReadOnly _Command As NpgsqlCommand
        Public ReadOnly Property Parameters As OracleParameterCollection

        Public Sub New(commandText As String, connection As OracleConnection)
            _Command = New NpgsqlCommand(commandText, connection.Connection)
            Parameters = New OracleParameterCollection(_Command.Parameters)
        End Sub

        Public Function ExecuteNonQuery() As Integer
            Return _Command.ExecuteNonQuery()
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            _Command.Dispose()
        End Sub
    End Class

    Public Class OracleDataAdapter
        Implements IDisposable
        Private ReadOnly _Adapter As NpgsqlDataAdapter

        Public Sub New(selectCommandText As String, connection As OracleConnection)
            _Adapter = New NpgsqlDataAdapter(selectCommandText, connection.Connection)
        End Sub

        Public Function Fill(table As DataTable) As Integer
            Return _Adapter.Fill(table)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            _Adapter.Dispose()
        End Sub
    End Class

End Namespace
