' 一律入力: due dates, then 計算 on the tool strip.
Public Class IchirituTests

    ' Loan 令和2/4/1, due dates 令和3/3/31 and 令和3/9/30, offer 令和4/3/31; 1,000,000 paid
    ' 500,000 a time, interest 5% and damages 10% a year.
    Friend Shared Sub EnterLoan(d As FormDriver, perPayment As String)
        d.EnterDate(0, 0, "令和", "2", "4", "1")
        d.AddDueDate("令和", "3", "3", "31")
        d.AddDueDate("令和", "3", "9", "30")
        ' Combo 2 and boxes 9 to 11 take the offer date. Box 8 is its era code, which the combo
        ' fills.
        d.EnterDate(2, 8, "令和", "4", "3", "31")
        ' Boxes 25 to 28 hold the claim, each payment, the interest rate and the damages rate.
        ' Both rates stay yearly until ChooseMonthlyInterestAndDailyDamages picks the other
        ' options.
        d.Form.txt(25).Text = "1000000"
        d.Form.txt(26).Text = perPayment
        d.Form.txt(27).Text = "5"
        d.Form.txt(28).Text = "10"
    End Sub

    <Fact>
    Public Sub CalculateSplitsTheLoanAtTheDueDatesAndTotalsInterestAndDamages()
        Using d As New FormDriver
            EnterLoan(d, "500000")
            ' ToolStripButton2 runs the calculation. The lower grid gets row 0 plus one row per
            ' period: up to each of the two due dates, then on to the offer date, four rows in
            ' all.
            d.Form.ToolStripButton2.PerformClick()

            Assert.Empty(d.Messages)
            Assert.Equal(4, d.Form._grd_1.Rows.Count)
            ' 1,000,000 for one whole year at 5%: 50,000 interest and no damages yet.
            Assert.Equal({"令和02年04月01日", "令和03年03月31日", "\1,000,000.00", "5.00", "10.00", "\500,000.00", "1", "0", "\50,000.0000", "\0.0000"},
                         Enumerable.Range(0, 10).Select(Function(c) d.Cell(1, 1, c)).ToArray())
            ' 183 days of a 365-day year: 500,000 at 5% and the 500,000 due at 10%.
            Assert.Equal({"令和03年04月01日", "令和03年09月30日", "\500,000.00", "\500,000.00", "0", "183", "\12,534.2466", "\25,068.4932"},
                         {0, 1, 2, 5, 6, 7, 8, 9}.Select(Function(c) d.Cell(1, 2, c)).ToArray())
            ' The rest runs to the offer date with the whole claim due.
            Assert.Equal({"令和03年10月01日", "令和04年03月31日", "\0.00", "\0.00", "182", "\0.0000", "\49,863.0137"},
                         {0, 1, 2, 5, 7, 8, 9}.Select(Function(c) d.Cell(1, 3, c)).ToArray())
            ' The last four labels are the claim, the interest 50,000 + 12,534.2466 = 62,534.2466,
            ' the damages 25,068.4932 + 49,863.0137 = 74,931.5069, and the sum 1,000,000 +
            ' 62,534.2466 + 74,931.5069 = 1,137,465.7535.
            Assert.Equal({"1", "183", "1", "0", "\1,000,000.0000", "\62,534.2466", "\74,931.5069", "\1,137,465.7535"},
                         Enumerable.Range(0, 8).Select(Function(i) d.Form.lbl_out(i).Text).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub CalculateTakesMonthlyInterestAndDailyDamagesWhenChosen()
        Using d As New FormDriver
            EnterLoan(d, "500000")
            d.ChooseMonthlyInterestAndDailyDamages()
            d.Form.ToolStripButton2.PerformClick()

            ' 12 and 6 whole months at 1% a month; 3 sen per 100 yen a day over 183 and 182 days.
            Assert.Equal({"\120,000.0000", "\0.0000", "\30,000.0000", "\27,450.0000", "\0.0000", "\54,600.0000"},
                         {1, 2, 3}.SelectMany(Function(r) {d.Cell(1, r, 8), d.Cell(1, r, 9)}).ToArray())
            ' Worked: interest is 500,000 × 1% × 6 = 30,000 after 120,000 for the first year.
            ' Damages are 500,000 / 100 × 3 sen × 183 = 27,450 and 1,000,000 / 100 × 3 × 182 =
            ' 54,600. The total is 1,000,000 + 150,000 + 82,050.
            Assert.Equal("\1,232,050.0000", d.Form.lbl_out(7).Text)
        End Using
    End Sub

    <Fact>
    Public Sub CalculateMarksAPaymentThatDiffersFromTheInstalmentInRed()
        Using d As New FormDriver
            EnterLoan(d, "300000")
            ' With a 600,000 claim, 300,000 a time pays it off in two equal rows, leaving 0 at the
            ' offer row.
            d.Form.txt(25).Text = "600000"
            d.Form.ToolStripButton2.PerformClick()

            Assert.Empty(d.Messages)
            Assert.Equal({"\300,000.00", "\300,000.00", "\0.00"}, {1, 2, 3}.Select(Function(r) d.Cell(1, r, 5)).ToArray())
            ' At 400,000 a time the second due date only gets the 200,000 that is left. That cell
            ' differs from the instalment, so it is drawn red, while row 1 keeps the window
            ' colour.
            d.Form.txt(26).Text = "400000"
            d.Form.ToolStripButton2.PerformClick()
            Assert.Equal({"\400,000.00", "\200,000.00", "\0.00"}, {1, 2, 3}.Select(Function(r) d.Cell(1, r, 5)).ToArray())
            Assert.Equal(System.Drawing.Color.Red.ToArgb(), d.CellColor(2, 5).ToArgb())
            Assert.Equal(System.Drawing.SystemColors.Window.ToArgb(), d.CellColor(1, 5).ToArgb())
        End Using
    End Sub

    <Fact>
    Public Sub CalculateChecksItsInputsBeforeComputing()
        Using d As New FormDriver
            ' Each run stops at one check and computes nothing: a payment of 0, then 2,000,000
            ' above the 1,000,000 claim, then an offer date equal to the last due date. The grid
            ' keeps row 0 and one blank row.
            EnterLoan(d, "0")
            d.Form.ToolStripButton2.PerformClick()
            d.Form.txt(26).Text = "2000000"
            d.Form.ToolStripButton2.PerformClick()
            d.EnterDate(2, 8, "令和", "3", "9", "30")
            d.Form.ToolStripButton2.PerformClick()

            Assert.Equal({"弁済額が未入力です。", "１回あたりの弁済額には、債権額以下の金額を入力してください。", "提供年月日には、弁済期より後の日付を入力してください。"}, d.Messages)
            Assert.Equal(2, d.Form._grd_1.Rows.Count)
            Assert.Equal("", d.Cell(1, 1, 0))
        End Using
    End Sub

End Class
