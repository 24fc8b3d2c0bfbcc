' Handles the input events of the form's code combo boxes, option buttons, tab control, numbered
' text boxes and edit menu. The code text boxes (0, 4, 8, 12, 16, 21) are kept in step with combos
' 0–5 in both directions through the parallel arrays ga_strGengo and ga_strGenCode. Each keystroke
' in a text box goes through fnc_NumChk, which limits digits and decimals for that box's group.
' Enter moves focus along a fixed route. For numeric boxes the cycle is: txt_Enter strips commas,
' KeyPress filters, KeyUp patches an empty or leading-dot value, and txt_Leave truncates and
' reformats. mouseCnt, m_flgSelMode and m_dblRiritsu carry state between these handlers.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility

Partial Friend Class DelayedDamagesCalc
    Inherits System.Windows.Forms.Form
	'==========================================================================================
	'   機能　：　遅延損害金計算モジュール
	'   作成日：　2016/11/05
	'
	'==========================================================================================

    Private Sub cbo_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbo.SelectedIndexChanged
        ' Index is the position of the combo that raised the event in the cbo control array, from
        ' 0 to 5.
        Dim Index As Short = cbo.GetIndex(eventSender)

        On Error GoTo cbo_Click_Err

        Dim strGengo As String
        Dim i As Short
        Dim strGenCode As String

        strGengo = cbo(Index).Text
        ' Linear search of ga_strGengo for the combo text. When nothing matches, the loop leaves i
        ' one past UBound.
        For i = 0 To UBound(ga_strGengo)
            If ga_strGengo(i) = strGengo Then
                Exit For
            End If
        Next

        ' A missing match, or a ga_strGenCode array shorter than ga_strGengo, yields an empty code
        ' instead of an out-of-range read.
        If i > UBound(ga_strGenCode) Then
            strGenCode = ""
        Else
            strGenCode = ga_strGenCode(i)
        End If

        ' Combos 0–4 write to text box Index*4 and combo 5 writes to box 21. txt_Leave reverses
        ' this with Index \ 4, so 21 \ 4 = 5.
        Select Case Index
            Case 0
                txt(0).Text = strGenCode
            Case 1
                txt(4).Text = strGenCode
            Case 2
                txt(8).Text = strGenCode
            Case 3
                txt(12).Text = strGenCode
            Case 4
                txt(16).Text = strGenCode
            Case 5
                txt(21).Text = strGenCode
        End Select

        Exit Sub
cbo_Click_Err:
        MsgBox("[cbo_Click]でシステムエラーが発生しました", MsgBoxStyle.OkOnly, m_conFormCaption)

    End Sub

    Private Sub cbo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cbo.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Dim Index As Short = cbo.GetIndex(eventSender)

        On Error GoTo cbo_KeyPress_Err

        ' Enter jumps from a combo to the box right after its code box, for example from combo 2
        ' to box 9.
        If KeyAscii = System.Windows.Forms.Keys.Return Then
            Select Case Index
                Case 0
                    txt.Item(1).Focus()
                Case 1
                    txt.Item(5).Focus()
                Case 2
                    txt.Item(9).Focus()
                Case 3
                    txt.Item(13).Focus()
                Case 4
                    txt.Item(17).Focus()
                Case 5
                    txt.Item(22).Focus()
            End Select
        End If

        GoTo EventExitSub
cbo_KeyPress_Err:
        MsgBox("[cbo_KeyPress]でシステムエラーが発生しました", MsgBoxStyle.OkOnly, m_conFormCaption)

' Shared exit path: KeyAscii is written back to the event, and a zero value marks the key handled
' so it is swallowed. In this handler KeyAscii is never changed, so every key passes through.
EventExitSub:
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    Private Sub opnBtn1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles opnBtn1.CheckedChanged
        ' Acts only for the button that became checked. The CheckedChanged raised by the button
        ' losing its check is ignored.
        If eventSender.Checked Then
            Dim Index As Short = opnBtn1.GetIndex(eventSender)

            On Error GoTo opnBtn1_Click_Err

            ' Buttons 0–2 control box 27 and label 30, and buttons 3–5 control box 28 and label
            ' 32. The last button of each group shows m_conLbl033 and the others show
            ' m_conLblParsent. Any choice resets the matching box to "0".
            Select Case Index
                Case 0, 1
                    txt.Item(27).Text = "0"
                    lbl.Item(30).Text = m_conLblParsent
                Case 2
                    txt.Item(27).Text = "0"
                    lbl.Item(30).Text = m_conLbl033
                Case 3, 4
                    txt.Item(28).Text = "0"
                    lbl.Item(32).Text = m_conLblParsent
                Case 5
                    txt.Item(28).Text = "0"
                    lbl.Item(32).Text = m_conLbl033
            End Select

            Exit Sub
opnBtn1_Click_Err:
            MsgBox("[opnBtn1_Click]でシステムエラーが発生しました", MsgBoxStyle.OkOnly, m_conFormCaption)

        End If
    End Sub

    Private Sub opnBtn1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles opnBtn1.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Dim Index As Short = opnBtn1.GetIndex(eventSender)

        On Error GoTo opnBtn1_KeyPress_Err

        ' Enter moves from buttons 0–2 to box 27 and from buttons 3–5 to box 28, the boxes those
        ' groups reset.
        If KeyAscii = System.Windows.Forms.Keys.Return Then
            Select Case Index
                Case 0 To 2
                    txt.Item(27).Focus()
                Case Else
                    txt.Item(28).Focus()
            End Select
        End If

        GoTo EventExitSub
opnBtn1_KeyPress_Err:
        MsgBox("[opnBtn1_KeyPress]でシステムエラーが発生しました", MsgBoxStyle.OkOnly, m_conFormCaption)

EventExitSub:
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub stb_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles stb.SelectedIndexChanged
        On Error GoTo stb_Click_Err

        ' The form is reset before the new tab is set up. The grid is cleared next, and only then
        ' does stb_TabPage_Enter run.
        Call sub_Form_Init()
        Call sub_tab_Init(CShort(stb.SelectedIndex))

        '//タブが目的移動先の時にグリッドの中身を初期化
        Call sub_grd_Init()

        '//タブが目的移動先の時にGotFocusをかける
        Call stb_TabPage_Enter()

        Exit Sub
stb_Click_Err:
        MsgBox("[stb_Click]でシステムエラーが発生しました", MsgBoxStyle.OkOnly, m_conFormCaption)

    End Sub
    Private Sub stb_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles stb.Enter
        On Error GoTo stb_GotFocus_Err

        ' Tab 0 starts at box 0. Other tabs start at box 12, or at box 16 when box 12 is disabled.
        If stb.SelectedIndex = 0 Then
            txt.Item(0).Focus()
        Else
            If txt.Item(12).Enabled Then
                txt.Item(12).Focus()
            Else
                txt.Item(16).Focus()
            End If
        End If

        Exit Sub
stb_GotFocus_Err:
        MsgBox("[stb_GotFocus]でシステムエラーが発生しました", MsgBoxStyle.OkOnly, m_conFormCaption)
    End Sub


    Private Sub txt_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt.Leave
        Dim Index As Short = txt.GetIndex(eventSender)
        Dim strText As String
        Dim pos As Short
        Dim intLen As Short

        On Error GoTo txt_LostFocus_Err
        With txt(Index)
            '// テキストボックス内のカンマを削除
            strText = VB.Replace(.Text, ",", "")

            ' Non-numeric input is blanked in the code and two-digit boxes. The amount and rate
            ' boxes (20, 25–28) fall back to zero so they always keep a number.
            If Not IsNumeric(strText) Then
                Select Case Index
                    Case 0 To 19, 21 To 24
                        .Text = ""
                        strText = ""
                    Case Else
                        .Text = 0
                        strText = "0"
                End Select
            End If

            Select Case Index
                ' Two-character boxes are cut to their first two characters, so "123" becomes
                ' "12".
                Case 1 To 3, 5 To 7, 9 To 11, 13 To 15, 17 To 19, 22 To 24
                    If VB.Len(.Text) > 2 Then
                        .Text = VB.Left(.Text, 2)
                    End If

                ' The text set in the three branches below is overwritten by the formatting
                ' further down, which works from strText.
                Case 20, 25 To 28

                    '// 桁数チェック
                    If .Text = "" Then
                        .Text = "0"
                        .SelectionLength = .MaxLength
                    ElseIf VB.Mid(.Text, 1, 1) = "." Then
                        .Text = "0"
                        .SelectionStart = VB.Len(.Text)
                    ElseIf CDbl(strText) = 0 Then
                        .Text = "0"
                        .SelectionLength = .MaxLength
                    End If

                    ' pos is the position of the decimal point, or 0. The rate boxes 27–28 allow 2
                    ' integer digits and the amount boxes allow 12.
                    pos = VB.InStr(1, strText, ".", CompareMethod.Text)
                    Select Case Index
                        Case 27 To 28 '利率
                            intLen = 2
                        Case Else
                            intLen = 12
                    End Select

                    ' With no decimal point, extra digits are cut from the right and grouped. For
                    ' example, "1234567890123" keeps 12 digits and shows "123,456,789,012".
                    If pos = 0 Then
                        If VB.Len(strText) > intLen Then
                            strText = VB.Left(strText, intLen)
                        End If
                        .Text = VB6.Format(strText, "#,##0")
                    Else
                        ' If the integer part is too long, Left keeps only intLen characters and
                        ' drops the fraction with it: "123.4" in box 27 becomes "12". Otherwise
                        ' the fraction is cut to two digits, so "1.2345" becomes "1.23".
                        If VB.Len(VB.Mid(strText, 1, pos - 1)) > intLen Then
                            strText = VB.Left(strText, intLen)
                        ElseIf VB.Len(VB.Mid(strText, pos + 1)) > 2 Then
                            strText = VB.Left(strText, pos + 2)
                        End If

                        ' The format follows the number of decimals that remain: "5." shows "5",
                        ' "5.5" shows "5.5" and "0.5" with two digits shows "0.50" style.
                        pos = VB.InStr(1, strText, ".", CompareMethod.Text)
                        If pos = 0 Then
                            .Text = VB6.Format(strText, "#,##0")
                        ElseIf VB.Len(strText) - pos = 0 Then
                            .Text = VB6.Format(strText, "#,##0")
                        ElseIf VB.Len(strText) - pos = 1 Then
                            .Text = VB6.Format(strText, "#,##0.0")
                        Else
                            .Text = VB6.Format(strText, "#,##0.00")
                        End If
                    End If

                    ' m_dblRiritsu remembers the last value of box 27. Box 28 is overwritten with
                    ' box 27's text only when that value actually changes, so a separate entry in
                    ' box 28 survives leaving box 27 unchanged.
                    If Index = 27 Then
                        If m_dblRiritsu <> CDbl(VB.Replace(Me.txt.Item(Index).Text, ",", "")) Then
                            m_dblRiritsu = CDbl(VB.Replace(Me.txt.Item(Index).Text, ",", ""))
                            Me.txt.Item(28).Text = Me.txt.Item(27).Text
                        End If
                    End If
            End Select
        End With

        Select Case Index

            ' Code boxes are checked against ga_strGenCode. An unknown code is replaced by the
            ' last array entry, which corresponds to combo item 0. A known code at array position
            ' p selects combo item UBound(ga_strGengo) - p; for example, with UBound 4, p = 1
            ' selects item 3.
            Case 0, 4, 8, 12, 16, 21
                strText = txt(Index).Text
                For pos = 0 To UBound(ga_strGenCode)
                    If strText = ga_strGenCode(pos) Then
                        Exit For
                    End If
                Next
                If pos > UBound(ga_strGenCode) Then
                    txt(Index).Text = ga_strGenCode(UBound(ga_strGenCode))
                    pos = 0
                Else
                    pos = UBound(ga_strGengo) - pos
                End If
                ' Setting SelectedIndex raises cbo_SelectedIndexChanged when the index changes,
                ' and that handler writes the code matching the combo text back into this box.
                cbo(Index \ 4).SelectedIndex = pos
        End Select

        ' Resets the click counter so that the first left click after the next entry selects all
        ' text again.
        mouseCnt = 0

        Exit Sub

txt_LostFocus_Err:
        MsgBox("[txt_LostFocus]でシステムエラーが発生しました", MsgBoxStyle.OkOnly, m_conFormCaption)

    End Sub
    Private Sub txt_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles txt.Enter
        Dim Index As Short = txt.GetIndex(eventSender)
        '------------------------------------------------------------------------------------
        '   機能　：　[txt]テキストボックスのGotFocusイベント
        '
        '       Parameter   :   なし
        '       Return      :   なし
        '
        '   作成日：　2016/11/20
        '
        '------------------------------------------------------------------------------------

        On Error GoTo txt_GotFocus_Err

        ' Only the cut and copy items are enabled here. The paste item is left as it is.
        subMenu(0).Enabled = True
        subMenu(1).Enabled = True

        ' m_flgSelMode is True only during the right-click refocus in txt_MouseDown. It keeps the
        ' text and selection untouched there.
        If m_flgSelMode Then Exit Sub

        '// カンマを削除
        With txt.Item(Index)
            ' Commas are removed while editing, so fnc_NumChk counts digits only. txt_Leave puts
            ' the grouping back.
            .Text = VB.Replace(.Text, ",", "")
            .SelectionStart = 0
            .SelectionLength = .MaxLength
        End With

        ' mouseCnt is set so that the next left MouseDown (which increments it) selects all only
        ' when it reaches 1. When the box already reports focus, the next click selects all;
        ' otherwise SelectAll runs now and the next click does not repeat it.
        If txt.Item(Index).Focused Then
            mouseCnt = 0
        Else
            txt.Item(Index).SelectAll()
            mouseCnt = 1
        End If

        Exit Sub

txt_GotFocus_Err:
        MsgBox("[txt_GotFocus]でシステムエラーが発生しました", MsgBoxStyle.OkOnly, m_conFormCaption)
    End Sub
    Private Sub txt_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Dim Index As Short = txt.GetIndex(eventSender)
        Dim wKeyAscii As Short

        On Error GoTo txt_KeyPress_Err

        ' The original key is kept so that Return can still drive navigation after fnc_NumChk has
        ' replaced KeyAscii.
        wKeyAscii = KeyAscii

        ' Limits by group: boxes 20, 25 and 26 allow 12 integer digits and 2 decimals; boxes 27–28
        ' allow 2 and 2; code boxes allow one digit; the remaining date-part boxes allow two
        ' digits. Boxes with no matching case are not filtered.
        Select Case Index
            Case 20, 25 To 26
                KeyAscii = fnc_NumChk(Index, KeyAscii, 12, 2)
            Case 27 To 28
                '// 利率
                KeyAscii = fnc_NumChk(Index, KeyAscii, 2, 2)
            Case 0, 4, 8, 12, 16, 21
                KeyAscii = fnc_NumChk(Index, KeyAscii, 1)
            Case 1 To 3, 5 To 7, 9 To 11
                '// 年・月・日
                KeyAscii = fnc_NumChk(Index, KeyAscii, 2)
            Case 13 To 15, 17 To 19, 22 To 24
                KeyAscii = fnc_NumChk(Index, KeyAscii, 2)
        End Select


        ' A key rejected by the filter ends the handler, and the zero value swallows it. Return
        ' continues to the navigation below.
        If KeyAscii = 0 And wKeyAscii <> System.Windows.Forms.Keys.Return Then
            GoTo EventExitSub
        End If

        ' Enter leaves the last box of a group for the next combo, command button or option
        ' button. All other boxes go to the next index.
        If wKeyAscii = System.Windows.Forms.Keys.Return Then
            Select Case Index
                Case 3
                    cbo.Item(1).Focus()
                Case 15
                    cbo.Item(4).Focus()
                Case 7
                    ' Goes to line button 0 when it is enabled, otherwise to line button 1.
                    If cmdLineBtn.Item(0).Enabled Then
                        cmdLineBtn.Item(0).Focus()
                    Else
                        cmdLineBtn.Item(1).Focus()
                    End If
                Case 11
                    txt.Item(25).Focus()
                Case 20
                    If Me.cmdLineBtn.Item(2).Enabled Then
                        Me.cmdLineBtn.Item(2).Focus()
                    Else
                        Me.cbo.Item(5).Focus()
                    End If
                Case 24
                    ' Box 24 falls back in order: line button 3, box 25, then the checked button
                    ' among option buttons 0–2, defaulting to button 2.
                    If Me.cmdLineBtn.Item(3).Enabled Then
                        Me.cmdLineBtn.Item(3).Focus()
                    ElseIf Me.txt.Item(Index + 1).Enabled Then
                        Me.txt.Item(Index + 1).Focus()
                    ElseIf Me.opnBtn1.Item(0).Checked Then
                        Me.opnBtn1.Item(0).Focus()
                    ElseIf Me.opnBtn1.Item(1).Checked Then
                        Me.opnBtn1.Item(1).Focus()
                    Else
                        Me.opnBtn1.Item(2).Focus()
                    End If
                Case 25
                    If Me.txt.Item(Index + 1).Enabled Then
                        Me.txt.Item(Index + 1).Focus()
                    ElseIf Me.opnBtn1.Item(0).Checked Then
                        Me.opnBtn1.Item(0).Focus()
                    ElseIf Me.opnBtn1.Item(1).Checked Then
                        Me.opnBtn1.Item(1).Focus()
                    Else
                        Me.opnBtn1.Item(2).Focus()
                    End If
                Case 26
                    If Me.opnBtn1.Item(0).Checked Then
                        Me.opnBtn1.Item(0).Focus()
                    ElseIf Me.opnBtn1.Item(1).Checked Then
                        Me.opnBtn1.Item(1).Focus()
                    Else
                        Me.opnBtn1.Item(2).Focus()
                    End If

                Case 27
                    If Me.opnBtn1.Item(3).Checked Then
                        Me.opnBtn1.Item(3).Focus()
                    ElseIf Me.opnBtn1.Item(4).Checked Then
                        Me.opnBtn1.Item(4).Focus()
                    Else
                        Me.opnBtn1.Item(5).Focus()
                    End If

                ' Box 28 wraps back to the first combo of the current tab: combo 0 on tab 0,
                ' otherwise combo 3 or combo 4 depending on whether box 12 is enabled.
                Case 28

                    If stb.SelectedIndex = 0 Then
                        Me.cbo.Item(0).Focus()
                    ElseIf Me.txt.Item(12).Enabled Then
                        Me.cbo.Item(3).Focus()
                    Else
                        Me.cbo.Item(4).Focus()
                    End If
                ' Any box not listed moves to the next index; for example, box 19 moves to 20 and
                ' box 23 moves to 24.
                Case Else
                    Me.txt.Item(Index + 1).Focus()
            End Select
        End If

        GoTo EventExitSub
txt_KeyPress_Err:
        MsgBox("[txt_KeyPress]でシステムエラーが発生しました", MsgBoxStyle.OkOnly, m_conFormCaption)

EventExitSub:
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub
    ''' <summary>
    ''' Returns the key code produced by CommonControl.fnc_FilterKey, after choosing which character
    ''' set it receives from the current text, caret and selection. intLen limits integer digits,
    ''' and intUnder greater than zero allows a decimal point. The function has no error handler, so
    ''' errors surface in txt_KeyPress's handler.
    ''' </summary>
    Private Function fnc_NumChk(ByRef Index As Short, ByRef KeyAscii As Short, Optional ByRef intLen As Short = 0, Optional ByRef intUnder As Short = 0) As Short
        '------------------------------------------------------------------------------------
        '   機能　：　数値チェック処理
        '
        ' 　　引数　：　
        '   　　Index  　：　テキストボックスのインデックス番号
        '   　　KeyAscii　：　該当テキストボックスのキーアスキーコード
        '   　　intLen　：　上位の桁数
        '   　　intUnder　：　下位の桁数
        ' 　　戻り値　：　変換後のキーアスキーコード
        '
        '   作成日：　2016/11/20
        '
        '------------------------------------------------------------------------------------
        Dim pos As Short
        Dim wKeyAscii As Short

        wKeyAscii = KeyAscii

        With txt.Item(Index)
            ' Decimal-capable boxes. pos is the position of the existing decimal point in the
            ' comma-free text, or 0.
            If intUnder > 0 Then
                pos = InStr(1, .Text, ".")

                ' No decimal point yet. When the integer digits already fill intLen and nothing is
                ' selected, only "." may be typed, and only when the caret has at most two
                ' characters after it. For example, text "12" with intLen 2 and the caret at the
                ' end allows ".".
                If pos = 0 Then
                    If Len(Replace(.Text, ",", "")) >= intLen And .SelectionLength = 0 Then
                        If Len(Mid(.Text, .SelectionStart + 1)) <= 2 Then
                            fnc_NumChk = CommonControl.fnc_FilterKey(KeyAscii, ".", 1)
                        Else
                            fnc_NumChk = CommonControl.fnc_FilterKey(KeyAscii, "", 1)
                        End If
                    ElseIf Len(Replace(.Text, ",", "")) >= intLen And .SelectedText = "," Then
                        fnc_NumChk = CommonControl.fnc_FilterKey(KeyAscii, "", 1)
                    Else
                        ' Digits plus "." are allowed only when at most two characters follow the
                        ' selection, so a point cannot create more than two decimals.
                        If Len(Mid(.Text, .SelectionStart + .SelectionLength + 1)) <= 2 Then
                            fnc_NumChk = CommonControl.fnc_FilterKey(KeyAscii, "1234567890.", 1)
                        Else
                            fnc_NumChk = CommonControl.fnc_FilterKey(KeyAscii, conNUMERIC, 1)
                        End If
                    End If

                ElseIf pos > .SelectionStart + .SelectionLength Then
                    If Len(Replace(Mid(.Text, 1, pos - 1), ".", "")) >= intLen And .SelectionLength = 0 Then
                        fnc_NumChk = CommonControl.fnc_FilterKey(KeyAscii, "", 1)
                    ElseIf Len(Replace(Mid(.Text, 1, pos - 1), ".", "")) >= intLen And .SelectedText = "," Then
                        fnc_NumChk = CommonControl.fnc_FilterKey(KeyAscii, "", 1)
                    Else
                        fnc_NumChk = CommonControl.fnc_FilterKey(KeyAscii, conNUMERIC, 1)
                    End If

                ElseIf pos > .SelectionStart Then
                    If .SelectionLength = 1 Then
                        fnc_NumChk = CommonControl.fnc_FilterKey(KeyAscii, ".", 1)
                    ElseIf Len(Replace(.Text, ".", "")) - (.SelectionLength - 1) >= intLen Then
                        fnc_NumChk = CommonControl.fnc_FilterKey(KeyAscii, "", 1)
                    Else
                        fnc_NumChk = CommonControl.fnc_FilterKey(KeyAscii, conNUMERIC, 1)
                    End If

                Else
                    ' The caret is in the fraction. The point plus two digits (three characters)
                    ' is treated as full, whatever intUnder holds.
                    If Len(Mid(.Text, pos)) >= 3 And .SelectionLength = 0 Then
                        fnc_NumChk = CommonControl.fnc_FilterKey(KeyAscii, "", 1)
                    ElseIf Len(Mid(.Text, pos)) >= 3 And .SelectedText = "," Then
                        fnc_NumChk = CommonControl.fnc_FilterKey(KeyAscii, "", 1)
                    Else
                        fnc_NumChk = CommonControl.fnc_FilterKey(KeyAscii, conNUMERIC, 1)
                    End If
                End If
            Else
                ' Integer-only boxes block input once the text reaches intLen with no selection.
                ' For example, a code box with one digit blocks any second key.
                If Len(.Text) >= intLen And .SelectionLength = 0 Then
                    fnc_NumChk = CommonControl.fnc_FilterKey(KeyAscii, "", 1)
                Else
                    fnc_NumChk = CommonControl.fnc_FilterKey(KeyAscii, conNUMERIC, 1)
                End If
            End If
        End With

    End Function

    Private Sub txt_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txt.KeyUp
        Dim Index As Short = txt.GetIndex(eventSender)

        On Error GoTo txt_KeyUp_Err

        With txt.Item(Index)
            Select Case Index

                ' Patches numeric boxes after each key. An emptied box shows a selected "0", so
                ' the next digit replaces it. A leading point gains a zero, so ".5" becomes "0.5"
                ' with the caret at the end.
                Case 20, 25 To 28
                    If .Text = "" Then
                        .Text = "0"
                        .SelectionLength = .MaxLength
                    ElseIf Mid(.Text, 1, 1) = "." Then
                        .Text = "0" & .Text
                        .SelectionStart = Len(.Text)
                    End If

            End Select
        End With

        Exit Sub
txt_KeyUp_Err:
        MsgBox("[txt_KeyUp]でシステムエラーが発生しました", MsgBoxStyle.OkOnly, m_conFormCaption)

    End Sub

    Private Sub txt_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles txt.MouseDown
        ' Dividing by &H100000 turns MouseButtons.Left and Right into 1 and 2, the values of the
        ' VB6 button constants compared below.
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Index As Short = txt.GetIndex(eventSender)

        On Error GoTo txt_MouseDown_Err

        If Button = VB6.MouseButtonConstants.RightButton Then
            ' While the flag is set, any Enter raised by the Focus call below returns right after
            ' enabling the cut and copy items. This keeps the text and current selection for the
            ' context menu.
            m_flgSelMode = True
            With txt.Item(Index)
                '//一旦Disableにする。
                .Enabled = False
                .Enabled = True
                .Focus()
            End With

            m_flgSelMode = False
        End If

        If Button = VB6.MouseButtonConstants.LeftButton Then
            ' Counts left clicks since the last entry. Only the click that brings the count to 1
            ' selects all, so later clicks can place the caret.
            mouseCnt = mouseCnt + 1
            If mouseCnt = 1 Then
                txt.Item(Index).SelectAll()
            End If
        End If

        Exit Sub
txt_MouseDown_Err:
        MsgBox("[txt_MouseDown]でシステムエラーが発生しました", MsgBoxStyle.OkOnly, m_conFormCaption)

    End Sub

    Public Sub subMenu_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles subMenu.Click
        Dim Index As Short = subMenu.GetIndex(eventSender)
        '------------------------------------------------------------------------------------
        '	機能　：　[SubMenu]サブメニュー　クリック
        '
        '       Parameter   :   なし
        '       Return      :   なし
        '
        '   作成日：　2016/11/20
        '------------------------------------------------------------------------------------

        On Error GoTo subMenu_Click_Err

        ' Each item sends the matching Ctrl key combination to the focused control, instead of
        ' using the clipboard directly.
        Select Case Index

            '//切り取り
            Case 0
                System.Windows.Forms.SendKeys.Send("^X")

            '//コピー
            Case 1
                System.Windows.Forms.SendKeys.Send("^C")

            '//貼り付け
            Case 2
                System.Windows.Forms.SendKeys.Send("^V")

        End Select

        Exit Sub

subMenu_Click_Err:
        MsgBox("[subMenu_Click]でシステムエラーが発生しました", MsgBoxStyle.OkOnly, m_conFormCaption)

    End Sub

End Class
