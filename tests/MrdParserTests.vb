Imports mPosMrdParser

Public Class MrdParserTests
    '自作の見本(TD3, チェックディジットは ICAO 9303 の規則で計算済み)
    Friend Const mstrLine1 As String = "P<USASMITH<<JOHN<PAUL<<<<<<<<<<<<<<<<<<<<<<<"
    Friend Const mstrLine2 As String = "X1234567<7USA8504124M3001019<<<<<<<<<<<<<<00"

    <Fact>
    Public Sub ValidZoneGivesEachField()
        ' The factory takes both lines as one string. DateOfBirth comes back as YYMMDD, just as
        ' the zone writes it.
        Dim mrd As IMachineReadableData = New MrdFactory().Create(mstrLine1 & mstrLine2)
        Assert.True(mrd.IsValid)
        Assert.Equal("X1234567", mrd.Number)
        Assert.Equal("P", mrd.Type)
        Assert.Equal("USA", mrd.Nationality)
        Assert.Equal("SMITH JOHN PAUL", mrd.Fullname)
        Assert.Equal("850412", mrd.DateOfBirth)
    End Sub

    <Fact>
    Public Sub BadTextIsNotValid()
        Dim objFactory As New MrdFactory()
        '生年月日のチェックディジット誤り、長さ誤り、空
        Assert.False(objFactory.Create(mstrLine1 & mstrLine2.Replace("4M", "5M")).IsValid)
        ' Cutting the second line to 43 characters leaves 87 in all, one short of two full lines.
        Assert.False(objFactory.Create(mstrLine1 & mstrLine2.Substring(0, 43)).IsValid)
        Assert.False(objFactory.Create("").IsValid)
    End Sub
End Class
