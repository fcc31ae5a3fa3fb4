Imports System.IO
Imports Frm免税印刷

Public Class ReportsTests

    ' F12 の印刷と同じ手順: 両帳票を実行し、誓約書のページを記録票に足してプリンタへ出す
    <Fact>
    Public Sub PrintsRecordAndPledgeWithHeaderLinesAndTotals()
        ' Every value differs from the others, so each one can be found on its own among the page
        ' texts.
        Dim data As New TaxFreeData With {.Tenpo = 12, .RegNo = 3, .Denp = 456,
            .TaxOfficeConcerned = "麹町税務署", .SellersName = "テスト商店", .PlaceForTaxPayment = "千代田区1-1",
            .SellingPlace = "千代田区2-2", .DateOfPurchase = "2024/05/01", .PassportEtc = "旅券", .No = "TR1234567",
            .StatusOfResidence = "短期滞在", .Nationality = "USA", .DateOfLanding = "2024/04/28",
            .Name = "SMITH JOHN", .DateOfBirth = "1980/01/02"}
        ' 一般2行と消耗品1行を GetDetails と同じく行ごとに組む(2行目は一般のみ)
        Dim details As New List(Of TaxFreeDetail) From {
            New TaxFreeDetail With {.IppanName = "BAG", .IppanKosu = 2, .IppanUrkin = 1000, .IppanUrkei = 2000,
                .SyomouName = "TEA", .SyomouKosu = 3, .SyomouUrkin = 500, .SyomouUrkei = 1500,
                .TotalIppanUrkei = 2300, .TotalSyomouUrkei = 1500, .TotalIppanTaxFreeAmount = 184, .TotalSyomouTaxFreeAmount = 120},
            New TaxFreeDetail With {.IppanName = "PEN", .IppanKosu = 1, .IppanUrkin = 300, .IppanUrkei = 300,
                .TotalIppanUrkei = 2300, .TotalSyomouUrkei = 1500, .TotalIppanTaxFreeAmount = 184, .TotalSyomouTaxFreeAmount = 120}}

        Dim rpt1 As New rpt購入記録票 With {.TaxFreeData = data, .DataSource = details}
        rpt1.Run(False)
        Dim rpt2 As New rpt購入誓約書 With {.TaxFreeData = data, .DataSource = details}
        rpt2.Run(False)
        ' The pledge pages are appended to the record's document, so one print job gives the
        ' record as page 1 and the pledge as page 2.
        rpt1.Document.Pages.AddRange(rpt2.Document.Pages)
        rpt1.Document.Printer.PrinterName = "PRN1"

        Dim writer As New StringWriter
        Dim original = Console.Out
        ' Console output is captured for the print and restored in Finally, even if printing
        ' throws.
        Console.SetOut(writer)
        Try
            GrapeCity.ActiveReports.PrintExtension.Print(rpt1.Document, False, False, False)
        Finally
            Console.SetOut(original)
        End Try

        ' 各ページの文字を上から順に "|" でつなぐ
        Dim lines = writer.ToString().Split({Environment.NewLine}, StringSplitOptions.None)
        Assert.Equal("Printer: PRN1", lines(0))
        Dim pages As New List(Of String)
        For Each line In lines.Skip(1)
            If line.StartsWith("Page ") Then
                pages.Add("|")
            ElseIf line <> "" Then
                ' Each text line is split at its first two spaces, and only the third part, the
                ' text itself, is kept. A text line before any Page line would fail here, since
                ' pages would still be empty.
                pages(pages.Count - 1) &= line.Split({" "c}, 3)(2) & "|"
            End If
        Next
        Assert.Equal(2, pages.Count)
        Assert.Contains("|輸 出 免 税 物 品 購 入 記 録 票|", pages(0))
        Assert.Contains("|麹町税務署|", pages(0))
        Assert.Contains("|千代田区1-1|", pages(0))
        Assert.Contains("|千代田区2-2|", pages(0))
        Assert.Contains("|最終的に輸出となる物品の消費税免税購入についての購入者誓約書|", pages(1))

        ' Each row gives the general name, the consumable name, then the general count, price and
        ' amount, then the consumable ones; the second row leaves the consumable side blank. The
        ' totals follow: 2,300 and 1,500 with tax-free 184 and 120, then 3,800 = 2,300 + 1,500 and
        ' 304 = 184 + 120.
        Dim body = String.Join("|", {"消耗品/Consumable Commodities",
            "BAG", "TEA", "2", "1,000", "2,000", "3", "500", "1,500",
            "PEN", "", "1", "300", "300", "", "", "",
            "合計価額/Total amount", "2,300", "合計価額/Total amount", "1,500",
            "免税額/Tax-free amount", "184", "免税額/Tax-free amount", "120",
            "合計価額/Total amount", "3,800", "免税額/Tax-free amount", "304"})
        For Each strPage In pages
            ' Store 12, register 3 and slip 456 appear zero-padded to 5, 4 and 8 digits with
            ' hyphens between, on both pages.
            Assert.Contains("|00012|-|0003|-|00000456|", strPage)
            For Each strField In {"テスト商店", "2024/05/01", "旅券", "TR1234567", "短期滞在", "USA", "2024/04/28", "SMITH JOHN", "1980/01/02"}
                Assert.Contains("|" & strField & "|", strPage)
            Next
            Assert.Contains("|" & body & "|", strPage)
        Next
    End Sub

End Class
