' Stand-in for Oracle's ODP.NET (Oracle.DataAccess), which can't be had here: a reader that hands every call on
' to the Npgsql reader, so that DataTable.Load can read it.
Imports System.Data.Common

Namespace Client

    ''' <summary>
    ''' Only the DbDataReader members are here; ODP.NET's OracleDataReader also has Oracle-typed
    ''' getters such as GetOracleDecimal and GetOracleString and properties such as FetchSize, none
    ''' of which this reader offers, so code calling them will not compile against it.
    ''' </summary>
    Public Class OracleDataReader
        Inherits DbDataReader

        Private ReadOnly mdrReader As DbDataReader

        Friend Sub New(ByVal reader As DbDataReader)
            mdrReader = reader
        End Sub

        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return mdrReader.Depth
            End Get
        End Property

        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return mdrReader.FieldCount
            End Get
        End Property

        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return mdrReader.HasRows
            End Get
        End Property

        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return mdrReader.IsClosed
            End Get
        End Property

        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return mdrReader.RecordsAffected
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(ordinal As Integer) As Object
            Get
                Return mdrReader(ordinal)
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(name As String) As Object
            Get
                Return mdrReader(name)
            End Get
        End Property

        Public Overrides Sub Close()
            mdrReader.Close()
        End Sub

        Public Overrides Function GetSchemaTable() As DataTable
            Return mdrReader.GetSchemaTable()
        End Function

        Public Overrides Function Read() As Boolean
            Return mdrReader.Read()
        End Function

        Public Overrides Function NextResult() As Boolean
            Return mdrReader.NextResult()
        End Function

        Public Overrides Function GetEnumerator() As IEnumerator
            Return mdrReader.GetEnumerator()
        End Function

        Public Overrides Function GetName(ordinal As Integer) As String
            Return mdrReader.GetName(ordinal)
        End Function

        Public Overrides Function GetOrdinal(name As String) As Integer
            Return mdrReader.GetOrdinal(name)
        End Function

        Public Overrides Function GetDataTypeName(ordinal As Integer) As String
            Return mdrReader.GetDataTypeName(ordinal)
        End Function

        Public Overrides Function GetFieldType(ordinal As Integer) As Type
            Return mdrReader.GetFieldType(ordinal)
        End Function

        Public Overrides Function GetValue(ordinal As Integer) As Object
            Return mdrReader.GetValue(ordinal)
        End Function

        Public Overrides Function GetValues(values() As Object) As Integer
            Return mdrReader.GetValues(values)
        End Function

        Public Overrides Function IsDBNull(ordinal As Integer) As Boolean
            Return mdrReader.IsDBNull(ordinal)
        End Function

        Public Overrides Function GetBoolean(ordinal As Integer) As Boolean
            Return mdrReader.GetBoolean(ordinal)
        End Function

        Public Overrides Function GetByte(ordinal As Integer) As Byte
            Return mdrReader.GetByte(ordinal)
        End Function

        Public Overrides Function GetBytes(ordinal As Integer, dataOffset As Long, buffer() As Byte, bufferOffset As Integer, length As Integer) As Long
            Return mdrReader.GetBytes(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetChar(ordinal As Integer) As Char
            Return mdrReader.GetChar(ordinal)
        End Function

        Public Overrides Function GetChars(ordinal As Integer, dataOffset As Long, buffer() As Char, bufferOffset As Integer, length As Integer) As Long
            Return mdrReader.GetChars(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetDateTime(ordinal As Integer) As Date
            Return mdrReader.GetDateTime(ordinal)
        End Function

        Public Overrides Function GetDecimal(ordinal As Integer) As Decimal
            Return mdrReader.GetDecimal(ordinal)
        End Function

        Public Overrides Function GetDouble(ordinal As Integer) As Double
            Return mdrReader.GetDouble(ordinal)
        End Function

        Public Overrides Function GetFloat(ordinal As Integer) As Single
            Return mdrReader.GetFloat(ordinal)
        End Function

        Public Overrides Function GetGuid(ordinal As Integer) As Guid
            Return mdrReader.GetGuid(ordinal)
        End Function

        Public Overrides Function GetInt16(ordinal As Integer) As Short
            Return mdrReader.GetInt16(ordinal)
        End Function

        Public Overrides Function GetInt32(ordinal As Integer) As Integer
            Return mdrReader.GetInt32(ordinal)
        End Function

        Public Overrides Function GetInt64(ordinal As Integer) As Long
            Return mdrReader.GetInt64(ordinal)
        End Function

        Public Overrides Function GetString(ordinal As Integer) As String
            Return mdrReader.GetString(ordinal)
        End Function

    End Class

End Namespace
