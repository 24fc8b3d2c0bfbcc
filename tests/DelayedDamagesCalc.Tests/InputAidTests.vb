' Input aids: key filtering, Enter to the next field, formatting on leaving a box, era codes,
' the rate options, the tab switch and the right-click menu.
Public Class InputAidTests

    <Fact>
    Public Sub AmountBoxesTakeDigitsAndAreFormattedOnLeaving()
        Using d As New FormDriver
            ' The letter is dropped by the key filter. In box 26 the third decimal is refused,
            ' giving "1.23". Moving focus to box 26 makes box 25 leave and take its thousands
            ' separators.
            d.Type(25, "12a34567")
            Assert.Equal("1234567", d.Form.txt(25).Text)
            d.Type(26, "1.234")
            Assert.Equal("1.23", d.Form.txt(26).Text)
            Assert.Equal("1,234,567", d.Form.txt(25).Text)
            ' Box 1, a year box, takes only two characters, and Enter moves the focus to box 2.
            d.Type(1, "123{ENTER}")
            Assert.Equal("12", d.Form.txt(1).Text)
            Assert.True(d.Form.txt(2).Focused)
        End Using
    End Sub

End Class

Public Class InputAidSelectionTests

    <Fact>
    Public Sub EraComboSetsItsEraCodeAndTheRateOptionsSetTheUnit()
        Using d As New FormDriver
            ' Index 1 of the era combo is 平成 (the list runs newest first), which writes era code 4
            ' into box 0. 明治 at index 4 on combo 5 writes 1 into box 21.
            d.Form.cbo(0).SelectedIndex = 1
            Assert.Equal("4", d.Form.txt(0).Text)
            d.Form.cbo(5).SelectedIndex = 4
            Assert.Equal("1", d.Form.txt(21).Text)

            d.Form.txt(27).Text = "5"
            ' Each option switches its unit label and resets the rate box to 0, so a value typed
            ' under the old unit is not carried over.
            d.Form._opnBtn1_2.PerformClick()
            Assert.Equal({"銭", "0"}, {d.Form.lbl(30).Text, d.Form.txt(27).Text})
            d.Form.txt(28).Text = "5"
            d.Form._opnBtn1_4.PerformClick()
            Assert.Equal({"％", "0"}, {d.Form.lbl(32).Text, d.Form.txt(28).Text})
        End Using
    End Sub

    <Fact>
    Public Sub SwitchingTabsResetsTheForm()
        Using d As New FormDriver
            IchirituTests.EnterLoan(d, "500000")
            ' Moving to tab 1 clears the dates, sets the claim back to 0, empties the due-date
            ' grid to one blank row and hides box 26.
            d.Form.stb.SelectedIndex = 1
            Assert.Equal({"", "0", ""}, {d.Form.txt(1).Text, d.Form.txt(25).Text, d.Cell(0, 1, 0)})
            Assert.Equal(2, d.Form._grd_0.Rows.Count)
            Assert.False(d.Form.txt(26).Visible)
        End Using
    End Sub

    <Fact>
    Public Sub RightClickMenuCutsCopiesAndPastes()
        Using d As New FormDriver
            d.Type(25, "123")
            d.Form.txt(25).SelectAll()
            ' _subMenu_1 copies and _subMenu_2 pastes, taking 123 from box 25 into box 26. Later
            ' _subMenu_0 cuts, so box 1 empties and its 12 pastes into box 5.
            d.MenuChoice(25, d.Form._subMenu_1)
            d.Type(26, "")
            d.MenuChoice(26, d.Form._subMenu_2)
            Assert.Equal("123", d.Form.txt(26).Text)
            d.Type(1, "12")
            d.Form.txt(1).SelectAll()
            d.MenuChoice(1, d.Form._subMenu_0)
            Assert.Equal("", d.Form.txt(1).Text)
            d.Type(5, "")
            d.MenuChoice(5, d.Form._subMenu_2)
            Assert.Equal("12", d.Form.txt(5).Text)
        End Using
    End Sub

End Class
