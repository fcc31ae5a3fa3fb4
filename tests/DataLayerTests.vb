Imports System.IO

''' <summary>
''' Checks the shared database class against the test database and a temporary settings folder.
''' pfc共通開始 reads the settings that pfcDBOpen then uses to connect, and pfcGetSysdate takes the date
''' and time from the database. Each error-log call adds a line, and the SNAME lookup fills the
''' first record from its key fields. Each test builds its own instance and closes any connection it
''' opened.
''' </summary>
Public Class DataLayerTests

    <Fact>
    Public Sub CommonStartReadsTheSettingsAndFailsWithoutThem()
        Dim commDB As New clsCommDB.mclsCommDB With {.mstrPATH = NewSettingsFolder()}
        Assert.True(commDB.pfc共通開始(Nothing))
        Assert.Equal(CStr(C_会社), commDB.Xml初期設定.Xml会社)
        Assert.Equal("7", commDB.Xml初期設定.Xml店舗)

        ' A fresh folder name under the temp path holds no settings file, so the start returns
        ' False.
        Dim missing As New clsCommDB.mclsCommDB With {.mstrPATH = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))}
        Assert.False(missing.pfc共通開始(Nothing))
    End Sub

    <Fact>
    Public Sub DBOpenOpensTheConnectionAndIsRefusedWithAWrongPassword()
        Dim commDB As clsCommDB.mclsCommDB = OpenCommDB()
        Assert.Equal(ConnectionState.Open, commDB.mcnnMate.State)
        commDB.mcnnMate.Close()

        ' With a wrong password in the settings, reading them still succeeds, but the open is
        ' refused and the connection stays closed.
        Dim refused As New clsCommDB.mclsCommDB With {.mstrPATH = NewSettingsFolder("wrong")}
        Assert.True(refused.pfc共通開始(Nothing))
        Assert.False(refused.pfcDBOpen())
        Assert.Equal(ConnectionState.Closed, refused.mcnnMate.State)
    End Sub

    <Fact>
    Public Sub GetSysdateTakesTheDatabaseClock()
        Dim commDB As clsCommDB.mclsCommDB = OpenCommDB()
        Dim before As Date = Now
        Assert.True(commDB.pfcGetSysdate())
        ' mintSYSDATE holds yyyyMMdd and mintSYSDATE_Time holds HHmmss as integers. Padding to 8
        ' and 6 digits restores leading zeros before the parse, e.g. 93005 becomes 093005, which
        ' is 09:30:05. The two-second margin on each side allows for the round trip and for the
        ' seconds being cut off.
        Dim sysdate As Date = Date.ParseExact(commDB.mintSYSDATE.ToString("00000000") & commDB.mintSYSDATE_Time.ToString("000000"), "yyyyMMddHHmmss", Nothing)
        Assert.InRange(sysdate, before.AddSeconds(-2), Now.AddSeconds(2))
        commDB.mcnnMate.Close()
    End Sub

    <Fact>
    Public Sub ErrorLogGetsATimestampedLineWithTheProgramId()
        Dim commDB As New clsCommDB.mclsCommDB With {.mstrPATH = NewSettingsFolder()}
        ' Each call adds one line: timestamp, program id and SQL, then the exception message when
        ' there is one. With Nothing as the exception, the first line ends at the SQL.
        commDB.psbログ出力ERR("PGM1", "SELECT 1", Nothing)
        commDB.psbログ出力ERR("PGM2", "UPDATE X", New InvalidOperationException("boom"))
        Dim lines() As String = File.ReadAllLines(Path.Combine(commDB.mstrPATH, clsCommDB.mclsCommDB.C_エラーログ))
        Assert.Equal(2, lines.Length)
        Assert.Matches("^\d{4}/\d{2}/\d{2} \d{2}:\d{2}:\d{2} PGM1 SELECT 1$", lines(0))
        Assert.EndsWith("PGM2 UPDATE X boom", lines(1))
    End Sub

    <Fact>
    Public Sub SnameGetFindsTheEntryOrReturnsFalse()
        Dim commDB As clsCommDB.mclsCommDB = OpenCommDB()
        ' The company's SNAME rows are cleared first, so only the inserted entry (main 49, sub 4)
        ' can match. Looking up sub 5 then finds nothing and returns False.
        Execute(commDB, "DELETE FROM SNAME WHERE KAISYA=" & C_会社)
        Execute(commDB, "INSERT INTO SNAME (KAISYA, MAIN, SUB, NM, NM2, VALUE1) VALUES (" & C_会社 & ", 49, 4, 'A', '東京税関', 2)")
        Dim sname As New clsSNAME.mclsSNAME With {.mobjcommDB = commDB, .mcnnMate = commDB.mcnnMate}
        sname.mudtSNAME(0).mintKAISYA = C_会社
        sname.mudtSNAME(0).mintMAIN = 49
        sname.mudtSNAME(0).mlngSUB = 4
        Assert.True(sname.fncその他名_get())
        Assert.Equal("東京税関", sname.mudtSNAME(0).mstrNM2)
        Assert.Equal(2D, sname.mudtSNAME(0).mdecVALUE1)

        sname.mudtSNAME(0).mlngSUB = 5
        Assert.False(sname.fncその他名_get())
        commDB.mcnnMate.Close()
    End Sub

End Class
