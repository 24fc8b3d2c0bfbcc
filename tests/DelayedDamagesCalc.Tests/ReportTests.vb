Imports System.IO

' HTML出力 on the tool strip: the report written through the stylesheet into the chosen file.
Public Class ReportTests

    <Fact>
    Public Sub HtmlOutputWritesTheComputedRowsAndTotalsAndRemovesItsHelperFiles()
        ' A new random folder lets the file listing at the end show that only the report is left
        ' there.
        Dim folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        Dim report As String = Path.Combine(folder, "report.html")
        Using d As New FormDriver
            IchirituTests.EnterLoan(d, "500000")
            d.Form.ToolStripButton2.PerformClick()
            ' Both answers are queued before the click: Yes for the confirm box, then the path for
            ' the save dialog that follows. ToolStripButton1 is HTML出力.
            d.Answer(DialogResult.Yes, report)
            d.Form.ToolStripButton1.PerformClick()

            Assert.Equal({"HTMLファイルに登録します。よろしいですか？", "登録が完了しました。"}, d.Messages)
            Assert.Equal({report}, Directory.GetFiles(folder))
            Dim html As String = File.ReadAllText(report)
            ' Beside rows and totals from the calculation, 137,465.7535 is interest plus damages:
            ' 62,534.2466 + 74,931.5069.
            For Each shown As String In {"一律入力", "令和03年10月01日", "50,000.0000", "49,863.0137", "1,137,465.7535", "1,000,000.00", "137,465.7535"}
                Assert.Contains(shown, html)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub HtmlOutputOnTheRepaymentTabWritesEachRowWithItsOwnRates()
        Dim report As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() & ".html")
        Using d As New FormDriver
            RuisekiTests.EnterFirstRepayment(d)
            RuisekiTests.EnterSecondRepayment(d)
            d.EnterDate(5, 21, "令和", "5", "3", "31")
            d.Form.ToolStripButton2.PerformClick()
            d.Answer(DialogResult.Yes, report)
            d.Form.ToolStripButton1.PerformClick()

            Assert.Equal("登録が完了しました。", d.Messages.Last())
            Dim html As String = File.ReadAllText(report)
            ' The per-row rates show up as 年5.00% and 年10.00%, and 1,220,000.0000 is the total
            ' from RuisekiTests.
            For Each shown As String In {"累積入力", "令和05年03月31日", "年5.00%", "年10.00%", "100,000.0000", "1,220,000.0000", "1,000,000.00"}
                Assert.Contains(shown, html)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub HtmlOutputAnsweredNoWritesNothing()
        Using d As New FormDriver
            IchirituTests.EnterLoan(d, "500000")
            d.Form.ToolStripButton2.PerformClick()
            ' Only No is queued, because answering No opens no save dialog and shows no second
            ' message.
            d.Answer(DialogResult.No)
            d.Form.ToolStripButton1.PerformClick()

            Assert.Equal({"HTMLファイルに登録します。よろしいですか？"}, d.Messages)
        End Using
    End Sub

End Class
