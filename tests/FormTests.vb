Imports System.IO
Imports System.Reflection
Imports Frm免税印刷

''' <summary>
''' The screen as the start program joins it: a real mclsCommDB against the test database, the settings file beside
''' the program (Application.StartupPath), keys through the form's own KeyDown, as KeyPreview gives them.
''' </summary>
Public Class FormTests
    Implements IDisposable

    ''' <summary>
    ''' Both 44-character lines joined into one 88-character string, as the scanner delivers the
    ''' zone, with no separator.
    ''' </summary>
    Private Const C_ZONE As String = MrdParserTests.mstrLine1 & MrdParserTests.mstrLine2
    Private ReadOnly mstrPath As String = Application.StartupPath
    ''' <summary>
    ''' The instance each opened screen is given. Tests replace it when they need a fresh or
    ''' already-open one, and Dispose closes whichever one is current.
    ''' </summary>
    Private mobjCommDB As New clsCommDB.mclsCommDB

    ''' <summary>
    ''' A new instance is built for each test, so every test starts with new settings, an empty
    ''' error log and the company's rows reset.
    ''' </summary>
    Public Sub New()
        WriteSettings(mstrPath)
        File.Delete(Path.Combine(mstrPath, clsCommDB.mclsCommDB.C_エラーログ))
        Dim commDB As clsCommDB.mclsCommDB = OpenCommDB()
        ' The five tables are emptied for the company before the inserts, so each test sees the
        ' same slips whatever an earlier test printed or marked.
        For Each table As String In {"URTZT", "URTZM", "SYOHN", "BUMON", "SNAME"}
            Execute(commDB, "DELETE FROM " & table & " WHERE KAISYA=" & C_会社)
        Next
        ' Main 49, subs 4 to 9, give the office, seller and address texts the F12 test expects on
        ' the page. Main 57, sub 840, is the row whose NM USA and SUB 840 end up in MEN_STATE and
        ' MEN_STATE_CD after printing.
        Execute(commDB, "INSERT INTO SNAME (KAISYA, MAIN, SUB, NM, NM2) VALUES (901, 49, 4, 'A', '東京税関'), " &
            "(901, 49, 5, 'A', '千代田区'), (901, 49, 6, 'A', '丸の内1-1'), (901, 49, 7, 'A', '免税商店'), " &
            "(901, 49, 8, 'A', '中央区'), (901, 49, 9, 'A', '銀座1-1'), (901, 57, 840, 'USA', '')")
        Execute(commDB, "INSERT INTO SYOHN (KAISYA, TENPO, CD, NM) VALUES (901, 7, 4901234567894, 'CAMERA')")
        Execute(commDB, "INSERT INTO BUMON (KAISYA, CD, NM) VALUES (901, 10, 'COSMETICS')")
        Execute(commDB, "INSERT INTO URTZT (KAISYA, S_DATE, TENPO, REGNO, KUBN, KYAKU, DDATE, DENP, DKUBN, DATA5, DATA7, DATA10, DATA11) " &
            "VALUES (901, 20261201, 7, 2, 1, 0, 20261201, 5001, 82, 4000, 300, 51000, 3000), (901, 20261201, 7, 2, 1, 0, 20261201, 5002, 82, 0, 0, 0, 0)")
        ' Slip 5001 has two MENKUBN 1 lines (50,000 + 1,000 = 51,000, as in DATA10) and one
        ' MENKUBN 2 line (3,000, as in DATA11). The F12 test expects 54,000, that is 51,000 +
        ' 3,000, and 4,300, that is DATA5 4,000 + DATA7 300. Slip 5002 has a single MENKUBN 0
        ' line.
        Execute(commDB, "INSERT INTO URTZM (KAISYA, S_DATE, TENPO, REGNO, KUBN, KYAKU, DDATE, DENP, GYO, MENKUBN, JAN, BUMON, KOSU, URKIN, URKEI) VALUES " &
            "(901, 20261201, 7, 2, 1, 0, 20261201, 5001, 1, 1, 4901234567894, 0, 1, 50000, 50000), " &
            "(901, 20261201, 7, 2, 1, 0, 20261201, 5001, 2, 1, 0, 10, 2, 500, 1000), " &
            "(901, 20261201, 7, 2, 1, 0, 20261201, 5001, 3, 2, 0, 10, 3, 1000, 3000), " &
            "(901, 20261201, 7, 2, 1, 0, 20261201, 5002, 1, 0, 0, 10, 1, 100, 100)")
        commDB.mcnnMate.Close()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Every open form is closed first, so no screen or leftover message box carries into the
        ' next test. Then the settings and log are deleted, so the next constructor writes them
        ' anew.
        For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList()
            frm.Close()
        Next
        mobjCommDB.mcnnMate.Close()
        File.Delete(Path.Combine(mstrPath, clsCommDB.mclsCommDB.C_設定ファイル))
        File.Delete(Path.Combine(mstrPath, clsCommDB.mclsCommDB.C_エラーログ))
    End Sub

    ' The start program's part: the slip's keys, CommDB, title and printer, then the screen is shown.
    Private Function OpenForm(Optional ByVal denp As Integer = 5001) As mFrm免税印刷
        ' The figures match the URTZT keys inserted in the constructor (S_DATE, TENPO, REGNO,
        ' DDATE, DENP), in the order the error-log test expects them.
        Dim frm As New mFrm免税印刷(20261201, 7, 2, 20261201, denp)
        frm.CommDB = mobjCommDB
        frm.strTitle = "TITLE1"
        frm.PrinterName = "PRN1"
        frm.Show()
        ' Lets the messages queued while the screen was shown run before the test reads its
        ' controls.
        Application.DoEvents()
        Return frm
    End Function

    Private Shared Function Ctl(Of T As Control)(ByVal frm As Form, ByVal name As String) As T
        ' Find also searches nested containers. When no control has the name, the index fails at
        ' once, so a misspelled name fails here rather than later.
        Return DirectCast(frm.Controls.Find(name, True)(0), T)
    End Function

    Private Shared Function Panel(ByVal frm As Form) As cntFkeyPanel86.cntFkeyPanel86
        Return Ctl(Of cntFkeyPanel86.cntFkeyPanel86)(frm, "CntFP")
    End Function

    Private Shared Sub Key(ByVal frm As Form, ByVal keyCode As Keys)
        ' OnKeyDown is protected, hence the reflection. The key reaches only the form's handlers,
        ' never the focused control's own KeyDown.
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {New KeyEventArgs(keyCode)})
        Application.DoEvents()
    End Sub

    ' A scanner types the zone into the focused box, then Enter.
    Private Shared Sub Scan(ByVal frm As Form, ByVal box As String, ByVal zone As String)
        frm.ActiveControl = Ctl(Of Control)(frm, box)
        frm.ActiveControl.Text = zone
        Key(frm, Keys.Enter)
    End Sub

    ' What the printer stand-in writes while action runs.
    Private Shared Function Printed(ByVal action As Action) As String
        Dim writer As New StringWriter
        Dim original As TextWriter = Console.Out
        ' Console.Out is restored in Finally, so an action that throws does not leave later output
        ' captured.
        Console.SetOut(writer)
        Try
            action()
        Finally
            Console.SetOut(original)
        End Try
        Return writer.ToString()
    End Function

    ' The text of the message box that action shows, which is then closed (Mono's box keeps it in msgbox_text).
    Private Shared Function MessageOf(ByVal action As Action) As String
        Dim text As String = Nothing
        ' MessageBox.Show blocks in its own modal loop, which still delivers this timer's ticks.
        ' Every 200 ms the handler looks for an open form with msgbox_text, keeps its text and
        ' closes it, so the blocked call returns. If no box appears, the result stays Nothing.
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick,
            Sub()
                For Each frm As Form In Application.OpenForms
                    Dim field As FieldInfo = frm.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                    If field IsNot Nothing Then
                        text = CStr(field.GetValue(frm))
                        frm.Close()
                        Exit For
                    End If
                Next
            End Sub
        timer.Start()
        action()
        ' The timer is disposed only after action returns, so it keeps polling for the whole
        ' action.
        timer.Dispose()
        Return text
    End Function

    Private Function Lines(ByVal denp As Integer) As DataTable
        Dim dt As New DataTable
        ' Uses a connection of its own, opened from the settings file, because the screen's
        ' connection may already be closed when the lines are checked.
        Dim command As New Oracle.DataAccess.Client.OracleCommand("SELECT GYO, MEN_STATE, MEN_STATE_CD FROM URTZM WHERE KAISYA=901 AND DENP=" & denp & " ORDER BY GYO")
        command.Connection = OpenCommDB().mcnnMate
        dt.Load(command.ExecuteReader())
        command.Connection.Close()
        Return dt
    End Function

    <Fact>
    Public Sub OpenShowsTheSlipInScanMode()
        Dim frm As mFrm免税印刷 = OpenForm()
        Assert.Equal(C_会社, mdlGlobal.gintIni会社)
        Assert.Equal(7, mdlGlobal.gintIni店舗)
        ' The screen stores today's date as a yyyyMMdd integer, so its string form is compared
        ' with today formatted the same way.
        Assert.Equal(Date.Today.ToString("yyyyMMdd"), CStr(mdlGlobal.gintSTART_Date))
        Assert.Equal("TITLE1", Ctl(Of Label)(frm, "lblTITLE").Text)
        Assert.StartsWith("Ver ", Ctl(Of Label)(frm, "lblVer").Text)
        Assert.Equal("2026/12/01", Ctl(Of Label)(frm, "lblDateOfPurchase").Text)
        ' Each caption joins the panel's two name strings for that key, giving e.g. F1終了 for key
        ' 1.
        Dim captions As String = String.Join(",", {1, 3, 11, 12}.Select(Function(n) Panel(frm).mcntFPstrL_NAME(n) & Panel(frm).mcntFPstrB_NAME(n)))
        Assert.Equal("F1終了,F3中止,F11切替,F12印刷", captions)
        Assert.True(Ctl(Of TextBox)(frm, "txtPassportData").Enabled)
        ' No SNAME row with main 49 and sub 3 exists here, and the second scan box stays hidden.
        ' The double-entry test inserts that row, and the box appears.
        Assert.False(Ctl(Of TextBox)(frm, "txtPassportData2").Visible)
        Assert.False(Ctl(Of TextBox)(frm, "txtNo").Visible)
        Assert.True(Ctl(Of Label)(frm, "lblNo").Visible)
        Assert.Equal(ConnectionState.Open, mobjCommDB.mcnnMate.State)
    End Sub

    <Fact>
    Public Sub OpenWithoutSettingsOrDatabaseShowsAMessage()
        Dim frm As mFrm免税印刷 = Nothing
        ' Without the settings file the start fails. The box text is read, the box is closed, and
        ' the screen ends up disposed.
        File.Delete(Path.Combine(mstrPath, clsCommDB.mclsCommDB.C_設定ファイル))
        Assert.Equal("プログラム開始できませんでした。強制終了いたします。", MessageOf(Sub() frm = OpenForm()))
        Assert.True(frm.IsDisposed)

        ' Wrong password case: a new instance reads the rewritten settings, the open fails, and
        ' the connection is left closed.
        WriteSettings(mstrPath, "wrong")
        mobjCommDB = New clsCommDB.mclsCommDB
        Assert.Equal("データベースに接続できませんでした。強制終了いたします。", MessageOf(Sub() frm = OpenForm()))
        Assert.True(frm.IsDisposed)
        Assert.Equal(ConnectionState.Closed, mobjCommDB.mcnnMate.State)
    End Sub

    <Fact>
    Public Sub ScanFillsTheFieldsAndABadScanIsRefused()
        Dim frm As mFrm免税印刷 = OpenForm()
        Scan(frm, "txtPassportData", C_ZONE)
        Assert.Equal("X1234567", Ctl(Of Label)(frm, "lblNo").Text)
        Assert.Equal("P", Ctl(Of Label)(frm, "lblPassportEtc").Text)
        Assert.Equal("USA", Ctl(Of Label)(frm, "lblNationality").Text)
        Assert.Equal("SMITH JOHN PAUL", Ctl(Of Label)(frm, "lblName").Text)
        Assert.Equal("1985/04/12", Ctl(Of Label)(frm, "lblDateOfBirth").Text)
        Assert.Equal("", Panel(frm).mcntFPstrMsg)

        ' Changing 4M to 5M breaks the birth-date check digit. The panel shows the failure, the
        ' scan box is emptied for a rescan, and the labels keep the last good scan.
        Scan(frm, "txtPassportData", C_ZONE.Replace("4M", "5M"))
        Assert.Equal("パスポートデータの解析に失敗しました。", Panel(frm).mcntFPstrMsg)
        Assert.Equal("", Ctl(Of TextBox)(frm, "txtPassportData").Text)
        Assert.Equal("X1234567", Ctl(Of Label)(frm, "lblNo").Text)

        ' Born in 2000 or later, scanned west of UTC.
        Environment.SetEnvironmentVariable("TZ", "America/New_York")
        TimeZoneInfo.ClearCachedData()
        ' The birth date 050412 must show as 2005/04/12. TZ is set and the cache cleared so that
        ' local-time conversion uses a zone west of UTC. Both are reset before the assert, so a
        ' failure does not leave the zone changed for later tests.
        Scan(frm, "txtPassportData", MrdParserTests.mstrLine1 & "X1234567<7USA0504128M3001019<<<<<<<<<<<<<<08")
        Environment.SetEnvironmentVariable("TZ", Nothing)
        TimeZoneInfo.ClearCachedData()
        Assert.Equal("2005/04/12", Ctl(Of Label)(frm, "lblDateOfBirth").Text)
    End Sub

    <Fact>
    Public Sub DoubleEntryComparesTheTwoScans()
        Dim commDB As clsCommDB.mclsCommDB = OpenCommDB()
        ' This row makes the screen ask for the zone twice.
        Execute(commDB, "INSERT INTO SNAME (KAISYA, MAIN, SUB, NM, NM2, VALUE1) VALUES (901, 49, 3, 'A', '', 2)")
        commDB.mcnnMate.Close()
        Dim frm As mFrm免税印刷 = OpenForm()
        Assert.True(Ctl(Of TextBox)(frm, "txtPassportData2").Visible)

        Scan(frm, "txtPassportData", C_ZONE)
        ' After the first scan, focus moves to the second box, and the labels stay empty until
        ' both scans agree.
        Assert.Same(Ctl(Of TextBox)(frm, "txtPassportData2"), frm.ActiveControl)
        Assert.Equal("", Ctl(Of Label)(frm, "lblNo").Text)
        ' One letter differs, so both boxes are cleared for a fresh pair of scans and the panel
        ' shows the mismatch.
        Scan(frm, "txtPassportData2", C_ZONE.Replace("JOHN", "JOHM"))
        Assert.Equal("パスポートデータが一致しません。", Panel(frm).mcntFPstrMsg)
        Assert.Equal("", Ctl(Of TextBox)(frm, "txtPassportData").Text & Ctl(Of TextBox)(frm, "txtPassportData2").Text)

        Scan(frm, "txtPassportData", C_ZONE)
        Scan(frm, "txtPassportData2", C_ZONE)
        Assert.Equal("", Panel(frm).mcntFPstrMsg)
        Assert.Equal("X1234567", Ctl(Of Label)(frm, "lblNo").Text)
    End Sub

    <Fact>
    Public Sub F11SwitchesToManualEntryAndBack()
        Dim frm As mFrm免税印刷 = OpenForm()
        Key(frm, Keys.F11)
        Dim txtNo As TextBox = Ctl(Of TextBox)(frm, "txtNo")
        Assert.True(txtNo.Visible)
        Assert.False(Ctl(Of TextBox)(frm, "txtPassportData").Enabled)
        Assert.Same(txtNo, frm.ActiveControl)
        ' In manual mode, the typed number shows in lblNo at once; that label is what F12 checks
        ' for a number.
        txtNo.Text = "TR99"
        Assert.Equal("TR99", Ctl(Of Label)(frm, "lblNo").Text)

        Dim txtLanding As TextBox = Ctl(Of TextBox)(frm, "txtDateOfLanding")
        frm.ActiveControl = txtLanding
        ' Enter on the landing date formats 20240229 as 2024/02/29, the leap day being accepted.
        txtLanding.Text = "20240229"
        Key(frm, Keys.Enter)
        Assert.Equal("2024/02/29", txtLanding.Text)

        Key(frm, Keys.F11)
        Assert.False(txtNo.Visible)
        Assert.Same(Ctl(Of TextBox)(frm, "txtPassportData"), frm.ActiveControl)
    End Sub

    <Fact>
    Public Sub F3ClearsEverythingAndReturnsToScanMode()
        Dim frm As mFrm免税印刷 = OpenForm()
        Scan(frm, "txtPassportData", C_ZONE)
        ' A non-default status and manual mode are set first, so the test can see F3 undo both.
        Ctl(Of RadioButton)(frm, "RadioButton3").Checked = True
        Key(frm, Keys.F11)
        Key(frm, Keys.F3)
        For Each name As String In {"txtPassportData", "txtNo", "txtPassportEtc", "txtNationality", "txtName", "txtDateOfBirth", "txtDateOfLanding", "lblNo", "lblName"}
            Assert.Equal("", Ctl(Of Control)(frm, name).Text)
        Next
        Assert.True(Ctl(Of RadioButton)(frm, "RadioButton1").Checked)
        Assert.False(Ctl(Of TextBox)(frm, "txtNo").Visible)
        Assert.Same(Ctl(Of TextBox)(frm, "txtPassportData"), frm.ActiveControl)
    End Sub

    <Fact>
    Public Sub StatusOfResidenceIsPrintedUnlessNone()
        Dim frm As mFrm免税印刷 = OpenForm()
        Scan(frm, "txtPassportData", C_ZONE)
        Ctl(Of RadioButton)(frm, "RadioButton2").Checked = True
        ' Each printed text ends its line after a space, so matching the space, the text and
        ' NewLine catches the whole field rather than part of a longer one.
        Assert.Contains(" 留学" & Environment.NewLine, Printed(Sub() Key(frm, Keys.F12)))

        ' F12 closed the first screen, so a new one is opened for the second choice.
        frm = OpenForm()
        Scan(frm, "txtPassportData", C_ZONE)
        ' RadioButton6 prints no status at all, not even its own caption 印字なし. The name is checked
        ' so the empty result cannot come from a page that was never printed.
        Ctl(Of RadioButton)(frm, "RadioButton6").Checked = True
        Dim text As String = Printed(Sub() Key(frm, Keys.F12))
        Assert.Contains("SMITH JOHN PAUL", text)
        For Each status As String In {"短期滞在", "留学", "就学", "興行", "文化活動", "印字なし"}
            Assert.DoesNotContain(status, text)
        Next
    End Sub

    <Fact>
    Public Sub F12PrintsBothFormsMarksTheLinesAndCloses()
        Dim frm As mFrm免税印刷 = OpenForm()
        Dim pnl As cntFkeyPanel86.cntFkeyPanel86 = Panel(frm)
        Scan(frm, "txtPassportData", C_ZONE)
        Dim text As String = Printed(Sub() Key(frm, Keys.F12))

        ' The printer name comes first. A second page shows that the pledge was added after the
        ' record.
        Assert.StartsWith("Printer: PRN1", text)
        Assert.Contains("Page 2", text)
        ' 00007, 0002 and 00005001 are store 7, register 2 and slip 5001, zero-padded to 5, 4 and
        ' 8 digits.
        For Each item As String In {"輸 出 免 税 物 品 購 入 記 録 票", "最終的に輸出となる物品の消費税免税購入についての購入者誓約書", "00007", "0002", "00005001", "2026/12/01",
                                    "東京税関", "免税商店", "千代田区丸の内1-1", "中央区銀座1-1", "X1234567", "SMITH JOHN PAUL",
                                    "1985/04/12", "短期滞在", "CAMERA", "COSMETICS", "50,000", "51,000", "54,000", "4,300"}
            Assert.Contains(" " & item & Environment.NewLine, text)
        Next
        Assert.Equal("印刷処理完了", pnl.mcntFPstrMsg)
        Assert.True(frm.IsDisposed)

        ' Every line of slip 5001, the MENKUBN 2 line included, gets NM and SUB from SNAME main
        ' 57, sub 840.
        For Each row As DataRow In Lines(5001).Rows
            Assert.Equal("USA", row("MEN_STATE"))
            Assert.Equal(840D, row("MEN_STATE_CD"))
        Next
    End Sub

    <Fact>
    Public Sub F12WithoutANumberAsksForIt()
        Dim frm As mFrm免税印刷 = OpenForm()
        ' Nothing was scanned, so there is no number: nothing reaches the printer and the screen
        ' stays open.
        Assert.Equal("", Printed(Sub() Key(frm, Keys.F12)))
        Assert.Equal("番号を入力して下さい。", Panel(frm).mcntFPstrMsg)
        Assert.False(frm.IsDisposed)
    End Sub

    <Fact>
    Public Sub F12OnASlipWithNoTaxFreeLinesPrintsAndUpdatesNothing()
        Dim frm As mFrm免税印刷 = OpenForm(5002)
        Dim pnl As cntFkeyPanel86.cntFkeyPanel86 = Panel(frm)
        Scan(frm, "txtPassportData", C_ZONE)
        ' The slip's only line has MENKUBN 0. Nothing is printed, the screen still closes, and the
        ' line's MEN_STATE stays null.
        Assert.Equal("", Printed(Sub() Key(frm, Keys.F12)))
        Assert.Equal("印刷する伝票はありません。処理を中止します。", pnl.mcntFPstrMsg)
        Assert.True(frm.IsDisposed)
        Assert.Equal(DBNull.Value, Lines(5002).Rows(0)("MEN_STATE"))
    End Sub

    <Fact>
    Public Sub F1ClosesTheConnectionOnlyWhenTheScreenOpenedIt()
        Dim frm As mFrm免税印刷 = OpenForm()
        ' The connection was not yet open, so the screen opened it and F1 closes it. In the second
        ' case OpenCommDB hands over an open connection, and F1 leaves it open.
        Key(frm, Keys.F1)
        Assert.True(frm.IsDisposed)
        Assert.Equal(ConnectionState.Closed, mobjCommDB.mcnnMate.State)

        mobjCommDB = OpenCommDB()
        frm = OpenForm()
        Key(frm, Keys.F1)
        Assert.True(frm.IsDisposed)
        Assert.Equal(ConnectionState.Open, mobjCommDB.mcnnMate.State)
    End Sub

    <Fact>
    Public Sub EnterUpAndDownMoveBetweenFields()
        Dim frm As mFrm免税印刷 = OpenForm()
        Key(frm, Keys.F11)
        ' After F11, focus is on txtNo. Down, Enter and Up show the field order txtNo,
        ' txtPassportEtc, txtNationality.
        Key(frm, Keys.Down)
        Assert.Same(Ctl(Of Control)(frm, "txtPassportEtc"), frm.ActiveControl)
        Key(frm, Keys.Enter)
        Assert.Same(Ctl(Of Control)(frm, "txtNationality"), frm.ActiveControl)
        Key(frm, Keys.Up)
        Key(frm, Keys.Up)
        Assert.Same(Ctl(Of Control)(frm, "txtNo"), frm.ActiveControl)
    End Sub

    <Fact>
    Public Sub AFailingSlipQueryIsLoggedWithItsParameters()
        Dim frm As mFrm免税印刷 = OpenForm()
        Scan(frm, "txtPassportData", C_ZONE)
        ' Closing the screen's connection makes the slip query fail at F12. Nothing is printed,
        ' and the log line carries the SQL followed by each parameter name and value with no
        ' separator between them.
        mobjCommDB.mcnnMate.Close()
        Assert.Equal("", Printed(Sub() Key(frm, Keys.F12)))
        Dim log As String = File.ReadAllText(Path.Combine(mstrPath, clsCommDB.mclsCommDB.C_エラーログ))
        Assert.Contains(" Frm免税印刷 SELECT ", log)
        Assert.Contains("kaisya=901sdate=20261201tenpo=7regno=2ddate=20261201denp=5001", log)
    End Sub

End Class
