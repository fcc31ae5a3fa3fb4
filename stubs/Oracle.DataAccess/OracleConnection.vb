' Stand-in for Oracle's ODP.NET (Oracle.DataAccess), which can't be had here: the members that the project
' calls, handing on to Npgsql and the local PostgreSQL that startdb.sh starts.
Imports System.Data.Common
Imports Npgsql

Namespace Client

    ''' <summary>
    ''' Takes the connection string in Oracle's form (User Id, Password, Data Source host:port/database) and
    ''' opens the same database on PostgreSQL.
    ''' </summary>
    Public Class OracleConnection

        Friend ReadOnly mcnnNpgsql As New NpgsqlConnection

        Public Property ConnectionString As String

        Public ReadOnly Property State As ConnectionState
            Get
                Return mcnnNpgsql.State
            End Get
        End Property

        Public Sub Open()
            Dim oracle As New DbConnectionStringBuilder With {.ConnectionString = ConnectionString}
            ' Data Source = host:port/database
            Dim source() As String = CStr(oracle("Data Source")).Split("/"c)
            Dim host() As String = source(0).Split(":"c)
            Dim builder As New NpgsqlConnectionStringBuilder With {
                .Host = host(0),
                .Port = If(host.Length > 1, CInt(host(1)), 1521),
                .Database = source(source.Length - 1),
                .Username = CStr(oracle("User Id")),
                .Password = CStr(oracle("Password"))}
            mcnnNpgsql.ConnectionString = builder.ConnectionString
            mcnnNpgsql.Open()
        End Sub

        Public Sub Close()
            mcnnNpgsql.Close()
        End Sub

    End Class

End Namespace
