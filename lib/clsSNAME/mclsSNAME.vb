Imports Oracle.DataAccess.Client

''' <summary>
''' その他名称(SNAME)クラス: reads the entry that element 0 of mudtSNAME names by KAISYA, MAIN and SUB.
''' </summary>
Public Class mclsSNAME

    Public Structure udtSNAME
        Public mintKAISYA As Integer
        Public mintMAIN As Integer
        Public mlngSUB As Long
        Public mstrNM2 As String
        Public mdecVALUE1 As Decimal
    End Structure

    Public mobjcommDB As clsCommDB.mclsCommDB
    Public mcnnMate As OracleConnection
    Public mudtSNAME(0) As udtSNAME

    ''' <summary>
    ''' その他名取得: fills NM2 and VALUE1 of element 0 and returns True, or returns False when there is no such
    ''' entry. A database error is written to the error log and returns False.
    ''' </summary>
    Public Function fncその他名_get() As Boolean
        Dim command As New OracleCommand("SELECT NM2, VALUE1 FROM SNAME WHERE KAISYA=:kaisya AND MAIN=:main AND SUB=:sub")
        command.BindByName = True
        command.Parameters.Add(New OracleParameter("kaisya", mudtSNAME(0).mintKAISYA))
        command.Parameters.Add(New OracleParameter("main", mudtSNAME(0).mintMAIN))
        command.Parameters.Add(New OracleParameter("sub", mudtSNAME(0).mlngSUB))
        command.Connection = mcnnMate

        Dim dr As OracleDataReader = Nothing
        Try
            dr = command.ExecuteReader
            If Not dr.Read() Then
                Return False
            End If
            mudtSNAME(0).mstrNM2 = If(dr.IsDBNull(0), String.Empty, dr.GetString(0))
            mudtSNAME(0).mdecVALUE1 = dr.GetDecimal(1)
            Return True
        Catch ex As Exception
            mobjcommDB.psbログ出力ERR("clsSNAME", command.CommandText, ex)
            Return False
        Finally
            If dr IsNot Nothing Then dr.Close()
        End Try
    End Function

End Class
