''' <summary>
''' パスポートの機械読取領域(MRZ)から読んだデータ
''' </summary>
Public Interface IMachineReadableData
    ''' <summary>
    ''' In results from MrdFactory, False means every other property is an empty string.
    ''' </summary>
    ReadOnly Property IsValid As Boolean
    ReadOnly Property Number As String
    ReadOnly Property Type As String
    ReadOnly Property Nationality As String
    ReadOnly Property Fullname As String
    ''' <summary>生年月日 YYMMDD(書かれたまま)</summary>
    ReadOnly Property DateOfBirth As String
End Interface
