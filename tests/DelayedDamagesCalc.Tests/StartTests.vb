''' <summary>
''' Opens the form and checks what loading sets up: the window title, the five eras newest first in
''' every era combo with 令和 chosen, era code 5 in each date row's code box, and the captions of both
''' grids.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub LoadFillsTheEraCombosNewestFirstAndSetsUpBothGrids()
        Using d As New FormDriver
            Assert.Equal("遅延損害金計算", d.Form.Text)
            For i As Short = 0 To 5
                Assert.Equal({"令和", "平成", "昭和", "大正", "明治"}, d.Form.cbo(i).Items.Cast(Of String).ToArray())
                Assert.Equal("令和", d.Form.cbo(i).Text)
            Next
            For Each box As Short In {0, 4, 8, 12, 16, 21}
                Assert.Equal("5", d.Form.txt(box).Text)
            Next
            Assert.Equal("弁済期", d.Form._grd_0.Cols(0).Caption)
            Assert.Equal("損害金", d.Form._grd_1.Cols(9).Caption)
        End Using
    End Sub

End Class
