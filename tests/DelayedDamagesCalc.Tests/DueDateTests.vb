' 一律入力: 追加 and 削除 of the due dates in the upper grid.
Public Class DueDateTests

    <Fact>
    Public Sub AddTakesDueDatesInOrderWithinAYearAndDeleteRemovesTheLast()
        Using d As New FormDriver
            ' The loan date goes in first because each added due date is checked against it: the
            ' second test shows 令和2/3/31, a day before this loan date, refused with the 借入日以降
            ' message.
            d.EnterDate(0, 0, "令和", "2", "4", "1")
            d.AddDueDate("令和", "3", "3", "31")
            d.AddDueDate("令和", "3", "9", "30")
            Assert.Equal({"令和03年03月31日", "令和03年09月30日"}, {d.Cell(0, 1, 0), d.Cell(0, 2, 0)})
            Assert.Equal("2", d.Form.lbl_cnt(0).Text)

            ' Re-adding 令和3/9/30 is refused because it is not after the last due date, and
            ' 令和4/3/31 because it falls more than a year after the first due date 令和3/3/31.
            ' Neither adds a row, so the grid stays at row 0 plus the two dates.
            d.AddDueDate("令和", "3", "9", "30")
            d.AddDueDate("令和", "4", "3", "31")
            Assert.Equal({"最終弁済期より後の日付を入力してください。", "開始弁済期より一年以内の日付を入力してください。"}, d.Messages)
            Assert.Equal(3, d.Form._grd_0.Rows.Count)

            ' _cmdLineBtn_1 drops the newest due date and lowers the count. Once the last one
            ' goes, row 1 is left blank, the count label is emptied and the button turns off.
            d.Form._cmdLineBtn_1.PerformClick()
            Assert.Equal(2, d.Form._grd_0.Rows.Count)
            Assert.Equal("1", d.Form.lbl_cnt(0).Text)
            d.Form._cmdLineBtn_1.PerformClick()
            Assert.Equal({"", ""}, {d.Cell(0, 1, 0), d.Form.lbl_cnt(0).Text})
            Assert.False(d.Form._cmdLineBtn_1.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub AddChecksTheDateItIsGiven()
        Using d As New FormDriver
            d.EnterDate(0, 0, "令和", "2", "4", "1")
            d.AddDueDate("令和", "", "3", "31")
            d.AddDueDate("令和", "2", "3", "31")
            ' Each bad entry stops at its own check: a missing year, a date before the loan, an
            ' era year the form refuses, and 令和3/2/30, since February has no 30th day.
            d.AddDueDate("平成", "32", "3", "31")
            d.AddDueDate("令和", "3", "2", "30")

            Assert.Equal({"年を入力してください。(弁済期)", "借入日以降の日付を入力してください。", "入力した年が正しくありません。(弁済期)", "入力した日が正しくありません。(弁済期)"}, d.Messages)
            Assert.Equal("", d.Cell(0, 1, 0))
        End Using
    End Sub

End Class
