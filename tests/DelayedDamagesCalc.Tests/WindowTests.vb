' 入力取消 and 閉じる on the tool strip, and the window's own close.
Public Class WindowTests

    <Fact>
    Public Sub ClearAnsweredYesResetsTheCurrentTabAndAnsweredNoKeepsIt()
        Using d As New FormDriver
            IchirituTests.EnterLoan(d, "500000")
            d.Form.ToolStripButton2.PerformClick()
            ' ToolStripButton3 is 入力取消. Answering No leaves the inputs, the due-date count and the
            ' computed grid of four rows untouched.
            d.Answer(DialogResult.No)
            d.Form.ToolStripButton3.PerformClick()
            Assert.Equal({"1000000", "2"}, {d.Form.txt(25).Text, d.Form.lbl_cnt(0).Text})
            Assert.Equal(4, d.Form._grd_1.Rows.Count)

            d.Answer(DialogResult.Yes)
            ' Answering Yes empties the dates, the count and the total, sets the claim back to 0,
            ' shrinks the lower grid to two rows and selects tab 0.
            d.Form.ToolStripButton3.PerformClick()
            Assert.Equal({"入力内容を消去しますか？", "入力内容を消去しますか？"}, d.Messages)
            Assert.Equal({"", "0", "", "", ""}, {d.Form.txt(1).Text, d.Form.txt(25).Text, d.Form.lbl_cnt(0).Text, d.Form.lbl_out(7).Text, d.Cell(0, 1, 0)})
            Assert.Equal(2, d.Form._grd_1.Rows.Count)
            Assert.Equal(0, d.Form.stb.SelectedIndex)
        End Using
    End Sub

    <Fact>
    Public Sub CloseAsksFirstAndTheWindowClosesNoOtherWay()
        Using d As New FormDriver
            ' Closing the window directly asks nothing, as only the two later questions are
            ' recorded, and leaves it open. Only 閉じる answered Yes hides it.
            d.Form.Close()
            Assert.True(d.Form.Visible)
            d.Answer(DialogResult.No)
            d.Form.ToolStripButton4.PerformClick()
            Assert.True(d.Form.Visible)

            d.Answer(DialogResult.Yes)
            d.Form.ToolStripButton4.PerformClick()
            Assert.Equal({"当機能を終了してよろしいですか？", "当機能を終了してよろしいですか？"}, d.Messages)
            Assert.False(d.Form.Visible)
        End Using
    End Sub

End Class
