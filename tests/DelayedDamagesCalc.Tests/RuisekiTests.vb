' 累積入力: repayment periods one by one (追加 / 行削除), then 計算 on the tool strip.
Public Class RuisekiTests

    ' 1,000,000 at 5% interest and 10% damages a year; 400,000 repaid for 令和2/4/1-令和3/3/31.
    Friend Shared Sub EnterFirstRepayment(d As FormDriver)
        ' Tab 1 is 累積入力. Combo 3 with boxes 13 to 15 is the period start, combo 4 with boxes 17 to
        ' 19 the end, box 20 the repayment, and _cmdLineBtn_2 adds the row.
        d.Form.stb.SelectedIndex = 1
        d.Form.txt(25).Text = "1000000"
        d.Form.txt(27).Text = "5"
        d.Form.txt(28).Text = "10"
        d.EnterDate(3, 12, "令和", "2", "4", "1")
        d.EnterDate(4, 16, "令和", "3", "3", "31")
        d.Form.txt(20).Text = "400000"
        d.Form._cmdLineBtn_2.PerformClick()
    End Sub

    ' The second repayment, of the 600,000 left, runs from the start the form moved on to.
    Friend Shared Sub EnterSecondRepayment(d As FormDriver)
        ' Only the end date and amount are entered, because after a row is added the form moves
        ' the start to the day after the previous end.
        d.EnterDate(4, 16, "令和", "4", "3", "31")
        d.Form.txt(20).Text = "600000"
        d.Form._cmdLineBtn_2.PerformClick()
    End Sub

    ''' <summary>
    ''' Returns the era code and the year, month and day of the start row. {"5", "03", "04", "01"}
    ''' is 令和3/4/1.
    ''' </summary>
    Private Shared Function StartDate(d As FormDriver) As String()
        Return {d.Form.txt(12).Text, d.Form.txt(13).Text, d.Form.txt(14).Text, d.Form.txt(15).Text}
    End Function

    <Fact>
    Public Sub RepaymentsLowerTheBalanceAndCalculateAppendsThePeriodToTheOfferDate()
        Using d As New FormDriver
            EnterFirstRepayment(d)
            Assert.Equal("600,000.00", d.Form.lbl_zan.Text)
            Assert.Equal({"5", "03", "04", "01"}, StartDate(d))
            ' 計算 stays off while a balance remains. Clearing it with the second repayment turns 計算
            ' on and 追加 off.
            Assert.False(d.Form.ToolStripButton2.Enabled)
            EnterSecondRepayment(d)
            Assert.Equal("0.00", d.Form.lbl_zan.Text)
            Assert.True(d.Form.ToolStripButton2.Enabled)
            Assert.False(d.Form._cmdLineBtn_2.Enabled)

            ' _cmdLineBtn_3 removes the last row and undoes its effects: the balance returns to
            ' 600,000, the start returns to 令和3/4/1 and 計算 turns off again.
            d.Form._cmdLineBtn_3.PerformClick()
            Assert.Equal(2, d.Form._grd_1.Rows.Count)
            Assert.Equal("600,000.00", d.Form.lbl_zan.Text)
            Assert.Equal({"5", "03", "04", "01"}, StartDate(d))
            Assert.False(d.Form.ToolStripButton2.Enabled)
            EnterSecondRepayment(d)

            ' Combo 5 with boxes 22 to 24 holds the offer date, and box 21 is its era code.
            d.EnterDate(5, 21, "令和", "5", "3", "31")
            d.Form.ToolStripButton2.PerformClick()

            Assert.Empty(d.Messages)
            Assert.Equal(4, d.Form._grd_1.Rows.Count)
            ' Worked: 600,000 × 5% for one year gives 30,000 interest, and the 400,000 that fell
            ' due at the first period's end × 10% gives 40,000 damages.
            Assert.Equal({"令和03年04月01日", "令和04年03月31日", "\600,000.00", "\600,000.00", "1", "0", "\30,000.0000", "\40,000.0000"},
                         {0, 1, 2, 5, 6, 7, 8, 9}.Select(Function(c) d.Cell(1, 2, c)).ToArray())
            ' The whole 1,000,000 bears 10% damages for the last year: 100,000.
            Assert.Equal({"令和04年04月01日", "令和05年03月31日", "\0.00", "5.00", "10.00", "\0.00", "1", "0", "\0.0000", "\100,000.0000"},
                         Enumerable.Range(0, 10).Select(Function(c) d.Cell(1, 3, c)).ToArray())
            ' Interest is 50,000 + 30,000 + 0 = 80,000 and damages 0 + 40,000 + 100,000 = 140,000.
            ' The total is 1,000,000 + 80,000 + 140,000 = 1,220,000.
            Assert.Equal({"2", "0", "2", "0", "\1,000,000.0000", "\80,000.0000", "\140,000.0000", "\1,220,000.0000"},
                         Enumerable.Range(0, 8).Select(Function(i) d.Form.lbl_out(i).Text).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub CalculateTakesEachRowsOwnMethodAndRates()
        Using d As New FormDriver
            EnterFirstRepayment(d)
            ' The options are switched after the first row is added, so only the rows added
            ' afterwards take the monthly and daily rates.
            d.ChooseMonthlyInterestAndDailyDamages()
            EnterSecondRepayment(d)
            d.EnterDate(5, 21, "令和", "5", "3", "31")
            d.Form.ToolStripButton2.PerformClick()

            ' Row 1 stays yearly at 5% and 10%; the later rows take 1% a month and 3 sen a day.
            Assert.Equal({"\50,000.0000", "\0.0000", "\72,000.0000", "\43,800.0000", "\0.0000", "\109,500.0000"},
                         {1, 2, 3}.SelectMany(Function(r) {d.Cell(1, r, 8), d.Cell(1, r, 9)}).ToArray())
            Assert.Equal("\1,275,300.0000", d.Form.lbl_out(7).Text)
        End Using
    End Sub

    <Fact>
    Public Sub CalculateNeedsAnOfferDateAfterTheLastPeriod()
        Using d As New FormDriver
            EnterFirstRepayment(d)
            EnterSecondRepayment(d)
            ' The offer date equals the last period's end, so it is refused. The grid keeps row 0
            ' and the two repayment rows, and the total stays empty.
            d.EnterDate(5, 21, "令和", "4", "3", "31")
            d.Form.ToolStripButton2.PerformClick()

            Assert.Equal({"提供年月日には、弁済期より後の日付を入力してください。"}, d.Messages)
            Assert.Equal(3, d.Form._grd_1.Rows.Count)
            Assert.Equal("", d.Form.lbl_out(7).Text)
        End Using
    End Sub

End Class
