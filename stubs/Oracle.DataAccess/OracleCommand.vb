' Stand-in for Oracle's ODP.NET (Oracle.DataAccess), which can't be had here: the members that the project
' calls, handing on to Npgsql. Parameters are always bound by name (":name" in the SQL).
Imports Npgsql

Namespace Client

    Public Class OracleCommand

        Public Property CommandText As String
        Public Property Connection As OracleConnection
        ''' <summary>
        ''' Never read here. ODP.NET binds parameters by position unless this is True.
        ''' </summary>
        Public Property BindByName As Boolean
        Public ReadOnly Property Parameters As New OracleParameterCollection

        Public Sub New(ByVal commandText As String)
            Me.CommandText = commandText
        End Sub

        Public Function ExecuteReader() As OracleDataReader
            Return New OracleDataReader(CreateCommand().ExecuteReader())
        End Function

        Public Function ExecuteNonQuery() As Integer
            Using command As NpgsqlCommand = CreateCommand()
                Return command.ExecuteNonQuery()
            End Using
        End Function

        Private Function CreateCommand() As NpgsqlCommand
            Dim command As New NpgsqlCommand(CommandText, Connection.mcnnNpgsql)
            For Each parameter As OracleParameter In Parameters
                command.Parameters.AddWithValue(parameter.ParameterName, If(parameter.Value, DBNull.Value))
            Next
            Return command
        End Function

    End Class

    Public Class OracleParameterCollection
        Inherits List(Of OracleParameter)
    End Class

    Public Class OracleParameter

        Public Property ParameterName As String
        Public Property Value As Object

        Public Sub New(ByVal parameterName As String, ByVal value As Object)
            Me.ParameterName = parameterName
            Me.Value = value
        End Sub

    End Class

End Namespace
